Imports FarPoint.Win.Spread
Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    Private Sub ctm복사쓰기앞_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm복사쓰기앞.Click
        ' The two copy handlers differ only in the mode string given to F줄삽입: "Copy" here, "Copy2"
        ' in ctm복사쓰기뒤_Click.
        F줄삽입(wmc, wmd, "Copy", False)
    End Sub
    Private Sub ctm복사쓰기뒤_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm복사쓰기뒤.Click
        F줄삽입(wmc, wmd, "Copy2", False)
    End Sub
    Private Sub ctm리스트취소_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm리스트취소.Click
        ' Cancelling the list and cancelling recent trades (ctm최근거래취소_Click) both make the same F다음줄이동(True,
        ' True) call.
        F다음줄이동(True, True)
    End Sub
    Private Sub ctm전표수정내역조회_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm전표수정내역조회.Click
        ' The voucher history opens only when the check for code 10052 returns False.
        If ILUTIL.gCODE_CHECK_CONT(10052) Then Return
        Dim n As Integer
        n = F줄번호(fpS.ActiveRowIndex)
        Dim mJun As String
        ' The voucher number is read as text, because only the part after its '-' is used.
        mJun = fpS.Cells(L2(n), f2.pos("전표번호", True, True)).Text
        Dim p As Integer
        ' If drAT gives a positive position p for '-', the text from p + 1 on is converted with
        ' drVAL and used as the voucher number. For example, with a 1-based position, "12-345"
        ' gives p = 3 and the text "345". A number without a dash shows a notice instead.
        p = util.drAT("-", mJun, False)
        If p > 0 Then
            Dim d As New Jun_History
            d.F전표히스토리인쇄(CInt(util.drVAL(util.SUBS(mJun, p + 1, 10000000), True)), "", "")
        Else
            util.SIGN("선택한 전표번호는 수정내역 조회가 불가능한 형식입니다.", 2, "전표번호 확인바람", True, False, True)
        End If
    End Sub
    Private Sub ctm전표삭제내역조회_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm전표삭제내역조회.Click
        Dim d As New Jun_History
        ' The argument -1 stands in for a voucher number. Selection relies entirely on the filter:
        ' entries whose 수정일자 equals the screen's mDate and whose 수정구분 is not 1.
        d.F전표히스토리인쇄(-1, "수정일자=" & mDate & " AND 수정구분<>1", "")
    End Sub
    Private Sub ctm거래처최근거래_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm거래처최근거래.Click
        ' Each lookup handler first checks its own menu code. This one continues only when the
        ' check for 10056 returns True.
        If Not ILUTIL.gCODE_CHECK_CONT(10056) Then Return
        Dim i As Integer
        Dim n As Integer
        n = F줄번호(fpS.ActiveRowIndex)
        ' The value in the output-customer cell is used as an integer code. Zero or a negative
        ' value means no customer, and the notice in the Else branch is shown.
        i = fpS.Cells(L1(n), f.pos("출력거래처코드", True, True)).Value
        If i > 0 Then
            ' The wait cursor is set before the history form is built, so it shows while that form
            ' loads.
            Cursor.Current = Cursors.WaitCursor
            Dim d As New GUR_HIS(i, 0)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 거래처가 없습니다.", 2, "거래처를 선택바람", True, False, True)
        End If
    End Sub
    Private Sub ctm품목최근거래_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm품목최근거래.Click
        If Not ILUTIL.gCODE_CHECK_CONT(10060) Then Return
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        ' The item code alone decides whether the item history opens. The customer column is read
        ' but is not used to open the form.
        j = fpS.Cells(L1(m), f.pos("품목코드", True, True)).Value
        i = fpS.Cells(L1(m), f.pos("출력거래처코드", True, True)).Value
        If j > 0 Then
            Cursor.Current = Cursors.WaitCursor
            Dim d As New ITEM_HIS(j)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 품목이 없습니다.", 2, "품목을 선택바람", True, False, True)
        End If
    End Sub
    Private Sub ctm거래처품목최근거래_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm거래처품목최근거래.Click
        If Not ILUTIL.gCODE_CHECK_CONT(10064) Then Return
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        j = fpS.Cells(L1(m), f.pos("품목코드", True, True)).Value
        i = fpS.Cells(L1(m), f.pos("출력거래처코드", True, True)).Value
        ' Both the customer code and the item code must be positive. If either is zero, the
        ' combined lookup is refused with the notice below.
        If i > 0 And j > 0 Then
            Cursor.Current = Cursors.WaitCursor
            ' GUR_HIS gets a nonzero second argument here, while the customer-only history (ctm거래처최근거래_Click)
            ' passes 0.
            Dim d As New GUR_HIS(i, j)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("특정거래처의 특정품목을 한번에 조회하실 수 없습니다.", 2, "전환 후 확인바람", True, False, True)
        End If
    End Sub
    Private Sub ctm거래처원장_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm거래처원장.Click
        ' The customer ledger opens only when the check for code 10068 returns False.
        If ILUTIL.gCODE_CHECK_CONT(10068) Then Return
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        j = fpS.Cells(L1(m), f.pos("거래처ID", True, True)).Value
        i = fpS.Cells(L1(m), f.pos("출력거래처코드", True, True)).Value
        If i > 0 Then
            Dim d As New GURMAN
            ' The ledger form receives the customer through its mCust field and is flagged modal
            ' before ShowDialog.
            d.mCust = i
            d.is모달폼 = True
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 거래처가 없습니다.", 2, "거래처를 선택바람", True, False, True)
        End If
    End Sub
    Private Sub ctm품목원장_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm품목원장.Click
        If Not ILUTIL.gCODE_CHECK_CONT(10072) Then Return
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        j = fpS.Cells(L1(m), f.pos("품목코드", True, True)).Value
        i = fpS.Cells(L1(m), f.pos("출력거래처코드", True, True)).Value
        If j > 0 Then
            Dim d As New ITEMWON
            ' The item ledger receives its item through the al품목코드기억 list, not a constructor
            ' argument, and exactly one code is added here.
            d.al품목코드기억.Add(j)
            d.is모달폼 = True
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 품목이 없습니다.", 2, "품목을 선택바람", True, False, True)
        End If
    End Sub
    Private Sub ctm거래처조회_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm거래처조회.Click
        If Not ILUTIL.gCODE_CHECK_CONT(10076) Then Return
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        j = fpS.Cells(L1(m), f.pos("거래처ID", True, True)).Value
        i = fpS.Cells(L1(m), f.pos("출력거래처코드", True, True)).Value
        If i > 0 Then
            Dim d As Form
            ' MainUt.F거래처화면 returns the form to show. The mode string decides whether it views
            ' ("거래처조회") or edits ("거래처수정") the customer.
            d = MainUt.F거래처화면("거래처조회", i, 0, 0)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 거래처가 없습니다.", 2, "거래처를 선택바람", True, False, True)
        End If
    End Sub
    Private Sub ctm품목조회_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm품목조회.Click
        If Not ILUTIL.gCODE_CHECK_CONT(10080) Then Return
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        j = fpS.Cells(L1(m), f.pos("품목코드", True, True)).Value
        i = fpS.Cells(L1(m), f.pos("출력거래처코드", True, True)).Value
        If j > 0 Then
            Dim d As Form
            ' Item forms come from MainUt.F품목화면 in the same way: "품목조회" views and "품목수정" (ctm품목수정_Click)
            ' edits.
            d = MainUt.F품목화면("품목조회", j, False)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 품목이 없습니다.", 2, "품목을 선택바람", True, False, True)
        End If
    End Sub
    Private Sub ctm거래처수정_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm거래처수정.Click
        If Not ILUTIL.gCODE_CHECK_CONT(10084) Then Return
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        j = fpS.Cells(L1(m), f.pos("거래처ID", True, True)).Value
        i = fpS.Cells(L1(m), f.pos("출력거래처코드", True, True)).Value
        If i > 0 Then
            Dim d As Form
            d = MainUt.F거래처화면("거래처수정", i, 0, 0)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 거래처가 없습니다.", 2, "거래처를 선택바람", True, False, True)
        End If
    End Sub
    Private Sub ctm품목수정_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm품목수정.Click
        If Not ILUTIL.gCODE_CHECK_CONT(10088) Then Return
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        j = fpS.Cells(L1(m), f.pos("품목코드", True, True)).Value
        i = fpS.Cells(L1(m), f.pos("출력거래처코드", True, True)).Value
        If j > 0 Then
            Dim d As Form
            d = MainUt.F품목화면("품목수정", j, False)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 품목이 없습니다.", 2, "품목을 선택바람", True, False, True)
        End If
    End Sub
    Private Sub ctm대체거래처수정_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm대체거래처수정.Click
        If ILUTIL.gCODE_CHECK_CONT(10092) Then Return
        Dim i As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        ' The substitute-customer handlers take their code from the 대체거래처 column instead of
        ' 출력거래처코드. Otherwise they mirror the customer handlers.
        i = fpS.Cells(L1(m), f.pos("대체거래처", True, True)).Value
        If i > 0 Then
            Dim d As Form
            d = MainUt.F거래처화면("거래처수정", i, 0, 0)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 거래처가 없습니다.", 2, "거래처를 선택바람", True, False, True)
        End If
    End Sub
    Private Sub ctm대체거래처조회_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm대체거래처조회.Click
        If ILUTIL.gCODE_CHECK_CONT(10096) Then Return
        Dim i As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        i = fpS.Cells(L1(m), f.pos("대체거래처", True, True)).Value
        If i > 0 Then
            Dim d As Form
            d = MainUt.F거래처화면("거래처조회", i, 0, 0)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 거래처가 없습니다.", 2, "거래처를 선택바람", True, False, True)
        End If
    End Sub
    Private Sub ctm대체거래처원장_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm대체거래처원장.Click
        ' The substitute-customer ledger continues only when the check for 10100 returns True.
        If Not ILUTIL.gCODE_CHECK_CONT(10100) Then Return
        Dim i As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        i = fpS.Cells(L1(m), f.pos("대체거래처", True, True)).Value
        If i > 0 Then
            Dim d As New GURMAN
            d.mCust = i
            d.is모달폼 = True
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 거래처가 없습니다.", 2, "거래처를 선택바람", True, False, True)
        End If
    End Sub
    Private Sub ctm대체거래처최근거래_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm대체거래처최근거래.Click
        If ILUTIL.gCODE_CHECK_CONT(10104) Then Return
        Dim i As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        i = fpS.Cells(L1(m), f.pos("대체거래처", True, True)).Value
        If i > 0 Then
            Cursor.Current = Cursors.WaitCursor
            Dim d As New GUR_HIS(i, 0)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("선택하신 거래처가 없습니다.", 2, "거래처를 선택바람", True, False, True)
        End If
    End Sub
    Private Sub ctm대체거래처품목최근거래_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm대체거래처품목최근거래.Click
        If ILUTIL.gCODE_CHECK_CONT(10108) Then Return
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        m = F줄번호(fpS.ActiveRowIndex)
        j = fpS.Cells(L1(m), f.pos("품목코드", True, True)).Value
        i = fpS.Cells(L1(m), f.pos("대체거래처", True, True)).Value
        ' As in ctm거래처품목최근거래_Click, both codes must be positive, but the customer here is the substitute
        ' customer.
        If i > 0 And j > 0 Then
            Cursor.Current = Cursors.WaitCursor
            Dim d As New GUR_HIS(i, j)
            d.MinimizeBox = False
            d.ShowDialog()
        Else
            util.SIGN("특정거래처의 특정품목을 한번에 조회하실 수 없습니다.", 2, "전환 후 확인바람", True, False, True)
        End If
    End Sub
    Private Sub ctm최근거래취소_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm최근거래취소.Click
        F다음줄이동(True, True)
    End Sub
    Private Sub ctm작업전환1_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm작업전환1.Click
        ' The menu item's caption is the mode key. F작업전환 matches it against "전표일자", "거래처", "전표번호"
        ' and "거래처전표번호".
        F작업전환(ctm작업전환1.Text)
    End Sub
    Private Sub ctm작업전환2_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm작업전환2.Click
        F작업전환(ctm작업전환2.Text)
    End Sub
    Private Sub ctm작업전환3_Click( _
    ByVal a As System.Object, _
    ByVal b As System.EventArgs) Handles ctm작업전환3.Click
        F작업전환(ctm작업전환3.Text)
    End Sub
    Private Sub F작업전환( _
    ByVal a As String)
        ' Switches the entry mode to the one named by a, taking its customer and voucher number
        ' from the selected row. Runs only when the check for code 10112 returns True.
        If Not ILUTIL.gCODE_CHECK_CONT(10112) Then Return
        ' A failed same-day check only warns and clears m변경됨. The switch still goes ahead.
        If m변경됨 AndAlso Not F일자확인(util.CTOD(Me.mDate)) Then
            util.SIGN("당일 자료가 아닙니다", 2, "확인바람", True, False, True)
            m변경됨 = False
        End If
        ' A connection is opened just for F저장. If F저장 returns False, the switch is abandoned.
        ' Either way, the connection is closed before any cell is read.
        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        cn.Open()
        If Not F저장(cn) Then
            cn.Close()
            Return
        End If
        cn.Close()
        ' Customer ID, customer name and voucher number are all read from the selected row up
        ' front. Each case then uses only the values it needs.
        Dim 행 As Integer, 거래처 As Integer, 거래처명 As String, 전표번호 As Integer
        행 = F줄번호(fpS.ActiveRowIndex)
        With fpS
            거래처 = .Cells(L1(행), f.pos("거래처ID", True, True)).Value
            거래처명 = .Cells(L1(행), f.pos("거래처", True, True)).Text
            전표번호 = .Cells(L1(행), f.pos("전표번호", True, True)).Value
        End With
        m선택전표읽기 = True
        Dim n As Integer
        Select Case a
        ' Date mode needs no row data, so only n is set.
        Case "전표일자"
            n = 1
        Case "거래처"
            ' A zero customer ID stops the switch, leaving both cb입력구분 and the header fields
            ' unchanged.
            If 거래처 = 0 Then
                util.SIGN("거래처가 없어서 전환되지 않습니다. note: 대체거래처입력시에는 대체거래처로 전환됨.", 2, "확인바람", True, False, True)
                Return
            End If
            n = 2
            Me.mCust = 거래처
            Me.mCustName = 거래처명
            wlb = util.NullToNum(DBUtil.GuraeRead("거래처ID", Me.mCust, False, False))
            wlc = util.NullToNum(DBUtil.GuraeRead("구구", Me.mCust, False, False))

            ' The customer becomes fixed: its name fills both the text box and the label, the
            ' label replaces the text box, and the lookup button is disabled.
            tb거래처.Text = Me.mCustName
            lb거래처.Text = Me.mCustName
            bt상호.Enabled = False
            tb거래처.Visible = False
            lb거래처.Visible = True
        Case "전표번호"
            If 전표번호 = 0 Then
                util.SIGN("전표번호가 없어서 전환되지 않습니다", 2, "확인바람", True, False, True)
                Return
            End If
            n = 3
            ' Setting NumericUpDown.Value outside its Minimum–Maximum range raises an exception,
            ' so the voucher number must fall within the control's limits.
            UpDownNO.Value = 전표번호
            Me.mJunNo = 전표번호
        Case "거래처전표번호"
            ' The voucher number is checked before the customer, so a row missing both shows only
            ' the voucher notice.
            If 전표번호 = 0 Then
                util.SIGN("전표번호가 없어서 전환되지 않습니다", 2, "확인바람", True, False, True)
                Return
            End If
            If 거래처 = 0 Then
                util.SIGN("거래처가 없어서 전환되지 않습니다. note: 대체거래처입력시에는 대체거래처로 전환됨.", 2, "확인바람", True, False, True)
                Return
            End If
            n = 4
            Me.mCust = 거래처
            Me.mCustName = 거래처명
            wlb = util.NullToNum(DBUtil.GuraeRead("거래처ID", Me.mCust, False, False))
            wlc = util.NullToNum(DBUtil.GuraeRead("구구", Me.mCust, False, False))

            tb거래처.Text = Me.mCustName
            lb거래처.Text = Me.mCustName
            bt상호.Enabled = False
            tb거래처.Visible = False
            lb거래처.Visible = True

            UpDownNO.Value = 전표번호
            Me.mJunNo = 전표번호
        End Select
        ' n maps to the combo index as n - 1. For example, "거래처" gives n = 2 and selects index 1.
        ' A caption matching no case leaves n at 0, so the index becomes -1 and the selection is
        ' cleared.
        cb입력구분.SelectedIndex = n - 1
    End Sub

    ''' <summary>
    ''' Paste and file writing need entries in the copy buffer wmc, as F전표입력사용 sets them.
    ''' </summary>
    Private Sub ct리스트_Popup(ByVal a As Object, ByVal b As System.EventArgs) Handles ct리스트.Popup
        ctm붙여넣기.Enabled = ctm복사읽기.Enabled AndAlso wmc IsNot Nothing AndAlso wmc.Count > 0
        ctm화일쓰기.Enabled = ctm붙여넣기.Enabled
    End Sub

    ''' <summary>
    ''' After a Yes the edits not yet saved are dropped and the entries are read again through F전표읽기.
    ''' </summary>
    Private Sub ctm다시읽기_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm다시읽기.Click
        If MsgBox("전표를 다시 읽으시겠습니까?", MsgBoxStyle.YesNo, "다시읽기") = MsgBoxResult.No Then Exit Sub
        m변경됨 = False
        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        Try
            cn.Open()
            F전표읽기(cn, "") : F전표입력사용(cn, True)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' An entry takes two sheet rows, so a blank entry is two rows put in front of the active
    ''' entry; wno then numbers and prepares the entries from there on.
    ''' </summary>
    Private Sub ctm빈줄삽입_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm빈줄삽입.Click
        Dim n As Integer = F줄번호(fpS.ActiveRowIndex)
        fpS.AddRows(L1(n), 2)
        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        Try
            cn.Open()
            wno(cn, n, -1, False)
        Finally
            cn.Close()
        End Try
        m변경됨 = True
        F줄이동(n)
    End Sub

    ''' <summary>
    ''' First and last entry a 삭제 or 복사읽기 item covers: from the first entry to the active one,
    ''' from the active one to the last, all of them, or (선택, and bt삭제) the entries with a selected
    ''' row, the active entry when none is selected.
    ''' </summary>
    Private Function F범위(ByVal a As Object) As Integer()
        Dim n As Integer = F줄번호(fpS.ActiveRowIndex)
        If a Is ctm삭제처음부터 Or a Is ctm복사읽기처음부터 Then Return New Integer() {0, n}
        If a Is ctm삭제끝까지 Or a Is ctm복사읽기끝까지 Then Return New Integer() {n, F줄수() - 1}
        If a Is ctm삭제전체 Or a Is ctm복사읽기전체 Then Return New Integer() {0, F줄수() - 1}
        Dim 시작 As Integer = -1, 끝 As Integer = -1
        For mR As Integer = 0 To F줄수() - 1
            If fpS.IsSelected(L1(mR), 0) Or fpS.IsSelected(L2(mR), 0) Then
                If 시작 = -1 Then 시작 = mR
                끝 = mR
            End If
        Next
        If 시작 = -1 Then 시작 = n : 끝 = n
        Return New Integer() {시작, 끝}
    End Function

    ''' <summary>
    ''' One sheet row as an array over all columns: the texts for the copy buffer, the values for the
    ''' deleted lists.
    ''' </summary>
    Private Function F행자료(ByVal row As Integer, ByVal is텍스트 As Boolean) As Object()
        Dim ar(fpS.ColumnCount - 1) As Object
        For k As Integer = 0 To fpS.ColumnCount - 1
            If is텍스트 Then ar(k) = fpS.Cells(row, k).Text Else ar(k) = fpS.Cells(row, k).Value
        Next
        Return ar
    End Function

    ''' <summary>
    ''' Fills the copy buffer with the covered entries: wmc gets their first rows and wmd their
    ''' second rows, which the paste items and ctm화일쓰기_Click read.
    ''' </summary>
    Private Sub ctm복사읽기_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm복사읽기선택.Click, ctm복사읽기처음부터.Click, ctm복사읽기끝까지.Click, ctm복사읽기전체.Click
        Dim r() As Integer = F범위(a)
        wmc = New ArrayList : wmd = New ArrayList
        For mR As Integer = r(0) To r(1)
            wmc.Add(F행자료(L1(mR), True))
            wmd.Add(F행자료(L2(mR), True))
        Next
    End Sub

    ''' <summary>
    ''' Removes the covered entries after a Yes. Their rows go to m삭제L1자료 and m삭제L2자료, the pair that
    ''' m삭제취소종료처리 takes.
    ''' </summary>
    Private Sub ctm삭제_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm삭제선택.Click, ctm삭제처음부터.Click, ctm삭제끝까지.Click, ctm삭제전체.Click, bt삭제.Click
        If F줄수() = 0 Then Exit Sub
        Dim r() As Integer = F범위(a)
        If MsgBox("선택된 행을 삭제하시겠습니까?", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then Exit Sub
        For mR As Integer = r(1) To r(0) Step -1
            m삭제L1자료.Add(F행자료(L1(mR), False))
            m삭제L2자료.Add(F행자료(L2(mR), False))
            fpS.RemoveRows(L1(mR), 2)
        Next
        fpS.ClearSelection()
        m변경됨 = True
        If F줄수() = 0 Then F줄추가(m거래처키강제, True)
        If F줄수() > 0 Then F줄이동(Math.Min(r(0), F줄수() - 1))
    End Sub

    ''' <summary>
    ''' Reads a sheet file that ctm화일쓰기_Click wrote back into the copy buffer: even rows into wmc, odd rows into
    ''' wmd, over the columns of this sheet.
    ''' </summary>
    Private Sub ctm화일읽기_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm화일읽기.Click
        Dim ff As New FarPoint.Win.Spread.FpSpread
        Dim fs As New FarPoint.Win.Spread.SheetView : ff.Sheets.Add(fs)
        fs.DefaultStyle.CellType = util_Farpoint.TxtCell
        Dim oD As New System.Windows.Forms.OpenFileDialog
        oD.FileName = "거래처정리"
        oD.Filter = "Farpoint스프레드시트(*.sxml)|*.sxml"
        Try
            If oD.ShowDialog() = System.Windows.Forms.DialogResult.OK AndAlso oD.FileName.Trim() <> "" Then
                FarPoint.Win.Spread.Model.SpreadSerializer.OpenXml(ff, oD.FileName)
                wmc = New ArrayList : wmd = New ArrayList
                For j As Integer = 0 To fs.RowCount \ 2 - 1
                    Dim s1(fpS.ColumnCount - 1) As Object, s2(fpS.ColumnCount - 1) As Object
                    For k As Integer = 0 To fpS.ColumnCount - 1
                        s1(k) = fs.Cells(j * 2, k).Text
                        s2(k) = fs.Cells(j * 2 + 1, k).Text
                    Next
                    wmc.Add(s1) : wmd.Add(s2)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
