Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ShowDialog blocks until the help window closes, so Dispose runs only after the user leaves
    ''' it.
    ''' </summary>
    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim f As New QNAhelp : f.url = url_Help(161) : f.ShowDialog() : f.Dispose()
    End Sub

    ''' <summary>
    ''' Prints layout 1 on its dedicated printer. It gathers the six line contents and alignments
    ''' from the combo boxes and the fonts held in Fp바코드1S cells, hands them to a ListBarCode
    ''' document, then prints either directly or through the preview form.
    ''' </summary>
    Private Sub bt전용프린터1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전용프린터1.Click
        ' Nothing is printed when enterprise.free_print_GG is set or when F바코드작성 returns False.
        If enterprise.free_print_GG Then Exit Sub
        If F바코드작성() = False Then Exit Sub
        Dim PD1 As ListBarCode
        Dim f프린터 As String
        Dim F_PREVIEW As frmPREVIEW

        Dim n행 As Integer = Fp시작위치S.ActiveRowIndex
        Dim n열 As Integer = Fp시작위치S.ActiveColumnIndex

        ' The start position is reset to 0 and F시작위치설정 is called with (1, 1) before PD1 is filled,
        ' so PD1.n시작위치 receives whatever value these steps leave.
        n시작위치 = 0           '셀위치    

        F시작위치설정(1, 1)

        ' The range starts at index 1, so row 0 and column 0 are not cleared; the final True
        ' clears data only, so cell formatting survives for the next print.
        Fp전체여백S.ClearRange(1, 1, Fp전체여백S.RowCount, Fp전체여백S.ColumnCount, True)      '모두지움

        a라벨내용(0) = cb바코드1_항목1.Text       '라벨내용설정
        a라벨내용(1) = cb바코드1_항목1_2.Text       '라벨내용설정
        a라벨내용(2) = cb바코드1_항목2.Text       '라벨내용설정
        a라벨내용(3) = cb바코드1_항목3.Text       '라벨내용설정 
        a라벨내용(4) = cb바코드1_항목4.Text       '라벨내용설정
        a라벨내용(5) = cb바코드1_항목5.Text       '라벨내용설정

        ' Alignment travels as the combo's SelectedIndex, so an empty selection passes -1.
        p정렬(0) = cb바코드1_정렬1.SelectedIndex
        p정렬(1) = cb바코드1_정렬1_2.SelectedIndex
        p정렬(2) = cb바코드1_정렬2.SelectedIndex
        p정렬(3) = cb바코드1_정렬3.SelectedIndex
        p정렬(4) = cb바코드1_정렬4.SelectedIndex
        p정렬(5) = cb바코드1_정렬5.SelectedIndex

        '  ===================== PrintInfo 설정 ===================
        With Fp전체여백S.PrintInfo

            ' Layout 1 prints with grid and border on, and always routes through preview mode on
            ' the sheet.
            .ShowColumnHeaders = False
            .ShowGrid = True
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = True
        End With

        ' The page range is left wide open, from 1 to 99999, and TotalPage mirrors PageEnd.
        Config.PageStart = 1
        Config.PageEnd = 99999
        Config.TotalPage = Config.PageEnd

        PD1 = New ListBarCode()


        PD1.f = f

        '--------------------------------------

        PD1.is테스트 = False
        PD1.FpS = FpS2
        PD1.Fp바코드 = Fp전체여백
        '---------------------------------------------
        PD1.al전체좌표 = al전체좌표
        PD1.a라벨내용 = a라벨내용
        PD1.a사각형 = p사각형
        PD1.p정렬 = p정렬
        PD1.n시작위치 = n시작위치
        PD1.p바코드좌우여백 = util.drVAL(tb바코드1왼쪽여백.Text, True)
        PD1.oFont(0) = Fp바코드1S.Cells(0, 0).Font
        PD1.oFont(1) = Fp바코드1S.Cells(0, 1).Font
        PD1.oFont(2) = Fp바코드1S.Cells(1, 0).Font
        PD1.oFont(3) = Fp바코드1S.Cells(2, 0).Font
        PD1.oFont(4) = Fp바코드1S.Cells(3, 0).Font
        PD1.oFont(5) = Fp바코드1S.Cells(4, 0).Font

        PD1.p라벨순번 = p라벨순번

        ' Trailing spaces are trimmed from the configured name. The name is applied only when
        ' F프린터체크 accepts it; otherwise PD1 keeps its default printer settings.
        f프린터 = cfgRead(constCFG.Barcode_TSC_전용1, "", "").TrimEnd()

        F_PREVIEW = New frmPREVIEW

        If F프린터체크(f프린터) Then PD1.PrinterSettings.PrinterName = f프린터

        F_PREVIEW.PD = PD1
        F_PREVIEW.isLandScape = False
        F_PREVIEW.autoCenter = False
        F_PREVIEW.is중간범위인쇄 = 1

        ' When immediate print is checked, Print is called on the document and the preview dialog
        ' is never shown.
        If Me.ck즉시인쇄.Checked = True Then

            F_PREVIEW.PD.Print()
        Else
            F_PREVIEW.ShowDialog()

        End If
        F_PREVIEW.Dispose()

    End Sub

    ' 프린터 사이즈 전용2 
    Private Sub bt전용프린터2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전용프린터2.Click
        ' Prints layout 2 through ListBarCode2, under the same two guards as layout 1.
        If enterprise.free_print_GG Then Exit Sub
        If F바코드작성() = False Then Exit Sub

        Fp전체여백S.ClearRange(1, 1, Fp전체여백S.RowCount, Fp전체여백S.ColumnCount, True)      '모두지움

        ' For layout 2 the 전체여백 sheet prints with no grid and no border.
        With Fp전체여백S.PrintInfo

            .ShowColumnHeaders = False
            .ShowGrid = False
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = False
        End With


        '----------------------------------------------------------------
        Fp바코드2.Sheets(0).ActiveSkin = sk기본스킨

        ' The template combo is switched to index 1, so its change handler reloads template 1 into
        ' Fp바코드2 for cloning. Restoring org_ind then reloads the user's template. When org_ind is
        ' already 1, no change event fires, and Fp바코드2 already holds template 1.
        Dim org_ind As Integer = cb바코드2_양식.SelectedIndex
        cb바코드2_양식.SelectedIndex = 1
        ' Fp로트양식1 keeps the layout of template 1 while Fp바코드2 goes back to the user's template.
        Fp로트양식1.Sheets(0) = fpClone(Fp바코드2.Sheets(0))     ' sheet 를 clone 으로 복제 한다.


        cb바코드2_양식.SelectedIndex = org_ind
        Fp로트양식1.Sheets(0).ActiveSkin = sk기본스킨

        ' Both template sheets get identical print options; grid and border follow ck외곽선인쇄, so
        ' outlines print only when it is checked.
        With Fp바코드2.Sheets(0).PrintInfo
            .ShowColumnHeaders = False
            .ShowGrid = Me.ck외곽선인쇄.Checked

            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False

            .ShowBorder = Me.ck외곽선인쇄.Checked

            .Opacity = 0
        End With
        With Fp로트양식1.Sheets(0).PrintInfo
            .ShowColumnHeaders = False
            .ShowGrid = Me.ck외곽선인쇄.Checked

            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False

            .ShowBorder = Me.ck외곽선인쇄.Checked

            .Opacity = 0
        End With

        '-----------------------------------------------------------------

        Config.PageStart = 1
        Config.PageEnd = 99999
        Config.TotalPage = Config.PageEnd

        ' PD1 receives both the selected template sheet (Fp바코드) and the template-1 clone
        ' (Fp로트양식1).
        Dim PD1 = New ListBarCode2()

        PD1.f = f

        '--------------------------------------

        PD1.is테스트 = False
        PD1.FpS = FpS2
        PD1.Fp전체여백 = Fp전체여백
        PD1.Fp바코드 = Fp바코드2
        PD1.Fp로트양식1 = Fp로트양식1
        '---------------------------------------------

        PD1.p바코드좌우여백 = util.drVAL(tb바코드2좌우여백.Text, True)
        PD1.p바코드상하여백 = util.drVAL(tb바코드2상하여백.Text, True)

        ' The counts across and down are passed as the combo text.
        PD1.p가로갯수 = cb바코드2_가로갯수.Text
        PD1.p세로갯수 = cb바코드2_세로갯수.Text

        '--------------------------------------
        PD1.is코드인쇄 = Me.ck바코드코드.Checked
        PD1.is수량단위인쇄 = Me.ck수량단위인쇄.Checked
        PD1.p라벨순번 = p라벨순번
        ' The printer is looked up per template first, for example key Barcode전송2 & "2" for
        ' template 2. A blank result falls back to the shared Barcode전송2 key.
        Dim f프린터 As String = cfgRead(constCFG.Barcode전송2 & cb바코드2_양식.SelectedIndex, "", "").TrimEnd()  '전용프린터명
        If f프린터.Trim.Length = 0 Then f프린터 = cfgRead(constCFG.Barcode전송2, "", "").TrimEnd()  '전용프린터명
        Dim F_PREVIEW = New frmPREVIEW

        If F프린터체크(f프린터) Then PD1.PrinterSettings.PrinterName = f프린터

        F_PREVIEW.PD = PD1
        F_PREVIEW.isLandScape = False

        F_PREVIEW.autoCenter = False
        F_PREVIEW.is중간범위인쇄 = 1

        If Me.ck즉시인쇄.Checked = True Then

            F_PREVIEW.PD.Print()
        Else
            F_PREVIEW.ShowDialog()

        End If
        F_PREVIEW.Dispose()

    End Sub


    '바코드1 폰트 선택 
    Private Sub bt바코드1_폰트1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt바코드1_폰트1.Click, bt바코드1_폰트1_2.Click, bt바코드1_폰트2.Click, bt바코드1_폰트3.Click, bt바코드1_폰트4.Click, bt바코드1_폰트5.Click
        바코드1폰트셋(sender.Name.ToString, False)
    End Sub
    ''' <summary>
    ''' Reads six fonts for the layout chosen in cb바코드1_양식 from one config string. With b설정만 True it
    ''' only applies them to the Fp바코드1S cells. Otherwise it opens FontDlg for the line named by b위치
    ''' and saves all six fonts back.
    ''' </summary>
    Private Sub 바코드1폰트셋(ByVal b위치 As String, Optional ByVal b설정만 As Boolean = False)
        If enterprise.free_print_GG Then Exit Sub
        Dim nIdx, f1, f2, f3, f4, f5, f6 As String : Dim f_임시 As String
        Dim S() As String
        Dim F01, F02, F03, F04, F05, F06 As Font
        Dim nIdx_구분 As Integer = cb바코드1_양식.SelectedIndex

        ' 기본폰트
        f_임시 = constCFG.Barcode1_Font

        ' Only five keys exist and S is indexed directly by the layout combo, so its SelectedIndex
        ' has to be 0–4.
        S = New String() {constCFG.Barcode1_폰트1, constCFG.Barcode1_폰트2, constCFG.Barcode1_폰트3, constCFG.Barcode1_폰트4, constCFG.Barcode1_폰트5}

        ' The stored value is six fixed-width 30-character font descriptions joined together; a
        ' blank value falls back to constCFG.Barcode1_Font.
        nIdx = cfgRead(S(nIdx_구분), f_임시, "")
        If nIdx = "" Then nIdx = f_임시

        ' Offsets step by 30, so for example f4 is taken from characters 91–120.
        f1 = SUBS(nIdx, 1, 30)
        f2 = SUBS(nIdx, 31, 30)
        f3 = SUBS(nIdx, 61, 30)
        f4 = SUBS(nIdx, 91, 30)
        f5 = SUBS(nIdx, 121, 30)
        f6 = SUBS(nIdx, 151, 30)

        F01 = F폰트변환(f1, vbNormal, "GMP3W5")
        F02 = F폰트변환(f2, vbNormal, "GMP3W5")
        F03 = F폰트변환(f3, vbNormal, "GMP3W5")
        F04 = F폰트변환(f4, vbNormal, "GMP3W5")
        F05 = F폰트변환(f5, vbNormal, "GMP3W5")
        F06 = F폰트변환(f6, vbNormal, "GMP3W5")
        ' This is the initialization path: fonts are applied to the cells and the method returns
        ' without a dialog or a save.
        If b설정만 Then
            Fp바코드1S.Cells(0, 0).Font = F01  'font1
            Fp바코드1S.Cells(0, 1).Font = F02  'font2
            Fp바코드1S.Cells(1, 0).Font = F03  'font3
            Fp바코드1S.Cells(2, 0).Font = F04  'font4
            Fp바코드1S.Cells(3, 0).Font = F05  'font5
            Fp바코드1S.Cells(4, 0).Font = F06  'font6
            Exit Sub
        End If

        ' The dialog opens on the current font of the clicked button's line, so a cancelled dialog
        ' changes nothing.
        Select Case b위치
            Case "bt바코드1_폰트1" : FontDlg.Font = F01
            Case "bt바코드1_폰트1_2" : FontDlg.Font = F02
            Case "bt바코드1_폰트2" : FontDlg.Font = F03
            Case "bt바코드1_폰트3" : FontDlg.Font = F04
            Case "bt바코드1_폰트4" : FontDlg.Font = F05
            Case "bt바코드1_폰트5" : FontDlg.Font = F06
        End Select

        ' Any result other than Cancel is accepted. Only the chosen cell's font changes, but all
        ' six fonts are re-serialized and written back under the same layout key.
        If FontDlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Select Case b위치
                Case "bt바코드1_폰트1" : F01 = FontDlg.Font : Fp바코드1S.Cells(0, 0).Font = F01
                Case "bt바코드1_폰트1_2" : F02 = FontDlg.Font : Fp바코드1S.Cells(0, 1).Font = F02
                Case "bt바코드1_폰트2" : F03 = FontDlg.Font : Fp바코드1S.Cells(1, 0).Font = F03
                Case "bt바코드1_폰트3" : F04 = FontDlg.Font : Fp바코드1S.Cells(2, 0).Font = F04
                Case "bt바코드1_폰트4" : F05 = FontDlg.Font : Fp바코드1S.Cells(3, 0).Font = F05
                Case "bt바코드1_폰트5" : F06 = FontDlg.Font : Fp바코드1S.Cells(4, 0).Font = F06
            End Select


            f1 = F폰트문자(F01)
            f2 = F폰트문자(F02)
            f3 = F폰트문자(F03)
            f4 = F폰트문자(F04)
            f5 = F폰트문자(F05)
            f6 = F폰트문자(F06)

            ' The read path slices this string every 30 characters, so each F폰트문자 piece has to
            ' fill exactly one 30-character slot for the fonts to line up.
            cfg(S(nIdx_구분), f1 & f2 & f3 & f4 & f5 & f6)
        End If

    End Sub

    ''' <summary>
    ''' Loads layout 1's settings string of two-digit fields. Positions 1–12 hold the six item
    ''' indices and positions 13–24 the six alignment indices; for example "03" at positions 5–6
    ''' sets 항목2 to index 3.
    ''' </summary>
    Private Sub cb바코드1_양식_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb바코드1_양식.SelectedIndexChanged
        If enterprise.free_print_GG = False Then
            If is초기화완료 = False Then Exit Sub
            Dim n구분 As Integer = cb바코드1_양식.SelectedIndex
            Dim s바코드1 As String
            s바코드1 = cfgRead(a바코드1설정키(n구분), s바코드1기본값, "")
            If s바코드1 = "" Then s바코드1 = s바코드1기본값
            cb바코드1_항목1.SelectedIndex = util.drVAL(SUBS(s바코드1, 1, 2), True)
            cb바코드1_항목1_2.SelectedIndex = util.drVAL(SUBS(s바코드1, 3, 2), True)
            cb바코드1_항목2.SelectedIndex = util.drVAL(SUBS(s바코드1, 5, 2), True)
            cb바코드1_항목3.SelectedIndex = util.drVAL(SUBS(s바코드1, 7, 2), True)
            cb바코드1_항목4.SelectedIndex = util.drVAL(SUBS(s바코드1, 9, 2), True)
            cb바코드1_항목5.SelectedIndex = util.drVAL(SUBS(s바코드1, 11, 2), True)
            ' If a stored alignment value is out of range for its combo, the assignment throws and
            ' all six alignments reset to index 0.
            Try
                cb바코드1_정렬1.SelectedIndex = util.drVAL(SUBS(s바코드1, 13, 2), True)
                cb바코드1_정렬1_2.SelectedIndex = util.drVAL(SUBS(s바코드1, 15, 2), True)
                cb바코드1_정렬2.SelectedIndex = util.drVAL(SUBS(s바코드1, 17, 2), True)
                cb바코드1_정렬3.SelectedIndex = util.drVAL(SUBS(s바코드1, 19, 2), True)
                cb바코드1_정렬4.SelectedIndex = util.drVAL(SUBS(s바코드1, 21, 2), True)
                cb바코드1_정렬5.SelectedIndex = util.drVAL(SUBS(s바코드1, 23, 2), True)
            Catch ex As Exception
                cb바코드1_정렬1.SelectedIndex = 0
                cb바코드1_정렬1_2.SelectedIndex = 0
                cb바코드1_정렬2.SelectedIndex = 0
                cb바코드1_정렬3.SelectedIndex = 0
                cb바코드1_정렬4.SelectedIndex = 0
                cb바코드1_정렬5.SelectedIndex = 0

            End Try
            ' F폭줄디자인 applies this layout's stored design values to the 전체여백 and 바코드1 sheets, then
            ' F라벨설정 redraws the preview from the new selections.
            F폭줄디자인(Fp전체여백.Sheets(0), s전체여백기본폭줄, a전체여백폭줄(n구분))
            F폭줄디자인(Fp바코드1.Sheets(0), s바코드1기본폭줄, a바코드1폭줄(n구분))
            F라벨설정()
        End If
    End Sub

    ''' <summary>
    ''' Loads template n구분 from its .sst file into Fp바코드2. It then enforces a minimum grid, makes
    ''' every cell a locked word-wrap text cell, and decodes a바코드2설정 into the margin, count and
    ''' checkbox controls.
    ''' </summary>
    Private Sub 바코드2양식불러오기()
        If enterprise.free_print_GG = False Then

            Dim nMAX행 As Integer
            Dim nMAX열 As Integer
            Dim n구분 As Integer = cb바코드2_양식.SelectedIndex
            Me.lb강제프린터.Text = cfgRead(constCFG.Barcode2기본프린터 & cb바코드2_양식.SelectedIndex, "", "")
            ToolTip1.SetToolTip(Me.lb강제프린터, lb강제프린터.Text)
            F폭줄디자인(Fp바코드2.Sheets(0), s바코드2기본폭줄, a바코드2폭줄(n구분))
            Try
                ' If Open throws, for example when the file does not exist yet, the current sheet
                ' is saved under that name so the next load finds it.
                Fp바코드2.Open(pathCONFIG & "바코드양식" & n구분 & ".sst")
            Catch ex As Exception
                Fp바코드2.Save(pathCONFIG & "바코드양식" & n구분 & ".sst", False)
            End Try
            With Fp바코드2.Sheets(0)
                ' The grid is only ever grown, to at least 6 columns and 15 rows, and is never
                ' shrunk.
                If .ColumnCount < 6 Then .ColumnCount = 6
                If .RowCount < 15 Then .RowCount = 15
                .Cells(0, 0, .RowCount - 1, .ColumnCount - 1).CellType = util_Farpoint.TxtCellWordwrap
                .DefaultStyle.Locked = True
            End With

            ' Settings layout: positions 1–2 hold the count across, 3–4 the count down, 5–7 the
            ' side margin, 8–10 the outline, code and quantity flags, and 11–13 the vertical
            ' margin.
            nMAX행 = util.drVAL(SUBS(a바코드2설정(n구분), 1, 2), True)
            nMAX열 = util.drVAL(SUBS(a바코드2설정(n구분), 3, 2), True)

            tb바코드2좌우여백.Text = SUBS(a바코드2설정(n구분), 5, 3)
            ' Only an exact "T" counts as checked; any other character clears the box.
            ck외곽선인쇄.Checked = util.BooIF(SUBS(a바코드2설정(n구분), 8, 1) = "T", True, False)
            ck바코드코드.Checked = util.BooIF(SUBS(a바코드2설정(n구분), 9, 1) = "T", True, False)
            ck수량단위인쇄.Checked = util.BooIF(SUBS(a바코드2설정(n구분), 10, 1) = "T", True, False)
            tb바코드2상하여백.Text = SUBS(a바코드2설정(n구분), 11, 3)

            ' Out-of-range counts fall back to defaults: across outside 1–6 becomes 3, and down
            ' outside 1–15 becomes 15. For example a stored "00" gives 3 across, which selects
            ' combo index 2.
            nMAX행 = util.IntIF(nMAX행 < 1 Or nMAX행 > 6, 3, nMAX행)
            nMAX열 = util.IntIF(nMAX열 < 1 Or nMAX열 > 15, 15, nMAX열)
            cb바코드2_가로갯수.SelectedIndex = nMAX행 - 1
            cb바코드2_세로갯수.SelectedIndex = nMAX열 - 1

            ' Cell (0,0) becomes active and selected, and lb바코드2_TEXT loads its options into the
            ' editing controls.
            Fp바코드2.Sheets(0).SetActiveCell(0, 0)
            Fp바코드2.Sheets(0).AddSelection(0, 0, 1, 1)
            lb바코드2_TEXT(0, 0)
            Fp바코드2.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        End If
    End Sub

    ''' <summary>
    ''' The two template combos mirror each other. is초기화완료 is cleared while the twin is set, so the
    ''' twin's handler exits at once instead of echoing back. The flag is restored before a single
    ''' template load.
    ''' </summary>
    Private Sub cb바코드2_양식_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb바코드2_양식.SelectedIndexChanged
        If is초기화완료 = False Then Exit Sub
        is초기화완료 = False
        cb바코드2_양식싱크.SelectedIndex = cb바코드2_양식.SelectedIndex
        is초기화완료 = True
        바코드2양식불러오기()
    End Sub

    Private Sub cb바코드2_양식싱크_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb바코드2_양식싱크.SelectedIndexChanged
        If is초기화완료 = False Then Exit Sub
        is초기화완료 = False
        cb바코드2_양식.SelectedIndex = cb바코드2_양식싱크.SelectedIndex
        is초기화완료 = True
        바코드2양식불러오기()
    End Sub

    Private Sub cb바코드1_정렬1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
cb바코드1_정렬1.SelectedIndexChanged, cb바코드1_정렬1_2.SelectedIndexChanged, cb바코드1_정렬2.SelectedIndexChanged, _
cb바코드1_정렬3.SelectedIndexChanged, cb바코드1_정렬4.SelectedIndexChanged, cb바코드1_정렬5.SelectedIndexChanged
        ' Each alignment change redraws the layout 1 preview, but only after initialization has
        ' finished.
        If is초기화완료 = False Then Exit Sub
        F라벨설정()
    End Sub


    ''' <summary>
    ''' Acts as a one-shot: the first tick focuses the start-range box and then stops the timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        tb품목시작범위.Focus()
        Timer1.Enabled = False
    End Sub

    Private Sub tb품목시작범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품목시작범위.KeyUp
        If e.KeyCode = Keys.Enter Then
            tb품목끝범위.Focus() '입력후에 포커스 이동
        End If
    End Sub

    Private Sub tb품목끝범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품목끝범위.KeyUp
        If e.KeyCode = Keys.Enter Then
            bt검색.Focus() '입력후에 포커스 이동
        End If
    End Sub

    Private Sub btcode39테스트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcode39테스트.Click
        Dim f As New Test_Bar129
        f.ShowDialog()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' The combo text is converted to the span width; for example "2" makes the active cell cover
    ''' its own column and the next one.
    ''' </summary>
    Private Sub cb바코드2_가로확장_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb바코드2_가로확장.SelectedIndexChanged
        If is초기화완료 = False Then Exit Sub '가로확장

        Dim nR, nC As Integer
        nR = Fp바코드2.Sheets(0).ActiveRowIndex
        nC = Fp바코드2.Sheets(0).ActiveColumnIndex
        Fp바코드2.Sheets(0).Cells(nR, nC).ColumnSpan = cb바코드2_가로확장.Text '가로확장
    End Sub

    Private Sub cb바코드2_세로확장_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb바코드2_세로확장.SelectedIndexChanged
        If is초기화완료 = False Then Exit Sub '세로확장
        Dim nR, nC As Integer
        nR = Fp바코드2.Sheets(0).ActiveRowIndex
        nC = Fp바코드2.Sheets(0).ActiveColumnIndex
        Fp바코드2.Sheets(0).Cells(nR, nC).RowSpan = cb바코드2_세로확장.Text
    End Sub

    ''' <summary>
    ''' The auto-font choice is stored as the active cell's NoteStyle: Hidden when checked,
    ''' PopupNote when not.
    ''' </summary>
    Private Sub ck자동폰트_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck자동폰트.CheckedChanged
        If is초기화완료 = False Then Exit Sub
        Dim nR, nC As Integer
        nR = Fp바코드2.Sheets(0).ActiveRowIndex
        nC = Fp바코드2.Sheets(0).ActiveColumnIndex
        If ck자동폰트.Checked Then
            Fp바코드2.Sheets(0).Cells(nR, nC).NoteStyle = FarPoint.Win.Spread.NoteStyle.Hidden
        Else
            Fp바코드2.Sheets(0).Cells(nR, nC).NoteStyle = FarPoint.Win.Spread.NoteStyle.PopupNote
        End If
    End Sub

    Private Sub cb바코드2_항목_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb바코드2_항목.SelectedIndexChanged
        If enterprise.free_print_GG Then Exit Sub
        If is초기화완료 = False Then Exit Sub
        Dim nR, nC As Integer
        nR = Fp바코드2.Sheets(0).ActiveRowIndex
        nC = Fp바코드2.Sheets(0).ActiveColumnIndex
        ' The item name is written first, and two items then replace it with a prefix plus the
        ' label text; for example "로트/바코드" with label "A1" gives "L:A1".
        Fp바코드2.Sheets(0).Cells(nR, nC).Text = cb바코드2_항목.Text
        Select Case cb바코드2_항목.Text
            Case "로트/바코드"
                Fp바코드2.Sheets(0).Cells(nR, nC).Text = "L:" & tb바코드2_라벨.Text
            Case "유효기간/바코드"
                Fp바코드2.Sheets(0).Cells(nR, nC).Text = "E:" & tb바코드2_라벨.Text
        End Select
    End Sub

    Private Sub cb바코드2_수평정렬_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb바코드2_수평정렬.SelectedIndexChanged
        If is초기화완료 = False Then Exit Sub
        Dim nR, nC As Integer
        nR = Fp바코드2.Sheets(0).ActiveRowIndex
        nC = Fp바코드2.Sheets(0).ActiveColumnIndex

        ' Combo index 0 maps to alignment value 1, so value 0 can never be chosen here; the
        ' vertical handler below uses the same offset.
        Fp바코드2.Sheets(0).Cells(nR, nC).HorizontalAlignment = cb바코드2_수평정렬.SelectedIndex + 1
    End Sub

    Private Sub cb바코드2_수직정렬_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb바코드2_수직정렬.SelectedIndexChanged
        If is초기화완료 = False Then Exit Sub
        Dim nR, nC As Integer

        nR = Fp바코드2.Sheets(0).ActiveRowIndex
        nC = Fp바코드2.Sheets(0).ActiveColumnIndex
        Fp바코드2.Sheets(0).Cells(nR, nC).VerticalAlignment = cb바코드2_수직정렬.SelectedIndex + 1
    End Sub
End Class
