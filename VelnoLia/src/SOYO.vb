Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
''' <summary>
''' Print-setup form for bills of materials. Every layout except 4 and 7 expands each chosen
''' product's component tree into the hidden work grid wkSHEET, then copies it row by row onto one
''' sheet per product in a frmPRINT window. Layout 7 lists a single item's rows directly.
''' </summary>
Public Class SOYO
	''' <summary>
	''' Selection mode: 1 means a single item picked through bt품목선택, and 2 means a range built by
	''' MainUt.NTXITEM. A caller may set 2 before the form loads, and Load then ticks ck복수 to match.
	''' </summary>
	Public WORK As Integer = 1
	''' <summary>
	''' Fallback item code for the layout-7 listing when nothing has been picked. When it is above
	''' 0, the form closes itself once that listing is shown.
	''' </summary>
	Public pITEMCODE As Integer
	''' <summary>
	''' A value of 7 makes Load lock the form into layout 7 with the quantity box and the range
	''' checkbox disabled.
	''' </summary>
	Public pMenu As Integer
	Dim pPARTCD As String
	Dim pPARTNM As String
	Dim pPARTSIZE As String
	Dim p단위단가 As String
	Dim pPSIZE As String
	Dim p공정명 As String
	''' <summary>
	''' Item code returned by the last ITEMEDIT search. A cancelled search sets it back to 0, which
	''' makes single-mode printing stop with a message.
	''' </summary>
	Dim nITEMSEL As Integer
	Dim p레벨 As Integer
	Dim p레벨no As Integer
	Dim p이전레벨 As Integer
	Dim p기준수량 As Integer
	Dim p출력수량 As Integer
	Dim p이전출력수량 As Integer
	Dim pITEMQTY As Decimal
	Dim pBOMPQTY As Decimal
	Dim pONEPQTY As Decimal
	Dim p요구수량 As Decimal
	Dim p총요구수량 As Decimal

	Dim pBONLYFG As Integer
	Dim p재고_B As Integer
	''' <summary>
	''' Deepest BOM level to expand. bt인쇄 resets it to 20 and lowers it from cb레벨, and SOYO_Dept
	''' uses it as the upper bound of its level loop.
	''' </summary>
	Dim p트리형 As Integer
	Dim p최종레벨 As Integer
	''' <summary>
	''' Off-screen grid that is never shown. Load creates it, and SOYO_Dept(fp) binds fpU to it so
	''' column positions can be looked up by field.
	''' </summary>
	Private fpGrid As FarPoint.Win.Spread.FpSpread
	''' <summary>
	''' Scratch sheet holding one expanded BOM at a time. SOYO_Dept clears and refills it for each
	''' product before bt인쇄 copies it out.
	''' </summary>
	Private wkSHEET As FarPoint.Win.Spread.SheetView


	''' <summary>
	''' When True, the next item search opens with a blank name and size. The Enter-key handlers set
	''' it to False so the typed text becomes the search, and bt품목선택 sets it back to True after
	''' every search.
	''' </summary>
	Private bPTONFG As Boolean = True

	''' <summary>
	''' Holds every lookup table for one print run, so the row-by-row expansion uses DataView.Find
	''' and RowFilter instead of a query per component.
	''' </summary>
	Private ds단가 As DataSet
	Private da단가 As OleDb.OleDbDataAdapter
	''' <summary>
	''' Item master view; both the expansion and the sheet filling call Find on it with an item
	''' code.
	''' </summary>
	Private dv단가 As DataView

	Private da부품수 As OleDb.OleDbDataAdapter

	''' <summary>
	''' Component view. SOYO_Dept narrows it with RowFilter to one parent at a time, and the filter
	''' stays set after it returns.
	''' </summary>
	Private dv부품 As DataView
	Private dv기존보유 As DataView

	''' <summary>
	''' Head-office stock table, filled through C본사재고 and also read directly by the layout-7
	''' listing.
	''' </summary>
	Private dt본사재고 As DataTable
	''' <summary>
	''' One eight-element Object array per product to print, built in bt인쇄 from the product query.
	''' </summary>
	Private al부품 As ArrayList

	''' <summary>
	''' Settings section under which the chosen layout and sort indexes are saved between sessions.
	''' </summary>
	Dim key_cfg_title As String = "품목다중BOM전개"
	Dim key_cfg1 As String = "LASTFORM"
	Dim cfg1 As String

	Dim fp As frmPRINT
	Dim fpU As fp유틸
	Dim C본사재고 As C본사재고


	Public Sub New()
		MyBase.New()

		'이 호출은 Windows Form 디자이너에 필요합니다.
		InitializeComponent()

	End Sub

    ''' <summary>
    ''' Packs the layout and sort indexes two characters each, in the order that Load reads them
    ''' back at positions 1 and 3. It writes the setting only when the string differs from the one
    ''' read at load.
    ''' </summary>
    Private Sub SOYO_closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim tmps As String
        tmps = ""
        tmps = tmps & util.STRZERO(cb양식.SelectedIndex, 2)
        tmps = tmps & util.STRZERO(cb품목정렬.SelectedIndex, 2)
        If cfg1 <> tmps Then
            util.cfg(key_cfg_title, tmps)
        End If
    End Sub

    ''' <summary>
    ''' Runs once before any printing. It creates the work grid, fills the combo boxes and restores
    ''' the saved layout and sort choices.
    ''' </summary>
    Private Sub SOYO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form-level key preview is what lets CheckForm see Escape while focus is inside any child
        ' control.
        Me.KeyPreview = True

        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
        End If

        fpGrid = New FarPoint.Win.Spread.FpSpread
        wkSHEET = New FarPoint.Win.Spread.SheetView
        fpGrid.Sheets.Add(wkSHEET)

        ' The index chosen in this list is passed, plus one, to NTXITEM again when range mode
        ' builds its query.
        cb품목정렬.DataSource = MainUt.NTXITEM(-1, "", "")
        cb품목정렬.MaxDropDownItems = 20

        If WORK = 2 Then
            ck복수.Checked = True
        End If
        ' Called explicitly because setting Checked raises CheckedChanged only when the value
        ' changes. In mode 1 the box stays unticked and no event fires, so this call sets the
        ' group enable states either way.
        ck복수_CheckedChanged(sender, e)


        ' Index 0 is blank and indexes 1 to 20 hold the depths 1 to 20, so the selected index
        ' equals the depth. bt인쇄 treats index 0 as 20.
        cb레벨.MaxDropDownItems = 21
        cb레벨.Items.Clear()
        cb레벨.Items.Add("")
        For nRow As Integer = 1 To 20
            cb레벨.Items.Add(nRow)
        Next
        cb레벨.SelectedIndex = 0


        ' Seven entries, because every print path branches on SelectedIndex + 1, giving layouts 1
        ' to 7.
        Dim strcombo = New String(6) {"", "", "", "", "", "", ""}
        cb양식.DataSource = strcombo
        ' The saved string has the layout index in characters 1–2 and the sort index in characters
        ' 3–4, the same packing SOYO_closing writes.
        cfg1 = util.cfgRead(key_cfg_title, key_cfg1, "")
        util.F콤보초기화(cb양식, Val(util.SUBS(cfg1, 1, 2)))
        util.F콤보초기화(cb품목정렬, Val(util.SUBS(cfg1, 3, 2)))

        cb다중BOM.SelectedIndex = 0

        ' Index 6 is layout 7, so bt인쇄 always takes the flat listing path from this menu.
        If pMenu = 7 Then
            cb양식.SelectedIndex = 6
            tb생산수량.Enabled = False
            ck복수.Enabled = False
        End If

        ' The spec box is enabled only when cfgFITEMCODE is one of these codes. With the box
        ' disabled, Enter in the name box starts the search directly.
        Dim aINCODE() As Integer = {4, 11, 17, 19, 21}
        If util.ASCAN(aINCODE, config.cfgFITEMCODE) <= -1 Then
            tb규격.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Keeps WORK and the two input groups in step, so exactly one of single entry and range entry
    ''' is editable.
    ''' </summary>
    Private Sub ck복수_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck복수.CheckedChanged
        If ck복수.Checked = True Then
            WORK = 2
            gb품목입력.Enabled = False
            gb품목범위.Enabled = True
        Else
            WORK = 1
            gb품목입력.Enabled = True
            gb품목범위.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs the item search and copies the chosen code, name and spec into the form. The result
    ''' array holds the code at 0, the name at 1 and the spec at 2.
    ''' </summary>
    Private Sub bt품목선택_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품목선택.Click
        Me.Cursor = Cursors.WaitCursor

        gb품목입력.Focus()
        If bPTONFG Then
            pPARTNM = ""
            pPARTSIZE = ""
        Else
            pPARTNM = tb품명.Text
            pPARTSIZE = tb규격.Text
        End If

        Dim aRES() As String
        aRES = MAINUT3.ITEMEDIT(0, pPARTNM, pPARTSIZE, False, bPTONFG, False, False, 0, "")
        nITEMSEL = CInt(aRES(0))
        ' Reset here so that a later button click, unlike an Enter key, opens the search without a
        ' prefilled name or spec.
        bPTONFG = True

        ' A code of 0 means no item was chosen; the text boxes then keep their old contents and
        ' the print button is not enabled.
        If nITEMSEL > 0 Then
            tb품명.Text = aRES(1)
            pPARTNM = aRES(1)
            tb규격.Text = aRES(2)
            pPARTSIZE = aRES(2)
            bt인쇄.Enabled = True
            tb생산수량.Focus()
        End If

        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' On Enter, moves focus to the spec box when it is usable, otherwise searches by name alone.
    ''' </summary>
    Private Sub tb품명_Enter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품명.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If tb규격.Enabled Then
                tb규격.Focus()
            Else
                bPTONFG = False
                Call bt품목선택_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' On Enter in the spec box, searches using both the typed name and the typed spec.
    ''' </summary>
    Private Sub tb규격_Enter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb규격.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            bPTONFG = False
            Call bt품목선택_Click(sender, e)
        End If
    End Sub

	Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        MainUt.PARTSEL(False)
    End Sub

    ''' <summary>
    ''' Shared by both range boxes. The hint label shows only while both are blank, that is while no
    ''' range limits the selection.
    ''' </summary>
    Private Sub tb품목시작범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품목시작범위.KeyUp, tb품목끝범위.KeyUp
        If tb품목시작범위.Text.Trim = "" And tb품목끝범위.Text.Trim = "" Then
            lb전체품목.Visible = True
        Else
            lb전체품목.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' The LOT options apply only to layout 4, index 3.
    ''' </summary>
    Private Sub cb양식_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb양식.SelectedIndexChanged
        If cb양식.SelectedIndex = 3 Then
            gbLOT.Enabled = True
        Else
            gbLOT.Enabled = False
        End If
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the print window. Layout 4 only shows a message and layout 7 goes to the flat
    ''' listing. The other layouts load lookup tables and stock, collect the products to print, and
    ''' then fill one sheet per product from its expanded BOM.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        p최종레벨 = 20
        ' Index 0 is the blank entry, so the limit stays at 20 unless a depth is picked. For
        ' example, picking 3 expands levels 1 to 3.
        If cb레벨.SelectedIndex > 0 Then p최종레벨 = cb레벨.SelectedIndex

        Select Case cb양식.SelectedIndex + 1
            Case 4
                util.SIGN("", 2, "", True, False, True)
            Case 7
                SOYO_Dept()
            Case Else
                Me.Cursor = Cursors.WaitCursor

                Dim con As New OleDbConnection(config.ConnStr)
                Dim cmd As OleDbCommand
                Dim pROW As Integer
                Dim r As OleDbDataReader

                Dim strTEMP As String
                strTEMP = ""
                ' A nonzero variant index restricts component rows to the BP처리 value equal to that
                ' index; index 0 adds no variant condition.
                If cb다중BOM.SelectedIndex = 0 Then
                    strTEMP = ""
                Else
                    strTEMP = "AND BP처리 = " & CStr(cb다중BOM.SelectedIndex)
                End If


                Try
                con.Open()

                ds단가 = New DataSet
                da단가 = New OleDbDataAdapter("SELECT PSIZE,GITEM,UNIT,PRSALEMARK FROM NTXITEM ", con)
                da단가.Fill(ds단가, "")

                dv단가 = New DataView(ds단가.Tables(""))
                dv단가.RowStateFilter = DataViewRowState.CurrentRows
                dv단가.Sort = ""

                '부품수
                da부품수 = New OleDbDataAdapter("" & strTEMP, con)
                da부품수.Fill(ds단가, "")

                dv부품 = New DataView(ds단가.Tables(""))
                dv부품.RowStateFilter = DataViewRowState.CurrentRows
                dv부품.Sort = ""

                dv기존보유 = New DataView(ds단가.Tables(""))
                dv기존보유.RowStateFilter = DataViewRowState.CurrentRows

                dv단가.RowFilter = Nothing
                dv부품.RowFilter = Nothing

                ' Stock is computed while the connection is still open, because the connection is
                ' closed before any sheet is filled.
                dt본사재고 = New DataTable
                C본사재고 = New C본사재고(dt본사재고)
                C본사재고.F본사현재고산출(con)

                cmd = con.CreateCommand()
                ' Single mode needs a picked item and queries that item alone. Range mode gets the
                ' three query pieces from NTXITEM using the sort index plus one and the two range
                ' texts.
                If WORK = 1 Then
                    If nITEMSEL = 0 Then
                        Me.Cursor = Cursors.Arrow
                        util.SIGN("", 2, "", True, False, True)
                        Exit Sub
                    End If
                    cmd.CommandText = "" & CStr(nITEMSEL)
                Else
                    Dim aRES() As String = MainUt.NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)

                    cmd.CommandText = "" & aRES(0) &
                    "" & aRES(1) &
                    "" & aRES(2)
                End If

                r = cmd.ExecuteReader
                al부품 = New ArrayList
                ' Keeps only products that have at least one component row in dv부품; in range mode
                ' a product must also pass PART_FOUND. Element 0 becomes the expansion parent, 1
                ' the sheet name, 3 a stock figure from C본사재고, and 4 the value passed to SOYO_Dept
                ' as nCnt.
                Do While r.Read
                    If WORK = 1 Then
                        pROW = dv부품.Find(r.Item(""))
                        If pROW > -1 Then
                            Dim orr() As Object = {r.Item(""), r.Item(""),
                                                   r.Item(""), C본사재고.F본사현재고(CInt(r.Item(""))),
                                                   r.Item(""), r.Item(""),
                                                   r.Item(""), r.Item("")}
                            al부품.Add(orr)
                        End If
                    Else
                        If MainUt.PART_FOUND(CInt(r.Item("")), CInt(r.Item(""))) Then
                            pROW = dv부품.Find(r.Item(""))
                            If pROW > -1 Then
                                Dim orr() As Object = {r.Item(""), r.Item(""),
                                                   r.Item(""), C본사재고.F본사현재고(CInt(r.Item(""))),
                                                   r.Item(""), r.Item(""),
                                                   r.Item(""), r.Item("")}
                                al부품.Add(orr)
                            End If
                        End If
                    End If
                Loop
                ' After this point all data comes from the in-memory views and the stock table, so
                ' no connection is held while sheets are built.
                Finally
                    If r IsNot Nothing Then r.Close()
                    con.Close()
                End Try

                ' No products survived the filter, so no window is opened.
                If al부품.Count = 0 Then
                    Me.Cursor = Cursors.Arrow
                    util.SIGN("", 2, "", True, False, True)
                    Exit Sub
                End If

                fp = New frmPRINT

                ' Each print creates its own window and registers it in the shared list of
                ' independent forms.
                config.al독립폼.Add(New Object() {fp, ""})

                ' Must run before the per-product expansion, because it also creates fpU, and
                ' every wkSHEET column lookup goes through fpU.pos.
                SOYO_Dept(fp)

                Dim i As Integer
                Dim nROW As Integer
                Dim nCnt As Integer

                Dim PARTCHILD As Integer
                Dim p코드 As String
                Dim p부품수TMP As String
                Dim p단가 As Decimal
                Dim P잔량 As Decimal
                Dim bLast As Boolean
                Dim nLevel As Integer
                Dim nNext As Integer
                Dim nTEMP As Integer
                Dim pPTYPE As Integer
                Dim p소요수량 As Decimal
                Dim p공정구분 As String
                Dim p배수 As Decimal
                Dim p전반회수 As Decimal
                Dim p최종필요 As Decimal
                Dim n생산수량 As Integer

                Dim mSHEET As FarPoint.Win.Spread.SheetView

                ' The production quantity is used only by layout 6 in this loop.
                n생산수량 = CInt(util.drVAL(tb생산수량.Text, True))

                ' Sheet 0 comes from fp정의; each later product gets a clone of fp.fpS so every
                ' sheet has the same columns.
                For nCnt = 0 To al부품.Count - 1
                    If nCnt > 0 Then
                        fp.fp.Sheets.Add(fpUTIL.fpClone(fp.fpS))
                    End If
                    mSHEET = fp.fp.Sheets(nCnt)
                    mSHEET.SheetName = al부품(nCnt)(1)

                    p부품수TMP = CStr(al부품(nCnt)(7) + "" + al부품(nCnt)(1) + "" + al부품(nCnt)(2) + "" + al부품(nCnt)(5))

                    ' SubTitle is overwritten on every pass and holds the last product's values
                    ' afterwards; each sheet's own titles are kept in a복수쉬트Title.
                    fp.SubTitle = New String() {
                        p부품수TMP,
                        "" & util.TRA(CDec(util.drVAL(tb생산수량.Text, True)), config.xxPICEA, "", -1, -1),
                        "" & util.TRA(CDec(al부품(nCnt)(3)), config.xxPICEA, "", -1, -1)
                    }

                    Dim arry(3) As String
                    arry(0) = fp.Title
                    arry(1) = p부품수TMP
                    arry(2) = "" & util.TRA(CDec(util.drVAL(tb생산수량.Text, True)), config.xxPICEA, "", -1, -1)
                    arry(3) = "" & util.TRA(CDec(al부품(nCnt)(3)), config.xxPICEA, "", -1, -1)
                    fp.a복수쉬트Title.Add(arry)

                    ' Rebuilds wkSHEET for this product alone, so the rows read below always
                    ' belong to the current sheet.
                    SOYO_Dept(CInt(al부품(nCnt)(0)), CDec(al부품(nCnt)(3)), CInt(al부품(nCnt)(4)))

                    mSHEET.RowCount = 0
                    ' The work rows are already sorted into tree order, so print row i is work row
                    ' i.
                    For i = 0 To wkSHEET.RowCount - 1

                        mSHEET.RowCount = mSHEET.RowCount + 1
                        nROW = mSHEET.RowCount - 1

                        PARTCHILD = CInt(wkSHEET.Cells(i, fpU.pos("", True, True)).Value)

                        pROW = dv단가.Find(PARTCHILD)

                        pPARTNM = CStr(dv단가(pROW).Item(""))
                        pPARTSIZE = CStr(dv단가(pROW).Item(""))
                        pPSIZE = CStr(dv단가(pROW).Item(""))
                        p단가 = CDec(dv단가(pROW).Item(""))
                        P잔량 = C본사재고.F본사현재고(PARTCHILD)
                        p코드 = CStr(dv단가(pROW).Item(""))

                        nLevel = CInt(wkSHEET.Cells(i, fpU.pos("", True, True)).Value)
                        nNext = nLevel

                        ' A row counts as a leaf unless the next row is one level deeper; the last
                        ' row is always a leaf. For example, with levels 1, 2, 2, 1 only row 0 is
                        ' not a leaf.
                        bLast = True
                        If i < wkSHEET.RowCount - 1 Then
                            nNext = CInt(wkSHEET.Cells(i + 1, fpU.pos("", True, True)).Value)
                        End If

                        If nLevel < nNext Then
                            bLast = False
                        End If

                        nTEMP = CInt(wkSHEET.Cells(i, fpU.pos("", True, True)).Text)
                        pPTYPE = CInt(wkSHEET.Cells(i, fpU.pos("", True, True)).Value)
                        p소요수량 = CDec(wkSHEET.Cells(i, fpU.pos("", True, True)).Value)
                        p공정구분 = CStr(wkSHEET.Cells(i, fpU.pos("", True, True)).Value)
                        p배수 = CDec(wkSHEET.Cells(i, fpU.pos("", True, True)).Value)
                        p전반회수 = CDec(wkSHEET.Cells(i, fpU.pos("", True, True)).Value)
                        p최종필요 = CDec(wkSHEET.Cells(i, fpU.pos("", True, True)).Value)

                        ' Each layout writes its own set of columns. Layouts 1, 3 and 5 leave the
                        ' amount blank for rows that have children, so only leaf rows carry a
                        ' money value.
                        Select Case cb양식.SelectedIndex + 1
                            Case 7
                                Continue For
                            Case 1
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = p코드
                                ' Levels 1 to 9 get nLevel − 1 pads before the level digit and 9 −
                                ' nLevel after it, eight pads in all. For level 3 that is 2 before
                                ' and 6 after. Deeper levels switch to a two-digit level number.
                                If nLevel <= 9 Then
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = util.REPL("", nLevel - 1) & pPARTNM
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = util.StrIF(pPTYPE = 1 Or pPTYPE = 5, "", "")
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = _
                                         util.REPL("", nLevel - 1) & util.drSTR(nLevel, 1) & util.REPL("", 9 - nLevel)
                                Else
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = _
                                         util.drSTR(nLevel, 2) & util.REPL("", 6) & pPARTNM
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = util.StrIF(pPTYPE = 1 Or pPTYPE = 5, "", "")
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = util.REPL("", 7) & util.drSTR(nLevel, 2)
                                End If

                                mSHEET.Cells(nROW, fp.pos("", True)).Text = pPARTSIZE
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = pPSIZE
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p소요수량, config.xxPIC부품, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p단가, config.xxPICPR, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p배수, config.xxPIC부품, "", -1, -1)
                                ' Required quantity is the per-unit quantity times the multiplier;
                                ' for example, 2 × 3 gives 6.
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p소요수량 * p배수, config.xxPIC부품, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(P잔량, config.xxPICEA, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p전반회수, config.xxPIC부품, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p최종필요, config.xxPICEA, "", -1, -1)
                                '복합일경우
                                If bLast = False Then Continue For
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p최종필요 * p단가, config.xxPICGUM, "", -1, -1)

                            Case 2
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = p코드
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = pPARTNM
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = pPARTSIZE
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = pPSIZE
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p소요수량, config.xxPIC부품, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p단가, config.xxPICPR, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p소요수량 * p배수, config.xxPIC부품, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(P잔량, config.xxPICEA, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p최종필요, config.xxPICEA, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = p공정구분

                            Case 3
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = p코드
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = pPARTNM
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = pPARTSIZE
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = pPSIZE
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p소요수량 * p배수, config.xxPIC부품, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(P잔량, config.xxPICEA, "", -1, -1)
                                ' The shortfall here is not clamped, so stock above the need
                                ' prints a negative number. For example, a need of 6 with stock 4
                                ' gives 2, and with stock 10 it gives −4.
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p소요수량 * p배수 - P잔량, config.xxPIC부품, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p단가, config.xxPICPR, "", -1, -1)
                                '복합일경우
                                If bLast = False Then Continue For
                                ' The amount is the shortfall times the unit price, so surplus
                                ' stock gives a negative amount on leaf rows.
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA((p소요수량 * p배수 - P잔량) * p단가, config.xxPICGUM, "", -1, -1)
                            Case 4

                            Case 5
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = p코드
                                If nLevel <= 9 Then
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = util.REPL("", nLevel - 1) & pPARTNM
                                    If pPTYPE = 1 Or pPTYPE = 5 Then
                                        mSHEET.Cells(nROW, fp.pos("", True)).Text = ""
                                    Else
                                        mSHEET.Cells(nROW, fp.pos("", True)).Text = ""
                                    End If
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = _
                                         util.REPL("", nLevel - 1) & util.drSTR(nLevel, 1) & util.REPL("", 9 - nLevel)
                                Else
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = util.drSTR(nLevel, 2) & util.REPL("", 6) & pPARTNM
                                    If pPTYPE = 1 Or pPTYPE = 5 Then
                                        mSHEET.Cells(nROW, fp.pos("", True)).Text = ""
                                    Else
                                        mSHEET.Cells(nROW, fp.pos("", True)).Text = ""
                                    End If
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = util.REPL("", 7) & util.drSTR(nLevel, 2)
                                End If
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = pPARTSIZE
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = pPSIZE
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p소요수량 * p배수, config.xxPIC부품, "", -1, -1)
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p단가, config.xxPICPR, "", -1, -1)
                                '복합일경우
                                If bLast = False Then Continue For
                                ' The amount in this layout ignores stock: per-unit quantity ×
                                ' multiplier × price.
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p소요수량 * p배수 * p단가, config.xxPICGUM, "", -1, -1)
                            Case 6
                                If nLevel <= 9 Then
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = util.REPL("", nLevel - 1) & pPARTNM
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = util.StrIF(pPTYPE = 1 Or pPTYPE = 5, "", "")
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = _
                                    util.REPL("", nLevel - 1) & util.drSTR(nLevel, 1) & util.REPL("", 9 - nLevel)
                                Else
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = util.drSTR(nLevel, 2) & util.REPL("", 6) & pPARTNM
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = util.StrIF(pPTYPE = 1 Or pPTYPE = 5, "", "")
                                    mSHEET.Cells(nROW, fp.pos("", True)).Text = util.REPL("", 7) & util.drSTR(nLevel, 2)
                                End If
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = p코드
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = pPARTSIZE
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = pPSIZE
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p소요수량, config.xxPIC부품, "", -1, -1)
                                ' Scales the per-unit quantity by the production quantity from the
                                ' form; for example, 2 × 50 gives 100.
                                mSHEET.Cells(nROW, fp.pos("", True)).Text = util.TRA(p소요수량 * n생산수량, config.xxPIC부품, "", -1, -1)
                        End Select

                    Next i

                    ' Runs only after all of this sheet's rows are written.
                    Call fp.P합계출력(fp.fp.Sheets(nCnt), 0)
                    mSHEET = Nothing
                Next nCnt
                Me.Cursor = Cursors.Arrow
                ' A configured value of 0 docks the window inside the main form; any other value
                ' leaves it free-floating.
                If CDec(util.cfg숫자("", "", "")) = 0 Then
                    fp.MdiParent = config.n메인폼
                End If
                fp.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Expands the BOM under parent nLEVEL into wkSHEET level by level, then sorts by a composite
    ''' key so that each child follows its parent. nCnt is stored on every level-1 row.
    ''' </summary>
    Private Sub SOYO_Dept(ByVal nLEVEL As Integer, ByVal p총소요량 As Decimal, ByVal nCnt As Integer)
        Dim nROW As Integer
        Dim nlevel1 As Integer
        Dim i As Integer
        Dim pSHEET_ROW As Integer

        Dim p수량 As Decimal
        Dim p부품 As Integer
        Dim pBP처리 As String
        Dim p부모키 As Integer
        Dim p정렬키 As String

        Dim P기존반출 As Decimal
        Dim p요청수량 As Decimal
        Dim p잔량1 As Decimal
        Dim p전체수량 As Decimal

        '천단위
        p전체수량 = CDec(util.drVAL(tb생산수량.Text, True))
        '부품구하기
        dv부품.RowFilter = "" & CStr(nLEVEL)
        dv부품.Sort = ""

        wkSHEET.RowCount = 0

        For i = 0 To dv부품.Count - 1
            p부품 = CInt(dv부품(i).Item(""))
            p수량 = CDec(dv부품(i).Item(""))
            pBP처리 = CStr(dv부품(i).Item(""))

            nROW = dv단가.Find(p부품)
            If nROW > -1 Then
                wkSHEET.RowCount = wkSHEET.RowCount + 1
                pSHEET_ROW = wkSHEET.RowCount - 1

                ' Shortfall is need minus head-office stock, floored at 0 when stored. For
                ' example, quantity 2 per unit, production 10 and stock 15 give 20 − 15 = 5.
                p잔량1 = p전체수량 * p수량 - C본사재고.F본사현재고(p부품)


                wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(p부품)
                wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(p수량)
                wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(1)

                wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(nCnt)
                ' Level-1 sort key from the row index and the component code; child keys extend
                ' their parent's key, so sorting groups each subtree behind its root.
                wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = util.drSTR(i, 5) & util.drSTR(p부품, 8)

                '실생산수량
                wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(p전체수량)
                '요구수량
                wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(p전체수량)
                wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(util.DecIF(p잔량1 > 0, p잔량1, 0))
                '공정구분
                wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(nCnt)
                wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = pBP처리
            End If
        Next

        Dim ik As Integer
        ' Levels 2 through p최종레벨. With a limit of 1 the loop never runs and only direct components
        ' are listed.
        For ik = 2 To p최종레벨
            ' Picks the first unexpanded level ik−1 row of type 1 or 5. When none exists, no
            ' deeper level can exist either, so expansion stops.
            nlevel1 = F레벨찾기(ik)
            If nlevel1 = -1 Then Exit For
            Do While True

                p부모키 = CInt(wkSHEET.Cells(nlevel1, fpU.pos("", True, True)).Value)
                p정렬키 = CStr(wkSHEET.Cells(nlevel1, fpU.pos("", True, True)).Value)
                ' The child rows below record this product of two parent values as their real
                ' production quantity.
                p총소요량 = CDec(wkSHEET.Cells(nlevel1, fpU.pos("", True, True)).Value * wkSHEET.Cells(nlevel1, fpU.pos("", True, True)).Value)
                P기존반출 = CDec(wkSHEET.Cells(nlevel1, fpU.pos("", True, True)).Value)
                p요청수량 = CDec(wkSHEET.Cells(nlevel1, fpU.pos("", True, True)).Value)
                '새로 생성된 자리 0
                wkSHEET.Cells(nlevel1, fpU.pos("", True, True)).Text = CStr(0)

                dv부품.RowFilter = "" & CStr(p부모키)

                For i = 0 To dv부품.Count - 1
                    p부품 = CInt(dv부품(i).Item(""))
                    p수량 = CDec(dv부품(i).Item(""))
                    pBP처리 = CStr(dv부품(i).Item(""))

                    nROW = dv단가.Find(p부품)

                    If nROW > -1 Then
                        wkSHEET.RowCount = wkSHEET.RowCount + 1
                        pSHEET_ROW = wkSHEET.RowCount - 1

                        ' Child shortfall is the parent's requested quantity times the child's
                        ' quantity, minus stock, floored at 0 below. For example, 5 × 4 − 12 gives
                        ' 8.
                        p잔량1 = p요청수량 * p수량 - C본사재고.F본사현재고(p부품)


                        wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(p부품)
                        wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(p수량)
                        wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(ik)
                        wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(dv단가(nROW).Item(""))
                        ' Parent key, then the child's index and code, so a string sort places
                        ' every child after its parent and before the parent's next sibling.
                        wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = p정렬키 & util.drSTR(i, 5) & util.drSTR(p부품, 8)

                        '실생산수량
                        wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(p총소요량)
                        '요구수량
                        wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(p요청수량)
                        wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(util.DecIF(p잔량1 > 0, p잔량1, 0))

                        wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = CStr(dv단가(nROW).Item(""))
                        wkSHEET.Cells(pSHEET_ROW, fpU.pos("", True, True)).Text = pBP처리
                    End If
                Next
                ' Newly added rows sit at level ik and cannot match ik−1, so only remaining
                ' parents at the current level are found.
                nlevel1 = F레벨찾기(ik)
                '하위부품이 있을동안 계속 진행
                If nlevel1 = -1 Then Exit Do
            Loop
        Next

        Dim fpS(0) As FarPoint.Win.Spread.SortInfo
        fpS(0) = New FarPoint.Win.Spread.SortInfo(fpU.pos("", True, True), True, System.Collections.Comparer.Default)
        ' Puts the breadth-first rows into tree order by sorting ascending on the key column. bt인쇄
        ' relies on this order for indentation and leaf detection.
        wkSHEET.SortRows(0, wkSHEET.RowCount, fpS)

    End Sub

    ''' <summary>
    ''' Linear scan for the first row at level IL−1 whose type value is 1 or 5; returns −1 when
    ''' there is none. It is called once per expanded parent, so large trees are scanned repeatedly.
    ''' </summary>
    Function F레벨찾기(ByVal IL As Integer) As Integer
        Dim i As Integer
        Dim lv As Integer
        Dim tp As Integer

        For i = 0 To wkSHEET.RowCount - 1
            tp = CInt(wkSHEET.Cells(i, fpU.pos("", True, True)).Text)
            lv = CInt(wkSHEET.Cells(i, fpU.pos("", True, True)).Text)
            If (tp = 1 Or tp = 5) And lv = IL - 1 Then
				Return i
			End If
		Next

        Return -1

    End Function

    ''' <summary>
    ''' Sets the print columns, title and width key for the chosen layout and defines the window's
    ''' grid. It then binds fpU to the hidden grid with an eleven-field layout.
    ''' </summary>
    Private Sub SOYO_Dept(ByVal fp As frmPRINT)
        Select Case cb양식.SelectedIndex + 1
            Case 1
                fp.spFIELD = {{"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", config.xxPICPR, ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", config.xxPICEA, ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", config.xxPICGUM, ""}}
                fp.Text = ""
                fp.c환경폭디폴트 = ""

            Case 2
                fp.spFIELD = {{"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", config.xxPICPR, ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", config.xxPICEA, ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", "", ""}}
                fp.Text = ""
                fp.c환경폭디폴트 = ""

            Case 3
                fp.spFIELD = {{"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", config.xxPICEA, ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", config.xxPICPR, ""}, _
                {"", config.xxPICGUM, ""}}
                fp.Text = ""
                fp.c환경폭디폴트 = ""

            Case 4
                '다중BOM
                fp.spFIELD = {{"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", config.xxPICEA, ""}, _
                {"", config.xxPICPR, ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}}
                fp.Text = ""
                fp.c환경폭디폴트 = ""

            Case 5
                fp.spFIELD = {{"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", config.xxPICPR, ""}, _
                {"", config.xxPICGUM, ""}}
                fp.Text = ""
                fp.c환경폭디폴트 = ""

            Case 6
                fp.spFIELD = {{"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", "", ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", config.xxPIC부품, ""}, _
                {"", "", ""}}
                fp.Text = ""
                fp.c환경폭디폴트 = ""
        End Select

        ' The window title copies the caption set by the case above, so it must follow the Select.
        fp.Title = fp.Text
        fp.spEXTEND = New String(-1, -1) {}

        Call fp.fp정의(False, True)

        fp.is일반멀티쉬트 = True
        ' Starts an empty per-sheet title list that bt인쇄 appends to, one entry per product.
        fp.a복수쉬트Title = New ArrayList

        ' A fresh fpU on every print, defined over the hidden grid that SOYO_Dept and F레벨찾기 read
        ' through fpU.pos.
        fpU = New fp유틸(Me.fpGrid)
        fpU.spFIELD = New String(10, 1) {
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""},
            {"", ""}}
        fpU.spEXTEND = New String(-1, -1) {}

        Call fpU.fp정의(False, True)

    End Sub

	Private Sub ARRAYS()
		Dim arrRNO() As Integer = {}
		Dim arrTITLE() As String = {}
		Dim arrPTYPE() As String = {}
		Dim arr요구() As String = {}
		Dim arrCHILD() As String = {}
		Dim arr소요() As Decimal = {}
		Dim arr출고() As Decimal = {}
		Dim arr본사() As Decimal = {}
		Dim arr잔고() As Decimal = {}
		Dim arrBP요() As Decimal = {}
		Dim arrBP확정출고() As Decimal = {}
	End Sub

    ''' <summary>
    ''' Escape closes the form from any control, because Load turns on KeyPreview.
    ''' </summary>
    Private Sub CheckForm(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Layout-7 listing for a single item without BOM expansion. It writes one print row per query
    ''' row, with stock and, under work code 38, a latest slip date.
    ''' </summary>
    Private Sub SOYO_Dept()
        ' Falls back to the caller-supplied item code when none was picked on the form.
        If nITEMSEL = 0 Then
            nITEMSEL = pITEMCODE
        End If
        If nITEMSEL = 0 Then
            util.SIGN("", 2, "", True, False, True)
            Exit Sub

        End If

        Me.Cursor = Cursors.WaitCursor

        fp = New frmPRINT
        config.al독립폼.Add(New Object() {fp, ""})

        Dim con As OleDbConnection
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        Dim i As Integer
        Dim nFound As Integer
        Dim o재고 As C본사재고
        Dim sql As String
        Dim strTEMP As String
        Dim nCode As Integer

        fp.spFIELD = {{"", "", ""}, _
        {"", "", ""}, _
        {"", "", ""}, _
        {"", "", ""}, _
        {"", config.xxPICEA, ""}, _
        {"", config.xxPIC부품, ""}, _
        {"", "", ""}, _
        {"", "", ""}}
        ' Work code 38 uses its own column set and is the only case in which F최근거래일 returns a
        ' date.
        If config.cfgFWORK = 38 Then
            fp.spFIELD = {{"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", "", ""}, _
            {"", config.xxPICPR, ""}, _
            {"", config.xxPICEA, ""}, _
            {"", "", ""}}
        End If
        fp.spEXTEND = {{"", ""}, _
        {"", ""}, _
        {"", ""}, _
        {"", ""}, _
        {"", ""}, _
        {"", ""}, _
        {"", ""}, _
        {"", ""}, _
        {"", ""}, _
        {"", ""}, _
        {"", ""}, _
        {"", ""}, _
        {"", ""}, _
        {"", ""}, _
        {"", ""}}
        fp.Text = ""
        fp.SubTitle = New String() {tb품명.Text & "" & tb규격.Text, "", ""}
        fp.c환경폭디폴트 = ""
        fp.Title = fp.Text
        Call fp.fp정의(False, True)

        con = New OleDbConnection(config.ConnStr)
        con.Open()

        strTEMP = ""
        ' A nonzero variant index adds a condition built from that index; index 0 adds none.
        If cb다중BOM.SelectedIndex = 0 Then
            strTEMP = ""
        Else
            strTEMP = "" & CStr(cb다중BOM.SelectedIndex)
        End If

        sql = "" & CStr(nITEMSEL) & "" & strTEMP & ""
        da = New OleDbDataAdapter(sql, con)
        dt = New DataTable
        da.Fill(dt)

        ' An item with no rows shows a message and opens no window.
        If dt.Rows.Count = 0 Then
            con.Close()
            For k As Integer = config.al독립폼.Count - 1 To 0 Step -1
                If config.al독립폼(k)(0) Is fp Then config.al독립폼.RemoveAt(k)
            Next
            fp.Dispose()
            Me.Cursor = Cursors.Arrow
            util.SIGN("", 2, "", True, False, True)
            Exit Sub
        End If

        dt본사재고 = New DataTable
        ' This constructor fills dt본사재고 using the open connection and the rows just read.
        o재고 = New C본사재고(con, dt본사재고, dt, "")

        fp.fpS.RowCount = 0
        ' Sized once to the row count, so each query row maps to the print row with the same
        ' index.
        fp.fpS.RowCount = dt.Rows.Count

        For i = 0 To dt.Rows.Count - 1
            Dim rw As DataRow = dt.Rows(i)
            nCode = Convert.ToInt32(util.NullToNum(rw.Item("")))
            fp.fpS.Cells(i, fp.pos("", True)).Text = util.NullToStr(rw.Item(""))
            fp.fpS.Cells(i, fp.pos("", True)).Text = util.NullToStr(rw.Item(""))
            fp.fpS.Cells(i, fp.pos("", True)).Text = util.NullToStr(rw.Item(""))
            fp.fpS.Cells(i, fp.pos("", True)).Text = util.NullToStr(rw.Item(""))
            fp.fpS.Cells(i, fp.pos("", True)).Text = util.NullToStr(rw.Item(""))
            fp.fpS.Cells(i, fp.pos("", True)).Text = util.TRA(util.NullToNum(rw.Item("")), config.xxPIC부품, "", -1, -1)
            fp.fpS.Cells(i, fp.pos("", True)).Text = util.NullToStr(rw.Item(""))
            fp.fpS.Cells(i, fp.pos("", True)).Text = util.NullToStr(rw.Item(""))
            fp.fpS.Cells(i, fp.pos("", True)).Text = util.NullToStr(rw.Item(""))
            fp.fpS.Cells(i, fp.pos("", True)).Text = util.TRA(util.NullToNum(rw.Item("")), config.xxPICPR, "", -1, -1)
            ' Runs one to several queries per row on the shared connection, so it must run before
            ' con.Close below.
            fp.fpS.Cells(i, fp.pos("", True)).Text = F최근거래일(con, nCode)
            If IsDBNull("") Then
                fp.fpS.Cells(i, fp.pos("", True)).Text = "" & CStr(nCode)
            End If
            Dim dv As DataView = dt본사재고.DefaultView
            ' Items missing from the stock table leave the stock cell blank rather than showing 0.
            nFound = dv.Find(nCode)
            If nFound > -1 Then
                fp.fpS.Cells(i, fp.pos("", True)).Text = util.TRA(CDec(dv(nFound).Item("")), config.xxPICEA, "", -1, -1)
            End If
            dv = Nothing
            rw = Nothing
        Next

        con.Close()

        Me.Cursor = Cursors.Arrow
        If CDec(util.cfg숫자("", "", "")) = 0 Then
            fp.MdiParent = config.n메인폼
        End If
        fp.Show()
        ' When opened for a fixed item, the form closes itself once the listing is shown.
        If pITEMCODE > 0 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the latest slip date up to today for the item, or an empty string. Only work code 38
    ''' runs the search.
    ''' </summary>
    Function F최근거래일(ByVal ParamConn As OleDbConnection, ByVal PITEM As Integer) As String
        If config.cfgFWORK <> 38 Then
            Return ""
        End If

        Dim pPSDATE As String
        ' Today's date in the same string form as PSDATE, so the comparison in the query works on
        ' strings.
        pPSDATE = util.DTOC(Today, False, 0)
        Dim sql As String
        Dim strRESULT As String
        Dim cmd As OleDbCommand
        Dim r As OleDbDataReader
        Dim i As Integer

        sql = ""
        strRESULT = ""

        cmd = ParamConn.CreateCommand()
        ' Searches one yearly slip table at a time from the current year back to svSTARTYEAR. If
        ' the current year's table has no slip for the item, the previous year's is tried.
        For i = util.nYYYY(pPSDATE) To config.svSTARTYEAR Step -1
            sql = "SELECT PSDATE FROM XXPSLIP" & util.cYY(i) & " WHERE PITEM = " & CStr(PITEM) & " AND PSDATE <= '" & pPSDATE & "' ORDER BY PSDATE DESC"
            cmd.CommandText = sql
            Try
                r = cmd.ExecuteReader
            Catch ex As Exception
                ' A failed query, for example on a missing yearly table, shows the error and gives
                ' up instead of trying earlier years.
                MsgBox(ex.Message)
                Return ""
            End Try
            ' Rows are ordered newest first, so the first row read is the answer and the search
            ' ends there.
            Do While r.Read
                strRESULT = CStr(r.Item("PSDATE"))
                r.Close()
                Return strRESULT
            Loop
            r.Close()

        Next

        Return ""
    End Function

End Class
