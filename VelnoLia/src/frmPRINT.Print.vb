Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Partial Public Class frmPRINT
    Inherits System.Windows.Forms.Form

#Region "인쇄관련 코드"
    ''' <summary>
    ''' These menu items act as independent on/off toggles, except the four font-size items, which
    ''' behave as one group. F인쇄준비 reads their Checked states each time a print job is prepared, so
    ''' changing a toggle affects only the next job.
    ''' </summary>
    Friend WithEvents ctm행번호 As MenuItem
#End Region

#Region "스프레드 Init"
#End Region

    ''' <summary>
    ''' F인쇄준비 replaces this with a new ListDoc on every call, so no page state carries over from one
    ''' job to the next.
    ''' </summary>
    Dim doc인쇄 As ListDoc
    ''' <summary>
    ''' F인쇄준비 prepares one job. It saves the on-screen font in fnt화면폰트, restyles the spreads from the menu
    ''' toggles, and builds a fresh ListDoc from the form's flags. Because it changes the visible
    ''' spreads, every caller runs F화면복원 afterwards to put the screen back.
    ''' </summary>
    Private Sub F인쇄준비(ByVal is이메일 As Boolean, ByVal is팩스 As Boolean, ByVal is문자발송 As Boolean, ByVal isPDF작성only As Boolean)
        fnt화면폰트 = fp.Font
        ' A page range of 1 to 99999 covers every page of any realistic document.
        config.PageStart = 1
        config.PageEnd = 99999
        If Me.is발주서 Then
            Me.Fp공급자.Sheets(0).Cells(0, 0).Text = "주문번호"
        End If

        Dim 결재시트 As FarPoint.Win.Spread.SheetView = Me.Fp결재.Sheets(0)
        ' The approval sheet is filled only while it still has five columns. After a blank slot
        ' causes a column removal, the count drops and later calls skip the reload. For example,
        ' if slot 4 is blank, columns 3 and 4 both go and three remain; if only slot 5 is blank,
        ' four remain.
        If 결재시트.ColumnCount = 5 Then

            결재시트.DefaultStyle.CellType = util_Farpoint.TxtCell

            결재시트.Cells(0, 0).Text = util.cfgRead("결재", "1", "")
            결재시트.Cells(0, 1).Text = util.cfgRead("결재", "2", "")
            결재시트.Cells(0, 2).Text = util.cfgRead("결재", "3", "")
            결재시트.Cells(0, 3).Text = util.cfgRead("결재", "4", "")
            결재시트.Cells(0, 4).Text = util.cfgRead("결재", "5", "")
            If 결재시트.Cells(0, 3).Text.Trim = "" Then
                결재시트.Columns(3, 4).Remove()
            ElseIf 결재시트.Cells(0, 4).Text.Trim = "" Then
                결재시트.Columns(4).Remove()
            End If
        End If
        결재시트 = Nothing

        ' ListDoc receives the main spread, the approval spread and the supplier spread, and every
        ' setting below is copied onto it.
        doc인쇄 = New ListDoc(Me.fp, Me.Fp결재, Me.Fp공급자)
        Me.doc인쇄.is복수공급자로표시 = Me.is복수공급자로표시
        Me.doc인쇄.is이메일 = is이메일
        Me.doc인쇄.is팩스 = is팩스
        Me.doc인쇄.is문자발송 = is문자발송

        Me.doc인쇄.isPDF작성only = isPDF작성only

        Me.doc인쇄.p주문번호 = Me.c주문번호
        Me.doc인쇄.p이메일거래처 = Me.p이메일거래처
        Me.doc인쇄.p상호 = Me.p상호
        Me.doc인쇄.p휴대폰 = Me.p휴대폰
        Me.doc인쇄.n거래처별_복수공급자 = Me.n거래처별_복수공급자

        Me.doc인쇄.DefaultPageSettings.Color = Me.ctm컬러.Checked
        Dim 임시 As String

        ' The mini printer is read from its own config key, so receipt-style output can target a
        ' different device from normal printing.
        If Me.is미니프린터 Then
            임시 = util.cfgRead("printerPath", "", "").TrimEnd '임시 
        Else
            임시 = util.cfgRead("printer", "", "").TrimEnd  '임시 
        End If



        Dim 임시F As New frmPREVIEW
        ' The configured name is applied only when F프린터체크 accepts it; otherwise ListDoc keeps the
        ' printer it was created with.
        If Not util.F프린터체크(임시) Then
        Else
            doc인쇄.PrinterSettings.PrinterName = 임시
        End If


        ' Size changes are relative to the current font. From 10pt, "small" gives 9pt, "large"
        ' gives 11pt and "very small" gives 8pt. "Same as screen" matches no branch and leaves the
        ' font unchanged. F화면복원 restores the original from fnt화면폰트.
        If ctm작게.Checked Then
            fp.Font = New Font(fp.Font.Name, fp.Font.SizeInPoints - 1, fp.Font.Style, GraphicsUnit.Point)
        ElseIf ctm크게.Checked Then
            fp.Font = New Font(fp.Font.Name, fp.Font.SizeInPoints + 1, fp.Font.Style, GraphicsUnit.Point)
        ElseIf ctm아주작게.Checked Then
            fp.Font = New Font(fp.Font.Name, fp.Font.SizeInPoints - 2, fp.Font.Style, GraphicsUnit.Point)
        End If

        For i As Integer = 0 To fp.Sheets.Count - 1
            Dim fpS = fp.Sheets(i)
            ' With skins off, any skin is removed. With skins on but colour off, the black skin is
            ' used for printing. With both on, the current skin is left as it is.
            If Me.is스킨 = False Then
                fpS.ActiveSkin = Nothing
            ElseIf ctm컬러.Checked = False Then
                fpS.ActiveSkin = util_Farpoint.BlackSkin
            End If

            If ctm강제선긋기.Checked Then ctm강제선긋기_et()

            ' When the document disallows grids, both grid lines are hidden whatever the menu
            ' says. Otherwise only the horizontal line follows ctm그리드, and vertical lines are left
            ' untouched.
            If Me.is그리드 = False Then
                fpS.VerticalGridLine = New GridLine(GridLineType.None, System.Drawing.SystemColors.Control)
                fpS.HorizontalGridLine = New GridLine(GridLineType.None, System.Drawing.SystemColors.Control)
            Else
                If ctm그리드.Checked Then
                    fpS.HorizontalGridLine = New GridLine(GridLineType.Flat, System.Drawing.SystemColors.Control)
                Else
                    fpS.HorizontalGridLine = New GridLine(GridLineType.None, System.Drawing.SystemColors.Control)
                End If
            End If

            ' Turning off alternating rows paints the first alternating style white, so no banding
            ' shows on paper.
            If ctm격줄.Checked = False Then
                fpS.AlternatingRows.Get(0).BackColor = Color.White
            End If
        Next

        Me.Fps결재.Rows(0).HorizontalAlignment = CellHorizontalAlignment.Center
        Me.Fps결재.Rows(0).VerticalAlignment = CellVerticalAlignment.Center

        ' The company name is replaced only when per-customer supplier substitution is off (0).
        ' Otherwise the cell keeps whatever name was already placed there.
        If util.cfg숫자("거래처별공급자대체") = 0 Then
            FpS공급자.Cells(0, 2).Text = VatUtil.sv공급자대체("상호", "", "", False, 0)
        End If
        FpS공급자.Cells(1, 2).Text = VatUtil.sv공급자대체("대표", "", "", False, 0)
        FpS공급자.Cells(1, 4).Text = VatUtil.sv공급자대체("전화", "", "", False, 0)
        FpS공급자.Cells(2, 2).Text = VatUtil.sv공급자대체("주소", "", "", False, 0)
        FpS공급자.Cells(3, 2).Text = VatUtil.sv공급자대체("사업자등록번호", "", "", False, 0)
        FpS공급자.Cells(3, 4).Text = VatUtil.sv공급자대체("사업자구분", "", "", False, 0)
        FpS공급자.Cells(4, 2).Text = VatUtil.sv공급자대체("업태", "", "", False, 0)
        FpS공급자.Cells(4, 4).Text = VatUtil.sv공급자대체("종목", "", "", False, 0)

        Me.doc인쇄.is그대로찍기모드 = Me.is그대로찍기모드
        Me.doc인쇄.is견적서 = Me.is견적서
        Me.doc인쇄.is청구서 = Me.is청구서
        Me.doc인쇄.is계산서 = Me.is계산서
        Me.doc인쇄.is헤더 = Me.is헤더
        Me.doc인쇄.is일반멀티쉬트 = Me.is일반멀티쉬트
        Me.doc인쇄.is미니프린터 = Me.is미니프린터


        Me.doc인쇄.Title = Me.Title
        Me.doc인쇄.SubTitle = Me.SubTitle
        Me.doc인쇄.a복수쉬트Title = Me.a복수쉬트Title


        Me.doc인쇄.isLandScape = Me.ctm가로인쇄.Checked
        ' The approval box prints only when the caller allows it and the user has left the menu
        ' item checked.
        Me.doc인쇄.is결재란인쇄 = Me.ctm결재.Checked And Me.is결재란인쇄

        Me.doc인쇄.is공급자인쇄 = Me.is공급자인쇄

        Me.doc인쇄.is갑지을지 = Me.is갑지을지
        Me.doc인쇄.is인쇄일시표시 = Me.is인쇄일시표시


        Me.doc인쇄.autoCenter = Me.ctm가운데정렬인쇄.Checked
        Me.doc인쇄.autoShrink = Me.ctm자동항목조정.Checked


        ' The margins come from qid, n원본여백Left and n원본여백Right. The same three values are also given to
        ' frmPREVIEW, so the preview and ListDoc lay out pages alike.
        Me.doc인쇄.nOutMargV = Me.qid
        Me.doc인쇄.nOutMargH = Me.n원본여백Left
        Me.doc인쇄.nOutMargB = Me.n원본여백Right
        Me.doc인쇄.al도장 = Me.arr도장위치

        Me.doc인쇄.is소제목공통폰트적용 = Me.is소제목공통폰트적용

    End Sub
    ''' <summary>
    ''' F화면복원 undoes F인쇄준비's changes for on-screen display. It restores the saved font, chooses the skin
    ''' from the configured screen colour rather than from the print menu, and re-shows columns.
    ''' </summary>
    Private Sub F화면복원()
        Me.fp.Font = fnt화면폰트


        For i As Integer = 0 To fp.Sheets.Count - 1
            Dim fpS = fp.Sheets(i)
            If Me.is스킨 = False Then
                fpS.ActiveSkin = Nothing
            ElseIf config.cfgFCOLOR = 0 Then
                fpS.ActiveSkin = util_Farpoint.BlackSkin
            Else
                fpS.ActiveSkin = util_Farpoint.YellowSkin
                fpS.ColumnHeader.Rows(0).BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            End If

            If ctm강제선긋기.Checked Then ctm강제선긋기_et()

            ' Columns 0 to n필드수-1 are made visible again unless their index is listed in
            ' ColVisualFalse. When that list is empty, column visibility is left as the print run
            ' left it.
            If Me.ColVisualFalse.Count > 0 Then

                For j As Integer = 0 To Me.n필드수 - 1
                    If Me.ColVisualFalse.IndexOf(j) = -1 Then
                        fpS.Columns(j).Visible = True
                    End If
                Next
            End If

            ' Grid lines are only hidden again here. When is그리드 is true, the horizontal line stays
            ' as F인쇄준비 set it from ctm그리드.
            If Me.is그리드 = False Then
                fpS.VerticalGridLine = New GridLine(GridLineType.None, System.Drawing.SystemColors.Control)
                fpS.HorizontalGridLine = New GridLine(GridLineType.None, System.Drawing.SystemColors.Control)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Direct print runs the checks, calls F인쇄준비, and configures a frmPREVIEW that is never shown.
    ''' Its document is printed straight to the printer, and F화면복원 then restores the screen.
    ''' </summary>
    Public Sub bt즉시인쇄_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt즉시인쇄.Click
        If PrinterSettings.InstalledPrinters.Count = 0 Then
            MsgBox("설치된 프린터가 없습니다.", MsgBoxStyle.Critical, "Warning")
            Return
        End If

        ' If qjm returns False, the method stops before F인쇄준비 has changed anything, so no restore is
        ' needed.
        If Me.qjm() = False Then Return
        Me.F인쇄준비(False, False, False, False)
        Dim 임시 As String
        If Me.is미니프린터 Then
            임시 = util.cfgRead("printerPath", "", "").TrimEnd '임시 
        Else
            임시 = util.cfgRead("printer", "", "").TrimEnd  '임시 
        End If
        Dim F As New frmPREVIEW
        F.PD = Me.doc인쇄

        F.isLandScape = ctm가로인쇄.Checked
        F.autoCenter = ctm가운데정렬인쇄.Checked
        F.nOutMargV = Me.qid
        F.nOutMargH = Me.n원본여백Left
        F.nOutMargB = Me.n원본여백Right
        F.PD.DefaultPageSettings.Landscape = ctm가로인쇄.Checked
        ' Middle-range printing is enabled for every document type except quotes, tax invoices and
        ' generic multi-sheet documents.
        If Me.is견적서 = False And Me.is계산서 = False And Me.is일반멀티쉬트 = False Then
            F.is중간범위인쇄 = True
        End If

        Me.PrtDlg.Document = F.PD

        Dim bDone As Boolean
        Dim i As Integer
        bDone = True
        ' A valid configured printer skips the print dialog entirely. Otherwise the dialog is
        ' shown; if the user cancels, nothing prints, but F화면복원 still runs below.
        If util.F프린터체크(임시) Then
            F.PD.PrinterSettings.PrinterName = 임시
        Else

            If PrtDlg.ShowDialog = DialogResult.Cancel Then
                bDone = False
            End If
        End If

        Dim cnt As Integer = 1
        If bDone = True Then
            If Me.is미니프린터 Then
                ' The mini printer prints printerCnt + 1 copies, each through its own Print call.
                ' For example, a printerCnt of 1 gives two passes.
                cnt = CInt(util.cfg숫자("printerCnt") + 1)
            End If
            For i = 1 To cnt
                Try
                    ' The first failed copy shows a message and ends the loop, so the remaining
                    ' copies are not attempted.
                    F.PD.Print()

                Catch ex As Exception
                    MsgBox("출력작업이 실패했습니다." & vbCrLf & "원인을 모르면 업체에 문의해주세요", MsgBoxStyle.Critical, "Warning")
                    Exit For
                End Try
            Next
        End If

        ' F화면복원 runs after success, cancel or failure alike, because F인쇄준비 has always changed the
        ' screen by this point.
        Me.F화면복원()

    End Sub

    Private Sub bt미리보기_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt미리보기.Click
        ' Preview only: no e-mail, PDF-only or text-message mode.
        F미리보기출력(False, False, False)
    End Sub

    '이메일
    Private Sub bt메일_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt메일.Click
        ' Both sending paths stop if frmEMAIL.F이미지파일삭제 reports failure.
        If frmEMAIL.F이미지파일삭제() = False Then Return
        F미리보기출력(True, False, False)
    End Sub

    Private Sub bt휴대폰문자송신_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt휴대폰문자송신.Click
        If frmEMAIL.F이미지파일삭제() = False Then Return

        Dim 문자 = New SMSlogin
        ' Text sending proceeds only after the SMS server login succeeds.
        If 문자.SMS자동서버로그인(True) = False Then Return
        F미리보기출력(False, False, True)
    End Sub


    ''' <summary>
    ''' F미리보기출력 is the shared path for preview, e-mail, text message and PDF-only output. It prepares
    ''' the job with F인쇄준비, passes the mode flags and recipient to a modal frmPREVIEW, and then
    ''' restores the screen.
    ''' </summary>
    Private Sub F미리보기출력(ByVal is이메일 As Boolean, Optional ByVal isPDF작성only As Boolean = False, Optional ByVal is문자발송 As Boolean = False)
        If PrinterSettings.InstalledPrinters.Count = 0 Then
            MsgBox("설치된 프린터가 없습니다.", MsgBoxStyle.Critical, "Warning")
            Return
        End If

        If Me.qjm() = False Then Return
        Me.Cursor = Cursors.WaitCursor

        ' The fax flag is always False on this path.
        Me.F인쇄준비(is이메일, False, is문자발송, isPDF작성only)

        Dim 임시 As String

        If Me.is미니프린터 Then
            임시 = util.cfgRead("printerPath", "", "").TrimEnd '임시 
        Else
            임시 = util.cfgRead("printer", "", "").TrimEnd  '임시 
        End If

        Dim F As New frmPREVIEW


        If Not util.F프린터체크(임시) Then
        Else
            doc인쇄.PrinterSettings.PrinterName = 임시
        End If

        ' Landscape is written into the document's default page settings as well as into
        ' frmPREVIEW, so both agree on orientation.
        doc인쇄.DefaultPageSettings.Landscape = Me.ctm가로인쇄.Checked


        F.PD = Me.doc인쇄
        F.isLandScape = Me.ctm가로인쇄.Checked


        F.autoCenter = Me.ctm가운데정렬인쇄.Checked
        F.nOutMargV = Me.qid
        F.nOutMargH = Me.n원본여백Left
        F.nOutMargB = Me.n원본여백Right
        F.is이메일 = is이메일
        F.is문자발송 = is문자발송
        F.isPDF작성only = isPDF작성only
        F.p이메일거래처 = Me.p이메일거래처
        F.p상호 = Me.p상호
        F.p휴대폰 = Me.p휴대폰
        F.n거래처별_복수공급자 = Me.n거래처별_복수공급자
        F.p문서명 = qhc
        If Me.is견적서 = False And Me.is계산서 = False And Me.is일반멀티쉬트 = False Then
            F.is중간범위인쇄 = True
        End If
        ' The preview is modal, so nothing below runs until it closes. In PDF-only mode the whole
        ' form closes and F화면복원 is not called; otherwise the screen is restored and the cursor
        ' reset.
        F.ShowDialog()
        F.Dispose()
        If isPDF작성only Then
            Me.Close()
        Else
            Me.F화면복원()
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub bt인쇄환경_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt인쇄환경.Click
        ' Opens the settings context menu 15 pixels right of and below the button's top-left
        ' corner.
        Me.ct환경.Show(Me.bt인쇄환경, New System.Drawing.Point(15, 15))
    End Sub
    Private Sub ctm폰트_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm폰트.Click
        ' The chosen font replaces the spread font. For a statement of transactions (거래명세서)
        ' printed as a generic multi-sheet document, it is also set on every cell of every sheet,
        ' so all cells take the new font. Name, size and style are saved to config.
        If Me.FontDlg.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            fp.Font = FontDlg.Font

            '쉬트별로 폰트설정 
            If Me.is일반멀티쉬트 AndAlso p출력물명칭 = "거래명세서" Then
                For j As Integer = 0 To fp.Sheets.Count - 1
                    Dim fpS = fp.Sheets(j)
                    fpS.Cells(0, 0, fpS.RowCount - 1, fpS.ColumnCount - 1).Font = fp.Font
                Next
            End If


            util.cfg("폰트명", fp.Font.Name)
            util.cfg("폰트크기", fp.Font.SizeInPoints)
            util.cfg("폰트스타일", fp.Font.Style)
        End If
    End Sub

    ''' <summary>
    ''' Toggles orientation, mirrors it into pi인쇄정보 and calls ev자동항목조정. F인쇄준비 and F미리보기출력 read the same menu state
    ''' when the job is built.
    ''' </summary>
    Private Sub ctm가로인쇄_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm가로인쇄.Click
        If Me.ctm가로인쇄.Checked Then
            Me.ctm가로인쇄.Checked = False
        Else
            Me.ctm가로인쇄.Checked = True
        End If
        If Me.ctm가로인쇄.Checked Then
            Me.pi인쇄정보.Orientation = PrintOrientation.Landscape
        Else
            Me.pi인쇄정보.Orientation = PrintOrientation.Portrait
        End If
        Me.ev자동항목조정()
    End Sub
    Private Sub ctm가운데정렬인쇄_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm가운데정렬인쇄.Click
        If Me.ctm가운데정렬인쇄.Checked Then
            Me.ctm가운데정렬인쇄.Checked = False
        Else
            Me.ctm가운데정렬인쇄.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' The approval toggle is not saved to config. It lasts only as long as this form and is ANDed
    ''' with is결재란인쇄 in F인쇄준비.
    ''' </summary>
    Private Sub ctm결재_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm결재.Click
        If Me.ctm결재.Checked Then
            Me.ctm결재.Checked = False
        Else
            Me.ctm결재.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Saves 1 or 0 to config and applies the new state to pi인쇄정보.ShowRowHeaders.
    ''' </summary>
    Private Sub ctm행번호_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm행번호.Click
        If Me.ctm행번호.Checked Then
            util.cfg("행번호", 0)
            Me.ctm행번호.Checked = False
        Else
            util.cfg("행번호", 1)
            Me.ctm행번호.Checked = True
        End If
        Me.pi인쇄정보.ShowRowHeaders = Me.ctm행번호.Checked
    End Sub
    Private Sub ctm컬러_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm컬러.Click
        If Me.ctm컬러.Checked Then
            util.cfg("인쇄컬러", 0)
            Me.ctm컬러.Checked = False

        Else
            util.cfg("인쇄컬러", 1)
            Me.ctm컬러.Checked = True
        End If
        ' Colour is sent to pi인쇄정보 as 1 only when colour is checked and the mini printer is not in
        ' use, so mini printer output is always monochrome.
        Me.pi인쇄정보.ShowColor = If(Me.ctm컬러.Checked AndAlso Me.is미니프린터 = False, 1, 0)

    End Sub
    ''' <summary>
    ''' This handler changes only the sheet held in Me.fpS. Every sheet is reset from ctm그리드 in F인쇄준비
    ''' anyway.
    ''' </summary>
    Private Sub ctm그리드_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm그리드.Click
        If Me.ctm그리드.Checked Then
            util.cfg("그리드", 1)
            Me.ctm그리드.Checked = False
            Me.fpS.HorizontalGridLine = New GridLine(GridLineType.None, System.Drawing.SystemColors.Control)
        Else
            util.cfg("그리드", 0)
            Me.ctm그리드.Checked = True
            Me.fpS.HorizontalGridLine = New GridLine(GridLineType.Flat, System.Drawing.SystemColors.Control)
        End If
    End Sub
    ''' <summary>
    ''' The four size items behave like a radio group: each handler checks its own item and clears
    ''' the other three, so F인쇄준비's If/ElseIf always sees at most one of them set.
    ''' </summary>
    Private Sub ctm아주작게_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm아주작게.Click
        Me.ctm아주작게.Checked = True
        Me.ctm작게.Checked = False
        ctm화면과같게.Checked = False
        ctm크게.Checked = False
    End Sub
    Private Sub ctm작게_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm작게.Click
        Me.ctm아주작게.Checked = False
        Me.ctm작게.Checked = True
        ctm화면과같게.Checked = False
        ctm크게.Checked = False
    End Sub
    Private Sub ctm화면과같게_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm화면과같게.Click
        Me.ctm아주작게.Checked = False
        Me.ctm작게.Checked = False
        ctm화면과같게.Checked = True
        ctm크게.Checked = False
    End Sub
    Private Sub ctm크게_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm크게.Click
        Me.ctm아주작게.Checked = False
        Me.ctm작게.Checked = False
        ctm화면과같게.Checked = False
        ctm크게.Checked = True

    End Sub
    ''' <summary>
    ''' Toggles auto-fit of columns and calls ev자동항목조정. F인쇄준비 passes the state to ListDoc as autoShrink.
    ''' </summary>
    Private Sub ctm자동항목조정_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm자동항목조정.Click
        If Me.ctm자동항목조정.Checked Then
            Me.ctm자동항목조정.Checked = False
        Else
            Me.ctm자동항목조정.Checked = True
        End If
        Me.ev자동항목조정()
    End Sub
    Private Sub ctm폭동기_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm폭동기.Click
        If Me.ctm폭동기.Checked Then
            Me.ctm폭동기.Checked = False
        Else
            Me.ctm폭동기.Checked = True
        End If
    End Sub
    Private Sub ctm격줄_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm격줄.Click
        If Me.ctm격줄.Checked Then
            util.cfg("격줄", 1)
            Me.ctm격줄.Checked = False
        Else
            util.cfg("격줄", 0)
            Me.ctm격줄.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Turning this option off saves 0 and shows a message, but borders already drawn stay until
    ''' the spread is restyled. Turning it on saves 1 and draws the borders at once.
    ''' </summary>
    Private Sub ctm강제선긋기_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctm강제선긋기.Click
        If Me.ctm강제선긋기.Checked = True Then
            util.cfg("강제선긋기", 0)

            Me.ctm강제선긋기.Checked = False
            MsgBox("강제선 긋기는 견적서,발주서,청구서,세금계산서 외에 적용됩니다.")

        Else
            util.cfg("강제선긋기", 1)
            Me.ctm강제선긋기.Checked = True
            ctm강제선긋기_et()
        End If

    End Sub

    ''' <summary>
    ''' Quotes and tax invoices are skipped. Header cells get black borders on all four sides, and
    ''' body cells get borders only on the right and bottom, so neighbouring cells together form a
    ''' full grid.
    ''' </summary>
    Private Sub ctm강제선긋기_et()
        If is견적서 OrElse is계산서 Then Return

        For i As Integer = 0 To fp.Sheets.Count - 1
            Dim fpS = fp.Sheets(i)
            fpS.ColumnHeader.DefaultStyle.Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, True, True, True, True)
            fpS.Cells(0, 0, fpS.RowCount - 1, fpS.ColumnCount - 1).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, False, True, True)
        Next

    End Sub
#Region "상대변수== 데이타 및 크기"

    ''' <summary>
    ''' n필드수 is the upper bound (exclusive) of the columns F화면복원 re-shows. fnt화면폰트 holds the font saved by
    ''' F인쇄준비. qid, n원본여백Left and n원본여백Right are the vertical, horizontal and bottom margins given to ListDoc and
    ''' frmPREVIEW.
    ''' </summary>
    Dim n필드수 As Integer
    Dim fnt화면폰트 As System.Drawing.Font


#End Region

End Class
