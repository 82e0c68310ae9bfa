''' <summary>
''' Previews and prints a character-grid report on a PrintDocument that the caller places in PD, PS
''' and PP before calling PrOpen. PrOpen resets the page counters, applies isLandScape, and derives
''' the font size, line pitch, character width and left start (all in millimetres) from the paper
''' size in SetPrintHeight before showing the form modally. Load then fills the zoom list and Draw
''' binds PD to the preview control. Each PrintPage pass is expected to call PageInit with its event
''' args first, so oPrn points at that page's Graphics in millimetre units. The DTITLE, pSay,
''' PSayLine, Box and pPage helpers then draw at nColPosi/nRowPosi plus the printer margins and
''' advance nRowPosi and Ln, and isLineMax reports when the page is full. The printer and paper
''' dialogs rerun tDrInit, SetPrintHeight and Draw so the preview matches the new settings.
''' </summary>
Public Class DrPrintForm
    Private Const SET_SIMPLE As String = "0" '확인출력일자 기본값: 0 = 날짜,시간,페이지 모두 인쇄
    Public aDBF_STRU As Array(,), aDBF_REC As Array(,), aDBF As Array(,)
    
    ''' <summary>
    ''' When isExcel is True, Box, pSayTime, TwoTitle, pSayCenter, PSayLF, PSayNoLF, PSayLine and
    ''' pPage return at once without drawing.
    ''' </summary>
    Public isExcelDbf As Boolean, cExcelFile As String
    
    Public isExcel As Boolean
    
    Public lHeader As Boolean

    ''' <summary>
    ''' Page is the page count shown in lbPage as "n/Page" and used by btEnd. tDrInit resets it to 0
    ''' and it is not incremented in this class.
    ''' </summary>
    Public Page As Integer
    Public Ln As Integer          '출력할 현재행
    Public Skipco As Integer      '조건에 맞지않아 출력하지않은 Row 수
    Public pWidth As Integer      '출력 문자열길이(실열수)
    Public MainTitle As String    '제목
    Public Tit As String         ' 제목
    Public oTitleFont As Font         ' TITLE 프린트用 FONT
    Public oPHeadFont As Font         ' TITLE 프린트用 FONT
    Public oPFont As Font         ' TITLE 프린트用 FONT
    ''' <summary>
    ''' All n* position and size fields are millimetres, because PageInit sets the Graphics PageUnit
    ''' to Millimeter.
    ''' </summary>
    Public nDPI As Double         ' Dot per inch(Word printer resolution)
    Public nCharV As Double       ' Character Vertical Length(mm) : perV
    Public nCharH As Double       ' Character Horizon Length(mm) : perH
    Public nColPosi As Double     ' 현재 page의 현재열의 위치(mm) : RowPosi
    Public nPRight As Double      '- 프린트 우측상단 위치 : ColPosi
    Public nRowPosi As Double     '- 프린트 우측상단 위치 : RowPosi
    Public nLineMax As Integer    '- 프린트 한페이지에 출력 가능 행수
    Public pPoint As Integer    '- 프린트 글자포인트
    Public nPHeight As Double     '- 프린트 용지길이(mm)
    Public nPWidth As Double      ' 프린트 용지폭(mm)
    Public nColWidth As Double    ' 프린트 폭(mm)
    Public nRowGAP As Double      ' 프린트 라인 GAP(mm)
    Public nColGAP As Double      ' 프린트 COL GAP(mm)
    Public nWidth As Double       ' 프린트 문자열 간격(mm)
    Public nHeight As Double      ' 프린트 문자열 높이(mm)
    Public nTopBoxLine As Double  ' 프린트 Box Top 라인
    ''' <summary>
    ''' nOutMargV and nOutMargH are added to every drawn coordinate, so they shift the whole report
    ''' as one block.
    ''' </summary>
    Public nOutMargV As Double    ' Printer 고유의 Vertical Margin
    Public nOutMargH As Double    ' Printer 고유의 Horizontal Margin

    ''' <summary>
    ''' Holds the Graphics of the page currently being printed. It is valid only after PageInit and
    ''' only for that page.
    ''' </summary>
    Public oPrn As Graphics

    Public PD As System.Drawing.Printing.PrintDocument   'Preview 출력
    Public PS As Printing.PrinterSettings '프린트 설정
    Public PP As Printing.PageSettings  '페이지 설정
    Public isLandScape As Boolean  '가로출력유무
    Public autoCenter As Boolean

    Public nRecn As Integer         ' DATA TABLE의 Record 수

    ''' <summary>
    ''' Closes the form. It is a public wrapper so that report code holding the form can end the
    ''' preview.
    ''' </summary>
    Public Sub PrintClose()
        '-------------------------------------------------------------------------------
        Me.Close()
    End Sub

    Private Sub DrPrintForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-------------------------------------------------------------------------------
        cbZoom.Items.Add("Auto")
        cbZoom.Items.Add("Normal")
        cbZoom.Items.Add("10")
        cbZoom.Items.Add("20")
        cbZoom.Items.Add("30")
        cbZoom.Items.Add("40")
        cbZoom.Items.Add("50")
        cbZoom.Items.Add("60")
        cbZoom.Items.Add("70")
        ' Selecting index 0 here raises cbZoom_SelectedIndexChanged, so the preview opens with the
        ' "Auto" zoom before Draw binds the document.
        cbZoom.SelectedIndex = 0
        lbPage.Text = ""
        PrintPreviewControl1.StartPage = 0
        '허용폭 표시
        lbWidth.Text = pWidth & "열"
        ' Draw runs last in Load so that the title bar and document are set after the zoom choice
        ' is applied.
        Draw()

    End Sub

    Public Sub Draw()
        '-------------------------------------------------------------------------------
        '출력 Title 설정
        Me.Text = PD.PrinterSettings.PrinterName & " 복사매수 : " & PD.PrinterSettings.Copies & "장"
        ' Assigning the document makes the PrintPreviewControl regenerate its pages, so Draw is
        ' called again after every printer or paper change.
        PrintPreviewControl1.Document = PD
    End Sub

    Overloads Sub Init(ByVal isLandScape As Boolean)
        '-------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Resets the page and record counters before every render or print pass. PrOpen, btPrintExit
    ''' and both setup dialogs call it so each pass starts counting from zero.
    ''' </summary>
    Sub tDrInit()
        '-------------------------------------------------------------------------------
        ' 첫번째 출력 PAGE로 초기화
        '
        Page = 0
        nRecn = 0
    End Sub

    ''' <summary>
    ''' Must be the first call in each page's drawing. Graphics objects belong to one page, so oPrn
    ''' is replaced every time and the millimetre unit is reapplied.
    ''' </summary>
    Sub PageInit(ByVal oPrn As System.Drawing.Printing.PrintPageEventArgs)
        '-------------------------------------------------------------------------------
        ' 한 PageData 출력환경 설정
        '
        ' 출력환경 설정
        '
        Me.oPrn = oPrn.Graphics     '!

        Me.oPrn.PageUnit = GraphicsUnit.Millimeter

        ' Page Initialize

        nRowPosi = nCharV * 3    ' Top Margin(임시설정)
        Ln = 0
        ' Ln and Skipco count per page, so they restart at zero on every page while Page is left
        ' alone.
        Skipco = 0
    End Sub

    ' Printer 고유의 Margin을 제외한 출력 가능영역 호출 : Graphic 기능에 의해 출력
    ' Printer Margin : PaperSize - GraphicBound([W/H]) = 각 1/2 Margin
    '
    '
    Private Sub SetPrintHeight()
        '-------------------------------------------------------------------------------
        ' A4 기준 가로 147자,88줄
        ' Printer DPI : 360, 600 
        ' Printer 점 DOT : 3600, 6000 
        ' 폰트포인트 : 12pt = 1/6inch/line =  11.64in/ln = 7.28mm/ln = 21.845dot/ln = 42.3333line/72" = 60line/6"
        ' 문자간격  : 1inch = Printer/line(행); DPI 3600dpi일때[360(SET버튼 설정값)*10 = 3600](1" = 360dot = 12pt/line = 60line)
        ' PrinterBound : PaperSize <mm> * 3.937(1inch = 25.4mm, (300,600,3600,6000DPI 기준)
        ' 내쇄 유효영역 좌표 : PrinterBound - Margin
        '  ex) 3600DPI 기준 가로 : 297*3.937 = 687.81(11.69") = 42,066.6(가로 dot length), - 147자 = 210.03mm
        '            세로 : 210*3.937 = 826.77(8.27") = 45 067.2(세로 dot legth), - 66줄 =
        ' DPI 3600  dot length = 300DPI dot length * 12

        '  pWidth = 표준출력 길이(153, 109, 80)
        ' isLandScape = True(LandScape) / False(Portrait)

        '   설정된 프린터의 Paper크기를 측정하여 세팅 
        '   세로 1200도트:210.0mm, 가로 815도트 : 148.3mm : 300 dpi

        isLandScape = PD.DefaultPageSettings.Landscape

        ' PaperSize gives width and height in hundredths of an inch, so multiplying by 2.54/10
        ' gives millimetres. In landscape the two are swapped so nPHeight is always the printed
        ' vertical extent. For example, A4 at 827 by 1169 gives 210.06 by 296.93 mm in portrait.
        If isLandScape Then
            nPHeight = PD.DefaultPageSettings.PaperSize.Width * 2.54 / 10
            nPWidth = PD.DefaultPageSettings.PaperSize.Height * 2.54 / 10
        Else
            nPHeight = PD.DefaultPageSettings.PaperSize.Height * 2.54 / 10
            nPWidth = PD.DefaultPageSettings.PaperSize.Width * 2.54 / 10
        End If

        ' pWidth picks the font band: above 152 columns uses 6 pt, 104 to 152 uses 7 pt, and 103
        ' or fewer uses 8 pt. Wider reports get smaller type and more lines per page.
        Select Case pWidth

            Case Is > 152

                pPoint = 6      '- 프린트 글자포인트

                If isLandScape Then
                    nLineMax = 60
                Else
                    nLineMax = 88
                End If
                ' nHeight is truncated to whole millimetres. For example, A4 portrait at 88 lines
                ' with nRowGAP 0 gives Int(296.93 / 88) = Int(3.37) = 3 mm per line.
                nHeight = Int(nPHeight / nLineMax + nRowGAP)   '1" = 6포인트
                nWidth = 1.091          '문자길이

            Case Is > 103

                pPoint = 7      '- 프린트 글자포인트

                If isLandScape Then
                    nLineMax = 60
                Else
                    nLineMax = 77
                End If
                nHeight = Int(nPHeight / nLineMax + nRowGAP)
                nWidth = 1.2694         '문자길이

            Case Else

                pPoint = 8      '- 프린트 글자포인트

                If isLandScape Then
                    nLineMax = 60
                Else
                    nLineMax = 77
                End If

                nHeight = Int(nPHeight / nLineMax + nRowGAP)
                nWidth = 1.4536         '문자길이
        End Select

        ' Both body fonts use the same fixed-pitch family. pSay and TwoTitle position text by
        ' padding with spaces, so every character must have the same width as nCharH assumes.
        If oPHeadFont IsNot Nothing Then oPHeadFont.Dispose()
        If oPFont IsNot Nothing Then oPFont.Dispose()
        oPHeadFont = New Font("Courier New", pPoint, FontStyle.Bold, GraphicsUnit.Point)
        oPFont = New Font("Courier New", pPoint, FontStyle.Regular, GraphicsUnit.Point)

        nCharV = nHeight              ' Character Vertical Length(mm) : perV
        nCharH = nWidth               ' Character Horizon Length(mm) : perH

        nDPI = PD.DefaultPageSettings.PrinterResolution.Y

        ' For example, pWidth 160 at 1.091 mm gives a 174.56 mm text block.
        nColWidth = pWidth * nCharH   ' 프린트 폭(mm) : nColWidth

        If autoCenter Then
            nColPosi = Int((nPWidth - nColWidth) / 2)  ' 현재 page의 현재열의 위치(mm) : nColPosi
        Else
            nColPosi = 0
        End If

        nColPosi += nCharH * 1.5

        nRowPosi = 0

    End Sub

    ''' <summary>
    ''' Call order matters. The caller sets isLandScape, pWidth, PD, PS and PP first. Landscape is
    ''' written to PD before SetPrintHeight reads the paper size back from PD, and ShowDialog blocks
    ''' until the preview is closed.
    ''' </summary>
    Sub PrOpen()
        '-------------------------------------------------------------------------------
        tDrInit()
        PD.DefaultPageSettings.Landscape = isLandScape

        oTitleFont = New Font("Courier New", 16, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point)

        ' Page Setup
        SetPrintHeight()        ' 프린트 폭 설정
        Me.ShowDialog()
    End Sub

    Sub PrClose()
        '-------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Both orientation branches use the same factors. The title is placed by a character-count
    ''' estimate rather than by measuring the string with the title font.
    ''' </summary>
    Sub DTITLE()
        '-------------------------------------------------------------------------------
        Dim nCh3 As Decimal, nCh13 As Decimal, nTitle As Decimal
        If Me.isLandScape Then
            Select Case pWidth
                Case Is > 152
                    nCh3 = 1.9                 ' Character space line per line
                    nCh13 = 1.47                ' x inch cn 위치
                Case Is > 103
                    nCh3 = 1.9                  ' Character space line per line
                    nCh13 = 1.22              '  Character space line per line
                Case Else
                    nCh3 = 1.9                  ' Character space line per line
                    nCh13 = 1.1                '  Character space line per line
            End Select
        Else
            Select Case pWidth
                Case Is > 152
                    nCh3 = 1.9                 ' Character space line per line
                    nCh13 = 1.47                ' x inch cn 위치
                Case Is > 103
                    nCh3 = 1.9                  ' Character space line per line
                    nCh13 = 1.22              '  Character space line per line
                Case Else
                    nCh3 = 1.9                  ' Character space line per line
                    nCh13 = 1.1                '  Character space line per line
            End Select
        End If


        ' The title starts at half the report width minus the estimated title length. For example,
        ' pWidth 120 with a 20-character title gives nCh13 1.22 and (60 - 24.4) * 1.2694 = 45.19
        ' mm right of nColPosi.
        nTitle = (pWidth * 0.5 - prtLEN(MainTitle) * nCh13) * nWidth

        oPrn.DrawString(MainTitle, oTitleFont, Brushes.Black, nColPosi + nTitle + nOutMargH, nRowPosi + nOutMargV)

        ' The title line takes 1.9 line heights because the 16 pt title font is taller than the
        ' body font.
        nRowPosi += nCharV * nCh3
    End Sub

    ''' <summary>
    ''' Stores the top edge that Box later uses for its outer frame and column rules. Call it at the
    ''' row where the box should begin, before the rows inside the box are printed.
    ''' </summary>
    Sub TopBoxLine(Optional ByVal nPer As Double = 0.75)
        '-------------------------------------------------------------------------------
        nTopBoxLine = nRowPosi + nOutMargV + nCharH * nPer
    End Sub

    '
    '  Line 출력
    '
    Sub LINE(ByVal nY1 As Double, ByVal nX1 As Double, ByVal nY2 As Double, ByVal nX2 As Double, ByVal oPen As System.Drawing.Pen)
        '-------------------------------------------------------------------------------
        oPrn.DrawLine(oPen, CSng(nX1), CSng(nY1), CSng(nX2), CSng(nY2))
    End Sub


    '---------------------------------------------------------------
    '            COLUMN POSITION 처리 
    '---------------------------------------------------------------
    Sub Box(ByVal aColWidth() As Integer, Optional ByVal nEXCEPT As Double = 0, Optional ByVal nEXCEPT2 As Double = 0)
        '-------------------------------------------------------------------------------
        If isExcel = True Then Exit Sub


        Dim aCol() As Integer
        Dim nn As Integer, nY1 As Double, nY2 As Double
        Dim nX1 As Double, nX2 As Double, nObjs As Double
        nY1 = nRowPosi + nOutMargV + nCharV * 0.5
        nX1 = nColPosi + nOutMargH - nCharH * (0.2)
        ' The right edge reaches 0.15 of a character past the last column plus 1 mm. PSayLine uses
        ' the same formula, so its horizontal rules meet the box corners.
        nX2 = nColPosi + nOutMargH + nCharH * (pWidth + 0.15) + 1 '+ 1 : 토출기준선

        If nX1 < 0 Then nX1 = 0


        Dim oPen As New System.Drawing.Pen(Drawing.Color.Black, 0.2)
        oPen.DashStyle = Drawing2D.DashStyle.Solid


        Dim oPen2 As New System.Drawing.Pen(Drawing.Color.Black, 0.5)
        oPen2.DashStyle = Drawing2D.DashStyle.Solid

        LINE(nTopBoxLine, nX1, nTopBoxLine, nX2, oPen2)
        LINE(nY1, nX1, nY1, nX2, oPen2)
        LINE(nTopBoxLine, nX1, nY1, nX1, oPen2)
        LINE(nTopBoxLine, nX2, nY1, nX2, oPen2)

        Dim oColWidth As Integer = 0

        ' Column widths are summed cumulatively, adding 1 per column for the separator. For
        ' example, widths {10, 20, 5} give rule positions 11, 32 and 38 characters from the left
        ' start.
        For nn = 0 To aColWidth.GetUpperBound(0)
            oColWidth += aColWidth(nn) + 1
            AADD(aCol, oColWidth)
        Next nn
        For nn = 0 To aCol.GetUpperBound(0)
            ' Each rule sits 0.35 of a character left of its cumulative position, so it falls
            ' inside the separator gap rather than on a text character.
            nX2 = nColPosi + nOutMargH + nCharH * (aCol(nn) - 0.35)

            If aCol(nn) <= nEXCEPT Then
                nY2 = nY1 - nCharV * 2
            Else
                nY2 = nY1
            End If

            If aCol(nn) <= nEXCEPT2 Then
                nObjs = nTopBoxLine + nCharV * 2.1
            Else
                nObjs = nTopBoxLine
            End If

            If nEXCEPT < 0 And aCol(nn) > ABS(nEXCEPT) Then
                nY2 = nY1 - nCharV * 2
            ElseIf nEXCEPT < 0 Then
                nY2 = nY1
            End If
            If nEXCEPT2 < 0 And aCol(nn) > ABS(nEXCEPT2) Then
                nObjs = nTopBoxLine + nCharV * 2.2
            ElseIf nEXCEPT2 < 0 Then
                nObjs = nTopBoxLine
            End If

            LINE(nObjs, nX2, nY2, nX2, oPen)
        Next nn

        ' Pens wrap GDI resources, so they are disposed as soon as the box is drawn.
        oPen.Dispose()
        oPen = Nothing
        oPen2.Dispose()
        oPen2 = Nothing
    End Sub

    ''' <summary>
    ''' Prints a footer or heading row with cSTRING on the left and a date, time and page stamp on
    ''' the right. The "확인출력일자" setting reduces the stamp to just the zero-padded page number.
    ''' </summary>
    Sub pSayTime(ByVal cSTRING As String)
        '-------------------------------------------------------------------------------
        If isExcel Then
            Exit Sub
        End If

        Dim cSystemDate As String
        If cfg숫자("확인출력일자", SET_SIMPLE, "") = 0 Then
            cSystemDate = YEAR4(DTOC(x가상시계, False, 0)) & " " & drLEFT(TIME(False, True), 5) & " PAGE : " & STRZERO(Page, 4)
        Else
            cSystemDate = STRZERO(Page, 4)
        End If

        ' Column -1 makes pSay draw at the left start and always advance one line.
        pSay(TwoTitle(cSTRING, cSystemDate), -1)
    End Sub

    ''' <summary>
    ''' Builds one line of exactly pWidth columns, with cStr2 right-aligned. For example, at pWidth
    ''' 80, a 70-column cStr1 with a 20-column cStr2 totals 90. cStr1 is then cut to 60 columns and
    ''' the result is 60 + 20 = 80 columns.
    ''' </summary>
    Function TwoTitle(ByVal cStr1 As String, ByVal cStr2 As String) As String
        '-------------------------------------------------------------------------------
        If isExcel = True Then Return ""
        Dim nLenght As Integer, nLen1 As Integer, nLen2 As Integer
        nLen1 = prtLEN(cStr1)
        nLen2 = prtLEN(cStr2)

        nLenght = nLen1 + nLen2
        Dim cTemStr As String

        '한줄의 출력 길이가 pWidth 보다 길면 추가적인 출력사항을
        '표준출력길이에서 추가출력길이를 뺀 길이로 자른다.
        If nLenght > pWidth Then
            nLen1 = (pWidth - nLen2)
            cStr1 = prtRSPACE(cStr1, nLen1)
        End If

        '출력길이는 표준치로 하고 추가 출력할 문장의 길이만큼 출력
        '맨 처음에서 추가출력할때까지 빈칸이 생긴다.

        cTemStr = prtASPACE(cStr1, pWidth - nLen2, " ") & cStr2
        Return cTemStr
    End Function

    Sub pSayCenter(ByVal cString As String)
        '-------------------------------------------------------------------------------
        If isExcel = True Then Exit Sub
        ' Centres by leading columns. For example, a 21-column string at pWidth 80 starts at
        ' column Int(59 / 2) = 29. A string wider than pWidth gives a negative column, which pSay
        ' treats as no offset.
        PSayLF((Int((pWidth - prtLEN(cString)) / 2)), cString)
        Return
    End Sub

    Sub PSayLF(Optional ByVal nCOL As Integer = 0, Optional ByVal cString As String = "")
        '-------------------------------------------------------------------------------
        If isExcel = True Then Exit Sub
        pSay(cString, nCOL, True)
        Exit Sub
    End Sub

    Sub PSayNoLF(Optional ByVal nCOL As Integer = 0, Optional ByVal cString As String = "")
        '-------------------------------------------------------------------------------
        If isExcel = True Then Exit Sub
        pSay(cString, nCOL, False)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Draws a horizontal rule across the report width, then advances pSkipLn lines. nSkipLeft
    ''' moves the start right by that many characters, and nWIDTH sets thickness in fifteenths of a
    ''' millimetre (1 gives about 0.067 mm).
    ''' </summary>
    Sub PSayLine(Optional ByVal nWIDTH As Integer = 1, Optional ByVal nSkipLeft As Integer = 0, Optional ByVal pSkipLn As Integer = 1)
        '-------------------------------------------------------------------------------
        If isExcel = True Then Exit Sub
        Dim nStartPos As Decimal
        Dim nEndPos As Decimal

        nStartPos = nColPosi + nOutMargH - nCharH * 0.2
        nEndPos = nColPosi + nOutMargH + nCharH * (pWidth + 0.15) + 1

        If nSkipLeft > 0 Then
            nStartPos = nStartPos + (nCharH * nSkipLeft)
        End If

        If nStartPos < 0 Then
            nStartPos = 0
        End If

        Dim oPen As New System.Drawing.Pen(Drawing.Color.Black, (nWIDTH / 15))
        oPen.DashStyle = Drawing2D.DashStyle.Solid

        ' The rule is drawn a third of the skipped height below the current row. With the default
        ' single line, it sits in the upper part of the gap before the next row.
        LINE(nRowPosi + nOutMargV + nCharV * pSkipLn / 3, nStartPos, nRowPosi + nOutMargV + nCharV * pSkipLn / 3, nEndPos, oPen)

        oPen.Dispose()
        oPen = Nothing

        nRowPosi += nCharV * pSkipLn

        Ln = Ln + pSkipLn
    End Sub

    ''' <summary>
    ''' Produces the page footer: the time in a compact AM/PM form, an optional date, and the page
    ''' number. By default it draws a thick rule followed by the stamp. With isReturn True it draws
    ''' nothing and returns the stamp right-aligned in a line of box-drawing characters pWidth long.
    ''' </summary>
    Function pPage(Optional ByVal isReturn As Boolean = False) As String
        '-------------------------------------------------------------------------------
        Dim cSystemDate As String, cReturn As String, T_hh As String, T_mm As String
        Dim oPen As System.Drawing.Pen

        If isExcel = True Then Return ""
        cSystemDate = drLEFT(TIME(False, True), 5)
        T_hh = SUBS(cSystemDate, 1, 2)
        T_mm = SUBS(cSystemDate, 4, 2)
        ' Converts a 24-hour time to a 12-hour form with a suffix. For example, "14:35" becomes
        ' "0235PM", "12:05" becomes "1205PM" and "09:10" becomes "0910AM".
        cSystemDate = IIf(Val(T_hh) < 12, T_hh & T_mm & "AM", IIf(Val(T_hh) = 12, T_hh & T_mm & "PM", STRZERO(Val(T_hh) - 12, 2) & T_mm & "PM"))


        oPen = New System.Drawing.Pen(Drawing.Color.Black, 2)
        oPen.DashStyle = Drawing2D.DashStyle.Solid
        If cfg숫자("확인출력일자", SET_SIMPLE, "") = 0 Then
            cReturn = STRT(DTOC(x가상시계, False, 0), "/", "") & " " & cSystemDate & " PAGE : " & STRZERO(Page, 4)
        Else
            cReturn = STRZERO(Page, 4)
        End If

        ' drRIGHT keeps the last pWidth characters, so the rule characters fill whatever cReturn
        ' leaves on the left.
        cSystemDate = drRIGHT(REPL("─", pWidth) & cReturn, pWidth)

        If isReturn = False Then

            ' The rule stops where the stamp text begins, and the stamp is printed without a line
            ' feed, so the footer stays on one row.
            LINE(nRowPosi + nOutMargV + nCharV * 0.5, nColPosi + nOutMargH, nRowPosi + nOutMargV + nCharV * 0.5, nColPosi + nOutMargH + nCharH * (pWidth - LEN(cReturn)), oPen)
            oPen.Dispose()
            oPen = Nothing

            PSayNoLF(pWidth - LEN(cReturn), cReturn)

            Return ""
        End If

        oPen.Dispose()
        oPen = Nothing
        Return cSystemDate
    End Function


    ''' <summary>
    ''' Places text at absolute millimetre coordinates rather than character columns. It does not
    ''' move nRowPosi or Ln.
    ''' </summary>
    Sub yxSAY(ByVal nRow As Integer, ByVal nCol As Integer, ByVal cTemStr As String)
        '-------------------------------------------------------------------------------
        oPrn.DrawString(cTemStr, Me.oPFont, Brushes.Black, nCol + nOutMargH, nRow + nOutMargV)
        ' PrintMargin을 제외한 문자열 출력
        ' (User 출력위치 - Margin)!

    End Sub

    '
    '  OUTPUT SCOPE
    '
    Sub pColSay(ByVal nCol As Integer, ByVal cTemStr As String)
        '-------------------------------------------------------------------------------
        oPrn.DrawString(cTemStr, Me.oPFont, Brushes.Black, nWidth * nCol + nOutMargH, nRowPosi + nOutMargV)
    End Sub

    '
    '  가변출력 : 문자열에 따라 출력열(X) 지정
    '  포맷 : 한줄출력, 문자열 출력위치 지정
    Sub pSay(ByVal cTemStr As String, Optional ByVal nCol As Integer = -1, Optional ByVal lEnd As Boolean = False)
        '-------------------------------------------------------------------------------
        If nCol >= 0 Then   'call with display 'Go to position

            oPrn.DrawString(SPACE(nCol) & cTemStr, Me.oPFont, Brushes.Black, nColPosi + nOutMargH, nRowPosi + nOutMargV)
            If lEnd Then
                nRowPosi += nCharV
                Ln = Ln + 1
            End If
        Else
            oPrn.DrawString(cTemStr, Me.oPFont, Brushes.Black, nColPosi + nOutMargH, nRowPosi + nOutMargV)
            nRowPosi += nCharV
            Ln = Ln + 1
        End If

    End Sub

    '
    '  OUTPUT LINE
    '
    Sub pLF(ByVal nLine As Decimal)
        '-------------------------------------------------------------------------------
        ' setup current output position(col,row)
        '
        nRowPosi += nCharV * nLine
        Ln = Ln + nLine
    End Sub

    '
    '  line check
    '
    Function isLineMax(Optional ByVal nSpace As Integer = 0) As Boolean
        '-------------------------------------------------------------------------------
        ' nRowPosi(mm) : 출력 시작행(mm) = nRowPosi + nCharV(mm) * number(line)

        isLineMax = nRowPosi + nCharV * nSpace > nPHeight - 35
    End Function

    ''' <summary>
    ''' tDrInit runs before Print so page counting restarts for the real print pass, since the
    ''' preview pass already advanced the counters.
    ''' </summary>
    Sub btPrintExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrintExit.Click
        '-------------------------------------------------------------------------------
        tDrInit()
        PD.Print()      ' PrintEvent 시작
        Me.Close()
    End Sub

#Region " btPrinter Event Sub "

    Private Sub btPrinter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrinter.Click
        '------------------------------------------------------------------------------- 
        '프린터설정
        '
        Dim PPD As New PrintDialog
        ' The dialog edits the shared PS object directly. After OK, that same object is pushed
        ' into PD and its default page settings become PD's defaults.
        PPD.Document = PD
        PPD.PrinterSettings = PS

        Dim RES As DialogResult = PPD.ShowDialog
        If RES = DialogResult.OK Then     ' Display the preview

            PD.PrinterSettings = PS
            PD.DefaultPageSettings = PS.DefaultPageSettings

            tDrInit()              '첫번째 출력 PAGE로 초기화

            ' The layout is recalculated before Draw because a new printer can change paper size,
            ' orientation and resolution.
            SetPrintHeight()        ' 프린트 폭 설정
            Draw()
        End If

    End Sub

    Private Sub btPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPage.Click
        '-------------------------------------------------------------------------------
        '용지설정
        Dim PPD As New PageSetupDialog
        PPD.Document = PD
        ' PP is edited in place by the dialog and then becomes PD's default page settings, so
        ' margins and orientation chosen here drive SetPrintHeight.
        PPD.PageSettings = PP

        If PPD.ShowDialog = DialogResult.OK Then     ' Display the preview
            PD.DefaultPageSettings = PP

            tDrInit()              '첫번째 출력 PAGE로 초기화
            SetPrintHeight()        ' 프린트 폭 설정
            Draw()
        End If

    End Sub
#End Region

#Region " PrintPreviewControl1 Event Sub "

    Private Sub cbZoom_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbZoom.SelectedIndexChanged
        '-------------------------------------------------------------------------------

        ' Preview 배율설정

        Select Case cbZoom.SelectedIndex
            ' "Auto" scales the zoom to the form width, using a smaller divisor in landscape. For
            ' example, a 1624-pixel-wide form in portrait gives a zoom of 2.0.
            Case 0
                If Not isLandScape Then
                    PrintPreviewControl1.Zoom = Me.Size.Width / 812
                Else
                    PrintPreviewControl1.Zoom = Me.Size.Width / 1150
                End If

            Case 1
                If Not isLandScape Then
                    PrintPreviewControl1.Zoom = Me.Size.Height / 1200
                Else
                    ' Assigning Zoom turns off the control's AutoZoom, so this landscape "Normal"
                    ' case is the only path that restores automatic fitting.
                    PrintPreviewControl1.AutoZoom = True
                End If
            Case Else
                ' Numeric entries are percentages. For example, "30" gives a zoom of 0.3.
                PrintPreviewControl1.Zoom = Val(cbZoom.Text) / 100
        End Select
        PrintPreviewControl1.Focus()

    End Sub

    Private Sub PrintPreviewControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewControl1.DoubleClick
        '-------------------------------------------------------------------------------
        If cbZoom.SelectedIndex = 0 Then
            cbZoom.SelectedIndex = 1
        Else
            cbZoom.SelectedIndex = 0
        End If

        PrintPreviewControl1.Focus()

    End Sub

    Private Sub btFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFirst.Click
        '-------------------------------------------------------------------------------
        ' first page
        PrintPreviewControl1.StartPage = 0
        ' lbPage shows a 1-based current page against Page, which is the count of pages the report
        ' code reached.
        lbPage.Text = PrintPreviewControl1.StartPage + 1 & "/" & Page
        PrintPreviewControl1.Focus()

    End Sub

    Private Sub btEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btEnd.Click
        '-------------------------------------------------------------------------------
        ' last page
        PrintPreviewControl1.StartPage = Page - 1
        lbPage.Text = PrintPreviewControl1.StartPage + 1 & "/" & Page
        PrintPreviewControl1.Focus()

    End Sub

    Private Sub btNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNext.Click
        '-------------------------------------------------------------------------------
        ' next
        PrintPreviewControl1.StartPage += 1
        lbPage.Text = PrintPreviewControl1.StartPage + 1 & "/" & Page
        PrintPreviewControl1.Focus()
    End Sub

    Private Sub btPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrev.Click
        '-------------------------------------------------------------------------------
        ' previous
        If PrintPreviewControl1.StartPage > 0 Then
            PrintPreviewControl1.StartPage -= 1
        End If
        lbPage.Text = PrintPreviewControl1.StartPage + 1 & "/" & Page

    End Sub

    Private Sub btExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExit.Click
        '-------------------------------------------------------------------------------
        ' exit
        Me.Close()

    End Sub

    Private Sub PrintPreviewControl1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PrintPreviewControl1.Paint
        '-------------------------------------------------------------------------------
        lbPage.Text = PrintPreviewControl1.StartPage + 1 & "/" & Page
        PrintPreviewControl1.Focus()
        tbST.Text = PS.FromPage
        tbEN.Text = PS.ToPage

    End Sub

    Private Sub PrintPreviewControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrintPreviewControl1.KeyDown
        '-------------------------------------------------------------------------------
        If e.KeyCode = Keys.Next Then btNext_Click(sender, e)                  'PageDown
        If e.KeyCode = Keys.Prior Then btPrev_Click(sender, e)                 'PageUp
        If e.KeyCode = Keys.Home Then btFirst_Click(sender, e)                 'Home
        If e.KeyCode = Keys.End Then btEnd_Click(sender, e)                    'End
        If e.KeyCode = Keys.Up Then
        End If
        If e.KeyCode = Keys.Down Then MsgBox(PrintPreviewControl1.Location)    ' 아래화살표

    End Sub

    Private Sub PrintPreviewControl1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        '-------------------------------------------------------------------------------
    End Sub

#End Region

#Region " tbST ComboBox Event Sub "

    Private Sub PrintPreviewControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewControl1.Click
        '-------------------------------------------------------------------------------
        PrintPreviewControl1.Focus()

    End Sub

    ''' <summary>
    ''' Leaving either range box resets PD's print range to all pages. tbEN_LostFocus routes here
    ''' too.
    ''' </summary>
    Private Sub tbST_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbST.LostFocus
        '-------------------------------------------------------------------------------
        ' 출력범위 변경 설정
        PD.PrinterSettings.PrintRange = Printing.PrintRange.AllPages

    End Sub

    Private Sub tbEN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbEN.LostFocus
        '-------------------------------------------------------------------------------
        ' 출력범위 변경 설정
        tbST_LostFocus(sender, e)

    End Sub

    Private Sub tbEN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        '-------------------------------------------------------------------------------
        tbST_LostFocus(sender, e)

    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub tbEN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbEN.TextChanged

    End Sub

    Private Sub lbWidth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbWidth.Click

    End Sub

    Private Sub tbST_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbST.TextChanged


    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub lbPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbPage.Click

    End Sub

#End Region


End Class
