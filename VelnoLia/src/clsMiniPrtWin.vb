''' <summary>
''' Keeps a cursor and a pending-text buffer: public Print and PrintLine calls pad or cut text to
''' byte widths, the private PrintLine flushes it, and PrintBufferLine draws each row on mGraphics
''' and moves down. mGraphics and mCurrentFont must be set before printing, because every row reads
''' them for drawing and height.
''' </summary>
Public Class clsMiniPrtWin
    Private mFontA, mFontDoubleWidthHeight, mFontB, mFontC, mFontD As Font
    Private mBrush As Brush = Brushes.Black
    Private mPen As Pen
    Private mGraphics As Graphics
    ''' <summary>
    ''' This is the line width in default-code-page bytes; buffered text longer than this wraps onto
    ''' the next row.
    ''' </summary>
    Private mMaxWidth As Integer
    Private mMarginX As Single
    Private mMarginY As Single
    ''' <summary>
    ''' This is the drawing font and the source of line height; DoubleWidthHeightSize switches it
    ''' and NormalSize restores it from mNormalFont.
    ''' </summary>
    Private mCurrentFont As Font
    Private mNormalFont As Font
    ''' <summary>
    ''' Only LineFeed moves mCurY, and nothing here changes mCurX, so every row starts at the same
    ''' left edge.
    ''' </summary>
    Private mCurX As Single
    Private mCurY As Single
    Private mExtraY As Single
    Private mPageNo, mLineNo As Integer
    ''' <summary>
    ''' Holds text appended by Print calls that has not been drawn yet; the next line end flushes
    ''' it, and so does overflowing mMaxWidth.
    ''' </summary>
    Private mBuffer As String
    Private mPrintArgs As System.Drawing.Printing.PrintPageEventArgs

    ''' <summary>
    ''' Draws one row in a box 6*20 = 120 mm wide, about 472.4 hundredths of an inch, and one font
    ''' height tall, then moves the cursor down.
    ''' </summary>
    Private Sub PrintBufferLine(ByVal mstr As String)

        '아래에서 MillimeterToSingle()은 Millimeter단위를 Single단위로 Convert한다.
        PrintString(mGraphics, mstr, mCurrentFont, mBrush, mCurX, mCurY, MillimeterToSingle(6 * 20), GetFontHeight())
        LineFeed()
    End Sub

    ' Example-용도 '문자열 왼쪽정렬 출력
    ' ex) PrintLine("나요", 10, ePrintAlign.Left).PrintLine("▶ 나죠" & vbNullString, 25)
    ' PrintLine("▶ 우리은행" & vbNullString, 25)
    Public Sub PrintLine(ByVal mstr As String, ByVal MaxWidth As Integer, ByVal Align As ePrintAlign)
        ' Pads or cuts to MaxWidth bytes, then ends the line; any value other than Right falls
        ' back to left alignment.
        Select Case Align
            Case ePrintAlign.Right
                PrintLine(StrRight(mstr, MaxWidth), True)
            Case ePrintAlign.Left
                PrintLine(StrLeft(mstr, MaxWidth), True)
            Case Else
                PrintLine(StrLeft(mstr, MaxWidth), True)
        End Select
    End Sub
    '문자열 좌로 정렬.
    ' Example-용도 '문자열 좌로 정렬.
    ' ex) .PrintLine("▶ 나요" & vbNullString)
    Public Sub PrintLine(ByVal mstr As String)
        ' Prints the text as is, without padding or cutting, and ends the line.
        PrintLine(mstr, True)
    End Sub

    ' Example-용도 '문자열 좌로 정렬.
    ' ex) .PrintLine("▶ 나요" & vbNullString, 25)
    ''' <summary>
    ''' MaxWidth는  해당문자열의 길이를 의미한다.
    ''' </summary>
    ''' <param name="mStr"></param>
    ''' <param name="mwidth"></param>
    ''' <remarks></remarks>
    Public Sub PrintLine(ByVal mStr As String, ByVal mwidth As Integer)
        PrintLine(StrLeft(mStr, mwidth), True)
    End Sub
    ''' <summary>
    '''  + " "  vbNullString 문자(프린터 톤 먹통 방지)
    ''' </summary>
    ''' <param name="mText">출력하고자하는 문자열</param>
    ''' <param name="bNewLine"> mstr=mstr+vbNullString=+" 출력 문자열의 마지막에 어떠한 문자나 숫자도 넣을수 없도록 설계함..</param>
    ''' <remarks></remarks>
    Private Sub PrintLine(ByVal mText As String, ByVal bNewLine As Boolean)

        ' Appends to the buffer, then loops. While the buffer exceeds mMaxWidth bytes, its first
        ' mMaxWidth bytes are drawn and removed. Once it fits, it is drawn and cleared only if
        ' bNewLine is set; otherwise it waits for the next call. Example with mMaxWidth 10:
        ' "ABCDEFGHIJKL" draws "ABCDEFGHIJ", keeps "KL", and draws "KL" only when a newline is
        ' asked.
        Dim mcr As Boolean = False
        '마지막에 출력문자 ">"+vbNullsstring이 되도록
        mBuffer = mBuffer + mText
        Do
            If StrLengthB(mBuffer) > mMaxWidth Then
                Dim mstr As String = StrLeft(mBuffer, mMaxWidth)
                PrintBufferLine(mstr)

                '변수 선언후.." A"+"B"+" "로 합쳐진 경우
                If mstr.Length > 0 AndAlso Not mBuffer.StartsWith(mstr) Then
                    '잘린 글자가 공백으로 바뀐 경우 출력한 부분만 제거
                    mBuffer = mBuffer.Substring(mstr.Length - 1)
                Else
                    mBuffer = mBuffer.Substring(mstr.Length)
                End If

                '성공: A+ ' A+"B"+" "로 합쳐진경우 동시에 출력됨.
                mcr = False
            ElseIf bNewLine = True Then  'B=출력후 줄바뀜 적용
                ' An empty buffer still ends the line, which yields a blank row.
                PrintBufferLine(mBuffer)
                mBuffer = ""

                mcr = True
            Else
                '실패 =Width와 동일하게 출력되므로 출력후 줄바뀝 필요없음.
                mcr = True
            End If
        Loop Until mcr = True
    End Sub

    ' Example-용도 '문자열 좌로 정렬.
    ' ex) .Print("1234567890" & vbNullString)
    Public Sub Print(ByVal mstr As String)
        ' Leaves the text buffered; nothing is drawn until a later PrintLine or an overflow past
        ' mMaxWidth.
        PrintLine(mstr, False)
    End Sub

    ' Example-용도 '문자열 좌로 정렬.
    ' ex) Print("나요", 10, ePrintAlign.Left)
    ' Print("▶ 우리은행" & vbNullString, 25, ePrintAlign.Right)
    Public Sub Print(ByVal mstr As String, ByVal maxwidth As Integer, ByVal align As ePrintAlign)
        ' Pads and aligns like the matching PrintLine overload but does not end the line, so
        ' padded fields can be chained into columns.
        Select Case align
            Case ePrintAlign.Right
                PrintLine(StrRight(mstr, maxwidth), False)
            Case ePrintAlign.Left
                PrintLine(StrLeft(mstr, maxwidth), False)
            Case Else
                PrintLine(StrLeft(mstr, maxwidth), False)
        End Select
    End Sub
    ''' <summary>
    ''' 2008-04-16
    ''' </summary>
    ''' <param name="mstr"></param>
    ''' <remarks></remarks>
    Public Sub PrintMemo(ByVal mstr As String)
        Dim i As Integer
        Dim mw As String = ""
        mw = mw.Replace(vbLf, "")
        ' Each LF-separated piece becomes its own row, padded or cut to the full line width; an
        ' empty memo still prints one blank row.
        mstr = mstr.Trim
        Dim a() As String = mstr.Split(CChar(vbLf))
        For i = 0 To a.Length - 1
            PrintLine(a(i), mMaxWidth, ePrintAlign.Left)
        Next
    End Sub
    ' Example-용도 '문자열 좌로 정렬.
    ' ex) Print("▶ 나죠" & vbNullString, 25)
    Public Sub Print(ByVal mstr As String, ByVal mWidth As Integer)
        PrintLine(StrLeft(mstr, mWidth), False)
    End Sub


    ' Example-용도 ' crlf
    ' ex) NextLine(1)
    Private Sub LineFeed()
        ' Advances by 110% of the current font height, so rows in the enlarged font also get a
        ' taller step.
        mCurY = mCurY + GetFontHeight() * 1.1
    End Sub

    ' Example-용도 ' crlf
    ' ex) NextLine(1)
    Public Sub NextLine(ByVal lines As Integer)
        Dim i As Integer
        For i = 0 To lines - 1
            LineFeed()
        Next
    End Sub

    ' Example-용도 '문자열 중앙정렬
    ' ex) PrintLine_Center("중앙 내가 어데 있나",NormalSize) or DoubleWidthSIze or DoubleHeightSize or DoubleWidthHeightSize
    Public Sub PrintLine_Center(ByVal mStr As String, ByVal msize As FontSize)

        ' Centres by padding with spaces inside the byte width of the chosen size; the
        ' double-width sizes halve that width because each character takes two columns.
        Dim mLength, Custom, mCenter As Integer

        mLength = StrLengthB(mStr)

        Select Case msize
            ' Only DoubleWIdthHeightSize switches the font; DoubleWidthSize halves the width but
            ' keeps the current font.
            Case FontSize.DoubleWidthSize
                '횡배율 2 종배율 1
                'A4 용지 정상크기 가로  81=> 40 프린터DPI=600
                Custom = mMaxWidth / 2
            Case FontSize.DoubleWIdthHeightSize
                '횡배율 2 종배율 2 
                'A4 용지 가로 40=>10, 프린터DPI=300
                Custom = mMaxWidth / 2
                DoubleWidthHeightSize()
            Case FontSize.DoubleHeightSize
                '횡배율 1 종배율 2
                Custom = mMaxWidth
            Case Else
                '정상 횡대율1 종대율 1
                'A4 용지 81=> 80
                Custom = mMaxWidth
        End Select

        If mLength >= Custom Then
            mLength = Custom
        Else
            ' Assigning to Integer rounds half to even. With mMaxWidth 42, Custom is 21, and a
            ' 4-byte string gives (21-4)/2 = 8.5, stored as 8 spaces. Text at or over Custom gets
            ' no padding.
            mCenter = (Custom - mLength) / 2
        End If
        ' Flushes any text buffered by Print onto its own row, or prints a blank row, in the
        ' already-switched font, so the centred text always starts a fresh row.
        PrintLine("", True)
        PrintLine(util.SPACE(mCenter) & mStr)
        ' Restores the normal font so the size change applies to this call only.
        NormalSize()

    End Sub

    ' Example-용도 '구분선출력
    ' ex) PrintHLine()
    Public Sub PrintHLine()
        PrintLine(msgEtc.SysPrintKinds.StrCutLine)
    End Sub



    ' Example-용도 '문자열 배율 조절 종배율 2배 횡배율 2배
    ' ex) DoubleWidthHeightSize() : PrintLine_Center("방가방가", FontSize.DoubleWIdthHeightSize) : NormalSize()
    Public Sub DoubleWidthHeightSize()
        mCurrentFont = mFontDoubleWidthHeight
    End Sub


    ' Example-용도 '현재 출력될 문자열폰트의 Height 조회
    ' ex) nheight=GetFontHeight()
    Private Function GetFontHeight() As Single
        ' Returns the height in the units of mGraphics, used both as the row box height and for
        ' line spacing.
        GetFontHeight = mCurrentFont.GetHeight(mGraphics)
    End Function



    ' Example-용도 '문자열 배율 조절 종배율 1배 횡배율 1배
    ' ex) NormalSize() 
    Public Sub NormalSize()

        mCurrentFont = mNormalFont
    End Sub

    ' Example-용도 '문자열 좌로 정렬. 인자 mStr=원본 문자열 maxWidth=총 문자열 길이
    ' ex) PrintLine(StrLeft("안내으", 20))
    Private Function StrLeft(ByVal mstr As String, ByVal maxWidth As Integer) As String

        ' Pads shorter text with spaces up to maxWidth bytes, e.g. "AB" at 5 gives "AB   "; longer
        ' text is cut to maxWidth bytes by StrMidB.
        Dim mlen As Integer
        mlen = StrLengthB(mstr)
        If mlen > maxWidth Then
            '해당 문자의 길이가 초과되면
            StrLeft = StrMidB(mstr, 0, maxWidth)
        Else
            StrLeft = mstr + util.SPACE(maxWidth - mlen)
        End If
    End Function

    ' Example-용도 '문자열 우로 정렬.
    ' 인자 mstr=원본 문자열 maxwidth=총 문자열길이
    ' ex) PrintLine(StrRight("안내으", 20))
    Private Function StrRight(ByVal mstr As String, ByVal maxWidth As Integer) As String
        ' Overflowing text is not cut but replaced by spaces ending in ">": "123456" at 5 gives "
        ' >", while "12" at 5 gives "   12".
        Dim ok As Integer
        ok = StrLengthB(mstr)
        If ok > maxWidth Then
            '해당 문자의 길이가 초과되면
            StrRight = util.SPACE(maxWidth - 1) + ">"
        Else
            StrRight = util.SPACE(maxWidth - ok) + mstr
        End If
    End Function

    ' String을 Byte단위 위치와 길이로 자른다.
    Public Function StrMidB(ByVal str As String, ByVal Start As Integer, Optional ByVal length As Integer = 0) As String
        'ex) mid( "Unicode ", 4, 2)=> "od"
        Try
            length = IIf(length = 0, StrLengthB(str) - Start, length)
            Dim b() As Byte
            Dim tStr As String = ""
            ' GetEncoding(0) is the system default ANSI code page, so byte positions follow that
            ' code page, where a character may take one or two bytes.
            b = System.Text.Encoding.GetEncoding(0).GetBytes(str)
            ' A length past the end of the byte array is clamped to the whole string's byte count.
            If b.Length < length Then
                length = StrLengthB(str)
            End If

            tStr = System.Text.Encoding.GetEncoding(0).GetString(b, Start, length)
            ' A cut through a double-byte character decodes to a last character not found in the
            ' source; swapping it for one space keeps the byte width.
            If Not str.Contains(tStr) Then
                tStr = tStr.Substring(0, tStr.Length - 1) + util.SPACE(1)
            End If

            Return tStr
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
            Return ""
        End Try
    End Function

    '문자열의 크기를 Byte단위로 구한다.
    Public Function StrLengthB(ByVal str As String) As Integer
        Try
            ' Uses the same code page as StrMidB; a null string throws in GetByteCount and counts
            ' as 0.
            StrLengthB = Text.Encoding.GetEncoding(0).GetByteCount(str)
        Catch ex As Exception
            StrLengthB = 0
        End Try
    End Function

    '선출력
    '2008-04-16
    Private Sub DrawRect(ByVal g As Graphics, ByVal p As Pen, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        g.DrawRectangle(mPen, CInt(x), CInt(y), CInt(w), CInt(h))
    End Sub

    '2008-04-16
    Private Sub PrintStringCenter(ByVal g As Graphics, ByVal str As String, ByVal fnt As Font, ByVal brs As Brush, ByVal rect As RectangleF)
        ' Centres the text both ways within rect; DrawString wraps and clips it to that rectangle.
        Dim strFormat As New StringFormat
        ' Set format of string.
        strFormat.Alignment = StringAlignment.Center
        strFormat.LineAlignment = StringAlignment.Center
        ' Draw string to screen.
        g.DrawString(str, fnt, brs, rect, strFormat)

    End Sub

    ' Example-용도 '문자열 중앙출력
    ' ex) PrintStringCenter(식당)
    ' maxWidth 의 인자는 현재 폰트상호간의 거리값 즉 TestStrB(StrMid("안"))=2
    '     A4 용지가로 =81=>40
    '2008-04-16
    Private Sub PrintStringCenter(ByVal g As Graphics, ByVal str As String, ByVal fnt As Font, ByVal brs As Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        Dim strRectangle As New RectangleF(x, y, w, h)
        PrintStringCenter(g, str, fnt, brs, strRectangle)

    End Sub

    ' Example-용도 '문자열 우측 정렬.
    ' ex) PrintStringRight("우측으로 날아가라향")
    Private Sub PrintStringRight(ByVal g As Graphics, ByVal str As String, ByVal fnt As Font, ByVal brs As Brush, ByVal rect As RectangleF)

        ' Create string formatting options.
        Dim strFormat As New StringFormat
        ' Set format of string.
        'Alignment에서 '좌측정렬Near
        '         '우측정렬Far
        '         '중앙정렬Center
        strFormat.Alignment = StringAlignment.Far
        strFormat.LineAlignment = StringAlignment.Center
        ' Draw string to screen.
        g.DrawString(str, fnt, brs, rect, strFormat)
    End Sub

    ' Example-용도 '문자열 우측 정렬.
    ' ex) PrintStringRight("우측으로 날아가라향")
    '2008-04-16
    Private Sub PrintStringRight(ByVal g As Graphics, ByVal str As String, ByVal fnt As Font, ByVal brs As Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)

        Dim strRectangle As New RectangleF(x, y, w, h)
        PrintStringRight(g, str, fnt, brs, strRectangle)

    End Sub

    ' Example-용도 '문자열 좌측 정렬.
    ' ex) PrintString("좌측으로 날라가라",myc,myd)
    '2008-04-16
    Private Sub PrintString(ByVal g As Graphics, ByVal str As String, ByVal fnt As Font, ByVal brs As Brush, ByVal rect As RectangleF)
        Dim strFormat As New StringFormat
        ' Set format of string.
        'Alignment에서 '좌측정렬Near
        '         '우측정렬Far
        '         '중앙정렬Center
        strFormat.Alignment = StringAlignment.Near
        ' Vertical centring places the text in the middle of the one-font-height box from
        ' PrintBufferLine.
        strFormat.LineAlignment = StringAlignment.Center
        ' Draw string to screen.
        g.DrawString(str, fnt, brs, rect, strFormat)


    End Sub

    ' Example-용도 '문자열 좌측 정렬.
    ' ex) PrintString("좌측으로 날라가라",myc,myd)
    '2008-04-16
    Private Sub PrintString(ByVal g As Graphics, ByVal str As String, ByVal fnt As Font, ByVal brs As Brush, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
        Dim strRectangle As New RectangleF(x, y, w, h)

        PrintString(g, str, fnt, brs, strRectangle)

    End Sub

    Private Function MillimeterToSingle(ByVal mm As Single) As Single
        ' Page units here are hundredths of an inch and an inch is 25.4 mm, so 120 mm gives
        ' 472.44.
        MillimeterToSingle = mm / 25.4 * 100 '인치당 100포인트
    End Function

    '2008-04-16
    Private Function InchToSingle(ByVal inch As Single) As Single
        InchToSingle = inch * 100
    End Function

    '1인치당100포인트
    Private Function SingleToMillimeter(ByVal value As Single) As Single
        SingleToMillimeter = value / 100 * 25.4
    End Function

    '2008-04-16
    Private Function SingleToInch(ByVal value As Single) As Single
        SingleToInch = value / 100
    End Function


    ' Example-용도 '문자열 배율 조절
    ' ex) msize=FontSize.XX
    Public Enum FontSize As Byte
        NormalSize
        DoubleWidthSize
        DoubleHeightSize
        DoubleWIdthHeightSize
    End Enum

    Public Enum ePrintAlign As Byte
        ''' <summary>
        ''' There are only two members; the Select statements send any other value to left
        ''' alignment.
        ''' </summary>
        Left
        Right
        LeftAlign = Left
        CenterAlign = 2
    End Enum

End Class
