Option Explicit On

Imports LormeLia.LIB.DBase.MainDBase
Imports System.Web.Mail
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class DeskDownLoad
    Inherits System.Windows.Forms.Form

    Private fmn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' fmo builds the commands for fmq, and fmp builds them for fmr, so that Update can write rows
    ''' back.
    ''' </summary>
    Private fmo, fmp As System.Data.OleDb.OleDbCommandBuilder

    ''' <summary>
    ''' fmq, fms and fmu hold the 일일통계 table loaded by F일일통계읽기. fmr, fmt and fmv hold the single 거래처마스타
    ''' row that bt상호일치_Click loads.
    ''' </summary>
    Private fmq, fmr As System.Data.OleDb.OleDbDataAdapter
    Private fms, fmt As DataTable
    Private fmu, fmv As DataView

    ''' <summary>
    ''' F그래프시트작성 reads these lists in label/value pairs: fne/fnf, fnq/fnr, fns/fnt, fnu/fnv, fno/fnp,
    ''' fng/fnh and fni/fnj. The value list sets the row count, so the label list must have at least
    ''' as many entries.
    ''' </summary>
    Private fne As ArrayList
    Private fnf As ArrayList
    Private fng As ArrayList
    Private fnh As ArrayList
    Private fni As ArrayList
    Private fnj As ArrayList
    Private fno As ArrayList
    Private fnp As ArrayList
    Private fnq As ArrayList
    Private fnr As ArrayList
    Private fns As ArrayList
    Private fnt As ArrayList
    Private fnu As ArrayList
    Private fnv As ArrayList
    ''' <summary>
    ''' F그래프시트작성 uses these counters in cases 4, 5 and 7. In case 7, fnw=120, foc=100 and fom=90 give 신규
    ''' 20, 해지 10 and 전체 90.
    ''' </summary>
    Private fnw As Integer, foc As Integer, foe As Integer, fof As Integer, fog As Integer
    Private foj As Integer, fok As Integer, fol As Integer, fom As Integer

    ''' <summary>
    ''' Matches the active row to the selected customer and writes the id back to the database. It
    ''' then loads that customer's master row and fills in the master fields that are blank.
    ''' </summary>
    Private Sub bt상호일치_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt상호일치.Click
        Dim il, i9, iz As Integer, isf As String
        Dim ix As Integer
        il = FpS.ActiveRowIndex

        ' With no items, SelectedIndex is -1, so there would be no id to read.
        If (cb거래처.Items.Count = 0) Or (cb거래처.SelectedIndex = -1) Then
            Call util.SIGN("상담환경이 초기화 되어서 작업을 진행할 수 없습니다.", 1, "", True, False, True)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        iz = cb거래처.SelectedIndex
        i9 = util.SUBS(cb거래처.Items(iz), 4, 6)
        FpS.Cells(il, m주그리드.pos("기록인")).Value = i9
        FpS.Cells(il, m주그리드.pos("배경색")).BackColor = Color.White
        FpS.Cells(il, m주그리드.pos("전경색")).ForeColor = Color.Black
        ' The row is found by 순서 rather than by grid position, because the order of the grid and
        ' the order of the view can differ.
        ix = FpS.Cells(il, m주그리드.pos("순서")).Value
        ' The name is captured here because the 상호 cell may be overwritten below, and the 업태 rule
        ' needs the original text.
        isf = FpS.Cells(il, m주그리드.pos("상호")).Text

        ' DataView.Find needs the view sorted on the column it searches. F행제외 sets the same sort
        ' order.
        fml.Sort = "순서"
        Dim ddr As Integer

        ddr = fml.Find(ix)
        ' When no row has this 순서, the value is shown and nothing is saved.
        If ddr = -1 Then
            Call MsgBox(ix, MsgBoxStyle.Information, "")
            Cursor = Cursors.Arrow
            Exit Sub
        End If
        fml(ddr)("기록인") = i9

        fmi.Update(fmk)


        ' The query keeps only rows with this 아이디, so Find can hit at most that customer.
        fmr = New System.Data.OleDb.OleDbDataAdapter("select * from 거래처마스타 where 아이디=" & i9, fmn)
        fmp = New System.Data.OleDb.OleDbCommandBuilder(fmr)
        fmt = New DataTable
        fmr.Fill(fmt)
        fmv = New DataView(fmt)

        fmv.RowStateFilter = DataViewRowState.CurrentRows
        fmv.Sort = "아이디"

        Dim ddr2 As Integer
        ddr2 = fmv.Find(i9)
        If ddr2 > -1 Then
            ' When the master name is blank, the downloaded name goes into the master, and the
            ' grid cell then shows the 홈페이지 text instead.
            If fmv(ddr2)("상호") = "" Then
                fmv(ddr2)("상호") = FpS.Cells(il, m주그리드.pos("상호")).Text

                FpS.Cells(il, m주그리드.pos("상호")).Text = FpS.Cells(il, m주그리드.pos("홈페이지")).Text
            End If

            ' When the master 업태 is blank, the first character of the original name picks the
            ' grid's 업태 text: full-width ０ gives 의원, １ gives 치과, and ２ or ３ gives 한의 plus the
            ' trimmed rest of the name. Any other character leaves the grid's 업태 as it is. ADSL암호
            ' is copied into the master only on this path.
            If fmv(ddr2)("업태") = "" Then
                Dim a1 As String = util.drLEFT(isf, 1)
                If a1 = "０" Then
                    FpS.Cells(il, m주그리드.pos("업태")).Text = "의원"
                ElseIf a1 = "１" Then
                    FpS.Cells(il, m주그리드.pos("업태")).Text = "치과"
                ElseIf a1 = "２" Or a1 = "３" Then
                    FpS.Cells(il, m주그리드.pos("업태")).Text = "한의" & util.SUBS(isf, 2, 10000000).Trim
                End If
                fmv(ddr2)("ADSL암호") = FpS.Cells(il, m주그리드.pos("ADSL암호")).Text
            End If
            ' Master changes are saved only when the customer row was found.
            fmr.Update(fmt)
        End If


        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Opens the XBROW search dialog modally, with the active row's name as both the search text
    ''' and the search string. The cursor returns to normal after the dialog closes.
    ''' </summary>
    Private Sub bt상호등록_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt상호등록.Click
        Dim ir As XBROW
        Dim is7 As String, i9, il As Integer

        Cursor = Cursors.WaitCursor

        il = FpS.ActiveRowIndex
        i9 = cb거래처.SelectedIndex
        is7 = FpS.Cells(il, m주그리드.pos("상호")).Text

        ir = New XBROW
        ir.WORK = "상담"
        ir.tb검색.Text = is7
        ir.F검색문자열(is7)
        ir.F조회환경()
        ir.ItemForm()
        ir.DataLoad()
        ir.isLoad = True
        ir.ShowDialog()
        ir.Dispose()

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads the whole 일일통계 table into fms. The fmu view is sorted by 일자 so that a date can be
    ''' looked up with Find.
    ''' </summary>
    Private Sub F일일통계읽기()
        Cursor = Cursors.WaitCursor
        fmq = New System.Data.OleDb.OleDbDataAdapter("select * from 일일통계", fmn)
        fmo = New System.Data.OleDb.OleDbCommandBuilder(fmq)
        fms = New DataTable
        fmq.Fill(fms)
        fmu = New DataView(fms)

        fmu.RowStateFilter = DataViewRowState.CurrentRows
        fmu.Sort = "일자"
        Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' After a Yes answer, clears 기록인 and 이동순서 on every entry and saves them in one Update before
    ''' calling F목록읽기(0).
    ''' </summary>
    Private Sub F기록초기화(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim il As Integer

        If MsgBox("실행", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Cursor = Cursors.WaitCursor

        For il = 0 To fml.Count - 1
            fml(il)("기록인") = ""

            fml(il)("이동순서") = ""

        Next
        fmi.Update(fmk)

        F목록읽기(0)

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds a two-column label/value sheet, detached from any form, for the chart type picked in
    ''' cb그래프. It does this only for the client value 단성.
    ''' </summary>
    Private Sub F그래프시트작성()
        If FN.DB.Client = "단성" Then
            Dim sprd As FarPoint.Win.Spread.FpSpread
            Dim wss As FarPoint.Win.Spread.SheetView
            sprd = New FarPoint.Win.Spread.FpSpread
            wss = New FarPoint.Win.Spread.SheetView
            sprd.Sheets.Add(wss)

            Dim inp = New fp유틸(sprd)
            With inp
                .spFIELD = {{"일자", "", ""}, {"일자", "CHAR", "YYYYMMDD"}}
                .spEXTEND = New String(-1, -1) {}
                .fp정의()
            End With

            Dim i9, ilo, ilf, il7, il8 As Integer


            ' Index 0 maps to case 1. When nothing is selected (-1), the value is 0, which falls
            ' to Case Else, the same data as case 6.
            Select Case cb그래프.SelectedIndex + 1
                Case 1
                    wss.RowCount = fnf.Count
                    For i9 = 0 To fnf.Count - 1
                        wss.Cells(i9, 0).Text = fne(i9)
                        wss.Cells(i9, 1).Text = fnf(i9)
                    Next
                Case 2
                    wss.RowCount = fnr.Count
                    For i9 = 0 To fnr.Count - 1
                        wss.Cells(i9, 0).Text = fnq(i9)
                        wss.Cells(i9, 1).Text = fnr(i9)
                    Next

                Case 3
                    wss.RowCount = fnt.Count
                    For i9 = 0 To fnt.Count - 1
                        wss.Cells(i9, 0).Text = fns(i9)
                        wss.Cells(i9, 1).Text = fnt(i9)
                    Next

                ' Cases 4 and 5 show fixed counters. Case 5 splits 해지 into 신규해지 and 재해지.
                Case 4
                    wss.RowCount = 3
                    wss.Cells(0, 0).Text = "신규"
                    wss.Cells(0, 1).Text = CStr(foe)
                    wss.Cells(1, 0).Text = "재등록"
                    wss.Cells(1, 1).Text = CStr(fof)
                    wss.Cells(2, 0).Text = "해지"
                    wss.Cells(2, 1).Text = CStr(fog)

                Case 5
                    wss.RowCount = 5
                    wss.Cells(0, 0).Text = "신규"
                    wss.Cells(0, 1).Text = CStr(foe)
                    wss.Cells(1, 0).Text = "재등록"
                    wss.Cells(1, 1).Text = CStr(fof)

                    wss.Cells(2, 0).Text = "신규해지"
                    wss.Cells(2, 1).Text = CStr(foj)
                    wss.Cells(3, 0).Text = "재해지"
                    wss.Cells(3, 1).Text = CStr(fok)

                    wss.Cells(4, 0).Text = "해지"
                    wss.Cells(4, 1).Text = CStr(fol)

                Case 6
                    wss.RowCount = fnv.Count
                    For ilo = 0 To fnv.Count - 1
                        wss.Cells(ilo, 0).Text = fnu(ilo)
                        wss.Cells(ilo, 1).Text = fnv(ilo)
                    Next
                Case 7
                    wss.RowCount = 3
                    wss.Cells(0, 0).Text = "신규"
                    wss.Cells(0, 1).Text = CStr(fnw - foc)

                    wss.Cells(1, 0).Text = "해지"
                    wss.Cells(1, 1).Text = CStr(foc - fom)

                    wss.Cells(2, 0).Text = "전체"
                    wss.Cells(2, 1).Text = CStr(fom)

                Case 8
                    wss.RowCount = fnp.Count
                    For ilf = 0 To fnp.Count - 1
                        wss.Cells(ilf, 0).Text = fno(ilf)
                        wss.Cells(ilf, 1).Text = fnp(ilf)
                    Next

                Case 9
                    wss.RowCount = fnh.Count
                    For il7 = 0 To fnh.Count - 1
                        wss.Cells(il7, 0).Text = fng(il7)
                        wss.Cells(il7, 1).Text = fnh(il7)
                    Next

                Case 10
                    wss.RowCount = fnj.Count
                    For il8 = 0 To fnj.Count - 1
                        wss.Cells(il8, 0).Text = fni(il8)
                        wss.Cells(il8, 1).Text = fnj(il8)
                    Next
                Case Else
                    wss.RowCount = fnv.Count
                    For ilo = 0 To fnv.Count - 1
                        wss.Cells(ilo, 0).Text = fnu(ilo)
                        wss.Cells(ilo, 1).Text = fnv(ilo)
                    Next
            End Select

            ' Every value passes through util.STRZERO with width 6, whatever the case.
            For i9 = 0 To wss.RowCount - 1
                wss.Cells(i9, 1).Text = util.STRZERO(wss.Cells(i9, 1).Text, 6)
            Next
        End If
    End Sub

    ''' <summary>
    ''' m로드완료 keeps a selection change from rebuilding the sheet until it is set.
    ''' </summary>
    Private Sub cb그래프_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb그래프.SelectedIndexChanged
        If m로드완료 Then
            F그래프시트작성()
        End If

    End Sub

    Private Sub fpl()

    End Sub

    ''' <summary>
    ''' Marks a row as excluded by setting 기록인 to -1 in the grid and in the bound row. This runs
    ''' only for the client value 단성. When ask is True, it first asks for confirmation, with the
    ''' row's name as the title.
    ''' </summary>
    Private Sub F행제외(ByVal row As Integer, Optional ByVal ask As Boolean = False)
        Dim ar As Integer

        If FN.DB.Client = "단성" Then
            If ask Then
                If MsgBox("제외", MsgBoxStyle.YesNo, FpS.Cells(row, m주그리드.pos("상호")).Text) = MsgBoxResult.No Then Exit Sub
            End If

            FpS.Cells(row, m주그리드.pos("기록인")).Value = -1
            FpS.Cells(row, m주그리드.pos("배경색")).BackColor = Color.White
            FpS.Cells(row, m주그리드.pos("전경색")).ForeColor = Color.Black

            ar = FpS.Cells(row, m주그리드.pos("순서")).Value

            fml.Sort = "순서"
            Dim ddr As Integer

            ddr = fml.Find(ar)
            ' When no row matches 순서, the grid still shows -1, but nothing is saved.
            If ddr = -1 Then
                Call MsgBox(ar, MsgBoxStyle.Information, "")
            Else
                fml(ddr)("기록인") = -1
                fmi.Update(fmk)
            End If


        End If
    End Sub

    ''' <summary>
    ''' Copies every FpS column width onto the same column index in FpS세부.
    ''' </summary>
    Private Sub Fp_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp.ColumnWidthChanged
        Dim ir As Integer
        For ir = 0 To FpS.ColumnCount - 1
            FpS세부.Columns(ir).Width = FpS.Columns(ir).Width
        Next
    End Sub

    ''' <summary>
    ''' Stores the MainUt.F순상호 result for the active row's name in config.x상담창_상호검색.
    ''' </summary>
    Private Sub ctm서비스등록으로검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm서비스등록으로검색.Click
        Dim il As Integer
        il = FpS.ActiveRowIndex
        config.x상담창_상호검색 = MainUt.F순상호(FpS.Cells(il, m주그리드.pos("상호")).Text)
    End Sub

    ''' <summary>
    ''' Excludes the active row after asking for confirmation.
    ''' </summary>
    Private Sub ctm상호제외_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm상호제외.Click
        Dim il As Integer
        il = FpS.ActiveRowIndex
        F행제외(il, True)
    End Sub

    ''' <summary>
    ''' For each row with 기록인 0 or -1, takes every 12-character word in its name and looks for it in
    ''' the names of all later rows. When a word is found and it does not end in 00000, both rows
    ''' get cross-reference text appended to their names: the other row's 1-based number and name,
    ''' plus the first 8 characters of its address and homepage. For example, 123-45-67890 is
    ''' flagged and 123-45-00000 is not.
    ''' </summary>
    Private Sub ctm동맥검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm동맥검색.Click

        If FN.DB.Client = "동맥" Then Exit Sub
        Cursor = Cursors.WaitCursor

        Dim in1() As Integer
        ReDim in1(FpS.RowCount - 1)

        Dim w() As String
        Dim is2 As String
        Dim i1, i9, il As Integer
        Dim bl6 As Boolean
        Dim ilj As Integer


        For il = 0 To FpS.RowCount - 1
            is2 = FpS.Cells(il, m주그리드.pos("상호")).Text
            w = Split(is2, " ")

            ' The words are split before any text is appended. A row visited later splits its name
            ' as already extended by earlier matches.
            If FpS.Cells(il, m주그리드.pos("기록인")).Value = 0 Or FpS.Cells(il, m주그리드.pos("기록인")).Value = -1 Then
                For i1 = il + 1 To FpS.RowCount - 1
                    bl6 = False
                    For i9 = 0 To w.Length - 1
                        is2 = w(i9)
                        If is2.Length = 12 Then

                            ' A positive util.drAT result counts as a hit. Exit For leaves the
                            ' matched word in is2 for the 00000 test.
                            If util.drAT(is2, FpS.Cells(i1, m주그리드.pos("상호")).Text, 0) > 0 Then bl6 = True : Exit For
                        End If
                    Next

                    If bl6 Then
                        If util.drRIGHT(is2, 5) <> "00000" Then
                            FpS.Cells(il, m주그리드.pos("상호")).Text = FpS.Cells(il, m주그리드.pos("상호")).Text & (i1 + 1) & "번째," & FpS.Cells(i1, m주그리드.pos("상호")).Text & "번째,코드:" & ilj & "," & util.drLEFT(FpS.Cells(i1, m주그리드.pos("주소")).Text, 8) & "," & util.drLEFT(FpS.Cells(i1, m주그리드.pos("홈페이지")).Text, 8)
                            FpS.Cells(i1, m주그리드.pos("상호")).Text = FpS.Cells(i1, m주그리드.pos("상호")).Text & (il + 1) & "번째," & FpS.Cells(il, m주그리드.pos("상호")).Text & "번째,코드:" & ilj & "," & util.drLEFT(FpS.Cells(il, m주그리드.pos("주소")).Text, 8) & "," & util.drLEFT(FpS.Cells(il, m주그리드.pos("홈페이지")).Text, 8)
                            in1(i1) = -1
                        End If
                    End If
                Next
            End If

            ' Every row whose 조건인덱스 is zero or less is passed to F상호검색, whether or not it was
            ' matched.
            If FpS.Cells(il, m주그리드.pos("조건인덱스")).Value <= 0 Then
                F상호검색(il)
            End If
        Next
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the BackUpHomePage dialog modally.
    ''' </summary>
    Private Sub ctm백업HomePage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm백업HomePage.Click
        Dim ir As BackUpHomePage
        ir = New BackUpHomePage()
        ir.ShowDialog()
        ir.Dispose()
    End Sub
End Class
