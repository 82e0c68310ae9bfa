Imports System.IO
Imports System.Drawing.Printing

Public Class C이미지양식
    'PUBLIC VARIANT
    Public fDB As fp유틸
    ''' <summary>
    ''' Passed to VatUtil.sv공급자대체 for every supplier field and for the seal lookup, so it changes
    ''' which supplier's name, number, address and seal appear. It is also forwarded to the preview
    ''' form when sending a text message.
    ''' </summary>
    Public p지점이동공급자 As String
    ''' <summary>
    ''' F거래인쇄 checks the output flags in a fixed order: fax, then plain paper, then e-mail, then
    ''' text message. Only the first flag that is set takes effect, and if none is set nothing is
    ''' printed.
    ''' </summary>
    Public is입금전표, is개별환경적용, is미리보기, is공급자란인쇄 As Boolean
    Public is도장인쇄, is일반용지인쇄, is이메일, is팩스출력, is문자발송, is공거래표인쇄 As Boolean
    ''' <summary>
    ''' These values are only copied onto frmPREVIEW for the e-mail and text-message paths.
    ''' </summary>
    Public p이메일거래처 As Integer
    Public p상호, p휴대폰, p팩스, p문서명 As String

    '거래명세서 인쇄
    Public is수주만인쇄 As Boolean
    '프로시져내부전역변수
    Dim is용지오류 As Boolean
    ''' <summary>
    ''' Each grid row is one printed page. PrintPage reads row (Page - 1), so page 1 uses row 0.
    ''' </summary>
    Dim ss As FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to each new PrintDocument that F거래인쇄
    ''' assigns here.
    ''' </summary>
    Dim WithEvents _PDoc As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Sizes are in world units. Under the page transform set in PrintPage (inches, scale 0.01) one
    ''' unit is 1/100 inch, so 12 units is 0.12 inch, about 3.05 mm.
    ''' </summary>
    Dim Font_digital07_3 As System.Drawing.Font '3mm
    Dim Font_digital07_4 As System.Drawing.Font '4mm
    Dim Font_digital07_5 As System.Drawing.Font '5mm
    Dim Font_digital07_6 As System.Drawing.Font '6mm
    Dim p기본높이 As Single
    Dim 검정브러쉬 As Brush = Brushes.Black
    Dim 검정브러쉬_용지설정용 As Pen
    Dim r거래명세서 As DataRow
    Dim p인쇄양식 As Bitmap

    '인쇄 위치에 관한 변수들
    Dim p매줄간격 As Single
    ''' <summary>
    ''' The row pitch that 세로위치 uses. PrintPage sets it on every page to dot계산(4.5), about 17.72
    ''' hundredths of an inch.
    ''' </summary>
    Dim 폰트높이 As Single
    ''' <summary>
    ''' The left origin that 가로위치 uses. PrintPage sets it to dot계산(10), about 39.37.
    ''' </summary>
    Dim p첫줄 As Single
    ''' <summary>
    ''' The top origin that 세로위치 uses, set to dot계산(9), about 35.43.
    ''' </summary>
    Dim p세로머리간격 As Single
    Dim p가로머리간격 As Single
    ''' <summary>
    ''' The horizontal offset of the right-hand copy on a plain-paper page: dot계산(105), about
    ''' 413.39, which is 4.13 inches.
    ''' </summary>
    Dim p우측여백 As Single
    ''' <summary>
    ''' Added by 가로위치 to every x position. It is 0 for the left copy, and it is temporarily set to
    ''' p우측여백 to draw the right copy, then reset to 0.
    ''' </summary>
    Dim p세로값간격 As Single
    ''' <summary>
    ''' Added to every row position by 세로위치. As a Single it is 0 until it is assigned.
    ''' </summary>
    Dim p항목시작간격 As Single

    '거래명세서 출력시 인쇄 페이지 관리 변수
    Dim p페이지Count As Integer
    ''' <summary>
    ''' Incremented once for each page drawn and passed on as the Page argument of the form-drawing
    ''' routines.
    ''' </summary>
    Dim p페이지Page As Integer

    Dim p양식읽기 As StreamReader
    Dim p결제잔액 As Decimal
    Dim p입금잔액 As Decimal
    Dim p이월잔액 As Decimal

    'DB 필드 해쉬태이블
    Dim pDHash As Hashtable
    '도장 이미지
    Dim p도장파일 As Image

    ''' <summary>
    ''' Loads the seal image, checks the paper counter, picks a printer name from config and creates
    ''' a fresh PrintDocument. It then sends that document down exactly one output path. Page
    ''' drawing happens later, in the PrintPage handler, when Print or the preview form runs the
    ''' document.
    ''' </summary>
    Public Sub F거래인쇄()
        '도장 파일 읽어오기
        Call MainUt.F도장읽기(p도장파일, VatUtil.sv공급자대체(공급자명1, p지점이동공급자, "", False, 0))

        Dim 프린터명 As String
        Dim com용지 As New PaperInput
        ' The result is kept in is용지오류. The deposit-slip check below runs only when the paper
        ' check reports no error.
        is용지오류 = com용지.F용지카운트(0, False)

        '이미지 인쇄는 정사각 이미지가 미리 용지양식이 최적화가 되어 있어서 용지설정 기능을 사용하지 않는다.

        If Not is용지오류 Then
            ' Only row 0 is tested: a grid whose first row is a deposit entry is refused as a
            ' whole.
            If ss.Cells(0, fDB.pos(입출, True, True)).Text = 입출_입금 Then
                MsgBox("입금전표는 거래명세서 출력양식이 없습니다. 출력과 검바코드 전표출력을 이용하세요", MsgBoxStyle.Information, "입금전표출력 불능..")
                Return
            End If
        End If

        ' PageStart to PageEnd is the allowed page range, and 99999 effectively means no upper
        ' limit. PrintPage stops at TotalPage, which is one page per grid row.
        PageStart = 1
        PageEnd = 99999

        TotalPage = ss.RowCount

        ' Deposit slips and ordinary statements read their printer names from different config
        ' keys. The trailing blanks are trimmed, so a padded value still matches a printer name.
        If is입금전표 Then
            프린터명 = cfgRead(KEY_입금전표명, "", "").TrimEnd
        Else
            프린터명 = cfgRead(KEY_출력프린터명, "", "").TrimEnd
        End If
        Dim ok확인 As Boolean = True


        ' A new document is created on every call. Because the field is WithEvents, the
        ' BeginPrint, PrintPage and EndPrint handlers come along with it.
        _PDoc = New System.Drawing.Printing.PrintDocument

        ' Fax output prints straight to one of two fixed printer names, chosen by a config value.
        ' 0 selects HP_LASERJET and anything else selects CN_LASERJET.
        If is팩스출력 Then
            Try
                If cfg숫자(GRP_SEC, KEY_LASER_용지, "") = 0 Then
                    _PDoc.PrinterSettings.PrinterName = HP_LASERJET
                Else
                    _PDoc.PrinterSettings.PrinterName = CN_LASERJET
                End If
                ' The fax settings are written before Print is called, so they are already in
                ' place when the job is spooled.
                cfg팩스(GRP_SEC, KEY_팩스, KEY_방식, "1")
                cfg팩스(GRP_SEC, KEY_팩스, KEY_번호, "057-" & p팩스)

                ' Print runs the whole page loop at once. Any exception from it, or from the
                ' settings above, is shown in a message box instead of being raised.
                _PDoc.Print()

                ' The fax count is recorded only after Print returns without throwing. The
                ' customer name is first passed through STRT with "(".
                Call MainUt.F팩스카운트(p팩스, STRT(거래처명, "(", ""))

            Catch ex6 As Exception
                MsgBox(ex6.Message, MsgBoxStyle.Critical, "팩스인쇄 오류....")
            End Try

        ElseIf is일반용지인쇄 Then
            ' In the preview path the configured printer is applied only when util.F프린터체크 accepts
            ' it. Otherwise the document keeps its default printer.
            If is미리보기 Then
                Dim frmPV As New frmPREVIEW
                If util.F프린터체크(프린터명) Then
                    _PDoc.PrinterSettings.PrinterName = 프린터명
                End If
                frmPV.PD = _PDoc
                frmPV.is중간범위인쇄 = True
                frmPV.isLandScape = False
                frmPV.autoCenter = False
                frmPV.p문서명 = p문서명
                frmPV.ShowDialog()
                frmPV.Dispose()
            Else
                ' If the configured printer is accepted it is used directly. If not, and
                ' cfgFORMDIRECT is 2, a PrintDialog is shown, and cancelling it stops the print.
                ' For other cfgFORMDIRECT values printing goes ahead anyway.
                If F프린터체크(프린터명) Then
                    _PDoc.PrinterSettings.PrinterName = 프린터명
                Else
                    Dim DX As New PrintDialog
                    DX.Document = _PDoc
                    If cfgFORMDIRECT = 2 Then
                        If DX.ShowDialog() = DialogResult.Cancel Then
                            ok확인 = False
                        End If
                    End If
                End If

                ' Print exceptions here are shown in full, stack trace included, through
                ' MessageBox.
                If ok확인 Then
                    Try
                        _PDoc.Print()
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString)
                    End Try
                End If
            End If
        ElseIf is이메일 Then
            ' The e-mail path never sets a printer name. The preview form receives the document
            ' together with the e-mail flags and the customer number.
            Dim frmPV As New frmPREVIEW
            frmPV.PD = _PDoc
            frmPV.is중간범위인쇄 = True
            frmPV.isLandScape = False
            frmPV.autoCenter = False

            frmPV.is이메일 = is이메일
            frmPV.p이메일거래처 = p이메일거래처
            frmPV.p문서명 = p문서명

            frmPV.ShowDialog()
            frmPV.Dispose()
        ElseIf is문자발송 Then
            ' The text-message path always uses the fixed document name "거래명세서", whatever p문서명
            ' holds.
            Dim frmPV As New frmPREVIEW
            If util.F프린터체크(프린터명) Then
                _PDoc.PrinterSettings.PrinterName = 프린터명
            End If
            frmPV.PD = _PDoc
            frmPV.is중간범위인쇄 = True
            frmPV.isLandScape = False
            frmPV.autoCenter = False

            frmPV.is문자발송 = True
            frmPV.p상호 = p상호
            frmPV.p휴대폰 = p휴대폰
            frmPV.p문서명 = "거래명세서"
            frmPV.p지점이동공급자 = p지점이동공급자

            frmPV.ShowDialog()
            frmPV.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds pDHash from one grid row before each page is drawn. Hashtable.Add throws on a
    ''' repeated key, so every key here is added exactly once per call, with branches choosing its
    ''' value rather than adding it twice. Keys that the drawing routines read but that are not
    ''' added here come back as Nothing from the Hashtable.
    ''' </summary>
    Private Sub SetDBField(RowMake As Integer)
        '_DB 필드 해쉬태이블 구성
        Dim alist이월결과 As ArrayList
        Dim is이월결과 As Boolean
        Dim row거래상세시작위치, This_Row_Interval As Integer
        pDHash = New Hashtable()

        ' Column indexes are resolved by name through fDB.pos, so the layout of the grid columns
        ' can change without touching this code.
        pDHash.Add("공급자상호", ss.Cells(RowMake, fDB.pos(판매상호, True, True)).Text)
        pDHash.Add("공급자사업자번호", ss.Cells(RowMake, fDB.pos(공급자사업자번호, True, True)).Text)
        pDHash.Add("공급자대표자", ss.Cells(RowMake, fDB.pos(공급자대표자, True, True)).Text)

        '전표일자 분리
        Dim aFDATE As String = ss.Cells(RowMake, fDB.pos(전표일자, True, True)).Text
        ' The slip date is split on "." into year, month and day parts.
        Dim aD() As String = Split(aFDATE, ".")
        ' ReDim Preserve forces exactly three elements. For a value with no "." at all, aD(1) and
        ' aD(2) are added as Nothing, and the loop below turns them into "".
        ReDim Preserve aD(2)
        For i As Integer = 0 To aD.Length - 1
            aD(i) = StrIF(aD(i) Is Nothing, "", aD(i))
        Next

        pDHash.Add("출력일자", DTOC4(x가상시계, False))

        ' When the month part is blank the year is padded with width 255 instead of 55.
        If aD(1).Trim + aD(1).Trim = "" Then
            pDHash.Add("출력년", prtASPACE(aD(0), 255, " "))
        Else
            pDHash.Add("출력년", prtASPACE(aD(0), 55, " "))
        End If
        pDHash.Add("출력월", prtASPACE(aD(1), 55, " "))
        pDHash.Add("출력일", prtASPACE(aD(2), 55, " "))

        pDHash.Add("전화_팩스", "")
        pDHash.Add("계약사항", "")
        pDHash.Add("공거래전화번호", "")
        pDHash.Add("거래처명", ss.Cells(RowMake, fDB.pos(거래처명, True, True)).Text)

        '공급자 항목
        If True Or cfgFGONGGUB = 0 Or cfgFGONGGUB = 1 Then
            ' The If condition starts with True, so these supplier entries are always added,
            ' whatever cfgFGONGGUB holds. Each value comes from VatUtil.sv공급자대체, using p지점이동공급자.
            pDHash.Add("공급자명", VatUtil.sv공급자대체(공급자명1, p지점이동공급자, "", False, 0))
            pDHash.Add("공급자번호", VatUtil.sv공급자대체(공급자번호1, p지점이동공급자, "", False, 0))
            pDHash.Add("공급자대표", VatUtil.sv공급자대체(공급자대표1, p지점이동공급자, "", False, 0))
            pDHash.Add("공급자주소", VatUtil.sv공급자대체(공급자주소1, p지점이동공급자, "", False, 0))
            pDHash.Add("공급자업태", VatUtil.sv공급자대체(공급자업태1, p지점이동공급자, "", False, 0))
            pDHash.Add("공급자종목", VatUtil.sv공급자대체(공급자종목1, p지점이동공급자, "", False, 0))
        End If

        ' The address and amount texts are trimmed at the end only, so any leading spaces from the
        ' grid are kept.
        pDHash.Add("거래처주소", ss.Cells(RowMake, fDB.pos(주소, True, True)).Text.TrimEnd)
        pDHash.Add("출력금액", ss.Cells(RowMake, fDB.pos(최종금액, True, True)).Text.TrimEnd)
        pDHash.Add("출력금액_한글", ss.Cells(RowMake, fDB.pos(출력금액_한글, True, True)).Text.TrimEnd)
        pDHash.Add("출력마감전일미수", ss.Cells(RowMake, fDB.pos(이전미수금, True, True)).Text.TrimEnd)
        pDHash.Add("총입고수량", ss.Cells(RowMake, fDB.pos(총입고수량, True, True)).Text.TrimEnd)
        pDHash.Add("총입고금액", ss.Cells(RowMake, fDB.pos(총입고금액, True, True)).Text.TrimEnd)

        ' When cfgFPJAN is 1, 상품명 is left empty only for deposit rows. PrintPage uses an empty 상품명
        ' to choose the deposit-slip form over the statement form.
        If cfgFPJAN = 1 Then
            If ss.Cells(RowMake, fDB.pos(입출, True, True)).Text = 입출_입금 Then
                pDHash.Add("상품명", "")
            Else
                pDHash.Add("상품명", ss.Cells(RowMake, fDB.pos(품목, True, True)).Text)
            End If
            pDHash.Add("규격", ss.Cells(RowMake, fDB.pos(규격, True, True)).Text)
            pDHash.Add("JAN", ss.Cells(RowMake, fDB.pos(JAN, True, True)).Text)
        Else
            ' When cfgFPJAN is not 1, 상품명 is always empty, so every page is drawn on the
            ' deposit-slip form.
            pDHash.Add("상품명", "")
            pDHash.Add("규격", "")
            If pDHash.Item("JAN") = 입출_입금 Then
                pDHash.Add("JAN", ss.Cells(RowMake, fDB.pos(JAN, True, True)).Text)
            Else
                pDHash.Add("JAN", "")
            End If
        End If

        pDHash.Add("총입금금액", ss.Cells(RowMake, fDB.pos(총입금금액, True, True)).Text)

        '용수 항목
        Select Case cfgGPR_YONGSU
            ' Settings 1, 2 and 3 all blank 용수. Only other values take it from the grid.
            Case 1
                pDHash.Add("용수", "")
            Case 2
                pDHash.Add("용수", "")
            Case 3
                pDHash.Add("용수", "")
            Case Else
                pDHash.Add("용수", ss.Cells(RowMake, fDB.pos(용수, True, True)).Text)
        End Select

        '단가PR  => 단가미출력
        Select Case cfgDANGA_PR
            ' cfgDANGA_PR 1 suppresses the unit price and any other value prints it.
            Case 1
                pDHash.Add("단가PR", "")
            Case Else
                pDHash.Add("단가PR", ss.Cells(RowMake, fDB.pos(단가PR, True, True)).Text)
        End Select

        '거래명세서 기본 행 설정
        This_Row_Interval = 10
        is이월결과 = False
        alist이월결과 = New ArrayList()
        row거래상세시작위치 = This_Row_Interval
    End Sub

    ''' <summary>
    ''' Called once for each page. The shared Page counter selects the grid row, and the page is
    ''' drawn twice: onto the printer graphics and onto an in-memory bitmap. The bitmap is saved as
    ''' an image file, while the second right-hand copy is drawn on the printer only.
    ''' </summary>
    Private Sub _PDoc_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles _PDoc.PrintPage
        ' Page is shared state that is reset to 0 when a job ends, so a preview followed by a real
        ' print starts again from row 0.
        Page += 1
        ' An empty grid ends the job at once and leaves the counter reset.
        If TotalPage = 0 Then
            Page = 0
            e.HasMorePages = False
            Return
        End If

        If Page >= PageStart And Page <= PageEnd Then

            ' The bitmap is the size of the page bounds in printer units and is filled white, so
            ' the saved image has no transparent background.
            Dim aBMP As New Bitmap(e.PageBounds.Width, e.PageBounds.Height)
            Dim aG As Graphics = Graphics.FromImage(aBMP)

            aG.FillRectangle(System.Drawing.Brushes.White, New Rectangle(0, 0, e.PageBounds.Width, e.PageBounds.Height))

            ' Row index for this page: Page 1 reads grid row 0.
            Dim This_Page As Integer = Page - 1

            ' The field table has to be rebuilt before any drawing routine below reads pDHash.
            SetDBField(This_Page)

            폰트높이 = dot계산(4.5)

            Dim p좌측, p상단, p하단, p가로, p세로, p간격 As Single
            p좌측 = 0
            p상단 = 0
            p하단 = 0
            p가로 = 0
            p세로 = 0
            p간격 = 0

            ' These origins are set again on every page because 가로위치 and 세로위치 depend on them.
            p첫줄 = dot계산(10)
            p세로머리간격 = dot계산(9)
            p우측여백 = dot계산(105)

            p페이지Page = p페이지Page + 1

            Dim aHDC As System.IntPtr

            Dim MI As MarginInfo

            ' The hard margins are read from the raw device context. The handle is released in
            ' Finally because GDI+ drawing calls on this Graphics fail while the HDC is held.
            aHDC = e.Graphics.GetHdc
            Try
                MI = New MarginInfo(aHDC.ToInt32)
            Finally
                e.Graphics.ReleaseHdc(aHDC)
            End Try

            ' Switching to 1/100 inch makes every dot계산 result a direct coordinate. Shifting by
            ' the negative margins puts the origin at the physical paper corner rather than the
            ' printable corner.
            e.Graphics.PageUnit = GraphicsUnit.Inch
            e.Graphics.PageScale = 0.01
            e.Graphics.TranslateTransform(-MI.Left, -MI.Top)
            ' The bitmap graphics gets the same transform so that the saved image matches the
            ' printed layout.
            aG.PageUnit = GraphicsUnit.Inch
            aG.PageScale = 0.01
            aG.TranslateTransform(-MI.Left, -MI.Top)

            If p인쇄양식 IsNot Nothing Then p인쇄양식.Dispose()
            ' An empty 상품명 selects the deposit-slip form. See SetDBField for when that happens.
            If pDHash.Item("상품명") = "" Then
                '입금표 양식
                p인쇄양식 = New Bitmap(My.Resources.Ipgum)
                ' The form image is set to 300 dpi, so DrawImage scales it to its physical size in
                ' 1/100-inch units.
                p인쇄양식.SetResolution(300, 300)
                e.Graphics.DrawImage(p인쇄양식, 1, 1)
                aG.DrawImage(p인쇄양식, 1, 1)

                '도장
                If Not p도장파일 Is Nothing Then
                    ' Rect1 is the seal box on the left copy and Rect2 is the same box shifted by
                    ' p우측여백 onto the right copy. cfgFDOJBIG is used as the size without
                    ' conversion.
                    Dim Rect1 As New Rectangle(dot계산(85), dot계산(35), cfgFDOJBIG, cfgFDOJBIG)
                    Dim Rect2 As New Rectangle(dot계산(85) + p우측여백, dot계산(35), cfgFDOJBIG, cfgFDOJBIG)
                    Dim aRoop As Integer = Convert.ToInt32(cfg숫자(GRP_SEC, KEY_거래명세서_도장, ""))

                    e.Graphics.DrawImage(p도장파일, Rect1)
                    aG.DrawImage(p도장파일, Rect1)
                    ' E-mail and fax output is a single copy, so the right-hand seal is drawn only
                    ' for other outputs, and only on the printer.
                    If Not is이메일 AndAlso Not is팩스출력 Then
                        e.Graphics.DrawImage(p도장파일, Rect2)
                    End If
                End If

                출력_거래명세서(e.Graphics, p페이지Page, This_Page)
                출력_거래명세서(aG, p페이지Page, This_Page)

                '우측 양식
                p세로값간격 = p우측여백

                ' The right copy is drawn by shifting every x position by p우측여백 through p세로값간격.
                If Not is이메일 AndAlso Not is팩스출력 Then
                    출력_거래명세서(e.Graphics, p페이지Page, This_Page)
                End If

                ' The shift is reset so that the next page starts from the left copy.
                p세로값간격 = dot계산(0)
                '파일 경로
                aBMP.Save(gFolderPath & "거래명세서" & STRZERO(Page, 3) & ".jpg", Imaging.ImageFormat.Jpeg)
            Else

                '거래명세서 양식
                If Not is이메일 AndAlso Not is팩스출력 AndAlso Not is문자발송 Then
                    ' Printed output uses the two-copy form. E-mail, fax and text messages use the
                    ' single-copy form.
                    p인쇄양식 = New Bitmap(My.Resources.Youngsu)
                Else
                    p인쇄양식 = New Bitmap(My.Resources.YoungsuOne)
                End If

                p인쇄양식.SetResolution(300, 300)
                e.Graphics.DrawImage(p인쇄양식, 1, 1)
                aG.DrawImage(p인쇄양식, 1, 1)

                If Not p도장파일 Is Nothing Then
                    Dim Rect1 As New Rectangle(dot계산(85), dot계산(35), cfgFDOJBIG, cfgFDOJBIG)
                    Dim Rect2 As New Rectangle(dot계산(85) + p우측여백, dot계산(35), cfgFDOJBIG, cfgFDOJBIG)

                    ' On the statement form the seal is drawn only when this config value is 0.
                    If cfg숫자(GRP_SEC, KEY_거래명세서_도장, "") = 0 Then
                        e.Graphics.DrawImage(p도장파일, Rect1)
                        aG.DrawImage(p도장파일, Rect1)
                        If Not is이메일 AndAlso Not is팩스출력 Then
                            e.Graphics.DrawImage(p도장파일, Rect2)
                        End If
                    End If
                End If

                ' The totals block and the item lines are drawn left first. The right copy is
                ' added only for plain-paper printing, on the printer graphics only.
                Footer출력금액(e.Graphics, p페이지Page, This_Page)
                Footer출력금액(aG, p페이지Page, This_Page)
                If is일반용지인쇄 Then
                    '우측 양식
                    p세로값간격 = p우측여백
                    Footer출력금액(e.Graphics, p페이지Page, This_Page)
                End If

                ' Reset between the two groups, because Footer출력금액 leaves the shift at p우측여백 when
                ' a right copy was drawn.
                p세로값간격 = dot계산(0)
                print_line(e.Graphics, This_Page)
                print_line(aG, This_Page)
                If is일반용지인쇄 Then
                    '우측 양식
                    p세로값간격 = p우측여백
                    print_line(e.Graphics, This_Page)
                End If

                p세로값간격 = dot계산(0)

                ' When VIP유료 is true every page is saved as JPEG. Otherwise only page 1 is saved,
                ' as PNG. File names carry the page number padded to three digits.
                If VIP유료(False) Then
                    '파일 경로
                    aBMP.Save(gFolderPath & "거래명세서" & STRZERO(Page, 3) & ".jpg", Imaging.ImageFormat.Jpeg)
                ElseIf Page <= 1 Then
                    '파일 경로
                    aBMP.Save(gFolderPath & "거래명세서" & STRZERO(Page, 3) & ".png", Imaging.ImageFormat.Png)

                End If
            End If
            aG.Dispose()
            aBMP.Dispose()
        End If


        ' Stops after the last grid row or at PageEnd. Page is reset to 0 so the next run of the
        ' same document starts over.
        If (Page >= TotalPage) Or Page >= PageEnd Then
            Page = 0
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub

    Private Sub print_line(aG As Graphics, Page_Row As Integer)
        '공거래명세서 인경우 품목 출력 제거
        If is공거래표인쇄 Then
            Exit Sub
        Else

            Dim P기본문구 As String = ""
            Dim i As Integer

            Dim p출력명 As String
            Dim p출력일자 As String
            Dim p출력수량pic As String
            Dim p출력가격 As String
            Dim p출력금액 As String

            Dim r이월행건수 As Decimal
            Dim R단가_sum수량, R금액_sum금액 As Decimal
            Dim p품목 As String
            Dim seqRow, N존재에러행 As Integer
            Dim B상품설정행 As Boolean
            Dim pageTotal, Row_Count As Integer
            Dim p가로, p세로 As Single

            ' The start row is kept in an Object and is converted whenever it is used in
            ' arithmetic.
            Dim x As Object = 18
            N존재에러행 = 0
            R단가_sum수량 = 0
            R금액_sum금액 = 0
            r이월행건수 = 0
            p품목 = ""
            seqRow = x
            pageTotal = 10
            B상품설정행 = False
            Row_Count = pageTotal

            ' Row_Count is fixed at 10, so at most ten item lines are read from each grid row.
            For i = 1 To Row_Count
                seqRow = x + i - 1
                p세로 = 세로위치(seqRow)
                p출력명 = ss.Cells(Page_Row, fDB.pos(품목 & PSTR(i), True, True)).Text
                p출력일자 = ss.Cells(Page_Row, fDB.pos(입고일자 & PSTR(i), True, True)).Text
                p출력수량pic = ss.Cells(Page_Row, fDB.pos(입고수량 & PSTR(i), True, True)).Text

                ' Quantity text longer than seven characters is passed through STRT before it is
                ' drawn.
                If p출력수량pic.Trim.Length > 7 Then
                    p출력수량pic = STRT(p출력수량pic, "", "")
                End If

                p출력가격 = ss.Cells(Page_Row, fDB.pos(입고단가 & PSTR(i), True, True)).Text
                p출력금액 = ss.Cells(Page_Row, fDB.pos(입고금액 & PSTR(i), True, True)).Text

                Dim R단가_작음 As Decimal = drVAL(ss.Cells(Page_Row, fDB.pos(입고단가 & PSTR(i), True, True)).Text, True)
                Dim R금액_작음 As Decimal = drVAL(p출력금액, True)

                ' The sum of unit price and amount, formatted through TRG with xxPICGUM, is what
                ' appears in the last column, at form column 62.
                Dim p출력크기 As String = TRG(R단가_작음 + R금액_작음, xxPICGUM, "")

                ' The first line whose five texts are all blank gets a filler text instead, and
                ' the loop stops there, so lines after a gap are never drawn.
                If Not B상품설정행 And (p출력명 & p출력일자 & p출력수량pic & p출력가격 & p출력금액).Trim = "" Then
                    ' A cfgFORROW_EMP of one character or less counts as unset, and the built-in
                    ' filler text is used.
                    If cfgFORROW_EMP.Trim.Length <= 1 Then
                        p출력명 = "ND액3블랙*씨1000엠엘ND"
                    Else
                        p출력명 = cfgFORROW_EMP
                    End If

                    p가로 = 가로위치(0)

                    출력문_SIZE(aG, FMT(p출력명, 20), Font_digital07_3, 검정브러쉬, p가로, p세로, dot계산(34), 폰트높이)

                    B상품설정행 = True
                    Exit For

                Else
                    ' Column layout in millimetres from the left origin: name at 0 (34 wide,
                    ' left-aligned and padded to 20 bytes by FMT), date at 35, quantity at 48 and
                    ' the formatted sum at 62, the last three right-aligned.
                    p가로 = 가로위치(0)

                    출력문_SIZE(aG, FMT(p출력명, 20), Font_digital07_3, 검정브러쉬, p가로, p세로, dot계산(34), 폰트높이)

                    p가로 = 가로위치(35)

                    출력문_MirrorLeft(aG, p출력일자.Trim, Font_digital07_3, 검정브러쉬, p가로, p세로, dot계산(11), 폰트높이)

                    p가로 = 가로위치(48)

                    출력문_MirrorLeft(aG, p출력수량pic.Trim, Font_digital07_3, 검정브러쉬, p가로, p세로, dot계산(13), 폰트높이)

                    p가로 = 가로위치(62)

                    출력문_MirrorLeft(aG, p출력크기.Trim, Font_digital07_3, 검정브러쉬, p가로, p세로, dot계산(23), 폰트높이)

                End If

            Next i

        End If

    End Sub

    ''' <summary>
    ''' The fonts are created at the start of each print run and disposed in EndPrint, so they exist
    ''' only while pages are being drawn.
    ''' </summary>
    Private Sub _PDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.BeginPrint
        '출력 폰트
        Font_digital07_3 = New Font(G굴림체, 12, GraphicsUnit.World)
        Font_digital07_4 = New Font(G돋음체, 18, FontStyle.Bold, GraphicsUnit.World)
        Font_digital07_5 = New Font(G돋음체, 14, FontStyle.Bold, GraphicsUnit.World)
        Font_digital07_6 = New Font(G돋음체, 18, GraphicsUnit.World)
    End Sub
    Private Sub _PDoc_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles _PDoc.EndPrint
        '작업 파일 삭제
        If File.Exists(PrtFile) Then
            File.Delete(PrtFile)
        End If

        ' Disposing here pairs with the creation in BeginPrint. A run that is ended without
        ' BeginPrint having run would reach these fields unset.
        Font_digital07_3.Dispose()
        Font_digital07_4.Dispose()
        Font_digital07_5.Dispose()
        Font_digital07_6.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the totals block of the statement form. Parameter b is not used, and c is the grid
    ''' row. Form row 1 is built from three grid columns, with the two counts zero-padded to three
    ''' digits.
    ''' </summary>
    Private Sub Footer출력금액(a As Graphics, b As Integer, c As Integer)
        '공거래명세서 인경우 품목 출력 제거
        If is공거래표인쇄 Then
            Exit Sub
        Else

            Dim p속지금액 As String
            Dim P속지행 As Integer
            Dim p속지x, p속지y As Single

            Dim p출력B As String = ""

            P속지행 = 1
            p속지x = 가로위치(0)
            p속지y = 세로위치(P속지행)

            ' STRZERO on the drVAL values pads the counts to three digits, so 7 is drawn as 007.
            p속지금액 = ss.Cells(c, fDB.pos(출력금액_한글길이, True, True)).Text & "     금" & STRZERO(drVAL(ss.Cells(c, fDB.pos(출력금액_한글수량, True, True)).Text, True), 3) & "원       부가" & STRZERO(drVAL(ss.Cells(c, fDB.pos(출력금액_부가수량, True, True)).Text, True), 3)
            출력문_SIZE(a, "일금 " + p속지금액, Font_digital07_3, 검정브러쉬, p속지x, p속지y, dot계산(25), 폰트높이)

            P속지행 = 4
            p속지x = 가로위치(0)
            p속지y = 세로위치(P속지행)
            출력문_MirrorLeft(a, pDHash.Item("출력금액"), Font_digital07_4, 검정브러쉬, p속지x, p속지y, dot계산(68), 폰트높이 * 2)

            P속지행 = 6
            p속지x = 가로위치(22)
            p속지y = 세로위치(P속지행)
            출력문(a, pDHash.Item("출력마감전일미수"), Font_digital07_4, 검정브러쉬, p속지x, p속지y, dot계산(63), 폰트높이 * 2)

            P속지행 = 8
            p속지x = 가로위치(22)
            p속지y = 세로위치(P속지행)
            출력문(a, pDHash.Item("총입고수량"), Font_digital07_3, 검정브러쉬, p속지x, p속지y, dot계산(30), 폰트높이 * 2)

            p속지x = 가로위치(59)
            출력문(a, pDHash.Item("총입고금액"), Font_digital07_3, 검정브러쉬, p속지x, p속지y, dot계산(19), 폰트높이 * 2)

            P속지행 = 10
            p속지x = 가로위치(22)
            p속지y = 세로위치(P속지행)
            출력문(a, pDHash.Item("출력마감전일미수"), Font_digital07_3, 검정브러쉬, p속지x, p속지y, dot계산(63), 폰트높이 * 2)

            P속지행 = 12
            p속지x = 가로위치(22)
            p속지y = 세로위치(P속지행)
            출력문(a, pDHash.Item("출력마감전일미수"), Font_digital07_3, 검정브러쉬, p속지x, p속지y, dot계산(24), 폰트높이 * 2)

            p속지x = 가로위치(53)
            출력문(a, pDHash.Item("출력마감전일미수"), Font_digital07_3, 검정브러쉬, p속지x, p속지y, dot계산(32), 폰트높이 * 2)

            P속지행 = 15
            p속지x = 가로위치(0)
            p속지y = 세로위치(P속지행)
            출력문(a, pDHash.Item("총입고금액"), Font_digital07_3, 검정브러쉬, p속지x, p속지y, dot계산(21), 폰트높이 * 2)

            p속지x = 가로위치(22)
            출력문_MirrorLeft(a, pDHash.Item("총입고금액"), Font_digital07_5, 검정브러쉬, p속지x, p속지y, dot계산(29), 폰트높이 * 2)

            ' When the total-deposit field equals 입출_출력, the literal "건" is drawn in its place.
            P속지행 = 28
            p속지x = 가로위치(44)
            p속지y = 세로위치(P속지행)
            '건
            If pDHash.Item("총입금금액") = 입출_출력 Then
                출력문(a, "건", Font_digital07_3, 검정브러쉬, p속지x, p속지y, dot계산(10), 폰트높이)
            Else
                출력문(a, pDHash.Item("총입금금액"), Font_digital07_3, 검정브러쉬, p속지x, p속지y, dot계산(10), 폰트높이)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws the header fields of the statement. The y positions come from form rows and the x
    ''' positions from millimetre columns through 세로위치 and 가로위치. Keys such as NO, 사업자번호, 대표자명, 전표번호
    ''' and 거래처전화번호 are not filled by SetDBField, so they read back as Nothing and draw as empty
    ''' text.
    ''' </summary>
    Private Sub 출력_거래명세서(a As Graphics, Page As Integer, Page_Row As Integer)
        Dim P기본문구 As String
        Dim 행 As Integer
        Dim p기본x, p기본y As Single

        행 = 1
        p기본x = 가로위치(0)
        p기본y = 세로위치(행) - 2
        ' The year text goes through STRT before "년" and the day-of-week column are appended.
        P기본문구 = STRT(pDHash.Item("출력년"), "년/월/일", "") & "년" & ss.Cells(Page_Row, fDB.pos(요일, True, True)).Text.Trim

        출력문_SIZE(a, "일자 " & P기본문구, Font_digital07_3, 검정브러쉬, p기본x, p기본y, dot계산(25), 폰트높이)

        행 = 1
        ' The slip number is right-aligned in a 60 mm box that starts at column 25.
        p기본x = 가로위치(25)
        p기본y = 세로위치(행) - 2

        출력문_MirrorLeft(a, "No." + pDHash.Item("NO"), Font_digital07_3, 검정브러쉬, p기본x, p기본y, dot계산(60), 폰트높이)

        행 = 4
        p기본x = 가로위치(0)
        p기본y = 세로위치(행)

        출력문_MirrorLeft(a, pDHash.Item("거래처명"), Font_digital07_4, 검정브러쉬, p기본x, p기본y, dot계산(68), 폰트높이 * 2)

        행 = 6
        p기본x = 가로위치(22)
        p기본y = 세로위치(행)

        출력문(a, pDHash.Item("사업자번호"), Font_digital07_4, 검정브러쉬, p기본x, p기본y, dot계산(63), 폰트높이 * 2)

        행 = 8
        p기본x = 가로위치(22)
        p기본y = 세로위치(행)

        출력문(a, pDHash.Item("대표자명"), Font_digital07_3, 검정브러쉬, p기본x, p기본y, dot계산(30), 폰트높이 * 2)
        p기본x = 가로위치(59)
        출력문(a, pDHash.Item("거래처주소"), Font_digital07_3, 검정브러쉬, p기본x, p기본y, dot계산(19), 폰트높이 * 2)

        행 = 10
        p기본x = 가로위치(22)
        p기본y = 세로위치(행)

        출력문(a, pDHash.Item("거래처주소"), Font_digital07_3, 검정브러쉬, p기본x, p기본y, dot계산(63), 폰트높이 * 2)

        행 = 12
        p기본x = 가로위치(22)
        p기본y = 세로위치(행)

        출력문(a, pDHash.Item("거래처명"), Font_digital07_3, 검정브러쉬, p기본x, p기본y, dot계산(24), 폰트높이 * 2)

        p기본x = 가로위치(53)

        출력문(a, pDHash.Item("전표번호"), Font_digital07_3, 검정브러쉬, p기본x, p기본y, dot계산(32), 폰트높이 * 2)

        행 = 16
        p기본x = 가로위치(0)
        p기본y = 세로위치(행) + 3

        출력문(a, YEAR4(pDHash.Item("출력년")), Font_digital07_5, 검정브러쉬, p기본x, p기본y + 3, dot계산(21), 폰트높이 * 2)

        행 = 20
        p기본x = 가로위치(0)
        p기본y = 세로위치(행)

        '금액
        Dim p금액 As String = ""
        Dim p금액수 As Decimal
        Dim i As Integer

        ' drVAL turns the formatted amount text back into a number before it is split into
        ' single-character cells.
        p금액수 = drVAL(pDHash.Item("출력금액"), True)

        ' The amount is left-padded with "P" to ten characters. For example, 12345 formats as
        ' "12,345" (six characters), giving "PPPP12,345". Zero formats as an empty string, which
        ' gives ten P's.
        p금액 = SPACE(10 - Format(p금액수, "#,###").Length).Replace(SPACE(1), "P") & Format(p금액수, "#,###")

        ' Each character goes into its own 6.4 mm cell starting 22 mm right of the origin, so
        ' character 9 starts at 22 + 57.6 = 79.6 mm.
        For i = 0 To p금액.Length - 1
            출력문(a, p금액.Substring(i, 1), Font_digital07_4, 검정브러쉬, p기본x + dot계산(22) + dot계산(6.4) * i, p기본y, dot계산(6.4), 폰트높이 * 2)
        Next

        행 = 22
        p기본x = 가로위치(14)
        p기본y = 세로위치(행)

        '출력금액_한글 
        If pDHash.Item("출력금액_한글").Trim.Length > 10 Then
            출력문(a, pDHash.Item("출력금액_한글").Trim, Font_digital07_5, 검정브러쉬, p기본x, p기본y + 3, dot계산(27), 폰트높이 * 1)
        Else
            출력문(a, pDHash.Item("출력금액_한글").Trim, Font_digital07_4, 검정브러쉬, p기본x, p기본y + 3, dot계산(27), 폰트높이 * 1)
        End If

        행 = 22
        p기본x = 가로위치(58)
        p기본y = 세로위치(행)

        ' Names longer than ten characters switch to the smaller bold font so that they fit the 27
        ' mm box.
        If pDHash.Item("거래처명").Trim.Length > 10 Then
            출력문(a, pDHash.Item("거래처명").Trim, Font_digital07_5, 검정브러쉬, p기본x, p기본y + 3, dot계산(27), 폰트높이 * 1)
        Else
            출력문(a, pDHash.Item("거래처명").Trim, Font_digital07_4, 검정브러쉬, p기본x, p기본y + 3, dot계산(27), 폰트높이 * 1)
        End If

        ' With a customer name present, the phone-number line goes to row 24. When both 전화_팩스 and
        ' 계약사항 are blank, which SetDBField always sets, 출력2 draws it wrapped across three rows.
        If pDHash.Item("거래처명") <> "" Then
            p기본y = 세로위치(24)
            p기본x = 가로위치(0)

            If (pDHash.Item("전화_팩스").ToString.Trim + pDHash.Item("계약사항").ToString.Trim = "") Then
                출력2(a, pDHash.Item("공거래전화번호"), Font_digital07_3, 검정브러쉬, p기본x, p기본y, dot계산(91), 폰트높이 * 3)
            Else
                출력문_SIZE(a, pDHash.Item("거래처전화번호"), Font_digital07_3, 검정브러쉬, p기본x, p기본y, dot계산(95), 폰트높이)
            End If
        End If

        ' Rows 25 and 26 are drawn only when their fields are non-empty.
        If pDHash.Item("전화_팩스") <> "" Then
            p기본y = 세로위치(25)
            p기본x = 가로위치(0)
            출력문_SIZE(a, pDHash.Item("거래처전화번호"), Font_digital07_3, 검정브러쉬, p기본x, p기본y, dot계산(95), 폰트높이)
        End If

        If pDHash.Item("계약사항") <> "" Then
            p기본y = 세로위치(26)
            p기본x = 가로위치(0)
            출력문_SIZE(a, pDHash.Item("거래처전화번호"), Font_digital07_3, 검정브러쉬, p기본x, p기본y, dot계산(95), 폰트높이)
        End If

    End Sub
    ''' <summary>
    ''' Converts a form row to a y coordinate in 1/100 inch. Row 4 gives 35.43 + 3 × 17.72 ≈ 88.6,
    ''' plus p항목시작간격.
    ''' </summary>
    Private Function 세로위치(rows As Integer)
        세로위치 = p세로머리간격 + (rows - 1) * 폰트높이 + p항목시작간격
    End Function
    ''' <summary>
    ''' Converts a millimetre column to an x coordinate. Column 35 on the left copy gives 39.37 +
    ''' 137.80 = 177.17, and on the right copy it adds 413.39.
    ''' </summary>
    Private Function 가로위치(cols As Integer)
        가로위치 = p첫줄 + dot계산(cols) + p세로값간격
    End Function

    ''' <summary>
    ''' Fits text to a width in KS C 5601 bytes, where Hangul takes 2 bytes and ASCII 1. For
    ''' "가나다abc" (9 bytes) with width 20, 11 spaces are appended. Longer text is cut by StrMidB.
    ''' </summary>
    Private Function FMT(fm문자열 As String, txlen As Integer) As String
        Dim RETSTR As String
        Dim txlen_uni As Integer = StrLengthB(fm문자열)

        If txlen_uni > txlen Then
            RETSTR = StrMidB(fm문자열, 0, txlen)
        Else
            RETSTR = fm문자열 + SPACE(txlen - txlen_uni)
        End If

        Return RETSTR
    End Function

    ''' <summary>
    ''' Takes a byte range in KS C 5601 and decodes it back to a string. If the cut splits a
    ''' two-byte character, the last character is replaced by a space. Any exception shows a message
    ''' box and returns "".
    ''' </summary>
    Public Function StrMidB(ByVal str As String, ByVal Start As Integer, Optional ByVal length As Integer = 0) As String
        Try
            ' A length of 0 means "to the end", computed as the byte count minus Start.
            length = IIf(length = 0, StrLengthB(str) - Start, length)

            Dim byLength() As Byte = System.Text.Encoding.GetEncoding("KS C 5601-1987").GetBytes(str)            ' 한글은 2byte
            ' A length beyond the byte count is clamped to the full count, so GetString is not
            ' asked to read past the array.
            If byLength.Length < length Then
                length = StrLengthB(str)
            End If

            Dim rtnStr As String = ""
            rtnStr = System.Text.Encoding.GetEncoding("KS C 5601-1987").GetString(byLength, Start, length)        '한글일 경우 1바이트가 깨질 경우를 대비하여...
            ' A cut in the middle of a two-byte character decodes to something that is not part of
            ' the original text, which is how a broken last character is detected.
            If Not str.Contains(rtnStr) Then                                                                    '시작위치가 한글 중간이라서
                rtnStr = rtnStr.Substring(0, rtnStr.Length - 1) + SPACE(1)                                      '마지막 글자가 깨져있을 것이므로 공백으로 대체
            End If

            Return rtnStr
        Catch e1 As Exception
            MsgBox(e1.ToString, vbCritical)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Byte length of the text in KS C 5601. It returns 0 if the encoding call throws.
    ''' </summary>
    Public Function StrLengthB(ByVal str As String) As Integer
        Try
            Return System.Text.Encoding.GetEncoding("KS C 5601-1987").GetByteCount(str)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    'mm -> 1/100 inch
    Private Function dot계산(값 As Single) As Single
        ' 10 mm becomes 10 / 25.4 × 100 ≈ 39.37 hundredths of an inch, the unit set on the page
        ' graphics.
        Return 값 / 25.4 * 100
    End Function

    ''' <summary>
    ''' Inches to hundredths of an inch: 1.5 becomes 150.
    ''' </summary>
    Private Function dot계산_출력용pc(값 As Single) As Single
        Return 값 * 100
    End Function

    '1/100 inch -> mm
    Private Function dot계산_거래명세서_제지용(값 As Single) As Single
        ' The reverse of dot계산: 100 becomes 25.4 mm.
        Return 값 / 100 * 25.4
    End Function

    Private Function dot계산_거래명세서_제지용pc(값 As Single) As Single
        ' Hundredths of an inch to inches: 150 becomes 1.5.
        Return 값 / 100
    End Function

    ''' <summary>
    ''' Centres the text in the box both horizontally and vertically.
    ''' </summary>
    Private Sub 출력문(a As Graphics, b As String, c As Font, d As Brush, e As RectangleF)
        Dim 문자열서식 As New StringFormat
        문자열서식.Alignment = StringAlignment.Center
        문자열서식.LineAlignment = StringAlignment.Center

        a.DrawString(b, c, d, e, 문자열서식)
    End Sub

    Private Sub 출력문(a As Graphics, b As String, c As Font, d As Brush, f As Single, g As Single, h As Single, i As Single)
        Dim 출력용영역 As New RectangleF(f, g, h, i)
        출력문(a, b, c, d, 출력용영역)
    End Sub

    ''' <summary>
    ''' Far alignment right-aligns the text in the box, with vertical centring. It is used for
    ''' numbers and names that must end at a column edge.
    ''' </summary>
    Private Sub 출력문_MirrorLeft(a As Graphics, b As String, c As Font, d As Brush, e As RectangleF)
        Dim 문자열서식 As New StringFormat
        문자열서식.Alignment = StringAlignment.Far
        문자열서식.LineAlignment = StringAlignment.Center

        a.DrawString(b, c, d, e, 문자열서식)
    End Sub

    Private Sub 출력문_MirrorLeft(a As Graphics, b As String, c As Font, d As Brush, f As Single, g As Single, h As Single, i As Single)
        Dim 출력용영역 As New RectangleF(f, g, h, i)
        출력문_MirrorLeft(a, b, c, d, 출력용영역)
    End Sub

    ''' <summary>
    ''' Near alignment left-aligns the text in the box, with vertical centring.
    ''' </summary>
    Private Sub 출력문_SIZE(a As Graphics, b As String, c As Font, d As Brush, e As RectangleF)
        Dim 문자열서식 As New StringFormat
        문자열서식.Alignment = StringAlignment.Near
        문자열서식.LineAlignment = StringAlignment.Center

        a.DrawString(b, c, d, e, 문자열서식)
    End Sub

    Private Sub 출력문_SIZE(a As Graphics, b As String, c As Font, d As Brush, f As Single, g As Single, h As Single, i As Single)
        Dim 출력용영역 As New RectangleF(f, g, h, i)
        출력문_SIZE(a, b, c, d, 출력용영역)
    End Sub

    ''' <summary>
    ''' Has no StringFormat, so the text starts at the top-left and wraps inside the box.
    ''' </summary>
    Private Sub 출력2(a As Graphics, b As String, c As Font, d As Brush, f As Single, g As Single, h As Single, i As Single)
        Dim 출력용영역 As New RectangleF(f, g, h, i)
        a.DrawString(b, c, d, 출력용영역)
    End Sub

    ''' <summary>
    ''' Always draws with the class pen 검정브러쉬_용지설정용, whatever pen is passed in. CInt rounds each
    ''' coordinate to the nearest integer, with halves going to even.
    ''' </summary>
    Private Sub 출력line(e As Graphics, aP As Pen, x As Single, y As Single, width As Single, height As Single)
        e.DrawRectangle(검정브러쉬_용지설정용, CInt(x), CInt(y), CInt(width), CInt(height))
    End Sub

End Class
