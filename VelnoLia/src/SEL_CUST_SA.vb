''' <summary>
''' Builds a checked list of customers, staff members or business-card entries, either by a range
''' search over one table or by adding single records picked through a lookup. The three radio
''' buttons choose the source: rd거래처_CheckedChanged enables only that source's controls, and
''' bt검색_Click either hands off to the staff or card search or runs the customer query itself. Sort
''' choices for all three sources come from one six-digit stored setting on Load and are written
''' back on close only when they changed. Every search uses the shared CUSTCONN, CUSTCMD and
''' CUSTREAD fields, opening the connection and closing it in a Finally block. The form ends with
''' DialogResult OK or Cancel, and ListView1 keeps the chosen codes in column 1.
''' </summary>
Public Class SEL_CUST_SA
    Public MARR() As Integer

    ''' <summary>
    ''' Shared by all three searches. Each one opens it and closes it in Finally, so searches must
    ''' not overlap, because Open on an already open connection throws.
    ''' </summary>
    Dim CUSTCONN As New OleDb.OleDbConnection(config.ConnStr)
    Dim CUSTCMD As OleDb.OleDbCommand
    Dim CUSTREAD As OleDb.OleDbDataReader
    Dim _cfg사원조회환경 As String
    ''' <summary>
    ''' Key under which the three sort indexes are stored, read in Load and written in FormClosing.
    ''' </summary>
    Dim cfg_Init As String = "옵션거래처마스타"
    ''' <summary>
    ''' Default sort setting: two digits per combo, so "060201" gives index 6 for customers, 2 for
    ''' staff and 1 for cards.
    ''' </summary>
    Dim cfg_Def As String = "060201"


    ''' <summary>
    ''' Holds the setting as loaded, so FormClosing can skip the write when nothing changed.
    ''' </summary>
    Dim cfgRead As String
    ''' <summary>
    ''' While False, ck전체선택_CheckedChanged does nothing. It stays False until Load finishes, and
    ''' searches set it False briefly when they tick ck전체선택 themselves.
    ''' </summary>
    Dim chkFirst As Boolean = False
    ''' <summary>
    ''' One-shot flag. Enter in a range box sets it False, the next G_EDIT, S_EDIT or M_EDIT call
    ''' receives it, and that handler sets it back to True.
    ''' </summary>
    Dim bGQRY As Boolean = True

    Private Sub SEL_CUST_SA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Dim cfgValue As String = ""

        ' Packs the three SelectedIndex values as two zero-padded digits each, e.g. indexes 6, 2
        ' and 1 give "060201", the same layout Load reads back.
        cfgValue &= STRZERO(Me.cb거래처정렬.SelectedIndex, 2)
        cfgValue &= STRZERO(Me.cb사원정렬.SelectedIndex, 2)
        cfgValue &= STRZERO(Me.cb명함정렬.SelectedIndex, 2)

        ' Writes the setting only when it differs from what Load read.
        If cfgRead <> cfgValue Then cfg(cfg_Init, cfgValue)

    End Sub

    Private Sub SEL_CUST_SA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '/*-----------------------------------------------------------------------------
        '   폼로드
        '-----------------------------------------------------------------------------*/
        Me.KeyPreview = True
        ' A cfgFCOLOR of 0 keeps system colours; any other value applies the menu background
        ' colour to the form and its buttons.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt개별거래처, bt개별사원, bt개별명함, bt검색, bt다시, bt선택완료, bt제외, bt취소)
        End If

        ' Default lower and upper values for the two ? parameters in the customer query's extra
        ' CSNO BETWEEN filter.
        Me.tbKINDST.Text = 1
        Me.tbKINDEN.Text = 9

        Me.dtVAT1.Format = DateTimePickerFormat.Custom
        Me.dtVAT1.CustomFormat = "yyyy-MM-dd"
        ' Both pickers accept nothing earlier than January 1 of the configured start year.
        Me.dtVAT1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) & "-01-01")
        ' Start date is the leading six characters of the virtual-clock date with "-01" appended.
        ' The end date below is ENDDAY of that date. Together they bound the FDATE filter and the
        ' balance date.
        Me.dtVAT1.Value = CTOD(drLEFT(DTOC(config.x가상시계, False, 0), 6) & "-01")

        Me.dtVAT2.Format = DateTimePickerFormat.Custom
        Me.dtVAT2.CustomFormat = "yyyy-MM-dd"
        Me.dtVAT2.MinDate = Me.dtVAT1.MinDate
        Me.dtVAT2.Value = CTOD(ENDDAY(DTOC(config.x가상시계, False, 0)))

        ' Column 0 holds the row number, column 1 the record code, column 2 the name, and each
        ' row's checkbox marks it as chosen.
        Me.ListView1.CheckBoxes = True
        Me.ListView1.View = View.Details
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True

        Me.ListView1.Columns.Add("번호", 50, HorizontalAlignment.Right)
        Me.ListView1.Columns.Add("거래처코드", 160, HorizontalAlignment.Left)
        Me.ListView1.Columns.Add("거래처명", 130, HorizontalAlignment.Left)

        ' The combos must be bound before the saved indexes are applied below, because setting
        ' SelectedIndex outside the item range throws.
        Me.cb거래처정렬.DataSource = NTXSEL("G", -1, "", "")
        Me.cb거래처정렬.MaxDropDownItems = 20
        Me.cb사원정렬.DataSource = NTXSEL("S", -1, "", "")
        Me.cb사원정렬.MaxDropDownItems = 20
        Me.cb명함정렬.DataSource = NTXSEL("M", -1, "", "")
        Me.cb명함정렬.MaxDropDownItems = 20

        cfgRead = util.cfgRead(cfg_Init, cfg_Def, "")
        ' A missing stored setting falls back to cfg_Def.
        If cfgRead = "" Then cfgRead = cfg_Def
        ' Positions 1, 3 and 5 of the setting each give a two-digit index for one combo.
        cb거래처정렬.SelectedIndex = drVAL(SUBS(cfgRead, 1, 2), True)
        cb사원정렬.SelectedIndex = drVAL(SUBS(cfgRead, 3, 2), True)
        cb명함정렬.SelectedIndex = drVAL(SUBS(cfgRead, 5, 2), True)

        Me.tb거래처시작범위.Text = ""
        Me.tb거래처끝범위.Text = ""
        Me.tb거래처시작범위.Focus()

        rd사원.Text = config.SaName("") & "별로 출력"
        ' Set last so that nothing during setup triggers the select-all loop.
        chkFirst = True

    End Sub

    ''' <summary>
    ''' The shared lb전체출력 label shows while both customer range boxes are blank. The three range
    ''' handlers all drive this one label, so the box edited last decides whether it shows.
    ''' </summary>
    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처끝범위.KeyUp, tb거래처시작범위.KeyUp
        '/*-----------------------------------------------------------------------------
        '   20080821 객체참조를 조정
        '-----------------------------------------------------------------------------*/
        If tb거래처시작범위.Text.Trim = "" And tb거래처끝범위.Text.Trim = "" Then
            lb전체출력.Visible = True
        Else
            lb전체출력.Visible = False
        End If

        ' Enter moves focus from the start box to the end box, then to the search button, and
        ' clears bGQRY for the next single-record lookup.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            bGQRY = False
            ' Late-bound Name comparison tells which of the two handled boxes raised the event.
            If sender.Name = "tb거래처시작범위" Then
                tb거래처끝범위.Focus()
            Else
                bt검색.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same label and Enter-navigation logic as tb거래처_KeyUp, applied to the staff range boxes.
    ''' </summary>
    Private Sub tb사원_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원끝범위.KeyUp, tb사원시작범위.KeyUp
        '/*-----------------------------------------------------------------------------
        '   20080821 객체참조를 조정
        '-----------------------------------------------------------------------------*/
        If tb사원시작범위.Text.Trim = "" And tb사원끝범위.Text.Trim = "" Then
            lb전체출력.Visible = True
        Else
            lb전체출력.Visible = False
        End If

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            bGQRY = False
            If sender.Name = "tb사원시작범위" Then
                tb사원끝범위.Focus()
            Else
                bt검색.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same label and Enter-navigation logic, applied to the business-card range boxes.
    ''' </summary>
    Private Sub tb명함_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb명함끝범위.KeyUp, tb명함시작범위.KeyUp
        '/*-----------------------------------------------------------------------------
        '   20080821 객체참조를 조정
        '-----------------------------------------------------------------------------*/
        If tb명함시작범위.Text.Trim = "" And tb명함끝범위.Text.Trim = "" Then
            lb전체출력.Visible = True
        Else
            lb전체출력.Visible = False
        End If

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            bGQRY = False
            If sender.Name = "tb명함시작범위" Then
                tb명함끝범위.Focus()
            Else
                bt검색.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds one customer chosen through G_EDIT as a checked row. Nothing checks whether the list
    ''' already has a row for that code, so choosing the same record twice adds two rows.
    ''' </summary>
    Private Sub bt개별거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt개별거래처.Click
        '/*-----------------------------------------------------------------------------
        '   20080821 에디트로 변환
        '-----------------------------------------------------------------------------*/
        Dim MARR() As String

        Dim NLIST As Integer
        Dim bSkip As Boolean

        Me.Cursor = Cursors.WaitCursor
        MARR = G_EDIT(0, tb거래처.Text, False, bGQRY, False, False)
        bGQRY = True

        ' A first element of 0 means the lookup returned no record, so no row is added.
        If MARR(0) = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        If bSkip = False Then
            ' The new row's index is the current count, and its visible number is count + 1
            ' formatted by drSTR.
            NLIST = ListView1.Items.Count
            ListView1.Items.Add(drSTR(NLIST + 1, 4))

            ' Code and name columns come from two GuraeRead fields of the chosen record; a null
            ' name becomes an empty string.
            ListView1.Items(NLIST).SubItems.Add(DBUtil.GuraeRead(14, CInt(MARR(0)), False, False))
            ListView1.Items(NLIST).SubItems.Add(NullToStr(DBUtil.GuraeRead(2, CInt(MARR(0)), False, False)))
            ListView1.Items(NLIST).Checked = True
        End If
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Staff version of bt개별거래처_Click: S_EDIT picks the record, and SaRead supplies the code and
    ''' name columns.
    ''' </summary>
    Private Sub bt개별사원_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt개별사원.Click
        '/*----------------------------------------------------------------------------
        ' 20080821 에디트로 변환
        '-----------------------------------------------------------------------------*/
        Dim MARR() As String
        Dim NLIST As Integer

        Me.Cursor = Cursors.WaitCursor
        MARR = S_EDIT(0, tb사원.Text, False, bGQRY)
        bGQRY = True

        If MARR(0) = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        NLIST = ListView1.Items.Count
        ListView1.Items.Add(drSTR(NLIST + 1, 4))

        ListView1.Items(NLIST).SubItems.Add(DBUtil.SaRead(1, CInt(MARR(0)), False))
        ListView1.Items(NLIST).SubItems.Add(NullToStr(DBUtil.SaRead(3, CInt(MARR(0)), False)))
        ListView1.Items(NLIST).Checked = True

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Card version of the single add. It opens its own CONNX for MemberReadFast instead of
    ''' CUSTCONN and closes it once both columns are read.
    ''' </summary>
    Private Sub bt개별명함_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt개별명함.Click
        Dim CONNX As OleDb.OleDbConnection

        Dim MARR() As String
        Dim NLIST As Integer

        Me.Cursor = Cursors.WaitCursor
        MARR = M_EDIT(0, tb명함.Text, False, bGQRY)
        bGQRY = True

        If MARR(0) = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        CONNX = New OleDb.OleDbConnection(config.ConnStr)
        CONNX.Open()

        NLIST = ListView1.Items.Count
        ListView1.Items.Add(drSTR(NLIST + 1, 4))

        ListView1.Items(NLIST).SubItems.Add(DBUtil.MemberReadFast(CONNX, 1, CInt(MARR(0)), True))
        ListView1.Items(NLIST).SubItems.Add(NullToStr(DBUtil.MemberReadFast(CONNX, 3, CInt(MARR(0)), True)))
        ListView1.Items(NLIST).Checked = True

        CONNX.Close()

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Enter in the single-entry box runs the same add as clicking its button.
    ''' </summary>
    Private Sub tb거래처_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyDown
        If e.KeyCode = Keys.Enter Then
            bt개별거래처_Click(sender, e)
        End If
    End Sub

    Private Sub tb사원_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원.KeyDown
        If e.KeyCode = Keys.Enter Then
            bt개별사원_Click(sender, e)
        End If
    End Sub

    Private Sub tb명함_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb명함.KeyDown
        If e.KeyCode = Keys.Enter Then
            bt개별명함_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Sets every row's checkbox to match ck전체선택. It is skipped while chkFirst is False.
    ''' </summary>
    Private Sub ck전체선택_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck전체선택.CheckedChanged

        If Not chkFirst Then Exit Sub
        Dim I As Integer

        For I = 0 To ListView1.Items.Count - 1
            If ck전체선택.Checked = True Then
                ListView1.Items(I).Checked = True
            Else
                ListView1.Items(I).Checked = False
            End If
        Next

    End Sub

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        Dim F3 As String
        Dim F4 As String

        Dim WN() As String

        Dim DOUT As String

        Dim CHKTRUE As Boolean
        Dim bSKIP As Boolean
        Dim nList As Integer

        Dim dVATJANAK As Decimal

        Dim chk전체출력 As CheckBox
        Dim _cfg조회환경 As String

        Dim aVatCust() As Integer

        Me.Cursor = Cursors.WaitCursor

        ReDim aVatCust(-1)
        chk전체출력 = New CheckBox
        ' Full output can only be switched on when ChkPass grants permission 79.
        chk전체출력.Enabled = ChkPass("", 79, "")

        If rd사원.Checked = True Then
            _cfg조회환경 = config.cfg사원조회환경
        ElseIf rd명함.Checked = True Then
            _cfg조회환경 = config.cfg명함조회환경
        Else
            _cfg조회환경 = config.cfg거래처조회환경
        End If


        ' Reads the view setting of the active source. A "1" as its third character turns on full
        ' output, but only if that permission was granted.
        If SUBS(_cfg조회환경, 3, 1) = "1" Then chk전체출력.Checked = chk전체출력.Enabled
        ' Staff and card searches branch off here, before the customer connection is opened, and
        ' finish on their own.
        If rd사원.Checked = True Then
            CALL_SA_SEARCH((chk전체출력.Checked))
            Exit Sub
        ElseIf rd명함.Checked = True Then
            CALL_MEM_SEARCH((chk전체출력.Checked))
            Exit Sub
        End If

        ' Opened before the Try, so the Finally close runs only after a successful open.
        CUSTCONN.Open()
        Try

        ' For the forced-VAT filter, gathers every CSNO in CUSTOMB whose FDATE falls in the picker
        ' range. The range is compared as DTOC4-formatted text.
        If rdVAT강제발행처.Checked = True Then

            CUSTCMD = CUSTCONN.CreateCommand
            CUSTCMD.CommandText = "SELECT CSNO FROM CUSTOMB WHERE FDATE >='" & DTOC4(dtVAT1.Value, False) & "' AND FDATE <='" & DTOC4(dtVAT2.Value, False) & "'"
            CUSTREAD = CUSTCMD.ExecuteReader
            Do While CUSTREAD.Read
                AADD(aVatCust, CUSTREAD.Item("CSNO"))
            Loop
            CUSTREAD.Close()

        End If

        '----CUSTOMM테이블을 참조하여 조회-----------------------------
        WN = NTXSEL("G", cb거래처정렬.SelectedIndex + 1, tb거래처시작범위.Text, tb거래처끝범위.Text)
        DOUT = WN(0)
        F3 = WN(1)
        F4 = WN(2)

        ' Without full output the query is limited to CSNO 1 to 999999999, which drops zero and
        ' negative codes.
        If (chk전체출력.Checked = False) Then
            If DOUT = "" Then
                DOUT = " CSNO BETWEEN 1 AND 999999999"
            Else
                DOUT += " AND CSNO BETWEEN 1 AND 999999999"
            End If
        End If

        CUSTCMD = CUSTCONN.CreateCommand
        CUSTCMD.CommandType = CommandType.Text
        ' Example: with no range and no full output this becomes "SELECT * FROM CUSTOMM WHERE CSNO
        ' BETWEEN 1 AND 999999999 AND CSNO BETWEEN ? AND ? ORDER BY …". With full output and no
        ' range it is just "WHERE CSNO BETWEEN ? AND ?".
        CUSTCMD.CommandText = "SELECT * FROM CUSTOMM WHERE" & DOUT & IIf(DOUT = "", "", " AND") & " CSNO BETWEEN ? AND ?" & " ORDER BY " & F3
        ' OleDb binds ? placeholders by position, not by name, so these two must stay in this
        ' order. Non-numeric text gives Val a 0.
        CUSTCMD.Parameters.AddWithValue("@KINDST", Val(tbKINDST.Text))
        CUSTCMD.Parameters.AddWithValue("@KINDEN", Val(tbKINDEN.Text))
        CUSTREAD = CUSTCMD.ExecuteReader

        Do While CUSTREAD.Read
            CHKTRUE = True

            ' The balance is computed only when a balance filter is selected, as of the dtVAT2
            ' date.
            If rd미수잔액있는곳.Checked = True Or rd미지급금있는곳.Checked = True Then
                dVATJANAK = CUSTJAN_DATE(CUSTCONN, DTOC(dtVAT2.Value, False, 0), -1, CUSTREAD.Item("CSNO"), 0, 0, False)
            End If

            '--VAT 대상이 아님
            If rd미수잔액있는곳.Checked = True Then
                ' Receivable filter keeps only customers whose balance is above zero.
                If dVATJANAK <= 0 Then CHKTRUE = False
            End If
            '--VAT 대상이 아님
            If rd미지급금있는곳.Checked = True Then
                ' Payable filter keeps only customers whose balance is below zero.
                If dVATJANAK >= 0 Then CHKTRUE = False
            End If

            If rdVAT강제발행처.Checked = True Then
                ' ASCAN returning -1 means the code was not among the CUSTOMB codes gathered
                ' above.
                If ASCAN(aVatCust, CUSTREAD.Item("CSNO")) = -1 Then CHKTRUE = False
            End If

            If CHKTRUE = True Then
                bSKIP = False
                ' Rows whose FSTAT is shorter than 10 characters, or null, jump to the end of the
                ' loop and are not listed.
                If bSKIP OrElse NullToStr(CUSTREAD.Item("FSTAT")).Length < 10 Then GoTo SKIPFSTA
                nList = ListView1.Items.Count

                ListView1.Items.Add(drSTR(nList + 1, 4))

                ListView1.Items(nList).SubItems.Add(CUSTREAD.Item("CSNO"))
                ListView1.Items(nList).SubItems.Add(NullToStr(CUSTREAD.Item("KNAME")))
                ListView1.Items(nList).Checked = True
            End If
SKIPFSTA:
        Loop

        Finally
            If CUSTREAD IsNot Nothing AndAlso Not CUSTREAD.IsClosed Then CUSTREAD.Close()
            CUSTCONN.Close()
        End Try

        ' ck전체선택 is ticked with the handler muted, because every added row is already checked.
        ' Results are appended to existing rows, and only bt다시 clears them.
        chkFirst = False
        ck전체선택.Checked = True
        chkFirst = True
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Staff search over SAMAST with the same shape as the customer query, but without the
    ''' parameters, balance or VAT filters.
    ''' </summary>
    Private Sub CALL_SA_SEARCH(ByVal chk전체출력 As Boolean)

        Me.Cursor = Cursors.WaitCursor
        CUSTCONN.Open()
        Try

        '----SAMAST테이블을 참조하여 조회-----------------------------
        Dim WN() As String
        WN = NTXSEL("S", cb사원정렬.SelectedIndex + 1, tb사원시작범위.Text, tb사원끝범위.Text)

        Dim F3 As String
        Dim F4 As String
        Dim DOUT As String

        DOUT = WN(0) : F3 = WN(1) : F4 = WN(2)
        If chk전체출력 = False Then
            If DOUT = "" Then
                ' Without full output and with no range clause, codes are limited to 0 to 9999. A
                ' range clause from NTXSEL is used unchanged.
                DOUT = " CSNO BETWEEN 0000 AND 9999"
            Else
                DOUT += ""
            End If
        End If

        CUSTCMD = CUSTCONN.CreateCommand
        CUSTCMD.CommandType = CommandType.Text
        ' With full output and no range there is no WHERE clause, e.g. "SELECT * FROM SAMAST ORDER
        ' BY …".
        CUSTCMD.CommandText = "SELECT * FROM SAMAST" & IIf(DOUT = "", "", " WHERE" & DOUT) & " ORDER BY " & F3
        CUSTREAD = CUSTCMD.ExecuteReader

        Do While CUSTREAD.Read
            ' The same FSTAT length rule as the customer search skips short or null statuses.
            If NullToStr(CUSTREAD.Item("FSTAT")).Length < 10 Then GoTo SKIPFSTA
            Dim nList As Integer = ListView1.Items.Count

            ListView1.Items.Add(drSTR(nList + 1, 4))

            ListView1.Items(nList).SubItems.Add(CUSTREAD.Item("CSNO"))
            ListView1.Items(nList).SubItems.Add(NullToStr(CUSTREAD.Item("KNAME")))
            ListView1.Items(nList).Checked = True
SKIPFSTA:
        Loop

        Finally
            If CUSTREAD IsNot Nothing AndAlso Not CUSTREAD.IsClosed Then CUSTREAD.Close()
            CUSTCONN.Close()
        End Try

        ' Same muted tick of ck전体선택 as after the customer search.
        chkFirst = False
        ck전체선택.Checked = True
        chkFirst = True
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Card search over MEMBERM, built the same way as the staff search.
    ''' </summary>
    Private Sub CALL_MEM_SEARCH(ByVal chk전체출력 As Boolean)

        Me.Cursor = Cursors.WaitCursor
        CUSTCONN.Open()
        Try

        '----MEMBERM테이블을 참조하여 조회-----------------------------
        Dim WN() As String
        WN = NTXSEL("M", cb명함정렬.SelectedIndex + 1, tb명함시작범위.Text, tb명함끝범위.Text)

        Dim F3 As String
        Dim F4 As String
        Dim DOUT As String

        DOUT = WN(0) : F3 = WN(1) : F4 = WN(2)
        If chk전체출력 = False Then
            If DOUT = "" Then
                ' Default card limit when no range is given and full output is off is CSNO 0 to
                ' 999999.
                DOUT = " CSNO BETWEEN 0 AND 999999"
            Else
                DOUT += ""
            End If
        End If

        CUSTCMD = CUSTCONN.CreateCommand
        CUSTCMD.CommandType = CommandType.Text
        CUSTCMD.CommandText = "SELECT * FROM MEMBERM" & IIf(DOUT = "", "", " WHERE" & DOUT) & " ORDER BY " & F3
        CUSTREAD = CUSTCMD.ExecuteReader

        Do While CUSTREAD.Read
            ' Rows with an FSTAT shorter than 10 characters are skipped here too.
            If NullToStr(CUSTREAD.Item("FSTAT")).Length < 10 Then GoTo SKIPFSTA
            Dim nList As Integer = ListView1.Items.Count

            ListView1.Items.Add(drSTR(nList + 1, 4))

            ListView1.Items(nList).SubItems.Add(CUSTREAD.Item("CSNO"))
            ListView1.Items(nList).SubItems.Add(NullToStr(CUSTREAD.Item("KNAME")))
            ListView1.Items(nList).Checked = True
SKIPFSTA:
        Loop

        Finally
            If CUSTREAD IsNot Nothing AndAlso Not CUSTREAD.IsClosed Then CUSTREAD.Close()
            CUSTCONN.Close()
        End Try

        chkFirst = False
        ck전체선택.Checked = True
        chkFirst = True
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Removes every row, checked or not.
    ''' </summary>
    Private Sub bt다시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다시.Click

        ListView1.Items.Clear()

    End Sub

    ''' <summary>
    ''' Removes highlighted rows, not checked ones. The remaining rows keep their original numbers
    ''' in column 0.
    ''' </summary>
    Private Sub bt제외_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt제외.Click
        '/*-----------------------------------------------------------------------------
        ' 20080821 || 선택제외
        '-----------------------------------------------------------------------------*/
        Dim I As Integer

        If ListView1.Items.Count = 0 Then
            Exit Sub
        End If

        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        ' Walks the selected indexes from last to first, so removing a row does not shift the
        ' indexes still to be visited.
        For I = ListView1.SelectedIndices.Count - 1 To 0 Step -1
            ListView1.Items(ListView1.SelectedIndices(I)).Remove()
        Next

    End Sub

    Private Sub bt선택완료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt선택완료.Click
        ' Closing raises FormClosing, which also saves the sort choices.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' Cancel also goes through FormClosing and its sort save.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyPreview, set in Load, lets the form see Esc whichever control has focus.
    ''' </summary>
    Private Sub SEL_CUST_SA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        '/*-----------------------------------------------------------------------------
        ' 키업이벤트--ESC-폼종료
        '-----------------------------------------------------------------------------*/
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Call bt취소_Click(sender, e)
        End Select

    End Sub

    ''' <summary>
    ''' Disables every source's controls, then re-enables only the checked source's set. The
    ''' customer set is the fallback when neither staff nor card is checked.
    ''' </summary>
    Private Sub rd거래처_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles rd사원.CheckedChanged, rd거래처.CheckedChanged, rd명함.CheckedChanged
        '/*-----------------------------------------------------------------------------
        '거래처및 사원관련 폼 제어
        '-----------------------------------------------------------------------------*/
        Me.cb거래처정렬.Enabled = False
        Me.tb거래처시작범위.Enabled = False
        Me.tb거래처끝범위.Enabled = False
        Me.bt개별거래처.Enabled = False
        Me.tb거래처.Enabled = False
        Me.tbKINDST.Enabled = False
        Me.tbKINDEN.Enabled = False
        Me.gb추가거래처조건.Enabled = False

        Me.cb사원정렬.Enabled = False
        Me.tb사원시작범위.Enabled = False
        Me.tb사원끝범위.Enabled = False
        Me.bt개별사원.Enabled = False
        Me.tb사원.Enabled = False

        Me.cb명함정렬.Enabled = False
        Me.tb명함시작범위.Enabled = False
        Me.tb명함끝범위.Enabled = False
        Me.bt개별명함.Enabled = False
        Me.tb명함.Enabled = False

        If rd사원.Checked = True Then
            Me.cb사원정렬.Enabled = True
            Me.tb사원시작범위.Enabled = True
            Me.tb사원끝범위.Enabled = True
            Me.bt개별사원.Enabled = True
            Me.tb사원.Enabled = True

        ElseIf rd명함.Checked = True Then
            Me.cb명함정렬.Enabled = True
            Me.tb명함시작범위.Enabled = True
            Me.tb명함끝범위.Enabled = True
            Me.bt개별명함.Enabled = True
            Me.tb명함.Enabled = True

        Else
            Me.cb거래처정렬.Enabled = True
            Me.tb거래처시작범위.Enabled = True
            Me.tb거래처끝범위.Enabled = True
            Me.bt개별거래처.Enabled = True
            Me.tb거래처.Enabled = True
            Me.tbKINDST.Enabled = True
            Me.tbKINDEN.Enabled = True
            Me.gb추가거래처조건.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Second search button runs exactly the same search.
    ''' </summary>
    Private Sub bt검색2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색2.Click
        Call bt검색_Click(sender, e)
    End Sub
End Class
