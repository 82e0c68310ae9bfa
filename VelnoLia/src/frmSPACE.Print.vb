Partial Public Class frmSPACE
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에 필요합니다. "
#End Region

    ''' <summary>
    ''' Result of the most recent PaperInput check, overwritten by each print routine before the
    ''' document is built.
    ''' </summary>
    Private is정품용지 As Boolean
    ''' <summary>
    ''' al세금_책번호, al세금_상호, al세금_작성일, al세금_품목 and al세금_합계금액 are handed to the tax-invoice document as the layout lists for
    ''' book number, company, date, items and total, in that order.
    ''' </summary>
    Private al세금_책번호 As ArrayList
    Private al세금_상호 As ArrayList
    Private al세금_작성일 As ArrayList
    Private al세금_품목 As ArrayList
    Private al세금_합계금액 As ArrayList
    ''' <summary>
    ''' al거래_상호 and al거래_품목 go to the delivery-statement document for its company and item grids, and al회계전표
    ''' goes to the voucher document.
    ''' </summary>
    Private al거래_상호 As ArrayList
    Private al거래_품목 As ArrayList
    Private al회계전표 As ArrayList
    ''' <summary>
    ''' nOutMargV, nOutMargH and nOutMargB are the vertical, horizontal and bottom output margins, given to both the
    ''' print document and the preview form.
    ''' </summary>
    Private nOutMargV As Integer
    Private nOutMargH As Integer
    Private nOutMargB As Integer
    ''' <summary>
    ''' Source sheet for every print routine: its RowCount becomes config.TotalPage and the sheet
    ''' itself is passed as FpS.
    ''' </summary>
    Private FpSh As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Set to True only as the last step of the load handler, after all setup routines have run.
    ''' </summary>
    Private is로드완료 As Boolean

#Region " 폼로드 및 컨트롤 초기화 "


#Region " 폼로드 시점 "

    Private Sub frmSPACE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form see key presses before the focused control does.
        Me.KeyPreview = True

        '폼 배경색주기==================================================================
        If config.cfgFCOLOR = 0 Then
            ' When the colour setting is 0 the grids keep their default skin and the buttons keep
            ' their default colours; the yellow skin and button recolouring happen only for a
            ' custom background.
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            'SKIN==============================================================================
            Me.Fp세금_책번호S.ActiveSkin = util_Farpoint.YellowSkin
            Me.Fp세금_상호S.ActiveSkin = util_Farpoint.YellowSkin
            Me.Fp세금_작성일S.ActiveSkin = util_Farpoint.YellowSkin
            Me.Fp세금_품목S.ActiveSkin = util_Farpoint.YellowSkin
            Me.Fp세금_합계금액S.ActiveSkin = util_Farpoint.YellowSkin
            Me.FpS회계전표.ActiveSkin = util_Farpoint.YellowSkin
            Me.Fp거래_상호_S.ActiveSkin = util_Farpoint.YellowSkin
            Me.Fp거래_품목S.ActiveSkin = util_Farpoint.YellowSkin
            Me.Fp거래_품목48S.ActiveSkin = util_Farpoint.YellowSkin
            util.F버튼색상처리(Me.BackColor, Me.bt기본폰트, Me.bt상세설명, Me.bt여백정보호출, Me.bt저장, Me.bt취소, Me.bt테스트인쇄)
        End If

        '----------------------------------------------------------------------------------
        bt축산업체용.Enabled = config.MAINWORK <> DB.T_BIZCHA
        Me.cb폰트.DataSource = New String() {"WilliamVanEck", "Western", "Bruin", "Java", "Clarendon", "Turbo", "RevWilliam", "3x5", "CubicX1", "CubicX2", "ll Chaski", "MshtakanEnetu", _
             "MshtakanXamrats", "ArmNumitMath", "ArmenianMath", "Armenian-New", "ArmenianJ-Caps", "Armenian Haykakan", "HyWarpedLt", "HyWarpedBd", "Arak", "ACSTimesLight", "acse3v1a", "MuruehJust", _
             "LormeLiaB", "LormeLiaI", "LormeLiaBI", "BaseKr_L", "BaseKr19", "Sign_Impact", "BanKr16", "BanKr21", "BanK20 130"}
        '----------------------------------------------------------------------------------
        Me.F폰트읽기()
        ' The grid layouts are built before F여백정보호출 loads the margins and before the default
        ' values are applied, so those later steps work on grids that already exist.
        Me.F거래인쇄설정()
        Me.F세금인쇄설정()
        Me.F세금책번호설정()
        Me.F세금상호설정()
        Me.F세금작성일설정()
        Me.F세금합계금액설정()
        Me.F회계인쇄설정()
        Me.F여백정보호출()
        ' The 48-line item grid starts disabled; the print routine can still pick it when the
        ' 48-line setting is on.
        Me.Fp거래_품목48.Enabled = False '디폴트
        Me.F기본값주기(sender, e)
        Me.F기본값주기_거래()
        ' The tab is chosen only after every grid is prepared, so switching tabs never shows a
        ' grid that has not been set up.
        If ROOTSEL >= 1 Then TabControl1.SelectedIndex = ROOTSEL
        is로드완료 = True
    End Sub

#End Region

#Region "--- 거래내역 제외 인쇄 ---"

    Public Sub F거래인쇄()
        ' Unchecked before the hide routine runs because that routine reads the check box to
        ' decide ShowGrid, so printing never shows grid lines.
        ck격자선.Checked = False


        Me.F거래인쇄선감추기()

        ' The range 1 to 99999 covers every page, and TotalPage is reset from FpSh on every call.
        config.PageStart = 1
        config.PageEnd = 99999

        config.TotalPage = Me.FpSh.RowCount

        '용지가 어떤 정식용지 인지 확인
        Dim pi As New PaperInput
        ' The result is passed to the document as is정품용지; unlike the tax and voucher routines, no
        ' warning text is built here.
        is정품용지 = pi.F용지카운트(config.TotalPage, False)

        Dim pd As New ListSpaceGPR

        pd.f = Me.f
        pd.FpS = Me.FpSh
        pd.is정품용지 = is정품용지
        pd.p거래표광고문구 = Me.p거래표광고문구
        pd.Fp거래_상호 = Me.Fp거래_상호
        pd.al거래_상호 = al거래_상호
        pd.al거래_품목 = al거래_품목

        pd.nOutMargV = Me.nOutMargV
        pd.nOutMargH = Me.nOutMargH
        pd.nOutMargB = Me.nOutMargB
        pd.p지점이동공급자 = Me.p지점이동공급자
        pd.pb확인 = pb확인.Image
        pd.is확인인쇄 = Me.is확인인쇄
        pd.is공거래표인쇄 = Me.is공거래표인쇄
        ' When the setting equals 1 the 48-line item grid replaces the standard one and the remark
        ' text p대표비고1_삭제용 is forwarded; for any other value that text is not passed.
        If util.cfg숫자("거래내역_1라인48내외", "CFG设置", "") = 1 Then
            pd.Fp거래_품목 = Me.Fp거래_품목48
            pd.라인48 = True
            pd.p대표비고1_삭제용 = Me.p대표비고1_삭제용
        Else
            pd.Fp거래_품목 = Me.Fp거래_품목
            pd.라인48 = False
        End If
        Dim s As String = util.cfgRead("거래내역_적용프린터", "CFG设置", "").TrimEnd()

        Dim is인쇄 As Boolean = True
        ' Not binds tighter than And, and And tighter than Or, so this reads (not individual and
        ' FORMDIRECT = 1) or (individual and preview). Example: is개별환경적용 = False with
        ' cfgFORMDIRECT = 1 opens the preview, while is개별환경적용 = True with is미리보기 = False prints
        ' directly whatever cfgFORMDIRECT holds.
        If Not Me.is개별환경적용 And config.cfgFORMDIRECT = 1 Or _
           Me.is개별환경적용 And Me.is미리보기 Then
            Dim vp As New frmPREVIEW
            ' The configured printer name is applied only when F프린터체크 accepts it; otherwise the
            ' document keeps its current printer.
            If util.F프린터체크(s) Then
                pd.PrinterSettings.PrinterName = s
            End If

            vp.PD = pd
            vp.is중간범위인쇄 = True
            vp.isLandScape = False
            vp.autoCenter = False
            vp.nOutMargV = nOutMargV
            vp.nOutMargH = nOutMargH
            vp.nOutMargB = nOutMargB
            vp.ShowDialog() : vp.Dispose() : Exit Sub
        End If

        '프린터 바로지정
        Me.PrtDlg.Document = pd
        If util.F프린터체크(s) Then
            pd.PrinterSettings.PrinterName = s
        Else
            ' The dialog appears only when no valid printer is configured and cfgFORMDIRECT is 2;
            ' with any other value the job goes straight to the document's current printer without
            ' asking.
            If config.cfgFORMDIRECT = 2 AndAlso Me.PrtDlg.ShowDialog() = DialogResult.Cancel Then
                is인쇄 = False
            End If
        End If

        If is인쇄 = False Then Exit Sub

        ' Any failure during printing is reported in a message box and the routine returns
        ' normally; nothing is rethrown.
        Try
            pd.Print()
        Catch ex As Exception
            MsgBox("거래내역 인쇄할수 없습니다..." & vbCrLf & "다음 사항을 확인해주세요..." & vbCrLf & vbCrLf & "1. 장치 설정 및 프린터 포트" & vbCrLf _
                   & " - 제어판 > 프린터 > 프로퍼티 > 포트 선택 LPT1.TCP포트로 설정" & vbCrLf _
                   & "2. 출력자료의 폰트종류 '돋움'으로 설정" & vbCrLf _
                   & "3. 출력자료의 경우에 따라 '장치 설정'에서" & vbCrLf _
                   & "   >> 공급대가, 합계금액 부분의 소수점 설정 [eg.원단위 미만 반올림]", MsgBoxStyle.Critical, "인쇄오류")
        End Try

    End Sub

    ''' <summary>
    ''' Makes the delivery-statement grids print as invisible layout guides, with transparent cell
    ''' and default backgrounds and no headers; the border stays off even when the grid check box is
    ''' checked.
    ''' </summary>
    Private Sub F거래인쇄선감추기()

        '라인을 보이지 않게 하는부분
        Me.Fp거래_상호.Sheets(0).Cells(0, 0, Fp거래_상호.Sheets(0).RowCount - 1, Fp거래_상호.Sheets(0).ColumnCount - 1).BackColor = Color.Transparent
        Me.Fp거래_상호.Sheets(0).DefaultStyle.BackColor = Color.Transparent

        Me.Fp거래_품목.Sheets(0).Cells(0, 0, Fp거래_품목.Sheets(0).RowCount - 1, Fp거래_품목.Sheets(0).ColumnCount - 1).BackColor = Color.Transparent
        Me.Fp거래_품목.Sheets(0).DefaultStyle.BackColor = Color.Transparent

        Me.Fp거래_품목48.Sheets(0).Cells(0, 0, Fp거래_품목48.Sheets(0).RowCount - 1, Fp거래_품목48.Sheets(0).ColumnCount - 1).BackColor = Color.Transparent
        Me.Fp거래_품목48.Sheets(0).DefaultStyle.BackColor = Color.Transparent

        With Me.Fp거래_상호.Sheets(0).PrintInfo

            .Opacity = 0

            .ShowColumnHeaders = False
            .ShowGrid = Me.ck격자선.Checked
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = False

        End With

        With Me.Fp거래_품목.Sheets(0).PrintInfo
            .Opacity = 0
            .ShowColumnHeaders = False
            .ShowGrid = Me.ck격자선.Checked
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = False

        End With

        With Me.Fp거래_품목48.Sheets(0).PrintInfo
            .Opacity = 0
            .ShowColumnHeaders = False
            .ShowGrid = Me.ck격자선.Checked
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = False
        End With

    End Sub

#End Region

#Region "--- 세금계산서 인쇄 ---"

    Public Sub F세금인쇄()
        Dim s As String, p As String = ""

        ' Must come before F세금라인선감추기, which copies this value into ShowGrid and ShowBorder for all
        ' five grids.
        ck격자선.Checked = False          '선없음 인쇄

        Me.F세금라인선감추기()


        config.PageStart = 1
        config.PageEnd = 99999

        config.TotalPage = Me.FpSh.RowCount

        '용지가 어떤 정식용지 인지 확인
        Dim pi As New PaperInput
        ' When the paper check fails, p carries a warning that the document receives as c광고문구;
        ' with the correct paper p stays empty unless the supplier replacement below applies.
        is정품용지 = pi.F용지카운트(config.TotalPage, False)
        If is정품용지 = False Then
            p = "세금계산서 출력용지가 정식용지와 일치하지 않습니다...(용지확인요망!!)"
        Else
            ' The replacement text is used only when both conditions hold: the supplier lookup
            ' returns a non-empty value and the configuration number equals 1.
            If VatUtil.sv공급자대체("세금_공급자상호인쇄", Me.p지점이동공급자, "", False, 0) <> "" AndAlso util.cfg숫자("세금계산서_공급자대체인쇄", "CFG설치", "") = 1 Then
                p = VatUtil.sv공급자대체("세금_공급자상호인쇄변경", Me.p지점이동공급자, "", False, 0)
            End If
        End If
        Dim pd As New ListSpaceSPR

        pd.f = Me.f
        pd.FpS = Me.FpSh
        pd.c광고문구 = p
        pd.Fp세금_책번호 = Me.Fp세금_책번호
        pd.Fp세금_상호 = Me.Fp세금_상호
        pd.Fp세금_작성일 = Me.Fp세금_작성일
        pd.Fp세금_품목 = Me.Fp세금_품목
        pd.Fp세금_합계금액 = Me.Fp세금_합계금액
        pd.al세금_책번호 = al세금_책번호
        pd.al세금_상호 = al세금_상호
        pd.al세금_작성일 = al세금_작성일
        pd.al세금_품목 = al세금_품목
        pd.al세금_합계금액 = al세금_합계금액
        pd.nOutMargV = Me.nOutMargV            '인쇄여백정보
        pd.nOutMargH = Me.nOutMargH
        pd.nOutMargB = Me.nOutMargB
        pd.is매입 = Me.is매입
        pd.is개별환경적용 = Me.is개별환경적용
        pd.is미리보기 = Me.is미리보기
        pd.is공급자란인쇄 = Me.is공급자란인쇄
        pd.is도장인쇄 = Me.is도장인쇄

        s = util.cfgRead("세금계산서_적용프린터", "CFG设置", "").TrimEnd()

        Dim is인쇄 As Boolean = True
        ' Same preview rule as the delivery statement: preview when the shared setting is 1
        ' without individual settings, or when individual settings ask for a preview.
        If Not Me.is개별환경적용 And config.cfgFORMDIRECT = 1 Or _
           Me.is개별환경적용 And Me.is미리보기 Then
            Dim vp As New frmPREVIEW
            If util.F프린터체크(s) Then
                pd.PrinterSettings.PrinterName = s
            End If
            vp.PD = pd
            vp.isLandScape = False
            vp.is중간범위인쇄 = True

            vp.autoCenter = False
            vp.nOutMargV = nOutMargV
            vp.nOutMargH = nOutMargH
            vp.nOutMargB = nOutMargB
            vp.ShowDialog()
            vp.Dispose()
            Exit Sub
        Else '프린터 바로지정
            Me.PrtDlg.Document = pd
            If util.F프린터체크(s) Then
                pd.PrinterSettings.PrinterName = s
            Else
                If config.cfgFORMDIRECT = 2 AndAlso Me.PrtDlg.ShowDialog() = DialogResult.Cancel Then
                    is인쇄 = False
                End If
            End If

            ' Reached only on the direct-print branch; the preview branch has already left through
            ' Exit Sub.
            If is인쇄 = False Then Exit Sub
        End If

        Try
            pd.Print()
        Catch ex As Exception
            MsgBox("세금계산서 인쇄할수 없습니다..." & vbCrLf & "다음 사항을 확인해주세요..." & vbCrLf & vbCrLf & "1. 장치 설정 및 프린터 포트" & vbCrLf _
                   & " - 제어판 > 프린터 > 프로퍼티 > 포트 선택 LPT1.TCP포트로 설정" & vbCrLf _
                   & "2. 출력자료의 폰트종류 '돋움'으로 설정" & vbCrLf _
                   & "3. 출력자료의 경우에 따라 '장치 설정'에서" & vbCrLf _
                   & "   >> 공급대가, 합계금액 부분의 소수점 설정 [eg.원단위 미만 반올림]", MsgBoxStyle.Critical, "인쇄오류")
        End Try
    End Sub

    ''' <summary>
    ''' Clears data from each grid's block (row, column, row count, column count) and makes the same
    ''' block transparent; for the book-number grid ClearRange covers 3 rows by 10 columns, which
    ''' matches Cells(0, 0, 2, 9) as last indices.
    ''' </summary>
    Private Sub F세금라인선감추기()

        Me.Fp세금_책번호.Sheets(0).ClearRange(0, 0, 3, 10, True)
        Me.Fp세금_상호.Sheets(0).ClearRange(0, 0, 5, 14, True)
        Me.Fp세금_작성일.Sheets(0).ClearRange(0, 0, 3, 28, True)
        Me.Fp세금_품목.Sheets(0).ClearRange(0, 0, 5, 10, True)
        Me.Fp세금_합계금액.Sheets(0).ClearRange(0, 0, 3, 9, True)

        Me.Fp세금_책번호.Sheets(0).Cells(0, 0, 2, 9).BackColor = Color.Transparent
        Me.Fp세금_상호.Sheets(0).Cells(0, 0, 4, 14).BackColor = Color.Transparent
        Me.Fp세금_작성일.Sheets(0).Cells(0, 0, 2, 27).BackColor = Color.Transparent
        Me.Fp세금_품목.Sheets(0).Cells(0, 0, 4, 9).BackColor = Color.Transparent
        Me.Fp세금_합계금액.Sheets(0).Cells(0, 0, 2, 8).BackColor = Color.Transparent

        With Me.Fp세금_책번호.Sheets(0).PrintInfo
            .Opacity = 0
            .ShowColumnHeaders = False
            .ShowGrid = Me.ck격자선.Checked
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = Me.ck격자선.Checked
        End With

        With Me.Fp세금_상호.Sheets(0).PrintInfo
            .Opacity = 0
            .ShowColumnHeaders = False
            .ShowGrid = Me.ck격자선.Checked
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = Me.ck격자선.Checked
        End With

        With Me.Fp세금_작성일.Sheets(0).PrintInfo
            .Opacity = 0
            .ShowColumnHeaders = False
            .ShowGrid = Me.ck격자선.Checked
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = Me.ck격자선.Checked
        End With

        With Me.Fp세금_품목.Sheets(0).PrintInfo
            .Opacity = 0
            .ShowColumnHeaders = False
            .ShowGrid = Me.ck격자선.Checked
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = Me.ck격자선.Checked
        End With

        With Me.Fp세금_합계금액.Sheets(0).PrintInfo
            .Opacity = 0
            .ShowColumnHeaders = False
            .ShowGrid = Me.ck격자선.Checked
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = Me.ck격자선.Checked
        End With

    End Sub

#End Region

#Region "--- 회계전표 인쇄 ---"

    ''' <summary>
    ''' Prints accounting vouchers: it builds a ListSpace회계 document and previews it when is미리보기 is
    ''' set, otherwise prints it without showing a dialog.
    ''' </summary>
    Public Sub F회계인쇄()
        Dim s As String, p As String = ""

        Me.ck격자선.Checked = False          '선없음 인쇄

        Me.F회계선감추기()  '전체

        config.PageStart = 1
        config.PageEnd = 99999

        config.TotalPage = Me.FpSh.RowCount

        '용지가 어떤 정식용지 인지 확인
        Dim pi As New PaperInput
        ' Only a failed check sets text; otherwise c광고문구 is passed empty.
        is정품용지 = pi.F용지카운트(config.TotalPage, False)
        If is정품용지 = False Then
            p = "회계전표 출력용지가 정식용지와 일치하지 않습니다...(용지확인요망!!)"
        End If

        Dim pd As New ListSpace회계
        pd.f = Me.f
        pd.FpS = Me.FpSh
        pd.n시작위치 = Me.n시작위치
        ' The start position and the final-page-total flag are forwarded unchanged to the voucher
        ' document.
        pd.ck끝페이지총계 = Me.ck끝페이지총계
        pd.c광고문구 = p
        pd.Fp회계전표 = Me.Fp회계전표
        pd.al회계전표 = al회계전표
        pd.nOutMargV = Me.nOutMargV            '인쇄여백정보
        pd.nOutMargH = Me.nOutMargH
        pd.nOutMargB = Me.nOutMargB

        s = util.cfgRead("회계전표_적용프린터", "CFG设置", "").TrimEnd()

        ' Here the preview depends only on is미리보기; cfgFORMDIRECT and is개별환경적용 are not consulted.
        If Me.is미리보기 Then
            Dim vp As New frmPREVIEW
            If util.F프린터체크(s) Then
                pd.PrinterSettings.PrinterName = s
            End If
            vp.PD = pd
            vp.isLandScape = False
            vp.autoCenter = False
            vp.nOutMargV = nOutMargV
            vp.nOutMargH = nOutMargH
            vp.nOutMargB = nOutMargB
            vp.ShowDialog() : vp.Dispose() : Exit Sub
        End If
        Me.PrtDlg.Document = pd
        ' With no valid configured printer the job goes to the document's current printer, because
        ' this routine never opens PrtDlg.
        If util.F프린터체크(s) Then
            pd.PrinterSettings.PrinterName = s
        End If
        Try
            pd.Print()
        Catch ex As Exception
            MsgBox("회계전표 인쇄할수 없습니다..." & vbCrLf & "다음 사항을 확인해주세요..." & vbCrLf & vbCrLf & "1. 장치 설정 및 프린터 포트" & vbCrLf _
             & " - 제어판 > 프린터 > 프로퍼티 > 포트 선택 LPT1.TCP포트로 설정" & vbCrLf _
             & "2. 출력자료의 폰트종류 '돋움'으로 설정" & vbCrLf _
             & "3. 출력자료의 경우에 따라 '장치 설정'에서" & vbCrLf _
             & "   >> 공급대가, 합계금액 부분의 소수점 설정 [eg.원단위 미만 반올림]", MsgBoxStyle.Critical, "인쇄오류")
        End Try


    End Sub

    ''' <summary>
    ''' With is필터적용 left False, as F회계인쇄 calls it, the 17 by 11 block loses its data; passing True
    ''' keeps the data and only makes the cells transparent.
    ''' </summary>
    Private Sub F회계선감추기(Optional ByVal is필터적용 As Boolean = False)
        With Me.Fp회계전표.Sheets(0)
            '라인을 보이지 않게 한다
            If Not is필터적용 Then
                .ClearRange(0, 0, 17, 11, True)    '헤더 제외 클리어
            End If
            ' Last indices 16 and 10 cover the same 17-row by 11-column block that ClearRange
            ' empties.
            .Cells(0, 0, 16, 10).BackColor = Color.Transparent

            With .PrintInfo
                .ShowColumnHeaders = False
                .ShowGrid = Me.ck격자선.Checked
                .ShowRowHeaders = False
                .Preview = True
                .UseMax = False
                .ShowBorder = Me.ck격자선.Checked
            End With
        End With
    End Sub
#End Region

#End Region

End Class
