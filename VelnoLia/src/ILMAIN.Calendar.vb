Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    Dim wmq As OleDbCommand
    Dim wmr As OleDbDataReader


    ''' <summary>
    ''' Reads the voucher rows for mDate and mJunNo and returns True at the first row whose 종류 is in
    ''' the list. In the fourth input mode it also requires a positive 거래처, loads the name and
    ''' freight fields, and locks the customer controls. It returns False when the query fails, when
    ''' no row matches, or when that mode finds no customer.
    ''' </summary>
    Private Function F전표존재확인(ByVal DB As OleDbConnection) As Boolean

        Dim A As Exception

        Cursor = Cursors.WaitCursor

        wmq = DB.CreateCommand
        ' The table name takes the first two characters of mDate, so an mDate starting "24" reads
        ' from 24IL일자타전표.
        wmq.CommandText = "SELECT * FROM " + drLEFT(mDate, 2) + "IL일자타전표 WHERE 일자= ? AND 전표번호= ?"
        wmq.Parameters.AddWithValue("@일자", mDate)
        wmq.Parameters.AddWithValue("@전표번호", mJunNo)
        Try
            wmr = wmq.ExecuteReader()
        Catch A
            MsgBox(A.Message)
            Cursor = Cursors.Arrow
            Return False
        End Try
        While wmr.Read
            Dim ChkJongryu() As Integer = {1, 2, 3, 4, 5, 6, 8, 9, 11, 12, 14, 13, 23, 15, 16, 17, 18, 19, 20, 21, 22, 23, 26, 28, 31}
            If ASCAN(ChkJongryu, wmr("종류")) > -1 Then
                mCust = wmr("거래처")
                ' Every path inside this branch returns, so the reader is closed here before the
                ' customer lookups run.
                wmr.Close()
                Cursor = Cursors.Arrow
                If cb입력구분.SelectedIndex = 3 Then
                    If mCust > 0 Then
                        mCustName = GuraeRead(gurae_fld.구분명, mCust, False, False)
                        wlb = NullToNum(GuraeRead(gurae_fld.화물지원여부, mCust, False, False))
                        wlc = NullToNum(GuraeRead(gurae_fld.화물단가_원료동, mCust, False, False))

                        tb거래처.Text = mCustName
                        lb거래처.Text = mCustName
                        bt상호.Enabled = False
                        tb거래처.Visible = False
                        lb거래처.Visible = True

                        Return True
                    End If
                    Return False            '거래처지정없음
                End If
                ' Other input modes accept the voucher without loading a customer.
                Return True
            End If
        End While
        wmr.Close()
        Cursor = Cursors.Arrow
        Return False            '출납으로 작업시작

    End Function

    Private Sub bt거래일자_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래일자.Click
        ' Assigning a different Value raises ValueChanged, which checks the date and redraws the
        ' screen.
        dt날짜.Value = x가상시계
        dt날짜.Focus()
    End Sub

    Private Sub dt날짜_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt날짜.GotFocus
        wpl()
    End Sub

    Private Sub dt날짜_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dt날짜.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' The mode is turned into a 1-based number: 1 and 2 go to F입력_상차, 3 and 4 go to
                ' F청과_창고, and any other index does nothing. F달력선택 uses the same mapping.
                Select Case cb입력구분.SelectedIndex + 1
                    Case 1, 2
                        F입력_상차(sender, e)
                    Case 3, 4
                        F청과_창고(sender, e)
                End Select
        End Select
    End Sub

    Private Sub dt날짜_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt날짜.ValueChanged
        If m전표입력사용중 Then
            ' mDate still holds the previous date here, because it is only reassigned after the
            ' checks below.
            If m변경됨 AndAlso F일자확인(CTOD(mDate)) = False Then
                SIGN("자료내용 점검요망" + ENT2 + "전표판에서 추후 검토 바랍니다.", 2, , True, False, True)
                m변경됨 = False
            End If

            Dim DB As OleDbConnection = New OleDbConnection(ConnStr)
            DB.Open()
            ' Each of the three checks below resets the picker to x가상시계 and sets m달력표시요청. Assigning
            ' Value inside this handler raises ValueChanged again for the reset date.
            If F저장(DB) Then
                ' For example, with svDAY_OVER of 3 and x가상시계 on the 10th, a date on the 14th is
                ' rejected.
                If dt날짜.Value.Date > x가상시계.AddDays(svDAY_OVER) Or dt날짜.Value.Year < svSTARTYEAR Then
                    SIGN("거래일자 지정오류" + ENT2 + "최초로 돌아갑니다.", 2, , True, False, True)
                    dt날짜.Value = x가상시계
                    m달력표시요청 = True
                End If
                ' A date in a later year than x가상시계 is accepted only when that year's table is
                ' found.
                If dt날짜.Value.Year > x가상시계.Year Then
                    If BeTable전체배열("IL일자타전표" + ENT & drLEFT(DTOC(dt날짜.Value, False, 0), 2)) = False Then
                        F작업로그기록(Me.Text, ENT2 + "재고이동 및 일지마감", False, "", 0, "FUNCTION wpe_ValueChanged ILMAIN.VB")
                        MsgBox("" + ENT & DTOC4(dt날짜.Value, False) + " -----> 는 자료가 없습니다." + ENT2 + "최초로 돌아갑니다.", MsgBoxStyle.Critical, "파일이 생성되지 않은 년도 입니다." + ENT2 + "* 올해: " + drLEFT(DTOC(dt날짜.Value, False, 0), 2))
                        dt날짜.Value = x가상시계
                        m달력표시요청 = True
                    End If
                End If
                If F날짜선택확인(True) = False Then
                    dt날짜.Value = x가상시계
                    m달력표시요청 = True
                End If
                m달력그리드.F달력표시(dt날짜.Value, False, False)
                mDate = DTOC(dt날짜.Value, False, 0)
                F작업화면표시(True)
            Else
                ' When F저장 fails, the picker goes back to the date held in mDate and the screen
                ' returns to input mode.
                dt날짜.Value = CTOD(YEAR4(mDate))
                m달력그리드.F달력표시(dt날짜.Value, False, False)
                F다음줄이동(True, True)
            End If
            DB.Close()
        End If
    End Sub

    Private Sub Fp달력_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp달력.EnterCell
    End Sub

    Private Sub Fp달력_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fp달력.SizeChanged
        ' SizeChanged can fire before m달력그리드 is assigned.
        If m달력그리드 Is Nothing Then Exit Sub
        m달력그리드.F달력SizeChanged()
    End Sub

    Private Sub Fp달력_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp달력.CellClick

        wpl()
        Dim ldX As Date
        Dim lnRow As Integer
        Dim lnCol As Integer

        lnRow = e.Row
        lnCol = e.Column

        ldX = CTOD(m달력그리드.a날짜(lnRow, lnCol))
        If F일자확인(ldX) = False Then
            ' A rejected month redraws the calendar at the picker's current date and leaves mDate
            ' unchanged.
            m달력그리드.F달력표시(dt날짜.Value, True, False)   '초점 원상회복을 위해 달력을 이니시 한다
            Exit Sub
        End If

        ' The flag on m달력그리드 is raised before the picker changes, so the ValueChanged that follows
        ' runs with it set.
        m달력그리드.is날짜이벤트금지 = True
        dt날짜.Value = ldX

        F달력선택()
    End Sub

    Private Sub F달력선택()

        Select Case cb입력구분.SelectedIndex + 1
            Case 1, 2
                ' The callees receive fresh placeholder arguments, because no real event reaches
                ' this point.
                F입력_상차(New Object, New EventArgs)
            Case 3, 4
                F청과_창고(New Object, New EventArgs)
        End Select
    End Sub

    Private Sub ctm단가처리법_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm단가처리법.Click
        Dim FC As Form
        ' An open instance found by F폼존재 is reused; otherwise a new one is created, and either way
        ' it is shown modally.
        FC = F폼존재("frm단가처리법", "")
        If FC Is Nothing Then
            FC = New frm단가처리법
        End If
        FC.WindowState = FormWindowState.Normal
        FC.MinimizeBox = False
        FC.ShowDialog()
    End Sub

    Private Sub bt기타_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt기타.Click
        wpl()
        ct기타.Show(bt기타, New Point(15, 15))
    End Sub

    ''' <summary>
    ''' When m로드완료 is set, this reads the customer and four prices from the active customer row and
    ''' writes them back through f2 positions. The mapping is 원료단가 to 관리비, 거래처단가 to 거래처제조단가, 제조단가 to
    ''' 원료단가 and 거래처제조단가 to 제조단가. F행계산 then runs on the row.
    ''' </summary>
    Private Sub wpl()
        If m전표입력사용중 = False Then Exit Sub

        Dim _Row As Integer
        Dim _Col As Integer

        _Row = F줄번호(fpS.ActiveRowIndex)
        _Col = fpS.ActiveColumnIndex

        If m로드완료 Then
            Dim GCust As Integer
            Dim GCB As Decimal              '원료단가
            Dim GCC As Decimal              '제조단가
            Dim GAB As Decimal              '거래처단가
            Dim GAC As Decimal

            ' An empty grid has no active row to read.
            If fpS.RowCount = 0 Then Exit Sub

            GCust = fpS.Cells(L1(_Row), f.pos("거래처그리드", True, True)).Value
            GCB = fpS.Cells(L1(_Row), f.pos("거래처그리드-원료단가", True, True)).Value
            GAB = fpS.Cells(L1(_Row), f.pos("거래처그리드-거래처단가", True, True)).Value
            GCC = fpS.Cells(L1(_Row), f.pos("거래처그리드-제조단가", True, True)).Value
            GAC = fpS.Cells(L1(_Row), f.pos("거래처그리드-거래처제조단가", True, True)).Value

            ' The first two writes happen only for a positive customer code.
            If GCust > 0 Then
                fpS.Cells(L2(_Row), f2.pos("거래처그리드-관리비", True, True)).Text = GCB
                fpS.Cells(L2(_Row), f2.pos("거래처그리드-거래처제조단가", True, True)).Text = GAB
            End If
            fpS.Cells(L2(_Row), f2.pos("거래처그리드-원료단가", True, True)).Text = GCC
            fpS.Cells(L2(_Row), f2.pos("거래처그리드-제조단가", True, True)).Text = GAC


            F행계산(_Row, True)
        End If

    End Sub

    Private Sub tb거래처_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' A search started by Enter always runs with wly False.
            wly = False
            Me.bt상호_Click(sender, e)
        End If
    End Sub

    Private Sub bt상호_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt상호.Click
        Dim 결과 As Object()

        If m전표입력사용중 = False Then Exit Sub

        ' The grid row is restored before the customer changes.
        wpl()

        Cursor = Cursors.WaitCursor

        If F거래처입력() = False Then
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        결과 = G_EDIT(mCust, tb거래처.Text, False, wly, False, False)          '거래처 찾기
        ' Later searches pass True until Enter clears it again.
        wly = True

        ' A positive 결과(0) means a customer was chosen, and 결과(1) holds its name.
        If 결과(0) > 0 Then
            ' One connection serves all the lookups below and is closed on both exit paths.
            Dim DB As OleDbConnection = New OleDbConnection(ConnStr)
            DB.Open()

            mCust = 결과(0)
            mCustName = 결과(1)

            wlb = NullToNum(GuraeReadFast(DB, gurae_fld.화물지원여부, mCust, False, False))
            wlc = NullToNum(GuraeReadFast(DB, gurae_fld.화물단가_원료동, mCust, False, False))

            tb거래처.Text = mCustName
            lb거래처.Text = mCustName
            bt상호.Enabled = False
            tb거래처.Visible = False
            lb거래처.Visible = True

            ' On failure, the customer fields and the locked controls stay set, but the link index
            ' and the receivable recalculation are skipped.
            If F거래처선택그리드(DB, False) = False Then
                DB.Close()
                Cursor = Cursors.Arrow
                Exit Sub
            End If

            F전표읽기(DB, "")
            F전표입력사용(DB, True)

            DB.Close()

        Else
            ' When nothing is selected, the controls stay editable for another try.
            tb거래처.Focus()
        End If
        Cursor = Cursors.Arrow
    End Sub


End Class
