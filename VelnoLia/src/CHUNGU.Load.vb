Option Explicit On

Imports System.Data.OleDb


Partial Public Class CHUNGU
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mWRYR and mWRYS are passed through YEAR4 into the ledger query, and mDAT3 is the adapter of
    ''' the most recent load.
    ''' </summary>
    Dim mDAT3 As OleDbDataAdapter, mWRYR As String, mWRYS As String
    ''' <summary>
    ''' Passed to G_EDIT as its fourth argument. The Enter key in the customer box clears it first,
    ''' and every lookup sets it back to True.
    ''' </summary>
    Private bfCheck As Boolean

    ''' <summary>
    ''' mCFG is the settings key. mCFG기존 is the fallback used when nothing is stored. mCFG초기 is the
    ''' string read at load, kept for comparison at close. mWRCH1 holds the value GuraeRead returns
    ''' for the chosen customer.
    ''' </summary>
    Dim mCFG As String, mCFG기존 As String, mCFG초기 As String, mWRCH1 As String
    ''' <summary>
    ''' formShown stays False until Load finishes, so selection changes made while the form fills
    ''' its controls are not saved.
    ''' </summary>
    Private SameFrm As frmPRINT, mTbl거래원장 As DataTable, formShown As Boolean

    Private Sub btClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    ''' <summary>
    ''' Packs the options into a fixed-position string that Load parses back. Positions 1-2 hold the
    ''' layout index, 3-4 the date display index, and 5, 6 and 7 one flag each. Positions 8-10 hold
    ''' the skip position, 11 to 14 one flag each, and 15-16 the item line count.
    ''' </summary>
    Private Sub btClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If xpbase.Runtime.Guard(980) = False Then
            Return
        End If
        Dim mWR As String = ""

        mWR += STRZERO(cb양식.SelectedIndex, 2)
        mWR += STRZERO(cb일자표시.SelectedIndex, 2)
        mWR += StrIF(ck미수금합계출력.Checked, xpbase.Runtime.GetString(204646), xpbase.Runtime.GetString(204652))

        mWR += StrIF(ck기간표시.Checked, xpbase.Runtime.GetString(204658), xpbase.Runtime.GetString(204664))

        mWR += StrIF(ck선택사항.Checked, xpbase.Runtime.GetString(204670), xpbase.Runtime.GetString(204676))

        ' Normalises the skip text before padding it to three characters, so later fields stay at
        ' their fixed offsets.
        tb스킵위치.Text = drVAL(tb스킵위치.Text, True)
        mWR += ASPACE(tb스킵위치.Text, 3)
        mWR += StrIF(ck항목9개고정.Checked, xpbase.Runtime.GetString(204682), xpbase.Runtime.GetString(204688))

        mWR += StrIF(ck기간입금액_현재.Checked, xpbase.Runtime.GetString(204694), xpbase.Runtime.GetString(204700))

        mWR += StrIF(ck계좌번호표시.Checked, xpbase.Runtime.GetString(204706), xpbase.Runtime.GetString(204712))

        mWR += StrIF(ck오늘.Checked, xpbase.Runtime.GetString(204718), xpbase.Runtime.GetString(204724))

        ' Stored as two characters. Load only accepts values from 20 to 50 here.
        mWR += drSTR(drVAL(tb품목줄수.Text, True), 2)

        ' Writes only when the string differs from the one read at load, so closing without
        ' changes does not rewrite the setting.
        If (mCFG초기 <> mWR) Then cfg(mCFG, mWR)


    End Sub

    Private Sub CHUNGU_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If xpbase.Runtime.Guard(984) Then
            Return
        End If
        Me.KeyPreview = True
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt거래처, bt양식변경, bt인쇄, bt취소)
        End If

        ' The earliest selectable date comes from the configured start year, and dt2 and dt3 share
        ' it.
        dt1.MinDate = CTOD(drSTR(config.svSTARTYEAR, 4) + xpbase.Runtime.GetString(204730))

        ' The start date is built from the first six characters of the virtual-clock date text
        ' plus a fixed suffix. The end date below is ENDDAY of the same date, and dt3 defaults to
        ' the clock itself.
        dt1.Value = CTOD(drLEFT(DTOC(config.x가상시계, False, 0), 6) + xpbase.Runtime.GetString(204746))
        dt2.MinDate = dt1.MinDate

        dt2.Value = CTOD(ENDDAY(DTOC(config.x가상시계, False, 0)))
        dt3.MinDate = dt1.MinDate


        dt3.Value = config.x가상시계
        dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        dt1.CustomFormat = xpbase.Runtime.GetString(204754)
        dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        dt2.CustomFormat = xpbase.Runtime.GetString(204788)
        dt3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        dt3.CustomFormat = xpbase.Runtime.GetString(204822)

        lb거래처.Text = xpbase.Runtime.GetString(204856)
        lb거래처코드.Text = ""

        cb양식.DataSource = New String() {xpbase.Runtime.GetString(204882), xpbase.Runtime.GetString(204908), xpbase.Runtime.GetString(204932), xpbase.Runtime.GetString(204948), xpbase.Runtime.GetString(204978), xpbase.Runtime.GetString(204996), xpbase.Runtime.GetString(205032), xpbase.Runtime.GetString(205048)}

        cb일자표시.DataSource = New String() {xpbase.Runtime.GetString(205064), xpbase.Runtime.GetString(205078), xpbase.Runtime.GetString(205090), xpbase.Runtime.GetString(205100), xpbase.Runtime.GetString(205112)}

        ' Changing the layout is allowed only when ChkPass succeeds.
        bt양식변경.Enabled = config.ChkPass(xpbase.Runtime.GetString(205124), 70, "")

        ' -----------------------CONFIG SETTING ------------------
        mCFG초기 = cfgRead(mCFG, mCFG기존, "")
        ' An empty stored value falls back to mCFG기존, so the SUBS offsets below always read the
        ' same layout the closing handler writes.
        If mCFG초기 = "" Then mCFG초기 = mCFG기존

        cb양식.SelectedIndex = drVAL(SUBS(mCFG초기, 1, 2), True)
        cb일자표시.SelectedIndex = Val(SUBS(mCFG초기, 3, 2))
        ck미수금합계출력.Checked = BooIF(SUBS(mCFG초기, 5, 1) = xpbase.Runtime.GetString(205132), True, False)
        ck기간표시.Checked = BooIF(SUBS(mCFG초기, 6, 1) = xpbase.Runtime.GetString(205138), True, False)

        ck선택사항.Checked = BooIF(SUBS(mCFG초기, 7, 1) = xpbase.Runtime.GetString(205144), True, False)
        tb스킵위치.Text = SUBS(mCFG초기, 8, 3)

        ck항목9개고정.Checked = BooIF(SUBS(mCFG초기, 11, 1) = xpbase.Runtime.GetString(205150), True, False)

        ck기간입금액_현재.Checked = BooIF(SUBS(mCFG초기, 12, 1) = xpbase.Runtime.GetString(205156), True, False)
        ck계좌번호표시.Checked = BooIF(SUBS(mCFG초기, 13, 1) = xpbase.Runtime.GetString(205162), True, False)

        ck오늘.Checked = BooIF(SUBS(mCFG초기, 14, 1) = xpbase.Runtime.GetString(205168), True, False)

        Dim mtmp As Integer = drVAL(SUBS(mCFG초기, 15, 2), True)
        ' Out-of-range or unreadable counts fall back to 25. For example, a stored "18" or "00"
        ' becomes 25, while "30" is kept.
        If mtmp < 20 Or mtmp > 50 Then mtmp = 25
        tb품목줄수.Text = mtmp


        Me.myFp.Hide()
        Me.Fp태성.Hide()

        ' Print stays disabled until a customer lookup succeeds.
        bt인쇄.Enabled = False
        Dim MulSup As Integer = Convert.ToInt32(cfg숫자(xpbase.Runtime.GetString(205174), 0, ""))
        MainUt.F복수공급자컨트롤제어(cb복수공급자선택)
        F복수공급자배열작성()
        ' The saved supplier index is used only when it falls inside the profile list. Otherwise
        ' the selector is disabled, for example with a saved 3 and only two profiles.
        If (MulSup >= 0) AndAlso (MulSup < config.xl복수공급자.Count) Then

            cb복수공급자선택.Items.Clear()

            For nCnt As Integer = 0 To config.xl복수공급자.Count - 1
                cb복수공급자선택.Items.Add(config.xl복수공급자(nCnt)(1) & xpbase.Runtime.GetString(205188) & config.xl복수공급자(nCnt)(0))
            Next nCnt
            ' This raises SelectedIndexChanged, but formShown is still False here, so the handler
            ' does not write the index back.
            cb복수공급자선택.SelectedIndex = MulSup
        Else
            cb복수공급자선택.Enabled = False
        End If

        '수정 허용 체크
        If config.x복수공급자고정 Then
            cb복수공급자선택.Enabled = False
        End If

        ' Set last, so only user changes after loading reach the supplier handler.
        Me.formShown = True

    End Sub
    ''' <summary>
    ''' Saves the chosen supplier index immediately, and Load restores it on the next opening.
    ''' </summary>
    Private Sub cb복수공급자선택_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb복수공급자선택.SelectedIndexChanged
        If Not formShown Then
            Return
        End If
        cfg(xpbase.Runtime.GetString(205194), cb복수공급자선택.SelectedIndex)
    End Sub

    Private Sub bt양식변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt양식변경.Click
        Dim frm양식변경 As frm양식변경 = New frm양식변경(16)
        frm양식변경.ShowDialog()
        frm양식변경.Dispose()
    End Sub


    Private Sub tb거래처_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        ' Only Enter triggers a lookup. Other keys just edit the text.
        If e.KeyValue <> Keys.Enter Then Exit Sub
        e.Handled = True

        ' Lookups started from the keyboard pass False to G_EDIT, while button clicks pass the
        ' value left by the previous lookup.
        bfCheck = False
        bt거래처_Click(sender, e)

    End Sub


    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click

        If xpbase.Runtime.Guard(988) = False Then
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        Me.gb출력양식.Focus()

        mCust = 0
        ' G_EDIT returns the code in element 0 and the name in element 1. A code above zero counts
        ' as a match.
        Dim VAR() As String = G_EDIT(0, tb거래처.Text, False, bfCheck, False, False)

        bfCheck = True
        If VAR(0) > 0 Then
            mCust = VAR(0)
            mCustName = VAR(1)
            lb거래처코드.Text = mCust
            tb거래처.Text = VAR(1)
            lb거래처.Text = VAR(1)

            ' Reads a per-customer value that is kept in mWRCH1 and cleared when no customer
            ' matches.
            mWRCH1 = GuraeRead(xpbase.Runtime.GetString(205208), mCust, False, False)
            bt인쇄.Enabled = True
            bt인쇄.Focus()
        Else
            ' On a failed lookup the code label shows 0, the name is cleared, and Print is
            ' disabled, so the screen never keeps a previous customer's state.
            lb거래처코드.Text = 0
            lb거래처.Text = ""
            mWRCH1 = ""
            bt인쇄.Enabled = False
        End If

        Me.Cursor = Cursors.Arrow
        Exit Sub
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the ledger rows for the year range in mWRYR and mWRYS into a new table over the given
    ''' connection. It does nothing when pos체크 returns -1.
    ''' </summary>
    Private Sub MakeChunguSET(ByVal mDAT As OleDbConnection)
        If xpbase.Runtime.Guard(992) Then
            Return
        End If

        If SameFrm.pos체크(xpbase.Runtime.GetString(205218), True) = -1 Then Exit Sub

        Dim mSQL As String
        mSQL = xpbase.Runtime.GetString(205232) + YEAR4(mWRYR) _
                + xpbase.Runtime.GetString(205388) + YEAR4(mWRYS) + xpbase.Runtime.GetString(205420)

        ' Each call replaces the previous adapter and table, so earlier rows are not merged with
        ' new ones. Fill opens and closes the connection itself when it is closed.
        mDAT3 = New OleDbDataAdapter(mSQL, mDAT)
        mTbl거래원장 = New DataTable

        mDAT3.Fill(mTbl거래원장)
        ' Clears any filter so the default view starts with every loaded row.
        mTbl거래원장.DefaultView.RowFilter = Nothing

    End Sub
End Class
