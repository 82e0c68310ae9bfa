Option Explicit On

Imports System.Net.Json

Partial Public Class CustTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parses a JSON response of transactions, takes the data array from its top-level members, and
    ''' writes one grid row for each record that passes the filter chosen in cb입출금. Each record's
    ''' fields are first gathered into local strings and then written to columns. Column indexes
    ''' come from cpv.pos by header text, so the grid's headers must match those keys. After the
    ''' grid is filled, crj's result decides whether one column is editable, and the lookup time,
    ''' cqa, the refresh timer and cpy are all updated.
    ''' </summary>
    Private cpv As fp유틸

    Private Function cri(jsonText As String) As Boolean
        Dim rowIndex As Integer
        Dim item As JsonObject
        Dim parser As JsonTextParser = New JsonTextParser
        Dim root As JsonObject = parser.Parse(jsonText)
        Dim dataNode As JsonObject = Nothing

        Dim receivedAmt, cardNo, receivedText, memo, bankCode As String
        Dim balance, fieldValue As String
        Dim showRow As Boolean
        Dim sender As String
        Dim creditAmt As String
        Dim receivedDate As Date
        ' Only the first top-level member whose name matches is taken, because the loop exits
        ' there. If none matches, the method returns False before it touches the grid.
        For Each item In CType(root, JsonObjectCollection)
            Select Case item.Name
                Case ""
                    dataNode = item
                    Exit For
            End Select
        Next
        If dataNode Is Nothing Then
            lb안내.Text = ""
            lb안내.ForeColor = Color.Red
            Return False
        End If

        ' Clearing the grid and then sizing it to the full record count leaves room for every
        ' record before filtering. Unused rows are trimmed after the loop.
        fpS.RowCount = 0
        fpS.RowCount = CType(dataNode, JsonArrayCollection).Count
        ' rowIndex starts at -1 and is incremented before each write, so it always holds the last
        ' row written.
        rowIndex = -1
        For Each record As JsonObjectCollection In CType(dataNode, JsonArrayCollection)
            ' These are reset for every record, so a key missing from a record leaves an empty
            ' value instead of the previous record's value.
            receivedText = ""
            cardNo = ""
            sender = ""
            bankCode = ""
            receivedAmt = ""
            creditAmt = ""
            memo = ""
            balance = ""
            For Each field As JsonObject In record
                fieldValue = CStr(field.GetValue())
                Select Case field.Name
                    Case "RECEIVED_DATE_TIME"
                        ' The date part goes through CTOD so that YOIL can place the weekday after
                        ' the time part.
                        receivedDate = CTOD(STRT(fieldValue, "1", "10"))
                        receivedText = STRT(fieldValue, "12", "8") & " " & YOIL(receivedDate, False) & ""
                    Case "CARD_NO"
                        ' Joins three two-character slices starting at 1, 3 and 5 with dashes. For
                        ' example, "123456" becomes "12-34-56".
                        cardNo = SUBS(fieldValue, 1, 2) & "-" & SUBS(fieldValue, 3, 2) & "-" & SUBS(fieldValue, 5, 2)
                    Case "SEND_BANK_OWNER"
                        sender = fieldValue
                    Case "BANK_CD"
                        bankCode = fieldValue
                    Case "RECEIVED_AMT"
                        receivedAmt = fieldValue
                    Case "CREDIT_AMT"
                        creditAmt = fieldValue
                    Case "MEMO"
                        memo = fieldValue
                    Case "BALANCE"
                        balance = fieldValue
                End Select
            Next
            showRow = False
            ' Index 0 keeps every record. Index 1 keeps records whose receivedAmt value converts to
            ' more than zero, and index 2 does the same for bankCode. Any other index, including
            ' -1 with nothing selected, keeps none.
            Select Case cb입출금.SelectedIndex
                Case 0
                    showRow = True
                Case 1
                    If drVAL(receivedAmt, True) > 0 Then showRow = True
                Case 2
                    If drVAL(bankCode, True) > 0 Then showRow = True
            End Select
            If showRow = True Then
                rowIndex = rowIndex + 1
                fpS.Cells(rowIndex, cpv.pos("입금일자", True, True)).Text = receivedText
                fpS.Cells(rowIndex, cpv.pos("입금은행", True, True)).Text = cardNo
                Dim depositAmount, withdrawAmount As Decimal
                ' The values the filter tested are written here as Decimal amounts.
                depositAmount = drVAL(receivedAmt, True)
                withdrawAmount = drVAL(bankCode, True)
                fpS.Cells(rowIndex, cpv.pos("입금자", True, True)).Text = sender
                fpS.Cells(rowIndex, cpv.pos("입금액", True, True)).Value = depositAmount
                fpS.Cells(rowIndex, cpv.pos("출금자", True, True)).Text = bankCode
                fpS.Cells(rowIndex, cpv.pos("출금액", True, True)).Value = withdrawAmount
                fpS.Cells(rowIndex, cpv.pos("입금잔액", True, True)).Text = TRA(drVAL(receivedAmt, True), "###,###,##0", "", 0, -1)
                fpS.Cells(rowIndex, cpv.pos("메모", True, True)).Text = creditAmt
                fpS.Cells(rowIndex, cpv.pos("은행코드", True, True)).Text = memo
                fpS.Cells(rowIndex, cpv.pos("예금주상세", True, True)).Text = balance
            End If
        Next
        ' When no record passes, rowIndex stays -1 and the grid is emptied.
        If rowIndex >= 0 Then
            fpS.RowCount = rowIndex + 1
        Else
            fpS.RowCount = 0
        End If
        lb안내.Text = ""
        ' DoEvents lets the label and grid repaint before crj runs.
        Application.DoEvents()
        Dim matchCount As Integer = crj()
        lb조회일시.Text = Format(x가상시계, "yyyy-MM-dd HH:mm:ss")
        cqa = Now
        ' A crj result of 0 or more unlocks the column and appends the count to the message. A
        ' result of -1 or less locks the column.
        If matchCount > -1 Then
            fpS.Columns(cpv.pos("", True, True)).Locked = False
            lb안내.Text &= "" & matchCount & ""
        Else
            fpS.Columns(cpv.pos("", True, True)).Locked = True
            lb안내.Text &= ""
        End If
        lb안내.ForeColor = Color.Blue
        ' The timer is turned on only after a successful fill, and cpy is then set to True.
        tm자동검색.Enabled = True
        cpy = True
        Return True
    End Function

End Class
