Imports System.Net.Json
Partial Public Class DeskTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses the JSON text, takes the first top-level member named "list" as the transaction
    ''' array, writes the kept rows to the sheet, then updates the status labels and starts the
    ''' timer. It returns False only when no "list" member exists.
    ''' </summary>
    Private Function F조회처리(ByVal a As String) As Boolean

        Dim prs As New JsonTextParser()
        Dim obj As JsonObject
        Dim arr As JsonObject
        obj = prs.Parse(a)
        ' Scanning stops at the first "list" member, so later members with that name are ignored.
        ' If there is none, arr stays Nothing and the early return below fires before the sheet is
        ' touched.
        For Each item As JsonObject In CType(obj, JsonObjectCollection)
            Select Case item.Name
                Case "list"
                    arr = item
                    Exit For
            End Select
        Next
        If arr Is Nothing Then
            lb안내.Text = "거래내역을 찾을 수 없습니다."
            lb안내.ForeColor = Color.Red
            Return False
        End If
        ' Setting the count to zero first clears the previous rows. The sheet is then sized for
        ' every transaction before filtering and trimmed once the loop ends.
        fpS.RowCount = 0
        fpS.RowCount = CType(arr, JsonArrayCollection).Count
        Dim dt As DateTime
        Dim st일자 As String
        Dim tm As String
        Dim n입금액 As String
        Dim n출금액 As String
        Dim st적요 As String
        Dim st거래점 As String
        Dim st잔액 As String
        Dim st비고 As String
        Dim st값 As String
        Dim rv As Integer = -1
        Dim value As Boolean
        For Each item In CType(arr, JsonArrayCollection)
            Dim cols As JsonObjectCollection
            cols = CType(item, JsonObjectCollection)
            ' Each field is reset for every transaction, so a member missing from one object
            ' leaves a blank instead of the previous transaction's value.
            st일자 = ""
            tm = ""
            st적요 = ""
            st거래점 = ""
            n입금액 = ""
            n출금액 = ""
            st잔액 = ""
            st비고 = ""
            For Each n In cols
                st값 = CStr(n.GetValue())
                Select Case n.Name
                    Case "tranDate"
                        dt = CTOD(STRT(st값, ".", "-"))
                        st일자 = STRT(st값, "x", "-") & ":" & YOIL(dt, False) & ""
                    Case "tranTime"
                        ' The time is cut into three two-character pieces, so "143015" becomes
                        ' "14:30:15".
                        tm = SUBS(st값, 1, 2) & ":" & SUBS(st값, 3, 2) & ":" & SUBS(st값, 5, 2)
                    Case "inoutType"
                        '입급액
                        n입금액 = st값
                    Case "printedContent"
                        '출금액
                        n출금액 = st값
                    Case "tranType"
                        st거래점 = st값
                    Case "remark1"
                        st적요 = st값
                    Case "accountBalance"
                        st잔액 = st값
                    Case "inoutName"
                        st비고 = st값
                End Select
            Next
            ' Filter by combo index: 0 keeps every transaction, 1 keeps those whose deposit value
            ' is above zero, and 2 keeps those whose withdrawal value is above zero. Any other
            ' index keeps none.
            value = False
            Select Case cb입출금.SelectedIndex
                Case 0
                    value = True
                Case 1
                    If drVAL(n입금액, True) > 0 Then value = True
                Case 2
                    If drVAL(n출금액, True) > 0 Then value = True
            End Select
            If value Then
                ' rv counts only kept rows, starting from -1, so the first kept transaction lands
                ' in row 0 and the rows stay contiguous.
                rv = rv + 1
                fpS.Cells(rv, esg.pos("일자", True, True)).Text = st일자
                fpS.Cells(rv, esg.pos("거래시간", True, True)).Text = tm
                Dim 입금액 As Decimal = drVAL(n입금액, True)
                Dim 출금액 As Decimal = drVAL(n출금액, True)
                ' Text keeps the string as received, while Value holds the numeric amount.
                fpS.Cells(rv, esg.pos("입금액", True, True)).Text = n입금액
                fpS.Cells(rv, esg.pos("입금액", True, True)).Value = 입금액
                fpS.Cells(rv, esg.pos("출금액", True, True)).Text = n출금액
                fpS.Cells(rv, esg.pos("출금액", True, True)).Value = 출금액
                fpS.Cells(rv, esg.pos("잔액", True, True)).Text = TRA(drVAL(st잔액, True), "0/", "-1", 0, -1)
                fpS.Cells(rv, esg.pos("적요1", True, True)).Text = st적요
                fpS.Cells(rv, esg.pos("거래점", True, True)).Text = st거래점
                fpS.Cells(rv, esg.pos("비고", True, True)).Text = st비고
            End If
        Next
        ' Shrinks the sheet to the kept rows. When nothing matched, rv is still -1 and the row
        ' count becomes 0.
        fpS.RowCount = rv + 1
        lb안내.Text = "조회가 완료되었습니다."
        ' Lets the form repaint the finished message before etw runs.
        Application.DoEvents()
        Dim n대기초 As Integer = etw()
        lb조회일시.Text = Format(config.x가상시계, "yy-MM-dd HH:mm")
        ' esl records the local clock time of this lookup, while the label shows config.x가상시계.
        esl = Now
        ' A result of zero or more unlocks the 재인식 column and shows the seconds to wait. Any
        ' negative result locks the column and reports that a lookup is possible now.
        If n대기초 > -1 Then
            fpS.Columns(esg.pos("재인식", True, True)).Locked = False
            lb안내.Text += " : " & n대기초 & " 초 후 조회가 가능합니다."
        Else
            fpS.Columns(esg.pos("재인식", True, True)).Locked = True
            lb안내.Text += " : 지금 바로 조회가 가능합니다."
        End If
        lb안내.ForeColor = Color.Blue
        tm자동검색.Enabled = True
        ' esj is set only after a successful parse and is never cleared here.
        esj = True
        Return True
    End Function

End Class
