Imports System.Data.OleDb
Imports System.Text

Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

#Region "변수 및 기본 속성"

    ''' <summary>
    ''' Message parts that the invoice and sales-slip handlers clear before each run, then join with
    ''' spaces into one message box on every exit path.
    ''' </summary>
    Dim afterSIGN, beforeSIGN, endSIGN As String
    ''' <summary>
    ''' A string-keyed collection read and written only through read거래처정보 and write거래처정보.
    ''' </summary>
    Dim 거래처정보 As New Collection

#End Region

    ''' <summary>
    ''' Takes the card number from the active row and lets the user pick a customer filtered by it.
    ''' It then loads that customer and opens the payment page in Internet Explorer with four
    ''' encoded text fields.
    ''' </summary>
    Private Sub bt가상주문_Click(sender As System.Object, e As System.EventArgs) Handles bt가상주문.Click
        If fpS.RowCount = 0 Then Exit Sub

        ck자동갱신.Checked = False

        Dim i As Integer = fpS.ActiveRowIndex

        Dim 카드번호 As String = fpS.Cells(i, fpS유틸.pos("카드번호", True, True)).Text
        Dim 사용금액 As String = fpS.Cells(i, fpS유틸.pos("사용금액", True, True)).Text

        Dim frmBrow As XBROW
        Dim retAr As String()

        frmBrow = New XBROW("거래처", False, 카드번호, "")

        ' Cancelling the browser ends the handler; otherwise the first three columns of the first
        ' returned row are kept.
        If frmBrow.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        Else
            retAr = New String() {frmBrow.retArr(0, 0), frmBrow.retArr(0, 1), frmBrow.retArr(0, 2)}
        End If
        ' Zero or a negative number means no usable registration number was chosen.
        If drVAL(retAr(0), True) <= 0 Then Exit Sub

        Dim hostConn As OleDbConnection = New OleDbConnection(ConnStr)

        Dim SQL As String = "SELECT 등록번호, 거래처명, 사장명, 주소1, 주소2, 업태1, 분류1, 전화, 팩스 FROM 거래처정보 WHERE 등록번호 = " & drVAL(retAr(0), True)
        Dim hostDa As OleDbDataAdapter = New OleDbDataAdapter(SQL, hostConn)
        Dim hostDT As New DataTable
        ' Fill opens and closes the connection itself, so no explicit Open or Close is needed.
        hostDa.Fill(hostDT)

        ' An unknown registration number launches nothing.
        If hostDT.Rows.Count = 0 Then Exit Sub

        Dim 접속주소 As String = "http://payment.example/"
        Dim hostDR As DataRow = hostDT.Rows(0)
        Dim 공급자 As String = hostDR.Item("거래처명") & "    " & hostDR.Item("사장명") & "                     " & xID
        Dim 공급받는자 As String = hostDR.Item("등록번호") & "          " & hostDR.Item("사장명") _
            & "         " & hostDR.Item("주소1") & " " & hostDR.Item("주소2") _
            & "     업태 : " & hostDR.Item("업태1") & "    종목 : " & hostDR.Item("분류1") _
            & "    전화 : " & hostDR.Item("전화") & "    팩스 : " & hostDR.Item("팩스") _
            & "                       / 결제시스템 V" & short버전

        ' Despite its name, this holds the registration number and is sent as the "at" parameter.
        Dim 대금 As String = hostDR.Item("등록번호")
        Dim 사업장 As String = hostDR.Item("주소1") & "    " & hostDR.Item("사장명") & "    Tel:" & hostDR.Item("전화")

        ' Each field is UTF-8 encoded and then Base64 encoded, so the Korean text reaches the
        ' query string as ASCII.
        Dim englishUTF8Bytes As Byte() = Encoding.UTF8.GetBytes(공급자)
        Dim enc공급자 As String = Convert.ToBase64String(englishUTF8Bytes)

        Dim englishUTF8Bytes2 As Byte() = Encoding.UTF8.GetBytes(공급받는자)
        Dim enc공급받는자 As String = Convert.ToBase64String(englishUTF8Bytes2)

        Dim englishUTF8Bytes3 As Byte() = Encoding.UTF8.GetBytes(대금)
        Dim enc대금 As String = Convert.ToBase64String(englishUTF8Bytes3)

        Dim englishUTF8Bytes4 As Byte() = Encoding.UTF8.GetBytes(사업장)
        Dim enc사업장 As String = Convert.ToBase64String(englishUTF8Bytes4)

        Process.Start("IEXPLORE.exe", _
                      접속주소 _
                      & "?" & "S1=" & Uri.EscapeDataString(enc공급자) & "&" _
                      & "S2=" & Uri.EscapeDataString(enc공급받는자) & "&" _
                      & "at=" & Uri.EscapeDataString(enc대금) & "&" _
                      & "a=" & Uri.EscapeDataString(enc사업장))
        hostDR = Nothing

    End Sub

    ''' <summary>
    ''' Shared by new and edit modes. Both need at least one grid row, and "수정" is allowed only
    ''' for rows whose status starts with "가상주문처리". Both modes have the user pick a customer and
    ''' then open the paper order form with that customer's details.
    ''' </summary>
    Private Sub 주문서출력(ByVal 구분 As String)
        If fpS.RowCount = 0 Then
            SIGN("조회된 자료가 없습니다.", 2, "확인", True, False, True)
            Exit Sub
        End If

        Dim i As Integer = fpS.ActiveRowIndex
        Dim 주문번호 As Integer = CInt(fpS.Cells(i, fpS유틸.pos("주문번호", True, True)).Text)
        Dim 주문내역 As String = fpS.Cells(i, fpS유틸.pos("주문내역", True, True)).Text
        Dim 카드번호 As String = fpS.Cells(i, fpS유틸.pos("카드번호", True, True)).Text
        Dim 처리상태 As String = fpS.Cells(i, fpS유틸.pos("처리상태", True, True)).Text

        Dim msn As COrderMsn = New COrderMsn
        msn.Decoding(주문내역)
        Dim 고객코드 As Integer = msn.고객코드

        ' The status prefix is six characters long, so this is an exact prefix match, for example
        ' "가상주문처리완료" passes.
        If 구분 = "수정" AndAlso drLEFT(처리상태, 6) <> "가상주문처리" Then
            SIGN("가상주문 건만 수정할 수 있습니다.", 2, "확인", True, False, True)
            Exit Sub
        End If

        Dim frmBrow As New XBROW("거래처", False, 카드번호, "")
        If frmBrow.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        Dim retAr As String() = New String() {frmBrow.retArr(0, 0), frmBrow.retArr(0, 1), frmBrow.retArr(0, 2)}
        If CDbl(retAr(0)) <= 0 Then Exit Sub

        Dim hostConn As OleDbConnection = New OleDbConnection(ConnStr)
        Dim SQL As String = "SELECT 등록번호, 거래처명, 사장명, 주소1, 주소2, 전화, 핸드폰, 업태1, 분류1 FROM 거래처정보 WHERE 등록번호 = " & drVAL(retAr(0), True)
        Dim hostDa As OleDbDataAdapter = New OleDbDataAdapter(SQL, hostConn)
        Dim hostDT As New DataTable
        hostDa.Fill(hostDT)

        If hostDT.Rows.Count = 0 Then Exit Sub

        ' Keyed fields handed to PaperOrder1510; the keys must stay distinct because
        ' Collection.Add rejects a duplicate key.
        Dim 거래처 As New Collection
        Dim hostDR As DataRow = hostDT.Rows(0)
        거래처.Add(NullToStr(hostDR.Item("거래처명")), "상호")
        거래처.Add(NullToStr(hostDR.Item("사장명")), "대표자")
        거래처.Add(NullToStr(hostDR.Item("등록번호")), "사업자번호")
        거래처.Add(NullToStr(hostDR.Item("주소1")), "주소1")
        거래처.Add(NullToStr(hostDR.Item("주소2")), "주소2")
        거래처.Add(NullToStr(hostDR.Item("전화")), "전화")
        거래처.Add(NullToStr(hostDR.Item("핸드폰")), "핸드폰")
        거래처.Add(NullToStr(hostDR.Item("업태1")), "업태")
        거래처.Add(NullToStr(hostDR.Item("분류1")), "종목")
        거래처.Add(xID, "작성자")
        hostDR = Nothing

        ' In edit mode, the stored order row is reassigned to the chosen customer before the form
        ' opens, so the form reflects the new customer. The order details are decoded again from
        ' the database copy rather than the grid copy.
        If 구분 = "수정" Then
            Dim orderConn As OleDbConnection = New OleDbConnection(HostConnStr)
            SQL = "SELECT * FROM 주문정보 WHERE 주문번호 = " & 주문번호
            hostDa = New OleDbDataAdapter(SQL, orderConn)
            ' The command builder derives the UPDATE from SELECT *, which needs 주문정보 to expose a
            ' primary key or unique column.
            Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(hostDa)
            Dim orderDT As New DataTable
            hostDa.Fill(orderDT)
            If orderDT.Rows.Count > 0 Then
                Dim orderDR As DataRow = orderDT.Rows(0)
                orderDR.Item("고객명") = NullToStr(hostDT.Rows(0).Item("거래처명"))
                orderDR.Item("대표자") = NullToStr(hostDT.Rows(0).Item("사장명"))
                orderDR.Item("연락처") = NullToStr(hostDT.Rows(0).Item("전화"))
                주문내역 = NullToStr(orderDR.Item("주문내역"))
                msn.Decoding(주문내역)
                ' The selected number passes through STRZERO(…, 7) and CInt, so the stored
                ' customer code is its integer value.
                msn.고객코드 = CInt(STRZERO(CDec(retAr(0)), 7))
                주문내역 = msn.Encoding()
                orderDR.Item("주문내역") = 주문내역
                orderDR = Nothing
                hostDa.Update(orderDT)
            End If
        End If

        Dim frm As New PaperOrder1510(거래처, 구분, 주문번호)
        frm.ShowDialog()
        버튼복원()
    End Sub

    ''' <summary>
    ''' Wait cursor and a disabled button guard the run. The stored registration number has "-" and
    ''' "." removed; for example "123-45-67890" becomes "1234567890", and only 10-character numbers
    ''' are checked for business status.
    ''' </summary>
    Private Sub bt전자계산서_Click(sender As System.Object, e As System.EventArgs) Handles bt전자계산서.Click
        Me.Cursor = Cursors.WaitCursor
        bt전자계산서.Enabled = False

        afterSIGN = "" : beforeSIGN = "" : endSIGN = ""

        Dim 사업자번호 As String = read거래처정보("사업자등록번호")
        사업자번호 = STRT(사업자번호, "-", "")
        사업자번호 = STRT(사업자번호, ".", "")

        If 사업자번호.Length = 10 Then
            Dim returnValue As String = ""
            휴폐업사업자번호조회(사업자번호, returnValue, False)
            If returnValue <> "" Then
                ' Any non-empty result not starting with "신고사업자" asks the user whether to
                ' continue; answering No restores the buttons and stops.
                If drLEFT(returnValue, 5) <> "신고사업자" Then
                    If MsgBox(returnValue & vbCrLf & "계속 진행하시겠습니까?", vbYesNo, 사업자번호) <> MsgBoxResult.Yes Then
                        버튼복원()
                        Me.Cursor = Cursors.Arrow
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' The slip must succeed before the invoice is attempted; either failure restores the UI
        ' and shows whatever messages were collected.
        If 전표작성() = False Then
            버튼복원()
            Me.Cursor = Cursors.Arrow
            MsgBox(afterSIGN & " " & beforeSIGN & " " & endSIGN)
            Exit Sub
        End If

        If 계산서작성() = False Then
            버튼복원()
            Me.Cursor = Cursors.Arrow
            MsgBox(afterSIGN & " " & beforeSIGN & " " & endSIGN)
            Exit Sub
        End If

        버튼복원()
        Me.Cursor = Cursors.Arrow
        MsgBox(afterSIGN & " " & beforeSIGN & " " & endSIGN)
    End Sub

    ''' <summary>
    ''' Same pattern as the invoice handler, but it writes only the sales slip and does no
    ''' registration-number check.
    ''' </summary>
    Private Sub bt매출전표_Click(sender As System.Object, e As System.EventArgs) Handles bt매출전표.Click
        Me.Cursor = Cursors.WaitCursor
        bt매출전표.Enabled = False

        afterSIGN = "" : beforeSIGN = "" : endSIGN = ""

        If 매출전표작성() = False Then
            버튼복원()
            Me.Cursor = Cursors.Arrow
            MsgBox(afterSIGN & " " & beforeSIGN & " " & endSIGN)
            Exit Sub
        End If

        버튼복원()
        Me.Cursor = Cursors.Arrow
        MsgBox(afterSIGN & " " & beforeSIGN & " " & endSIGN)
    End Sub

    ''' <summary>
    ''' A missing key returns an empty string instead of failing, and trailing spaces are trimmed
    ''' from stored values.
    ''' </summary>
    Public Function read거래처정보(ByVal KEY As String) As String
        If 거래처정보.Contains(KEY) Then
            Return 거래처정보(KEY).ToString.TrimEnd
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' A Collection item cannot be replaced by key, so an existing entry is removed and added
    ''' again; the replaced entry moves to the end of the collection.
    ''' </summary>
    Public Sub write거래처정보(ByVal VALUE As String, ByVal KEY As String)
        If 거래처정보.Contains(KEY) Then
            거래처정보.Remove(KEY)
        End If

        거래처정보.Add(VALUE, KEY)
    End Sub
    Private Sub bt거래처수정_Click(sender As System.Object, e As System.EventArgs) Handles bt거래처수정.Click
        If fpAIS.RowCount = 0 Then Exit Sub

        Dim i As Integer = fpS.ActiveRowIndex
        ' The active row must actually be selected in column 0, not merely focused.
        If fpS.IsSelected(i, 0) = False Then SIGN("선택한 행이 없습니다.", 2, "확인", True, False, True) : Exit Sub

        If drVAL(fpAIS.Cells(0, 2).Text, True) = 0 Then MsgBox("거래처번호가 존재하지 않습니다.") : Exit Sub

        Dim frm As New GuraeGet("거래처 수정", CInt(drVAL(fpAIS.Cells(0, 2).Text, True)), 0, 0)
        frm.MinimizeBox = False
        frm.ShowDialog()
        ' A form shown with ShowDialog is not disposed on close, so it is disposed explicitly
        ' here.
        frm.Dispose()
    End Sub

End Class
