' Lets the user build a checked list of customer records and returns the eighth-column value of
' every checked row in MARR. Load sets the defaults and the list columns. bt검색 queries the
' database with range, kind, balance or VAT filters, while bt개별거래처 adds one record picked through
' MAINUT3.G_EDIT; both skip rows whose eighth column is already listed. bt제외 and bt다시 remove rows,
' and bt선택완료 collects the checked rows and closes with OK. bFLAG stops CheckBox1's handler from
' running during load and while the search checks the box itself.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Public Class SEL_CUST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by bt선택완료_Click through util.AADD with the eighth-column text of each checked row; it
    ''' is never cleared here, so values add up if the same instance is confirmed twice.
    ''' </summary>
    Public MARR() As Integer
	''' <summary>
	''' Opened and closed only inside bt검색_Click; the reader and command fields are reused by each
	''' search.
	''' </summary>
	Dim OleDbConn1 As New OleDb.OleDbConnection(config.ConnStr)
	Dim OleDbComm1 As OleDb.OleDbCommand
	Dim OleDbRead1 As OleDb.OleDbDataReader

    Dim sql As String

    ''' <summary>
    ''' Stays False until Load ends and is dropped while bt검색 sets CheckBox1, so
    ''' CheckBox1_CheckedChanged leaves the items alone then.
    ''' </summary>
    Dim bFLAG As Boolean = False

    ''' <summary>
    ''' Passed to G_EDIT as a focus flag; Enter in a range box sets it False, and it goes back to
    ''' True right after each G_EDIT call.
    ''' </summary>
    Dim m시작포커스 As Boolean = True

    Private Sub Cust입력_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' KeyPreview lets the form's KeyUp handler see Escape whatever control has focus.
        Me.KeyPreview = True

        ' A zero colour setting keeps the system colour; any other value applies the menu colour
        ' to the form and to the six buttons.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            Call util.F버튼색상처리(Me.BackColor, bt개별거래처, bt검색, bt다시, bt선택완료, bt제외, bt취소)
        End If

        ' Default kind range 1 to 9; the search reads it with Val and limits imssayo to it.
        tbKINDST.Text = 1
        tbKINDEN.Text = 9
        rd전체거래처.Checked = True

        dtVAT1.Format = DateTimePickerFormat.Custom
        dtVAT1.CustomFormat = "yyyy/MM/dd"
        dtVAT1.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) & "-01-01")
        ' Keeps the first eight characters of the clock date's text and appends "01", so a
        ' yyyy-MM-dd string such as 2024-05-17 becomes 2024-05-01.
        dtVAT1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 8) & "01")
        dtVAT2.Format = DateTimePickerFormat.Custom
        dtVAT2.CustomFormat = "yyyy/MM/dd"
        dtVAT2.MinDate = dtVAT1.MinDate
        ' The end date defaults to util.ENDDAY of the same clock date; both pickers share the
        ' start-year minimum.
        dtVAT2.Value = util.CTOD(util.ENDDAY(util.DTOC(config.x가상시계, False, 0)))

        ' Rows get checkboxes; the eighth column (index 7) holds the value used for duplicate
        ' checks and returned in MARR.
        ListView1.CheckBoxes = True
        ListView1.View = View.Details
        ListView1.FullRowSelect = True

        ListView1.GridLines = True
		ListView1.Columns.Add("번호", 40, HorizontalAlignment.Right)
		ListView1.Columns.Add("거래처코드", 140, HorizontalAlignment.Left)
		ListView1.Columns.Add("상호(법인명)", 110, HorizontalAlignment.Left)
		ListView1.Columns.Add("사업장주소", 300, HorizontalAlignment.Left)
		ListView1.Columns.Add("담당자", 80, HorizontalAlignment.Left)
		ListView1.Columns.Add("전화번호", 60, HorizontalAlignment.Left)
		ListView1.Columns.Add("휴대폰번호", 100, HorizontalAlignment.Right)
		ListView1.Columns.Add("거래처번호", 50, HorizontalAlignment.Right)

        ' Called with -1 to fill the sort choices; the search passes SelectedIndex + 1 back to
        ' NTXSEL to get its filter and order strings.
        cb거래처정렬.DataSource = MainUt.NTXSEL("GURAEP.NTX", -1, "", "")
        cb거래처정렬.MaxDropDownItems = 20

        tb거래처시작범위.Text = ""
        tb거래처끝범위.Text = ""


        tb거래처시작범위.Focus()


        bFLAG = True

    End Sub

    Private Sub 거래처범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처끝범위.KeyUp, tb거래처시작범위.KeyUp
        ' The label shows only while both range boxes are blank, after trimming spaces.
        If tb거래처시작범위.Text.Trim = "" And tb거래처끝범위.Text.Trim = "" Then
            lb전체출력.Visible = True
        Else
            lb전체출력.Visible = False
        End If
        ' Enter in an empty box moves to the end-range box; in a filled box it moves to bt검색.
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            m시작포커스 = False
            If sender.Text = "" Then
                tb거래처끝범위.Focus()
            Else
                bt검색.Focus()
            End If
        End If

    End Sub


    Private Sub bt개별거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt개별거래처.Click
        Dim I As Integer
        Dim bChk As Boolean
        Dim arrRES() As String

        Me.Cursor = Cursors.WaitCursor

        ' The first element of the returned array is the record number; a value of 0 means nothing
        ' was chosen.
        arrRES = MAINUT3.G_EDIT(0, tb거래처.Text, False, m시작포커스, False, False)
        m시작포커스 = True

        If CDbl(arrRES(0)) = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        ' Only the first match is needed; bChk starts False, so an empty list always adds the row.
        For I = 0 To ListView1.Items.Count - 1
            If ListView1.Items(I).SubItems.Item(7).Text = arrRES(0) Then bChk = True : Exit For
        Next
        If Not bChk Then
            I = ListView1.Items.Count
            ' Each field is read from DBUtil.GuraeRead separately; the balance column stays blank
            ' because no balance is computed on this path.
            ListView1.Items.Add(util.drSTR(I + 1, 4))
            ListView1.Items(I).SubItems.Add(DBUtil.GuraeRead("ctecode", CInt(arrRES(0)), False, False))
            ListView1.Items(I).SubItems.Add(util.NullToStr(DBUtil.GuraeRead("ctename", CInt(arrRES(0)), False, False)))
            ListView1.Items(I).SubItems.Add(util.NullToStr(DBUtil.GuraeRead("ctejuso", CInt(arrRES(0)), False, False)))
            ListView1.Items(I).SubItems.Add(DBUtil.GuraeRead("ctedamdang", CInt(arrRES(0)), False, False))
            ListView1.Items(I).SubItems.Add(util.NullToStr(DBUtil.GuraeRead("ctetel", CInt(arrRES(0)), False, False)))
            ListView1.Items(I).SubItems.Add("")
            ListView1.Items(I).SubItems.Add(DBUtil.GuraeRead("ctenumb", CInt(arrRES(0)), False, False))
            ListView1.Items(I).Checked = True
        End If
        Me.Cursor = Cursors.Arrow

    End Sub


    Private Sub tb거래처_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyDown
        ' Enter in the code box acts like clicking bt개별거래처.
        If e.KeyCode = Keys.Enter Then
            bt개별거래처_Click(sender, e)
        End If
    End Sub


    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Skipped while bFLAG is False, so a programmatic change of CheckBox1 does not re-mark
        ' every row.
        If bFLAG = False Then Exit Sub

        For I As Integer = 0 To ListView1.Items.Count - 1
            If CheckBox1.Checked = True Then
                ListView1.Items(I).Checked = True
            Else
                ListView1.Items(I).Checked = False
            End If
        Next

    End Sub

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click

        Dim da As OleDb.OleDbDataAdapter
        Dim vatGU() As Integer
        Dim CTESTR As String, SSTR As String
        Dim NICHK As System.Windows.Forms.CheckBox
        Dim nCUSAU As Integer
        Dim FSTR As String
        Dim SAUPCD As String
        Dim nGUBUN As Integer
        Dim sDAY As String
        Dim DTBASE As DataTable, DTBASE2 As DataTable
        Dim DAECHA As Decimal
        Dim I As Integer, J As Integer, nSAYO As Integer, xGURAE As Integer
        Dim D1 As String, D2 As String
        Dim nSR As Integer
        Dim bFOUND As Boolean
        Dim nMTH As Integer
        Dim nMONTH As Integer
        Dim nYN As Boolean
        Dim nIR As Integer
        Dim DAECHASUM As Decimal, RESTOTAL As Decimal, RESMISU As Decimal
        Dim mSQL As String, sALQ As String, sALQ2 As String
        Dim arrSEL() As String
        Dim DAECHA2 As Decimal
        Dim SELCOL As String, SELMISU As String, sSURAT As String

        Me.Cursor = Cursors.WaitCursor

        ' vatGU starts empty; it is filled only in VAT mode and is later searched with util.ASCAN.
        ReDim vatGU(-1)
        OleDbConn1.Open()
        Try

        If rdVAT강제발행처.Checked Then
            OleDbComm1 = OleDbConn1.CreateCommand
            ' Collects assocode from gubuncode 14 rows whose trancoment falls between the two
            ' picker dates as formatted by DTOC4.
            OleDbComm1.CommandText = "SELECT * FROM guretran WHERE gubuncode=14 AND trancoment>='" & util.DTOC4(dtVAT1.Value, False) & "' AND trancoment<='" & util.DTOC4(dtVAT2.Value, False) & "' ORDER BY  trancoment DESC"
            OleDbRead1 = OleDbComm1.ExecuteReader
            Do Until OleDbRead1.Read = False
                util.AADD(vatGU, OleDbRead1.Item("assocode"))
            Loop
            OleDbRead1.Close()
        End If

        ' NTXSEL returns the condition, the ORDER BY text, and a business-site condition, in that
        ' order.
        arrSEL = MainUt.NTXSEL("GURAEP.NTX", CInt(cb거래처정렬.SelectedIndex + 1), tb거래처시작범위.Text, tb거래처끝범위.Text)
        FSTR = arrSEL(0)		'꺽쇠 안에 조건
        CTESTR = arrSEL(1)	'순차순서
        SSTR = arrSEL(2)		'사업장 조건		CHECK(C)

        ' An unshown checkbox used only as a flag: ChkPass decides whether it is enabled, and it
        ' is checked only when the third character of the lookup setting is "1" and it is enabled.
        NICHK = New CheckBox
        NICHK.Enabled = config.ChkPass("6", 79, "")

        SAUPCD = config.cfg거래처조회환경
        If util.SUBS(SAUPCD, 3, 1) = "1" Then
            NICHK.Checked = NICHK.Enabled
        End If
        ' Unless that flag is set, ctenumb 79 is excluded from the filter.
        If NICHK.Checked = False Then
            If FSTR = "" Then
                FSTR = "ctenumb <> 79"
            Else
                FSTR = FSTR & " AND ctenumb <> 79"
            End If
        End If

        ' The filter is passed through the permission function and then appended directly after
        ' "cusau" in each WHERE clause.
        FSTR = MainUt.SQL거래처검색_권한제한("", FSTR)

        '추가검색조건 ***** 20040211
        DTBASE = New DataTable
        DTBASE2 = New DataTable
        D1 = util.DTOC(Now, False, 0)
        D2 = util.DTOC(Now, False, 0)
        ' Balance modes use dt미수기준일 for both D1 and D2; if MISUCHECK fails, the method leaves, and
        ' Finally still closes the connection.
        If rd미수잔액있는곳.Checked Or rd미지급금있는곳.Checked Then
            D1 = util.DTOC(dt미수기준일.Value, False, 0)
            D2 = util.DTOC(dt미수기준일.Value, False, 0)
            If MainUt.MISUCHECK("미수처리", util.MONTHCH2(D1, "D"), Nothing) = False Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If

            sSURAT = ""
            ' When the tax setting is 1, surat=0 is added only to the gubun=1 voucher query.
            If util.cfg숫자("세액포함여부", "", "") = 1 Then
                sSURAT = " AND surat=0"
            End If
            SELCOL = "cusau, cusames, cusajuso, cusadamdang, cusatel, cusanumb"
            SELMISU = ", isnull(sum(jan),0) AS jan"

            nMTH = util.MONTH(dt미수기준일.Value)
            nMONTH = util.MONTH(dt미수기준일.Value)

            ' Adds one column per month before the reference month; an April date gives nMTH 4, so
            ' jan01 to jan03 are summed per customer and added to the jan total at the loop
            ' further down.
            For I = 1 To nMTH - 1
                SELMISU = SELMISU & _
                 vbCrLf & "			, SUM(CASE WHEN MONTH(insaday) = " & util.STRZERO(I, 2) & " THEN jan          ELSE 0 END) AS jan" & util.STRZERO(I, 2)
            Next
            ' Groups gureday per customer up to the util.cYY year, within the kind range, ordered
            ' by CTESTR.
            mSQL = "SELECT " & SELCOL & SELMISU & _
             vbCrLf & "			FROM gureday WHERE insaday<='" & util.cYY(dt미수기준일.Value.Year) & "' AND cusau" & FSTR & _
             " AND imssayo>=" & Val(tbKINDST.Text) & " AND imssayo<=" & Val(tbKINDEN.Text) & _
             vbCrLf & "			GROUP BY cusau, cusames, cusajuso, cusadamdang, cusatel, cusanumb ORDER BY " & CTESTR
            da = New OleDb.OleDbDataAdapter(mSQL, OleDbConn1)
            DTBASE = New DataTable
            da.Fill(DTBASE)

            ' Two dju queries, gubun 1 and gubun 3, run from drLEFT(D1,5) to D2; each is widened
            ' for the reference year by UNION_ALL_전표 and then joined with UNION ALL.
            sALQ = "SELECT cusau, cusames, juktyun, imsday, imssayo, gubun, jamt, duly FROM dju WHERE jubunclss<=5 AND imssayo<>58 AND imskum<>98 AND gubun=1 AND imsday>='" & util.drLEFT(D1, 5) & _
             "' AND imsday<='" & D2 & _
             "' AND mEXIST=1" & sSURAT
            sALQ2 = "SELECT cusau, cusames, juktyun, imsday, imssayo, gubun, jamt, duly FROM dju WHERE jubunclss<=5 AND imssayo<>58 AND imskum<>98 AND gubun=3 AND imsday>='" & util.drLEFT(D1, 5) & _
             "' AND imsday<='" & D2 & _
             "' AND mEXIST=1"
            sALQ = util.UNION_ALL_전표(dt미수기준일.Value.Year, dt미수기준일.Value.Year, sALQ, 1)
            sALQ2 = util.UNION_ALL_전표(dt미수기준일.Value.Year, dt미수기준일.Value.Year, sALQ2, 1)
            mSQL = sALQ & vbCrLf & " UNION ALL" & vbCrLf & sALQ2

            DTBASE2 = New DataTable
            da = New OleDb.OleDbDataAdapter(mSQL, OleDbConn1)
            da.Fill(DTBASE2)
            ' Sorting the view on cusau lets DefaultView.Find return the first row of a customer,
            ' with the rest following it.
            DTBASE2.DefaultView.Sort = "cusau"
        Else
            ' Without a balance mode, raw dju rows are read, so a customer can appear many times;
            ' the list check keeps only the first.
            mSQL = "SELECT cusau, cusames, cusajuso, cusadamdang, cusatel, cusanumb,juktyun,imsday,okhk,okgm,jamt,duly FROM dju WHERE cusau" & FSTR & _
             " AND imssayo>=" & Val(tbKINDST.Text) & " AND imssayo<=" & Val(tbKINDEN.Text) & _
             " AND jubunclss<=4 AND mEXIST=1 ORDER BY " & CTESTR
            da = New OleDb.OleDbDataAdapter(mSQL, OleDbConn1)
            DTBASE = New DataTable
            da.Fill(DTBASE)
        End If


        For I = 0 To DTBASE.Rows.Count - 1
            With DTBASE.Rows(I)
                xGURAE = .Item("cusau")
                RESMISU = 0
                DAECHASUM = 0
                RESTOTAL = 0
                If rd미수잔액있는곳.Checked Or rd미지급금있는곳.Checked Then
                    RESMISU = util.NullToNum(.Item("jan"))
                    DAECHASUM = 0
                    For J = 1 To nMTH - 1
                        RESMISU = RESMISU + util.NullToNum(.Item("jan" & util.STRZERO(J, 2)))
                    Next
                    ' Find gives -1 when the customer has no voucher rows, and the loop then exits
                    ' at once; otherwise it walks rows until cusau changes.
                    nIR = DTBASE2.DefaultView.Find(xGURAE)
                    For nSR = nIR To DTBASE2.DefaultView.Count - 1
                        If nIR = -1 Then
                            Exit For
                        End If
                        With DTBASE2.DefaultView(nSR)
                            If .Item("cusau") <> xGURAE Then
                                Exit For
                            End If
                            sDAY = .Item("juktyun")
                            nSAYO = .Item("imssayo")
                            nCUSAU = .Item("cusau")
                            nGUBUN = .Item("gubun")
                            DAECHA = .Item("jamt")
                            DAECHA2 = .Item("duly")
                            ' A row whose first five characters match D1 but whose year is earlier
                            ' adds to RESMISU; a row whose year lies within D1 to D2 adds to
                            ' DAECHASUM. One row can add through both DAECHAF (matching cusau) and
                            ' DAECHAF2 (matching gubun).
                            If util.drLEFT(sDAY, 5) = util.drLEFT(D1, 5) And util.YEAR4(sDAY) < util.YEAR4(D1) Then
                                If xGURAE = nCUSAU Then
                                    RESMISU = RESMISU + MainUt.DAECHAF(nSAYO, nGUBUN, _
                                     DAECHA, DAECHA2)
                                End If
                                If xGURAE = nGUBUN Then
                                    RESMISU = RESMISU + MainUt.DAECHAF2(nSAYO, _
                                     DAECHA, DAECHA2)
                                End If
                            ElseIf util.YEAR4(sDAY) >= util.YEAR4(D1) And util.YEAR4(sDAY) <= util.YEAR4(D2) Then
                                If xGURAE = nCUSAU Then
                                    ' On the cusau match, a row skips DAECHAF only when cusau
                                    ' equals gubun and imssayo is 22.
                                    If nCUSAU <> nGUBUN OrElse nSAYO <> 22 Then
                                        DAECHASUM = DAECHASUM + MainUt.DAECHAF(nSAYO, nGUBUN, _
                                         DAECHA, DAECHA2)
                                    End If
                                End If
                                If xGURAE = nGUBUN Then
                                    DAECHASUM = DAECHASUM + MainUt.DAECHAF2(nSAYO, _
                                     DAECHA, DAECHA2)
                                End If
                            End If
                        End With
                    Next
                    ' RESTOTAL stays 0 when no balance mode is chosen.
                    RESTOTAL = RESMISU + DAECHASUM
                End If

                ' A RESTOTAL of -1500 passes the rd미지급금있는곳 test but fails the rd미수잔액있는곳 test; 0
                ' fails both.
                nYN = True
                If rd미수잔액있는곳.Checked Then
                    If RESTOTAL <= 0 Then
                        nYN = False
                    End If
                End If
                If rd미지급금있는곳.Checked Then
                    If RESTOTAL >= 0 Then
                        nYN = False
                    End If
                End If
                If rdVAT강제발행처.Checked Then
                    ' In VAT mode, only customers whose cusau appears among the collected assocode
                    ' values are kept.
                    If util.ASCAN(vatGU, .Item("cusau")) = -1 Then
                        nYN = False
                    End If
                End If
                If nYN Then
                    '추가검색조건 ***** 20040211
                    bFOUND = False
                    ' Compares the eighth column against cusau so that rows added by earlier
                    ' searches are not added again.
                    For J = 0 To ListView1.Items.Count - 1
                        If CStr(ListView1.Items(J).SubItems.Item(7).Text) = .Item("cusau") Then
                            bFOUND = True
                            Exit For
                        End If
                    Next
                    If Not bFOUND Then
                        nIR = ListView1.Items.Count
                        ListView1.Items.Add(util.drSTR(nIR + 1, 4))
                        ListView1.Items(nIR).SubItems.Add(.Item("cusau"))
                        ListView1.Items(nIR).SubItems.Add(util.NullToStr(.Item("cusames")))
                        ListView1.Items(nIR).SubItems.Add(util.NullToStr(.Item("cusajuso")))
                        ListView1.Items(nIR).SubItems.Add(.Item("cusadamdang"))
                        ListView1.Items(nIR).SubItems.Add(util.NullToStr(.Item("cusatel")))
                        ' The seventh column shows RESTOTAL formatted with xxPICGUM, which is 0
                        ' outside balance modes.
                        ListView1.Items(nIR).SubItems.Add(util.TRG(RESTOTAL, config.xxPICGUM))
                        ListView1.Items(nIR).SubItems.Add(.Item("cusanumb"))
                        ListView1.Items(nIR).Checked = True
                    End If
                End If
            End With
        Next

        Finally
            ' Runs on every exit from the Try, including the early MISUCHECK return.
            If OleDbRead1 IsNot Nothing Then OleDbRead1.Close()
            OleDbConn1.Close()
        End Try

        ' Rows are already checked, so bFLAG is lowered to keep the CheckBox1 handler from looping
        ' over them again.
        bFLAG = False
        CheckBox1.Checked = True
        bFLAG = True

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub bt다시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다시.Click
        ' Clears only the list; MARR keeps anything already added.
        ListView1.Items.Clear()
    End Sub

    Private Sub bt제외_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt제외.Click
        Dim I As Integer

        If ListView1.Items.Count = 0 Then Exit Sub
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        ' Removing from the highest selected index down keeps the lower indices valid.
        For I = ListView1.SelectedIndices.Count - 1 To 0 Step -1
            ListView1.Items(ListView1.SelectedIndices(I)).Remove()
        Next
    End Sub

    Private Sub bt선택완료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt선택완료.Click
        Dim I As Integer

        ' Only checked rows are returned; the caller reads MARR after DialogResult.OK.
        For I = 0 To ListView1.Items.Count - 1
            If ListView1.Items(I).Checked Then
                util.AADD(MARR, ListView1.Items(I).SubItems(7).Text)
            End If
        Next

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SEL_CUST_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Escape anywhere cancels, through the KeyPreview set in Load.
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                bt취소_Click(sender, e)
        End Select

    End Sub


    Private Sub bt검색2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색2.Click
        ' Runs the same search as bt검색.
        bt검색_Click(sender, e)
    End Sub

    Private Sub dtVAT1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtVAT1.ValueChanged

    End Sub
End Class
