''' <summary>
''' A year-end carry-over dialog built on the WinForms designer part. Form_Load bounds and presets
''' the year spinner, and the button click turns the chosen year and the year before it into the
''' MYEAR and OLDYEAR fields. F강제이월실행 then builds table names from those two fields and uses one
''' open connection for the whole job. It checks the tables, copies last year's rows and zeroes
''' their monthly columns, sets the opening cash, batch-copies SEQ-keyed rows, adds month rows and
''' logs the job. The WORK field decides whether an already-done carry-over is reported and whether
''' the unit-price step opens without asking.
''' </summary>
Public Class GANGIWOLold

    ''' <summary>
    ''' Any value other than 실행 turns off both the completion notice in the early-exit branch and
    ''' the automatic unit-price step, which is then offered by a Yes/No prompt.
    ''' </summary>
    Public WORK As String = "실행"
    Public MYEAR As String
    Public OLDYEAR As String
    Public mDate As String = ""
    ''' <summary>
    ''' The has… fields hold table names, each a fixed prefix plus MYEAR or OLDYEAR, filled at the
    ''' start of F강제이월실행.
    ''' </summary>
    Dim has이전년월I As String
    Dim has당해연도I As String
    Dim has이전년월WO As String
    Dim has당해연도WO As String
    Dim has이전년월Y As String
    Dim has당해년호SJ As String
    Dim has이전년월SS As String
    Dim has당해년호Y As String
    Dim has이전년월SJ As String
    Dim has당해연도SJ As String
    Public sender As Object
    Public e As EventArgs


    Private Sub newYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles newYear.ValueChanged
        ' Keeps the read-only previous-year box one below the chosen year.
        tbOldYear.Text = newYear.Value - 1
        If newYear.Value <= YEAR(x가상시계) Then
            lbAlert.Visible = True
        Else
            lbAlert.Visible = False
        End If
    End Sub

    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Me.Close()
    End Sub
    Private Sub bt실행_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt실행.Click
        ' Both years pass through the same cYY conversion, so every table name suffix uses one
        ' format.
        MYEAR = cYY(newYear.Value)
        OLDYEAR = cYY(newYear.Value - 1)
        F강제이월실행(True)
    End Sub
    ''' <summary>
    ''' Public, so a caller can set MYEAR, OLDYEAR and WORK itself and run the carry-over without
    ''' the button.
    ''' </summary>
    Public Sub F강제이월실행(ByVal is창띄우는작업 As Boolean)
        Me.Cursor = Cursors.WaitCursor
        has당해연도I = "WOL_MI" & MYEAR
        has당해연도WO = "WOL_WO" & MYEAR
        has당해연도SJ = "WOL_SJ" & MYEAR
        has당해년호SJ = "SET_SJ" & MYEAR
        has당해년호Y = "SET_Y" & MYEAR
        has이전년월I = "WOL_MI" & OLDYEAR
        has이전년월WO = "WOL_WO" & OLDYEAR
        has이전년월SJ = "WOL_SJ" & OLDYEAR
        has이전년월Y = "SET_Y" & OLDYEAR
        has이전년월SS = "SET_SS" & OLDYEAR

        Dim conn As OleDb.OleDbConnection
        conn = New OleDb.OleDbConnection(ConnStr)
        conn.Open()
        Dim OleDbCom As OleDb.OleDbCommand
        ' When this check gives a result above -1, no table is touched and the connection is
        ' closed. With WORK set to 실행, a completion notice is then shown.
        If BooASCAN(BeTableS(conn, has이전년월I, has이전년월WO, has이전년월SJ, has이전년월Y, has이전년월SS), False) > -1 Then
            conn.Close()
            Me.Cursor = Cursors.Arrow
            If WORK = "실행" Then
                ' 이월작업 체크후 확인시 처리
                SIGN(YEAR4(OLDYEAR) & "년분 이월작업체크가 완료되었습니다.", 2, "이월작업", True, False, True)
                Exit Sub
            End If
        Else
            ' AndAlso means the user is asked only when the current-year check gives -1. Answering
            ' No stops the job before any copy.
            If BooASCAN(BeTableS(conn, has당해연도I, has당해연도WO, has당해연도SJ, has당해년호SJ), False) = -1 AndAlso _
                MsgBox("이월작업준비가 시작되는데 현재 " & YEAR4(MYEAR) & "년분 데이터가 없으므로 계속 진행하시겠습니까?", vbYesNo, "반드시 확인 바랍니다.") = vbNo Then
                conn.Close()
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
            ' 2006. 9. 4 이월시 자동으로 미수금 체크작업 수행
            Call MISUCHECK("BOOK", OLDYEAR & "년도에 대한 미수금체크가 수행되었습니다.", Nothing)
            Call MakeYearTable(conn, MYEAR, True, False)

            Try
            OleDbCom = conn.CreateCommand
            ' Each step below exits on its own failure without undoing earlier steps, since no
            ' transaction wraps them.
            Try
                OleDbCom.CommandText = "INSERT INTO " & has당해연도I & " SELECT * FROM " & has이전년월I
                OleDbCom.ExecuteNonQuery()
            Catch exp As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(exp.Message, MsgBoxStyle.Critical, "테이블체크중 에러" & has당해연도I)
                Exit Sub
            End Try

            Try
                Dim sqlStr2 As String = ""
                Dim intI As Integer
                For intI = 1 To 12
                    ' Builds ",STATMM01=0,…,STATMM12=0". The leading comma fits because ISACT=0
                    ' comes before it in the SET clause.
                    sqlStr2 = sqlStr2 & ",STATMM" & STRZERO(intI, 2) & "=0"
                Next
                OleDbCom.CommandText = "UPDATE " & has당해연도I & " SET IKSAN=0,BIMOK=0,ISACT=0" & sqlStr2
                OleDbCom.ExecuteNonQuery()
            Catch exp As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(exp.Message, MsgBoxStyle.Critical, "테이블체크중 에러초기화실패" & has당해연도I)
                Exit Sub
            End Try

            Try
                OleDbCom.CommandText = "INSERT INTO " & has당해연도SJ & " SELECT * FROM " & has이전년월SJ
                OleDbCom.ExecuteNonQuery()
            Catch exp As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(exp.Message, MsgBoxStyle.Critical, "테이블체크중 에러" & has당해연도SJ)
                Exit Sub
            End Try
            Try
                Dim sqlStr2 As String = ""
                Dim intI As Integer
                For intI = 1 To 12
                    sqlStr2 = sqlStr2 & ",MISU" & STRZERO(intI, 2) & "=0"
                Next
                OleDbCom.CommandText = "UPDATE " & has당해연도SJ & " SET MISUIP=0,BAL_PASSIP=0,MISUOUT=0" & sqlStr2
                OleDbCom.ExecuteNonQuery()
            Catch exp As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(exp.Message, MsgBoxStyle.Critical, "테이블체크중 에러초기화실패" & has당해연도SJ)
                Exit Sub
            End Try

            Try
                OleDbCom.CommandText = "INSERT INTO " & has당해연도WO & " SELECT * FROM " & has이전년월WO
                OleDbCom.ExecuteNonQuery()
            Catch exp As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(exp.Message, MsgBoxStyle.Critical, "테이블체크중 에러" & has당해연도WO)
                Exit Sub
            End Try
            Try
                Dim sqlStr2 As String = ""
                Dim intI As Integer
                For intI = 1 To 12
                    sqlStr2 = sqlStr2 & ",CDANGA" & STRZERO(intI, 2) & "=0"
                    sqlStr2 = sqlStr2 & ",IDANGA" & STRZERO(intI, 2) & "=0"
                Next
                OleDbCom.CommandText = "UPDATE " & has당해연도WO & " SET IDANGANOW=0" & sqlStr2
                OleDbCom.ExecuteNonQuery()
            Catch exp As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(exp.Message, MsgBoxStyle.Critical, "테이블체크중 에러초기화실패" & has당해연도WO)
                Exit Sub
            End Try

            Try
                ' ExecuteScalar returns the earliest month's CSHBALANCE, and NullToNum turns a
                ' missing value into a number. This runs before the SET_SJ copy below, so it reads
                ' that table as it stands now.
                OleDbCom.CommandText = "SELECT CSHBALANCE FROM SET_SJ" & MYEAR & " ORDER BY YYYYMM"
                Dim tmpBal As Decimal = NullToNum(OleDbCom.ExecuteScalar)
                F현금시작금액지정(conn, MYEAR, tmpBal)
            Catch exp As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(exp.Message, MsgBoxStyle.Critical, "SELECT..FROM SET_SJ" & MYEAR)
                Exit Sub
            End Try

            Try
                OleDbCom.CommandText = "INSERT INTO " & has당해년호SJ & " SELECT * FROM " & has이전년월Y
                OleDbCom.ExecuteNonQuery()
            Catch exp As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(exp.Message, MsgBoxStyle.Critical, "테이블체크중 에러" & has당해년호SJ)
                Exit Sub
            End Try
            Try
                Dim sqlStr2 As String = ""
                Dim intI As Integer
                For intI = 1 To 12
                    sqlStr2 = sqlStr2 & ",BAL_PASS" & STRZERO(intI, 2) & "=0"
                Next
                ' No fixed column comes before this list, so the SET clause is built with SUBS
                ' from position 2, leaving out the list's first character, its leading comma.
                OleDbCom.CommandText = "UPDATE " & has당해년호SJ & " SET " & SUBS(sqlStr2, 2, 10000000)
                OleDbCom.ExecuteNonQuery()
            Catch exp As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(exp.Message, MsgBoxStyle.Critical, "테이블체크중 에러초기화실패" & has당해년호SJ)
                Exit Sub
            End Try

            OleDbCom.CommandText = "SELECT MAX(SEQ) FROM " & has이전년월SS
            ' NullToNum turns MAX over an empty table into 0, which selects the single-statement
            ' copy below.
            Dim intMax As Integer = CInt(NullToNum(OleDbCom.ExecuteScalar))
            Dim intPos As Integer
            Try
                If intMax = 0 Then
                    OleDbCom.CommandText = "INSERT INTO " & has당해년호Y & " SELECT * FROM " & has이전년월SS
                    OleDbCom.ExecuteNonQuery()
                Else
                    ' Copies in SEQ ranges of 100000 to keep each INSERT bounded. For example,
                    ' intMax 250000 gives intPos 1, 100001 and 200001, covering SEQ 1 up to
                    ' 300000. intPos appears in the error text to show which batch failed.
                    For intPos = 1 To intMax Step 100000
                        OleDbCom.CommandText = "INSERT INTO " & has당해년호Y & " SELECT * FROM " & has이전년월SS & " WHERE SEQ >= " & intPos & " AND SEQ < " & (intPos + 100000)
                        OleDbCom.ExecuteNonQuery()
                    Next
                End If
            Catch exp As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(exp.Message, MsgBoxStyle.Critical, "테이블체크중 에러" & has당해년호Y & " : " & intPos)
                Exit Sub
            End Try

            ' The extender form is modal and shares this open connection, so the connection must
            ' stay open until it returns.
            Dim frmExtender As frmITNextender
            frmExtender = New frmITNextender("이월")
            frmExtender.conn = conn
            frmExtender.OLDYEAR = OLDYEAR
            frmExtender.MYEAR = MYEAR
            frmExtender.ShowDialog()
            ' Runs for months 1 through the current month of x가상시계, using its year, not MYEAR. A
            ' first-of-month row is added only when no WDATE in SET_DAY shares mDate's first five
            ' characters, so rerunning adds no duplicates.
            For intPos = 1 To x가상시계.Month
                mDate = cYY(x가상시계.Year) & "-" & STRZERO(intPos, 2) & "-01"
                OleDbCom.CommandText = "SELECT COUNT(*) FROM SET_DAY WHERE LEFT(WDATE,5)='" & drLEFT(mDate, 5) & "'"
                If OleDbCom.ExecuteScalar = 0 Then
                    OleDbCom.CommandText = "INSERT INTO SET_DAY (WDATE) VALUES ('" & mDate & "')"
                    OleDbCom.ExecuteNonQuery()
                End If
            Next
            ' Logs the job and runs F전체테이블 while the connection is still open. Closing comes last.
            Call F작업로그기록(conn, YEAR4(MYEAR) & "년분 이월작업", "BOOK", False, "", 0, "정상이월")
            Call F전체테이블(conn)
            Finally
            conn.Close()
            End Try
            Me.Cursor = Cursors.Arrow

            Dim MyDialogResult As DialogResult = DialogResult.No
            ' 통작업으로 이월할 경우 이작업을 자동으로 수행함
            If WORK = "실행" Then
                MyDialogResult = DialogResult.Yes
            Else
                MyDialogResult = MsgBox(YEAR4(MYEAR) & "년분 이월준비작업의 체크가 끝났습니다. 현재 업무화면으로 이동하시겠습니까?", vbYesNo, "이월작업")
            End If
            ' is작업후닫기 is always set, and is자동실행 is set only in the 실행 mode.
            If MyDialogResult = DialogResult.Yes Then
                Dim IWOL_DANGA2 As IWOL_DANGA
                IWOL_DANGA2 = New IWOL_DANGA
                IWOL_DANGA2.is작업후닫기 = True
                If WORK = "실행" Then IWOL_DANGA2.is자동실행 = True
                IWOL_DANGA2.ShowDialog()
            End If
        End If

    End Sub


    Private Sub Form_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub


    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form see Escape in Form_KeyUp even while a child control has focus.
        KeyPreview = True
        ' The allowed range is bounded above by next year on x가상시계, and below by svSTARTYEAR + 1,
        ' raised only when that fits under the maximum.
        newYear.Maximum = x가상시계.Year + 1
        If svSTARTYEAR + 1 <= newYear.Maximum Then
            newYear.Minimum = CInt(svSTARTYEAR + 1)
        End If
        ' In November or December the default is next year, otherwise the current year. Either is
        ' assigned only inside the range, because a NumericUpDown value outside it throws. For
        ' example, a November 2006 clock gives a maximum and value of 2007.
        If x가상시계.Month >= 11 Then
            If x가상시계.Year + 1 >= newYear.Minimum AndAlso x가상시계.Year + 1 <= newYear.Maximum Then newYear.Value = x가상시계.Year + 1
        Else
            If x가상시계.Year >= newYear.Minimum AndAlso x가상시계.Year <= newYear.Maximum Then newYear.Value = x가상시계.Year
        End If
        ' Set directly because ValueChanged does not fire when the preset equals the designer
        ' value of 2006.
        tbOldYear.Text = newYear.Value - 1
    End Sub


End Class
