Option Strict Off
Option Explicit On

''' <summary>
''' Rolls an accounting database over into a new fiscal year, with the year and options chosen on
''' this form. The Run button starts a worker thread in i이월단가생성2, which can run a daily close over
''' last year, then calls i이월단가생성 to build and fill the new year's tables (CitemAdd recalculates
''' carried account balances), and can then call i이월단가계산 for opening unit costs and run a daily
''' close over the new year. The worker and Timer1 share pPercent, tMessage, tDone and tStartSecond:
''' the worker writes progress and a done flag, and the timer ticks on the UI thread to show them.
''' CONTR switches the form between its idle and running states and is called both when work starts
''' and whenever it ends or fails.
''' </summary>
Public Class GANGIWOL
    Inherits System.Windows.Forms.Form

    Public WORK As String = F해독(6, 6, 14911)
    ''' <summary>
    ''' Two-digit year codes produced by cYY from newYear, set in bt실행_Click and again in i이월단가계산;
    ''' they are appended to table-name prefixes and built into date strings.
    ''' </summary>
    Public MYEAR, OLDYEAR As String
    Public mDate As String = ""
    ''' <summary>
    ''' Table names built at the start of i이월단가생성 by appending MYEAR or OLDYEAR to fixed prefixes;
    ''' CitemAdd depends on TABLE1 having been set there before it is called.
    ''' </summary>
    Dim OLDTABLE0, TABLE0, OLDTABLE1, TABLE1, OLDTABLE3, TABLE3, OLDTABLE4, TABLE4, OLDTABLE2, TABLE2 As String
    Dim mThread As System.Threading.Thread
    ''' <summary>
    ''' Milestone reached by the worker; tPersentC copies it into PBar1 only while it does not
    ''' exceed PBar1.Maximum.
    ''' </summary>
    Dim pPercent As Integer
    ''' <summary>
    ''' Set by the worker as its last step; the next Timer1 tick sees it and calls CONTR(False),
    ''' which also clears it again.
    ''' </summary>
    Dim tDone As Boolean
    ''' <summary>
    ''' Elapsed-time base in seconds from ToSECOND, taken by CONTR(True) and subtracted on every
    ''' timer tick.
    ''' </summary>
    Dim tStartSecond As Integer
    Dim tMessage As String = ""
    ''' <summary>
    ''' Stays False while Load sets the combo's initial index, so cb재고평가법_SelectedIndexChanged does
    ''' not write that value back to settings.
    ''' </summary>
    Dim 바로실행 As Boolean = False
    ''' <summary>
    ''' Befor_CFG is the settings key and Onece_CFG its default value; Work_CFG keeps the value read
    ''' at load so the closing handler can write only when it has changed.
    ''' </summary>
    Dim Befor_CFG, Onece_CFG, Work_CFG As String
    Public sender As Object
    Public e As System.EventArgs

    ''' <summary>
    ''' The settings key and default are assigned before InitializeComponent, so they are ready for
    ''' Load.
    ''' </summary>
    Sub New()
        Befor_CFG = F해독(0, 0, 14912)
        Onece_CFG = F해독(1, 5, 14937)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds a one-character flag from the daily-close checkbox, stores it under Befor_CFG only if
    ''' it differs from the value read at load, then stops a worker thread if one was ever created.
    ''' </summary>
    Private Sub GANGIWOL_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim SS As String = ""
        SS = SS & StrIF(ck일결산실행.Checked, F해독(7, 5, 14958), F해독(2, 11, 14963))
        If Work_CFG <> SS Then
            cfg(Befor_CFG, SS)
        End If
        If Not mThread Is Nothing Then
            mThread.Abort()
        End If
    End Sub

    ''' <summary>
    ''' Sets colours, picks a default target year within the allowed range, fills the
    ''' valuation-method list and restores the daily-close option.
    ''' </summary>
    Private Sub GANGIWOL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-------------------------------------------------------
        Me.KeyPreview = True
        '-------------------------------------------------------
        If cfgFCOLOR = 0 Then
            ' A zero colour setting keeps the system colour; otherwise the configured background
            ' is applied and the run button is restyled to match.
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg가변창바탕색
            F버튼색상처리(Me.BackColor, New System.Windows.Forms.Button() {bt실행, bt실행})
        End If
        Me.ListBox2.BackColor = Me.BackColor
        '-------------------------------------------------------
        newYear.Maximum = x가상시계.Year + 1
        ' The minimum is raised to the year after svSTARTYEAR only when that still fits under the
        ' maximum, so the range stays ordered.
        If (svSTARTYEAR + 1) <= newYear.Maximum Then newYear.Minimum = (svSTARTYEAR + 1)
        ' From November on, the default is next year: a clock in November 2023 gives 2024, one in
        ' October gives 2023, and each choice applies only if it falls inside the allowed range.
        If x가상시계.Month >= 11 Then
            If (x가상시계.Year + 1) >= newYear.Minimum AndAlso (x가상시계.Year + 1) <= newYear.Maximum Then
                newYear.Value = (x가상시계.Year + 1)
            End If
        Else
            If x가상시계.Year >= newYear.Minimum AndAlso x가상시계.Year <= newYear.Maximum Then
                newYear.Value = (x가상시계.Year)
            End If
        End If
        ' The old year is always shown as the new year minus one; newYear_ValueChanged keeps it
        ' that way afterwards.
        tbOldYear.Text = (newYear.Value - 1)
        cb재고평가법.DataSource = New String() {F해독(3, 12, 14990), F해독(10, 8, 14996), F해독(5, 11, 14998), F해독(11, 10, 15038), F해독(10, 15, 15013)}
        ' svFJEGOGUM is one-based and the combo index zero-based, so a setting of 2 selects the
        ' second entry.
        cb재고평가법.SelectedIndex = svFJEGOGUM - 1
        cb재고평가법.Enabled = False  '차기는 수동변경하는 것보다 자동변경이 바람직.
        '-------------------------------------------------------
        lb안내.Text = ""
        '-------------------------------------------------------
        Work_CFG = cfgRead(Befor_CFG, Onece_CFG, "")
        ' An empty stored value falls back to the default; only the first character then decides
        ' the daily-close checkbox.
        If Work_CFG = "" Then Work_CFG = Onece_CFG
        ck일결산실행.Checked = BooIF(SUBS(Work_CFG, 1, 1) = F해독(15, 4, 15096), True, False)
        '--------
        바로실행 = True
    End Sub

    Private Sub newYear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newYear.ValueChanged
        tbOldYear.Text = (newYear.Value - 1)
        If newYear.Value <= YEAR(x가상시계) Then
        End If
    End Sub

    ''' <summary>
    ''' Once Load has finished, a change of method is written to both the global svFJEGOGUM and the
    ''' stored settings, turning the index back into the one-based code.
    ''' </summary>
    Private Sub cb재고평가법_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb재고평가법.SelectedIndexChanged
        If 바로실행 = False Then Exit Sub
        svFJEGOGUM = cb재고평가법.SelectedIndex + 1
        Initial.svWrite(F해독(10, 7, 15102), PSTR(svFJEGOGUM), True, "")
    End Sub

    ''' <summary>
    ''' The button caption doubles as state: CONTR sets the idle caption, which closes the form
    ''' here, and the running caption, which aborts the worker and returns the controls to idle.
    ''' </summary>
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        If bt종료.Text.Trim = F해독(0, 4, 8200) Then
            Me.Close()
        Else
            mThread.Abort()
            CONTR(False)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, locks the controls through CONTR(True) so Timer1 starts, and runs the
    ''' whole job on a new thread so the form can keep repainting.
    ''' </summary>
    Private Sub bt실행_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt실행.Click
        MYEAR = cYY(CInt(newYear.Value))
        OLDYEAR = cYY(CInt(newYear.Value - 1))
        '-------------------------------------------------------
        If MsgBox(F해독(0, 14, 15138) & YEAR4(MYEAR) & F해독(0, 3, 15186), MsgBoxStyle.YesNo, F해독(4, 0, 15236)) = MsgBoxResult.No Then
            Exit Sub
        End If
        '-------------------------------------------------------
        CONTR(True)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        mThread = New System.Threading.Thread(AddressOf i이월단가생성2)
        mThread.Start()
    End Sub

    ''' <summary>
    ''' Progress runs in eight milestones matching PBar1.Maximum. Every failing step restores the
    ''' cursor and controls, shows the error and returns False, leaving whatever earlier steps
    ''' already wrote to the database.
    ''' </summary>
    Private Function i이월단가생성(ByVal 바로실행 As Boolean) As Boolean
        Dim i As Integer
        Dim FieldInc As String
        Dim maxidx As String
        Dim SQL As String
        Dim lngRESULT As Integer

        tSetBar(8, 0)
        pPercent = 0
        '============================================================================
        TABLE0 = F해독(0, 13, 15256) & MYEAR
        TABLE1 = F해독(0, 2, 15278) & MYEAR
        TABLE2 = F해독(0, 0, 15287) & MYEAR
        TABLE3 = F해독(10, 13, 15287) & MYEAR
        TABLE4 = F해독(1, 8, 15290) & MYEAR
        OLDTABLE0 = F해독(0, 5, 15299) & OLDYEAR
        OLDTABLE1 = F해독(10, 4, 15307) & OLDYEAR
        OLDTABLE2 = F해독(10, 5, 15314) & OLDYEAR
        OLDTABLE3 = F해독(0, 19, 15370) & OLDYEAR
        OLDTABLE4 = F해독(10, 12, 15321) & OLDYEAR
        '============================================================================
        Dim conn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(ConnStr)
        conn.Open()
        Dim oCmd As System.Data.OleDb.OleDbCommand = conn.CreateCommand()
        ' BeTableS reports a flag per table name, and BooASCAN finds the first False; if any of
        ' last year's five tables is missing, the run stops before anything is written.
        If BooASCAN(BeTableS(conn, New String() {OLDTABLE0, OLDTABLE1, OLDTABLE2, OLDTABLE3, OLDTABLE4}), False) > -1 Then
            conn.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            CONTR(False)
            SIGN(YEAR4(OLDYEAR) & F해독(5, 15, 15377), 2, F해독(2, 15, 15434), True, False, True)
            Return False
        End If
        If BooASCAN(BeTableS(conn, New String() {TABLE0, TABLE1, TABLE2, TABLE3}), False) = -1 Then
        End If
        '============================================================================
        pPercent = 1
        tExecuteMessage("")
        tExecuteMessage(F해독(19, 12, 15476) & YEAR4(OLDYEAR))
        '============================================================================
        For i = 1 To 12
            mDate = OLDYEAR & F해독(2, 10, 15492) & STRZERO(i, 2) & F해독(2, 9, 15498)
            '------------------------------------------------------------------------
            oCmd.CommandText = F해독(15, 1, 15510) & drLEFT(mDate, 5) & F해독(4, 13, 15631)
            If oCmd.ExecuteScalar = 0 Then '조회건수
                oCmd.CommandText = F해독(18, 15, 15637) & mDate & F해독(0, 16, 15673)
                oCmd.ExecuteNonQuery()
            End If
        Next
        '=============================================================================
        conn.Close()
        ' This check runs after the connection is closed and is handed the old year's code.
        MISUCHECK(F해독(15, 9, 15457), OLDYEAR & F해독(2, 1, 15906), Nothing)
        tExecuteMessage(F해독(5, 11, 15915) & YEAR4(OLDYEAR))
        pPercent = 2
        '=============================================================================
        tExecuteMessage("")
        tExecuteMessage(F해독(1, 9, 15966) & YEAR4(MYEAR))
        conn.Open()
        ' The connection is reopened because it was closed before the check above; MakeYearTable
        ' then builds the new year's tables on it before any copying.
        MakeYearTable(conn, MYEAR, True, True)
        tExecuteMessage(F해독(23, 10, 15995) & YEAR4(MYEAR))
        Try
            ' First copy: the new TABLE0 is filled from OLDTABLE0; each following block follows
            ' the same copy-then-update pattern for another table.
            oCmd.CommandText = F해독(15, 8, 16035) & TABLE0 & F해독(22, 9, 16095) & OLDTABLE0
            oCmd.ExecuteNonQuery()
        Catch vErr As Exception
            '===============================================
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            CONTR(False)
            conn.Close()
            MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(20, 1, 16101) & TABLE0)
            Return False
            '===============================================
        End Try
        '============================================================================
        Try
            FieldInc = ""
            ' Builds one SQL fragment per month, 01 to 12, so a single statement updates all
            ' twelve monthly columns of the copied rows.
            For i = 1 To 12
                FieldInc = FieldInc & F해독(8, 9, 16123) & STRZERO(i, 2) & F해독(1, 8, 16135)
            Next
            oCmd.CommandText = F해독(15, 0, 16143) & TABLE0 & F해독(8, 14, 16186) & FieldInc
            oCmd.ExecuteNonQuery()
        Catch vErr As Exception
            '===============================================
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            CONTR(False)
            conn.Close()
            MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(20, 1, 16227) & TABLE0)
            Return False
            '===============================================
        End Try
        '============================================================================
        Try
            ' TABLE2 is filled from OLDTABLE2 and then has its twelve monthly columns updated the
            ' same way.
            oCmd.CommandText = F해독(1, 5, 16257) & TABLE2 & F해독(1, 13, 16285) & OLDTABLE2
            oCmd.ExecuteNonQuery()
        Catch vErr As Exception
            '===============================================
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            CONTR(False)
            conn.Close()
            MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(20, 1, 16317) & TABLE2)
            Return False
            '===============================================
        End Try
        '-------------------------------------------------------------------------
        Try
            FieldInc = ""
            For i = 1 To 12
                FieldInc = FieldInc & F해독(11, 1, 16337) & STRZERO(i, 2) & F해독(9, 14, 16345)
            Next
            oCmd.CommandText = F해독(10, 5, 16353) & TABLE2 & F해독(1, 7, 16369) & FieldInc
            oCmd.ExecuteNonQuery()
        Catch vErr As Exception
            '===============================================
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            CONTR(False)
            conn.Close()
            MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(20, 1, 16399) & TABLE2)
            Return False
            '===============================================
        End Try
        '============================================================================
        Try
            ' TABLE1 is filled from OLDTABLE1 before CitemAdd later updates it row by row.
            oCmd.CommandText = F해독(8, 10, 16417) & TABLE1 & F해독(7, 13, 16431) & OLDTABLE1
            oCmd.ExecuteNonQuery()
        Catch vErr As Exception
            '===============================================
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            CONTR(False)
            conn.Close()
            MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(20, 1, 16488) & TABLE1)
            Return False
            '===============================================
        End Try
        Try
            FieldInc = ""
            ' Each month adds two fragments, so the update touches two columns per month, 24 in
            ' all.
            For i = 1 To 12
                FieldInc = FieldInc & F해독(12, 11, 16506) & STRZERO(i, 2) & F해독(7, 11, 16512)
                FieldInc = FieldInc & F해독(12, 6, 16518) & STRZERO(i, 2) & F해독(7, 9, 16524)
            Next
            oCmd.CommandText = F해독(6, 0, 16444) & TABLE1 & F해독(10, 14, 16537) & FieldInc
            oCmd.ExecuteNonQuery()
            maxidx = ""
            ' Collects the indexes, from 1 upward, of GURARR entries whose first four characters
            ' compare greater than a fixed string, and the trailing comma is cut off: indexes 3
            ' and 7 give "3,7," and then "3,7".
            For i = 1 To GURARR.Length - 1
                If drLEFT(GURARR(i), 4) > F해독(0, 18, 16557) Then
                    maxidx = maxidx & i & ","
                End If
            Next
            maxidx = SUBS(maxidx, 1, maxidx.Length - 1)
            oCmd.CommandText = F해독(8, 0, 16569) & TABLE1 & F해독(15, 2, 16655) & maxidx & F해독(10, 11, 16700)
            oCmd.ExecuteNonQuery()
        Catch vErr As Exception
            '===============================================
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            CONTR(False)
            conn.Close()
            MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(20, 1, 16729) & TABLE1)
            Return False
            '===============================================
        End Try
        '============================================================================
        '-------------------------------------------------------------------------
        Try
            CitemAdd(conn)
        Catch ex As Exception
            '===============================================
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            CONTR(False)
            conn.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, F해독(7, 5, 18332) & MYEAR)
            Return False
            '===============================================
        End Try
        pPercent = 3
        tExecuteMessage(F해독(2, 7, 16796) & YEAR4(MYEAR))
        ' One branch copies TABLE3 and TABLE4 directly and then opens a dialog; the other builds
        ' its item tables from queries supplied by a helper object.
        If XDB = F해독(16, 12, 17109) OrElse svBANIB = 1 Then
            Try
                oCmd.CommandText = F해독(7, 3, 17118) & TABLE3 & F해독(23, 10, 17137) & OLDTABLE3
                oCmd.ExecuteNonQuery()
            Catch vErr As Exception
                '===============================================
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                CONTR(False)
                conn.Close()
                MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(20, 1, 17150) & TABLE3)
                Return False
                '===============================================
            End Try
            Try
                FieldInc = ""
                For i = 1 To 12
                    FieldInc = FieldInc & F해독(14, 11, 17176) & STRZERO(i, 2) & F해독(14, 13, 17208)
                Next
                ' SUBS starting at position 2 drops the first character of the joined fragments
                ' before they go into the statement.
                oCmd.CommandText = F해독(22, 3, 17230) & TABLE3 & F해독(3, 5, 17239) & SUBS(FieldInc, 2, 10000000)
                oCmd.ExecuteNonQuery()
            Catch vErr As Exception
                '===============================================
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                CONTR(False)
                conn.Close()
                MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(20, 1, 17250) & TABLE3)
                Return False
                '===============================================
            End Try
            pPercent = 4
            ' The count of last year's TABLE4 rows decides between a single copy and copies in
            ' batches of 100000.
            oCmd.CommandText = F해독(2, 14, 17336) & OLDTABLE4
            lngRESULT = CInt(NullToNum(oCmd.ExecuteScalar()))
            Try
                If lngRESULT = 0 Then
                    tExecuteMessage(F해독(16, 10, 17365) & YEAR4(MYEAR))
                    '--------------------------------------------------
                    oCmd.CommandText = F해독(15, 13, 17407) & TABLE4 & F해독(4, 11, 17458) & OLDTABLE4
                    oCmd.ExecuteNonQuery()
                    '--------------------------------------------------
                Else
                    ' Batches start at 1, 100001, 200001 and so on, each passing i and i + 100000
                    ' as its bounds; 250000 rows give three batches.
                    For i = 1 To lngRESULT Step 100000
                        tExecuteMessage(F해독(1, 12, 17479) & TRA(i, F해독(5, 10, 17506), F해독(7, 3, 17591), -1, -1).Trim & F해독(7, 5, 17649) & TRA(lngRESULT, F해독(5, 10, 17662), F해독(7, 3, 17680), -1, -1).Trim & F해독(12, 4, 17717) & YEAR4(MYEAR))
                        oCmd.CommandText = F해독(15, 13, 17729) & TABLE4 & F해독(4, 11, 17780) & OLDTABLE4 & F해독(0, 18, 17908) & i & F해독(2, 14, 17925) & i + 100000
                        oCmd.ExecuteNonQuery()
                    Next
                End If
            Catch vErr As Exception
                '===============================================
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                CONTR(False)
                ' The error title includes the batch start i, which shows where the copy stopped.
                conn.Close()
                MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(20, 1, 17930) & TABLE4 & F해독(1, 3, 17934) & i)
                Return False
                '===============================================
            End Try
            pPercent = 5
            tExecuteMessage("")
            tExecuteMessage(F해독(1, 9, 17938) & YEAR4(MYEAR))
            ' The dialog gets the open connection and both year codes, and ShowDialog holds the
            ' worker until the user closes it.
            Dim frmExt As New frmITNextender(F해독(9, 6, 17950))
            frmExt.conn = conn
            frmExt.OLDYEAR = OLDYEAR
            frmExt.MYEAR = MYEAR
            frmExt.ShowDialog()
        Else
            Dim uni As New 윤건용코드
            Try
                ' Allows up to 300 seconds per statement, since these queries drop, recreate and
                ' fill whole tables.
                oCmd.CommandTimeout = 300
                oCmd.CommandText = uni.IT테이블삭제쿼리(MYEAR)
                oCmd.ExecuteNonQuery()
                oCmd.CommandText = uni.IT테이블새로생성쿼리(MYEAR)
                oCmd.ExecuteNonQuery()
                '------------------------------------------------------------
                oCmd.CommandText = uni.본사품목이월삽입쿼리(MYEAR)
                oCmd.ExecuteNonQuery()
                '------------------------------------------------------------
            Catch vErr As Exception
                ' Errors in this branch are also reported together with the SQL text that failed.
                F에러리포트(vErr.Message & NL & oCmd.CommandText, F해독(13, 2, 17960), False)
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                CONTR(False)
                conn.Close()
                MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(6, 8, 17970))
                Return False
            End Try
            ' Both milestones are set back to back so this branch ends on the same progress value
            ' as the other one.
            pPercent = 4
            pPercent = 5
            tExecuteMessage("")
            tExecuteMessage(F해독(1, 9, 17980) & YEAR4(MYEAR))
            Try
                oCmd.CommandText = uni.QJEGO확인쿼리(MYEAR)
                ' The scalar returned by the first query is passed as text into the query that
                ' inserts the carried items.
                SQL = oCmd.ExecuteScalar()
                oCmd.CommandText = uni.ITN테이블새로생성쿼리(MYEAR)
                oCmd.ExecuteNonQuery()
                '------------------------------------------------------------
                oCmd.CommandText = uni.지점품목이월삽입쿼리2(MYEAR, SQL)
                oCmd.ExecuteNonQuery()
                '------------------------------------------------------------
            Catch vErr As Exception
                F에러리포트(vErr.Message & NL & oCmd.CommandText, F해독(13, 2, 17990), False)
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
                CONTR(False)
                conn.Close()
                MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(6, 8, 18000))
                Return False
            End Try
        End If

        '------------------------------------------------------------------------
        pPercent = 6
        tExecuteMessage("")
        tExecuteMessage(F해독(19, 12, 18010) & YEAR4(MYEAR))
        '============================================================================
        tExecuteMessage("")
        tExecuteMessage(F해독(0, 14, 18020) & YEAR4(MYEAR))
        ' Runs the same count-then-insert month check for the clock's current year, months 1
        ' through the current month: a clock in May covers 01 to 05.
        For i = 1 To x가상시계.Month
            mDate = cYY(x가상시계.Year) & F해독(2, 10, 18052) & STRZERO(i, 2) & F해독(2, 9, 18058)
            '------------------------------------------------------------------------
            oCmd.CommandText = F해독(15, 1, 18070) & drLEFT(mDate, 5) & F해독(4, 13, 15631)
            If oCmd.ExecuteScalar = 0 Then '조회건수
                oCmd.CommandText = F해독(18, 15, 18197) & mDate & F해독(0, 16, 15673)
                oCmd.ExecuteNonQuery()
            End If
        Next
        ' Records a work-log entry and calls DBUtil.F전체테이블 on the still-open connection, then
        ' closes it.
        F작업로그기록(conn, YEAR4(MYEAR) & F해독(1, 15, 18203), F해독(14, 10, 18235), False, "", 0, F해독(10, 4, 18265))
        DBUtil.F전체테이블(conn)
        conn.Close()

        pPercent = 7
        ' The final check and message run on a closed connection, and pPercent then reaches 8, a
        ' full bar.
        MISUCHECK(F해독(15, 9, 15457), MYEAR & F해독(5, 5, 18282), Nothing)
        tExecuteMessage(F해독(9, 8, 18303) & YEAR4(MYEAR))
        pPercent = 8

        Return True
    End Function
    ''' <summary>
    ''' Totals last year's amounts into two arrays indexed by account code and writes the difference
    ''' of each nonzero pair into TABLE1. Codes read from the rows must lie within 0 to x계정최대인덱스 for
    ''' the array indexing to succeed.
    ''' </summary>
    Private Sub CitemAdd(ByVal conn As System.Data.OleDb.OleDbConnection)
        Dim i As Integer
        Dim dBefor(x계정최대인덱스) As Decimal  '전기
        Dim oCmd As System.Data.OleDb.OleDbCommand
        Dim dNow(x계정최대인덱스) As Decimal  '당기
        '-------------------------------------------------------------
        Dim dNow_I As Decimal
        Dim table As System.Data.DataTable = New System.Data.DataTable
        ' If the query fails, a message is shown and nothing is written, so TABLE1 keeps the
        ' values copied earlier.
        Dim da As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter(F해독(23, 12, 18339) & OLDYEAR & F해독(8, 13, 18387), conn)
        Try
            da.Fill(table)
        Catch vErr As Exception
            MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(13, 7, 18419))
            Throw
        End Try
        For i = 0 To table.Rows.Count - 1

            With table.Rows(i)
                Dim CODE0, CODE1 As Integer
                CODE0 = .Item(F해독(15, 4, 18452))
                CODE1 = .Item(F해독(15, 8, 18460))
                ' Rows whose first code is 400 add to dNow under the second code, and rows whose
                ' second code is 400 add a different column to dBefor under the first code; a row
                ' with 400 in both places adds to both arrays.
                If CODE0 = 400 Then dNow(CODE1) += .Item(F해독(18, 11, 18292))
                If CODE1 = 400 Then dBefor(CODE0) += .Item(F해독(11, 5, 18476))
            End With
        Next
        oCmd = conn.CreateCommand()
        Try
            For i = 1 To x계정최대인덱스
                ' Accounts where both totals are zero are skipped; the loop starts at 1, so index
                ' 0 is never written.
                If dBefor(i) <> 0 Or dNow(i) <> 0 Then
                    ' isCHA picks the sign: with dBefor 500 and dNow 200, the result is 300 when
                    ' isCHA is true and -300 otherwise.
                    If isCHA(i) Then        '전기마감금액 -
                        dNow_I = dBefor(i) - dNow(i)
                    Else
                        dNow_I = dNow(i) - dBefor(i)  '전기마감금액 +
                    End If
                    '=======================================================================
                    oCmd.CommandText = F해독(18, 7, 18486) & TABLE1 & F해독(3, 8, 18504) & dNow_I & F해독(3, 13, 18536) & dNow_I & F해독(3, 14, 18567) & i
                    oCmd.ExecuteNonQuery()
                End If
            Next

        Catch vErr As Exception
            MsgBox(vErr.Message, MsgBoxStyle.Critical, F해독(0, 9, 18570))
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Runs every 300 ms on the UI thread while CONTR(True) has it enabled; the message and clock
    ''' update only once at least one whole second has passed.
    ''' </summary>
    Private Sub tmProcess_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        tPersentC()
        Dim nGap As Integer
        nGap = ToSECOND(x가상시계) - tStartSecond
        If nGap > 0 Then
            Me.lb안내.Text = tMessage
            Me.lbTIME.Text = ToTIME(nGap, False)
        End If
        ' Resetting here, on the UI thread, is how the worker's finish reaches the form.
        If tDone Then CONTR(False)      '여기다 둔다. 
    End Sub
    Private Sub tPersentC()
        ' Skips the update when the bar has no range or the worker has gone past it, so assigning
        ' Value never goes out of bounds.
        If PBar1.Maximum <= 0 Or pPercent > PBar1.Maximum Then
            Exit Sub
        End If
        PBar1.Value = pPercent
        ' Shows the percent rounded to one decimal: milestone 3 of 8 gives 37.5.
        lbPer.Text = ROUND((PBar1.Value / PBar1.Maximum) * 100, 1) & F해독(0, 1, 18580)
    End Sub
    ''' <summary>
    ''' Switches between running (True) and idle (False): it enables or disables the timer and
    ''' option controls, sets the stop/close caption, and always clears tDone and the progress.
    ''' </summary>
    Private Sub CONTR(ByVal bEXECUTE As Boolean)
        '===========================================================================================
        tDone = False
        Timer1.Enabled = bEXECUTE
        '===========================================================================================
        gb연도.Enabled = Not bEXECUTE
        gb이월단가관련옵션.Enabled = Not bEXECUTE
        ck이월단가동시생성.Enabled = Not bEXECUTE
        ck일결산실행.Enabled = Not bEXECUTE
        '===========================================================================================
        If bEXECUTE Then
            ' Records the start time and clears the log only when a run begins.
            tStartSecond = ToSECOND(x가상시계)
            '================================================================================
            bt종료.Text = F해독(8, 5, 18727)
            Me.ListBox2.Items.Clear()
            '================================================================================
        Else

            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            bt종료.Text = F해독(13, 9, 18731)
        End If
        pPercent = 0
        '===========================================================================================
        tPersentC()
    End Sub
    ''' <summary>
    ''' Selecting the newly added item keeps the list scrolled to the latest message.
    ''' </summary>
    Private Sub tExecuteMessage(ByVal paramSTR As String)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of String)(AddressOf tExecuteMessage), paramSTR)
            Return
        End If
        Me.ListBox2.Items.Add(paramSTR)
        Me.ListBox2.SelectedIndex = Me.ListBox2.Items.Count - 1
    End Sub
    Private Sub tSetBar(ByVal nMax As Integer, ByVal nValue As Integer)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Integer, Integer)(AddressOf tSetBar), nMax, nValue)
            Return
        End If
        PBar1.Maximum = nMax
        PBar1.Value = nValue
    End Sub
    ''' <summary>
    ''' Worker-thread entry point: an optional daily close over last year, the table rollover,
    ''' optional unit-cost calculation, an optional daily close over the new year, and the final
    ''' messages. bSuccess is reassigned by the rollover, so the rollover runs whatever the first
    ''' dialog returned.
    ''' </summary>
    Private Sub i이월단가생성2()
        Dim II As Integer
        Dim bSuccess As Boolean = True
        Dim iM As Integer
        Dim strDATE, sFirstDate, sLastDate As String
        Dim oDlg As ILMAGAM

        If bSuccess AndAlso ck일결산실행.Checked Then
            tExecuteMessage(F해독(7, 14, 18774) & YEAR4(OLDYEAR))
            ' The dialog is set for a forced full close over January to December of the old year,
            ' with its year limits capped at the clock year.
            oDlg = New ILMAGAM()
            oDlg.is강제총결산 = True : oDlg.is기간외부설정 = True
            oDlg.tbYear1.Maximum = x가상시계.Year
            oDlg.tbYear2.Maximum = x가상시계.Year
            oDlg.tbYear1.Value = nYYYY(OLDYEAR)
            oDlg.tbMonth1.Value = 1
            oDlg.tbYear2.Value = oDlg.tbYear1.Value
            oDlg.tbMonth2.Value = 12
            ' Empties the dialog's date list, then adds one entry per calendar day, using LASTDAY
            ' for each month's length: a leap-year February adds 29.
            ReDim oDlg.aDateStat(-1)
            sFirstDate = STRZERO(oDlg.tbYear1.Value, 2) & F해독(5, 6, 18790) & STRZERO(oDlg.tbMonth1.Value, 2)
            sLastDate = STRZERO(oDlg.tbYear2.Value, 2) & F해독(7, 2, 18796) & STRZERO(oDlg.tbMonth2.Value, 2)
            For iM = CInt(oDlg.tbMonth1.Value) To CInt(oDlg.tbMonth2.Value)
                strDATE = STRZERO(oDlg.tbYear1.Value, 2) & F해독(0, 4, 18805) & STRZERO(iM, 2)
                For II = 1 To LASTDAY(CTOD(YEAR4(strDATE + F해독(16, 4, 18866))))
                    arrStrADD(oDlg.aDateStat, strDATE + F해독(0, 2, 18872) & STRZERO(II, 2))
                Next
            Next
            oDlg.ShowDialog()
            ' Only a dialog closed with OK counts as success; the outcome is logged either way.
            bSuccess = (oDlg.DialogResult = System.Windows.Forms.DialogResult.OK)
            If bSuccess Then
                tExecuteMessage(F해독(6, 15, 18880) & YEAR4(OLDYEAR))
            Else
                tExecuteMessage(F해독(16, 7, 18910) & YEAR4(OLDYEAR))
            End If
        End If
        '===========================================================================
        bSuccess = i이월단가생성(True)
        '===========================================================================
        If bSuccess Then
            tExecuteMessage("")
            If ck이월단가동시생성.Checked Then
                tExecuteMessage(F해독(7, 8, 18941) & YEAR4(MYEAR))
                ' The unit-cost pass opens its own connection and can turn bSuccess false, which
                ' skips the second close.
                bSuccess = i이월단가계산()
            Else
                tExecuteMessage(F해독(16, 10, 18967))
            End If
        End If
        '===========================================================================
        '=========================================================================================
        If bSuccess AndAlso ck일결산실행.Checked Then
            tExecuteMessage("")
            tExecuteMessage(F해독(14, 4, 18983) & YEAR4(MYEAR))
            oDlg = New ILMAGAM()
            oDlg.is강제총결산 = True : oDlg.is기간외부설정 = True
            ' The second close covers every month of the year chosen on the form, with the same
            ' day-by-day date list.
            oDlg.tbYear1.Maximum = newYear.Maximum
            oDlg.tbYear2.Maximum = newYear.Maximum
            oDlg.tbYear1.Value = newYear.Value
            oDlg.tbMonth1.Value = 1
            oDlg.tbYear2.Value = newYear.Value
            oDlg.tbMonth2.Value = 12
            ReDim oDlg.aDateStat(-1)
            sFirstDate = STRZERO(oDlg.tbYear1.Value, 2) & F해독(7, 5, 19003) & STRZERO(oDlg.tbMonth1.Value, 2)
            sLastDate = STRZERO(oDlg.tbYear2.Value, 2) & F해독(7, 2, 19009) & STRZERO(oDlg.tbMonth2.Value, 2)
            For iM = CInt(oDlg.tbMonth1.Value) To CInt(oDlg.tbMonth2.Value)
                strDATE = STRZERO(oDlg.tbYear1.Value, 2) & F해독(12, 3, 19015) & STRZERO(iM, 2)
                For II = 1 To LASTDAY(CTOD(YEAR4(strDATE + F해독(4, 4, 19074))))
                    arrStrADD(oDlg.aDateStat, strDATE + F해독(9, 1, 19080) & STRZERO(II, 2))
                Next
            Next
            oDlg.ShowDialog()
            bSuccess = (oDlg.DialogResult = System.Windows.Forms.DialogResult.OK)
            If bSuccess Then
                tExecuteMessage(F해독(7, 12, 19087) & YEAR4(MYEAR))
            Else
                tExecuteMessage(F해독(3, 10, 19115) & YEAR4(MYEAR))
            End If
        End If
        '------------------------------------------------------------------------------------------
        If bSuccess Then
            ' The last-year voucher check runs only when the new year matches the four-digit year
            ' of the server clock.
            If YEAR4(MYEAR) = drLEFT(DTOC4(x서버시계, False), 4) Then
                F작년전표수정체크(Nothing, True, "")
            End If
            tExecuteMessage("")
            tExecuteMessage(F해독(6, 3, 19134) & YEAR4(MYEAR))
            MsgBox(F해독(4, 7, 19168) & YEAR4(MYEAR), MsgBoxStyle.Information, F해독(10, 5, 19176))
        End If
        '------------------------------------------------------
        tDone = True
    End Sub
    ''' <summary>
    ''' Computes an opening unit cost for each item and writes it into the new year's stock table.
    ''' Items, stock and movements are loaded once and sorted so DataView.Find can look items up by
    ''' code, and CSUNIB supplies the cost figures used for pricing.
    ''' </summary>
    Private Function i이월단가계산() As Boolean
        Dim oCmd As System.Data.OleDb.OleDbCommand
        Dim conn As System.Data.OleDb.OleDbConnection
        Dim nCount As Integer
        Dim dt재고, dt입출, dt품목 As System.Data.DataTable
        Dim i As Integer
        Dim sDate2 As String
        Dim oUnib As CSUNIB
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim nCODE As Integer
        Dim dQty As Decimal
        Dim l As Integer
        Dim sDate1 As String
        Dim o, p, q, r As Integer
        Dim dAmount, dPrice As Decimal
        Dim dv As System.Data.DataView

        MYEAR = cYY(CInt(newYear.Value))
        OLDYEAR = cYY(CInt(newYear.Value - 1))
        conn = New System.Data.OleDb.OleDbConnection(ConnStr)
        Try
        conn.Open()
        oCmd = conn.CreateCommand()
        F작업로그기록(conn, F해독(2, 4, 19200) & cYY(CInt(newYear.Value)), F해독(11, 3, 19206), False, "", 0, F해독(10, 4, 19212))
        ' Both the new and the old year's tables must exist; if either is missing, the controls
        ' are reset and False is returned before anything changes.
        If Not DBUtil.BeTable(conn, F해독(5, 1, 19218) & MYEAR) Then
            conn.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            CONTR(False)
            MsgBox(F해독(8, 6, 19224), MsgBoxStyle.Information, F해독(3, 0, 19230) & MYEAR)
            Return False
        End If
        If Not DBUtil.BeTable(conn, F해독(5, 2, 19236) & OLDYEAR) Then
            conn.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            CONTR(False)
            MsgBox(F해독(8, 7, 19242), MsgBoxStyle.Information, F해독(3, 1, 19248) & OLDYEAR)
            Return False
        End If
        tMessage = F해독(0, 6, 19254)
        ' This statement runs on MYEAR's table before any data is read; the connection is then
        ' closed and reopened for the reads.
        oCmd.CommandText = F해독(12, 2, 19260) & MYEAR & F해독(6, 10, 19266)
        oCmd.ExecuteNonQuery()
        conn.Close()
        conn.Open()
        tMessage = F해독(0, 7, 19272)
        Dim SQL As String = F해독(13, 5, 19278)
        da = New System.Data.OleDb.OleDbDataAdapter(SQL, conn)
        dt품목 = New System.Data.DataTable()
        da.Fill(dt품목)
        dt품목.DefaultView.Sort = F해독(4, 3, 19284)
        tMessage = F해독(0, 8, 19290)
        SQL = F해독(13, 6, 19296) & MYEAR
        da = New System.Data.OleDb.OleDbDataAdapter(SQL, conn)
        dt재고 = New System.Data.DataTable()
        da.Fill(dt재고)
        dt재고.DefaultView.Sort = F해독(4, 4, 19302)
        tMessage = F해독(0, 9, 19308)
        SQL = F해독(13, 7, 19314) & MYEAR & F해독(9, 2, 19320)
        da = New System.Data.OleDb.OleDbDataAdapter(SQL, conn)
        dt입출 = New System.Data.DataTable()
        da.Fill(dt입출)
        dt입출.DefaultView.Sort = F해독(4, 5, 19326)
        sDate1 = OLDYEAR & F해독(2, 10, 19332)
        sDate2 = sDate1
        tMessage = F해독(0, 10, 19338)
        ' The cost object is built over a period whose start and end are the same date string.
        oUnib = New CSUNIB(conn, sDate1, sDate2)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' The bar is rescaled here to the item count, so each item advances it by one.
        tSetBar(dt품목.Rows.Count, 0)
        pPercent = 0
        For i = 0 To dt품목.Rows.Count - 1
            tMessage = F해독(1, 14, 19344) & (i + 1) & F해독(1, 15, 19350) & dt품목.Rows.Count & F해독(2, 0, 19356) & nCount & F해독(2, 1, 19362)
            pPercent += 1
            nCODE = CInt(dt품목.Rows(i)(F해독(6, 12, 19368)))
            ' q is the item's row in the stock view, or -1 when there is none; it decides later
            ' between insert and update.
            q = dt재고.DefaultView.Find(nCODE)
            dQty = 0
            dPrice = 0
            If q > -1 Then
                dQty = CDec(dt재고.DefaultView(q)(F해독(6, 13, 19374)))
            End If
            ' Movement rows for one code sit together in the sorted view, so the sum runs from the
            ' first match until the code changes: stock 10 with movements +5 and -3 gives 12.
            r = dt입출.DefaultView.Find(nCODE)
            If r > -1 Then
                For o = r To dt입출.DefaultView.Count - 1
                    If Not (dt입출.DefaultView(o)(F해독(6, 14, 19380)) = nCODE) Then
                        Exit For
                    End If
                    dQty += dt입출.DefaultView(o)(F해독(6, 15, 19386))
                Next
            End If
            ' And binds tighter than OrElse, so an item is written when its quantity is nonzero,
            ' or when the zero-stock option is checked and the method code is not 4.
            If ck이월재고0포함.Checked And Not (svFJEGOGUM = 4) OrElse dQty <> 0 Then
                nCount += 1
                ' With zero quantity there is no amount to divide, so the price starts from the
                ' item's base row and is then taken from the first filtered voucher row that
                ' passes the check below.
                If dQty = 0 Then
                    p = oUnib.dv기초품목.Find(nCODE)
                    If p > -1 Then
                        dPrice = NullToNum(oUnib.dv기초품목(p)(F해독(7, 0, 19392)))
                    End If
                    oUnib.dt기말전표.DefaultView.RowFilter = F해독(7, 1, 19398) & nCODE & F해독(7, 2, 19404) & sDate2 & F해독(7, 3, 19410)
                    dv = oUnib.dt기말전표.DefaultView
                    For l = 0 To dv.Count - 1
                        If ASCAN(New Integer() {2, 4, 10, 15, 16, 20, 23, 27}, dv(l)(F해독(7, 4, 19416))) > -1 And dv(l)(F해독(7, 5, 19422)) > 0 Then
                            dPrice = CDec(dv(l)(F해독(7, 6, 19428)))
                            Exit For
                        End If
                    Next
                Else
                    ' Otherwise the price is the amount returned by SUNIBF divided by the
                    ' quantity: 1200 over 12 gives 100.
                    dAmount = SUNIB.SUNIBF(oUnib, nCODE, sDate2, dQty, CStr(1))
                    dPrice = dAmount / dQty
                End If
                ' Items without a stock row get a new row with quantity 0 and the price rounded to
                ' 4 decimals; existing rows only have their price updated.
                If q = -1 Then
                    oCmd.CommandText = F해독(8, 1, 19434) & MYEAR & F해독(8, 2, 19440) & nCODE & F해독(8, 3, 19446) & 0 & F해독(8, 4, 19452) & ROUND(dPrice, 4) & REPL(F해독(8, 5, 19458), 12) & F해독(8, 6, 19464)
                Else
                    oCmd.CommandText = F해독(9, 1, 19470) & MYEAR & F해독(9, 2, 19476) & ROUND(dPrice, 4) & F해독(9, 3, 19482) & nCODE
                End If
                oCmd.ExecuteNonQuery()
            End If
        Next
        conn.Close()
        Catch vErr As Exception
            conn.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            CONTR(False)
            MsgBox(vErr.Message, MsgBoxStyle.Critical)
            Return False
        End Try
        tExecuteMessage(F해독(9, 4, 19488))
        Return True
    End Function
    ''' <summary>
    ''' KeyPreview is turned on at load, so Escape closes the form from any control.
    ''' </summary>
    Private Sub GANGIWOL_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Fires once, 300 ms after the form is created, and then switches itself off; it moves focus
    ''' to the year box and then to the form.
    ''' </summary>
    Private Sub tmFocus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmFocus.Tick
        tmFocus.Enabled = False
        Me.newYear.Focus()
        Me.Focus()
    End Sub
End Class
