Imports System.Drawing.Drawing2D
Imports BarcodeLib
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Module BarCodeFunctions
    Private code39Patterns As Hashtable
    Private barHeight As Int32 = 18
    ''' <summary>
    ''' Builds an EAN module string of "A"/"B" characters from a digit code and returns "" when the
    ''' input is rejected, which every caller treats as "draw nothing". The input is trimmed, must
    ''' be exactly 13 or 8 characters long and all digits. For 13 digits the first digit selects the
    ''' parity row b and is dropped, leaving 12 digits to split into two halves of 6. For 8 digits
    ''' all of them are split 4 and 4; for example, with "12345670" the left loop covers positions 1
    ''' to 4 and the right loop covers 5 to 8.
    ''' </summary>
    Private Function GetEANPattern(ByVal a As String) As String
        Dim i As Integer
        Dim b As String
        Dim str_EAN As String
        Dim sum_EAN As String
        ' Trimming happens before the length check, so surrounding spaces do not count toward the
        ' 13 or 8 characters.
        a = util.TRIM(a)
        str_EAN = a
        '입력된 Text가 숫자중에 있는지 확인 하는 부분
        Select Case str_EAN.Length
            ' Any length other than 13 or 8 returns "" at once, before the digit check runs.
            Case 13, 8
            Case Else
                GetEANPattern = ""
                Exit Function
        End Select

        For i = 0 To a.Length - 1

            ' Each single-character string is compared against the range "0" to "9", so any
            ' letter, sign or inner space rejects the whole code.
            Select Case (str_EAN.Chars(i)).ToString
                Case "0" To "9"
                Case Else
                    GetEANPattern = ""
                    Exit Function
            End Select
        Next

        If str_EAN.Length = 13 Then
            ' Mid from position 2 drops the leading digit. Left(a, 1) below still reads it,
            ' because a keeps the full trimmed input.
            str_EAN = Mid(str_EAN, 2)

            ' Each leading digit from 0 to 9 picks one 12-letter row. Position i of that row is
            ' read by the left-half loop as the parity letter for the i-th remaining digit.
            Select Case CInt(Left(a, 1))

                Case 0
                    b = "BBBBBBBBBBBB"
                Case 1
                    b = "BBBABABBBABA"
                Case 2
                    b = "BBBABBABBABA"
                Case 3
                    b = "BBBABBBABABA"
                Case 4
                    b = "BBABBBBABABA"
                Case 5
                    b = "BBABBBABBBAA"
                Case 6
                    b = "BBABABBBBBAA"
                Case 7
                    b = "BBABBABABBAA"
                Case 8
                    b = "BBABBBBABBAA"
                Case 9
                    b = "BBBBABABBBAA"
                Case Else

            End Select
        Else
            ' Eight-digit codes skip the leading-digit lookup and always use this fixed row.
            b = "BBBBBBBBBBBB"
        End If
        'EAN is made up of left and right sides.
        'EAN the first segment from 1 to 6 is presentation
        sum_EAN = ""

        ' The left half runs from 1 to length \ 2, which is 6 for the 12 remaining digits of an
        ' EAN-13 and 4 for an EAN-8. Each digit appends whatever util.StrIF returns, based on
        ' whether its parity letter in b is "A".
        For i = 1 To util.LEN(str_EAN) \ 2

            Select Case CInt(Mid(str_EAN, i, 1))
                Case 0
                    sum_EAN = sum_EAN & util.StrIF(Mid(b, i, 1) = "A", "", "")
                Case 1
                    sum_EAN = sum_EAN & util.StrIF(Mid(b, i, 1) = "A", "", "")
                Case 2
                    sum_EAN = sum_EAN & util.StrIF(Mid(b, i, 1) = "A", "", "")
                Case 3
                    sum_EAN = sum_EAN & util.StrIF(Mid(b, i, 1) = "A", "", "")
                Case 4
                    sum_EAN = sum_EAN & util.StrIF(Mid(b, i, 1) = "A", "", "")
                Case 5
                    sum_EAN = sum_EAN & util.StrIF(Mid(b, i, 1) = "A", "", "")
                Case 6
                    sum_EAN = sum_EAN & util.StrIF(Mid(b, i, 1) = "A", "", "")
                Case 7
                    sum_EAN = sum_EAN & util.StrIF(Mid(b, i, 1) = "A", "", "")
                Case 8
                    sum_EAN = sum_EAN & util.StrIF(Mid(b, i, 1) = "A", "", "")
                Case 9
                    sum_EAN = sum_EAN & util.StrIF(Mid(b, i, 1) = "A", "", "")
            End Select

        Next
        ' A single "A" is placed between the left and right halves.
        sum_EAN = sum_EAN & "A"
        'EAN the second segment from 8 to 13 is presentation
        For i = (util.LEN(str_EAN) \ 2) + 1 To util.LEN(str_EAN)

            ' Each right-half digit appends its own fixed 10-character run regardless of parity;
            ' for example, digit 0 appends "BAAAABABBB".
            Select Case CInt(Mid(str_EAN, i, 1))

                Case 0
                    sum_EAN = sum_EAN & "BAAAABABBB"
                Case 1
                    sum_EAN = sum_EAN & "BAABABBAAA"
                Case 2
                    sum_EAN = sum_EAN & "BAABAAABAB"
                Case 3
                    sum_EAN = sum_EAN & "BAAABBAAAB"
                Case 4
                    sum_EAN = sum_EAN & "BAABAABAAB"
                Case 5
                    sum_EAN = sum_EAN & "BAAAABBAAB"
                Case 6
                    sum_EAN = sum_EAN & "BAABBAAAAB"
                Case 7
                    sum_EAN = sum_EAN & "BAABABAAAB"
                Case 8
                    sum_EAN = sum_EAN & "BAABAAAABB"
                Case 9
                    sum_EAN = sum_EAN & "BAAAABAABB"
            End Select
        Next
        ' A closing "B" ends the pattern, so the rendered width depends only on the total pattern
        ' length.
        sum_EAN = sum_EAN & "B"

        GetEANPattern = sum_EAN
    End Function

    ''' <summary>
    ''' Draws an EAN code straight onto a PictureBox through CreateGraphics. The region defaults to
    ''' the whole control when the coordinates are left at -1, and the digits are printed below the
    ''' bars.
    ''' </summary>
    Public Sub PrintEANBarCode(ByVal strEANCode As String, ByVal objPicBox As System.Windows.Forms.PictureBox, Optional ByVal sngX1 As Single = -1, Optional ByVal sngY1 As Single = -1, Optional ByVal sngX2 As Single = -1, Optional ByVal sngY2 As Single = -1, Optional ByVal FontForText As System.Drawing.Font = Nothing)
        If strEANCode = "" Then Exit Sub

        Dim sngX As Single, sngY As Single
        Dim linewidth As Single
        Dim strpattern As String
        Dim objStringFormat As New System.Drawing.StringFormat()

        strpattern = GetEANPattern(strEANCode)

        ' An invalid code leaves the box untouched, because the exit happens before the area is
        ' cleared.
        If strpattern = "" Then Exit Sub


        If FontForText Is Nothing Then FontForText = New Font("굴림", 10)
        ' -1 works as the "not given" marker for each coordinate, so a caller cannot pass a real
        ' -1.
        If sngX1 = -1 Then sngX1 = 0
        If sngY1 = -1 Then sngY1 = 0
        If sngX2 = -1 Then sngX2 = objPicBox.Width
        If sngY2 = -1 Then sngY2 = objPicBox.Height

        sngX = sngX1
        ' sngY is passed as the bar height, not as a bottom coordinate. For example, with sngY1 =
        ' 0, sngY2 = 100 and a font height of 15, the bars are 77.5 high, leaving 1.5 font heights
        ' for the text.
        sngY = sngY2 - sngY1 - (1.5 * FontForText.Height)

        ' The whole target rectangle is filled with BackColor first, so white modules need no
        ' drawing and older bars are erased.
        Using objGraphics As Graphics = objPicBox.CreateGraphics(), objBackBrush As New System.Drawing.SolidBrush(objPicBox.BackColor), objForeBrush As New System.Drawing.SolidBrush(objPicBox.ForeColor)
        objGraphics.FillRectangle(objBackBrush, sngX1, sngY1, sngX2 - sngX1, sngY2 - sngY1)

        ' linewidth is a Single, so the pattern fills the width exactly even when it does not
        ' divide evenly; for example, 190 pixels over 95 modules gives 2.0 each.
        linewidth = (sngX2 - sngX1) / strpattern.Length
        For i As Single = 1 To util.LEN(strpattern)
            If Mid(strpattern, i, 1) = "B" Then
                objGraphics.FillRectangle(objForeBrush, sngX, sngY1, linewidth, sngY)
            End If
            ' x is recomputed from the origin on every step instead of being added to, so rounding
            ' does not build up across the modules.
            sngX = sngX1 + (i * linewidth)
        Next

        objStringFormat.Alignment = StringAlignment.Center
        objStringFormat.FormatFlags = StringFormatFlags.NoWrap

        ' With Center alignment and a point origin, the x value is the centre of the text. The
        ' text's top sits one font height above the bottom edge.
        objGraphics.DrawString(strEANCode, FontForText, objForeBrush, sngX1 + (sngX2 - sngX1) / 2, sngY2 - FontForText.Height, objStringFormat)
        End Using
    End Sub

    ''' <summary>
    ''' Draws a barcode into a rectangle of a print Graphics along one of two paths. When the
    ''' ChartBarUnitSize setting is 1, BarcodeLib encodes the text as Code 128 and C바코드128 renders
    ''' the encoded value. Otherwise the text is encoded by BarcodeLib with the chosen symbology,
    ''' alignment and label position, and the resulting image is drawn into X1, Y1, Xw, Yh.
    ''' </summary>
    Public Sub Print128(ByVal str128Code As String, ByVal e As Graphics, ByVal X1 As Int32, ByVal Y1 As Int32, ByVal Xw As Int32, ByVal Yh As Int32, Optional ByVal is코드인쇄 As Boolean = False, Optional ByVal FontForText As System.Drawing.Font = Nothing, Optional ByVal cbBarcodeAlign As String = "left", Optional ByVal cbEncodeType As String = "Code 128", Optional ByVal cbLabelLocation As String = "BOTTOMLEFT")
        Dim iContent As Int32
        ' The empty-text test runs before the setting is checked, so neither path passes empty
        ' text to Encode.
        If str128Code.Trim = "" Then Exit Sub
        If cfg숫자("샘플_오존수", "ChartBarUnitSize", "") = 1 Then
            Dim bc1 As BarcodeLib.Barcode = New BarcodeLib.Barcode

            ' EncodedValue is read only after Encode has run on this same instance, which is why
            ' the call order matters.
            bc1.Encode(BarcodeLib.TYPE.CODE128, str128Code.Trim).Dispose()

            Dim myBarCodeClass As C바코드128 = New C바코드128
            myBarCodeClass.Print바코드128인코드(bc1.EncodedValue, str128Code.Trim, e, X1, Y1, Xw, Yh, is코드인쇄, FontForText)

            ' Returning here means the symbology, alignment and label location arguments have no
            ' effect on this path.
            Return
        End If

        ' DrawImage with this RectangleF stretches the library image to exactly Xw by Yh, whatever
        ' size it was rendered at.
        Dim rf As New RectangleF(X1, Y1, Xw, Yh)
        Dim pbx As New PictureBox
        iContent = X1 + Xw
        Dim Y2 As Int32 = Y1 + Yh
        Dim b As BarcodeLib.Barcode = New BarcodeLib.Barcode
        Dim w1 As Int32 = Xw
        Dim h1 As Int32 = Yh
        Dim align As AlignmentPositions = AlignmentPositions.CENTER
        Select Case cbBarcodeAlign
            Case "CENTER"
                align = AlignmentPositions.CENTER
            Case "RIGHT"
                align = AlignmentPositions.RIGHT
            ' Any other value, including the parameter's default "left", ends up as CENTER.
            Case Else
                align = AlignmentPositions.CENTER
        End Select

        ' UNSPECIFIED stays in place for any unrecognised name, and the guarded block below then
        ' draws nothing.
        Dim encod1 As BarcodeLib.TYPE = BarcodeLib.TYPE.UNSPECIFIED

        Select Case cbEncodeType
            Case "UPCA"
                encod1 = BarcodeLib.TYPE.UPCA
            Case "UPC-E"
                encod1 = BarcodeLib.TYPE.UPCE
            Case "UPC 2 Digit Ext."
                encod1 = BarcodeLib.TYPE.UPC_SUPPLEMENTAL_2DIGIT
            Case "UPC 5 Digit Ext."
                encod1 = BarcodeLib.TYPE.UPC_SUPPLEMENTAL_5DIGIT
            Case "EAN-13"
                encod1 = BarcodeLib.TYPE.EAN13
            Case "JAN-13"
                encod1 = BarcodeLib.TYPE.JAN13
            Case "EAN-8"
                encod1 = BarcodeLib.TYPE.EAN8
            Case "ITF14"
                encod1 = BarcodeLib.TYPE.ITF14
            Case "Codabar"
                encod1 = BarcodeLib.TYPE.Codabar
            Case "PostNet"
                encod1 = BarcodeLib.TYPE.PostNet
            Case "Bookland"
                encod1 = BarcodeLib.TYPE.BOOKLAND
            Case "Code 11"
                encod1 = BarcodeLib.TYPE.CODE11
            Case "Code 39"
                encod1 = BarcodeLib.TYPE.CODE39
            Case "Code 39 Extended"
                encod1 = BarcodeLib.TYPE.CODE39Extended
            Case "Code 93"
                encod1 = BarcodeLib.TYPE.CODE93
            Case "LOGMARS"
                encod1 = BarcodeLib.TYPE.LOGMARS
            ' "MSI" always maps to the Mod 10 check variant.
            Case "MSI"
                encod1 = BarcodeLib.TYPE.MSI_Mod10
            Case "Interleaved 2of5"
                encod1 = BarcodeLib.TYPE.Interleaved2of5
            Case "Standard 2of5"
                encod1 = BarcodeLib.TYPE.Standard2of5
            Case "Code 128"
                encod1 = BarcodeLib.TYPE.CODE128
            Case "Code 128-A"
                encod1 = BarcodeLib.TYPE.CODE128A
            Case "Code 128-B"
                encod1 = BarcodeLib.TYPE.CODE128B
            Case "Code 128-C"
                encod1 = BarcodeLib.TYPE.CODE128C
            Case "Telepen"
                encod1 = BarcodeLib.TYPE.TELEPEN
            Case "FIM"
                encod1 = BarcodeLib.TYPE.FIM
            Case Else
                ' After this message encod1 is still UNSPECIFIED, so the call ends without
                ' drawing.
                MessageBox.Show("We do not have an encoding method called ")
        End Select

        ' Errors thrown by the library for text it cannot encode are shown in a message box and
        ' are not passed on to the print routine.
        Try
            ' barcode storing in b variable

            If encod1 <> BarcodeLib.TYPE.UNSPECIFIED Then
                ' Set Various Barcode Properties
                b.IncludeLabel = is코드인쇄

                ' Without a font argument, the library's own label font is used.
                If FontForText IsNot Nothing Then b.LabelFont = FontForText
                b.Alignment = align

                ' An unrecognised location falls back to TOPLEFT, even though the parameter's
                ' default is BOTTOMLEFT.
                Select Case cbLabelLocation
                    Case "BOTTOMLEFT"
                        b.LabelPosition = LabelPositions.BOTTOMLEFT
                    Case "BOTTOMCENTER"
                        b.LabelPosition = LabelPositions.BOTTOMCENTER
                    Case "BOTTOMRIGHT"
                        b.LabelPosition = LabelPositions.BOTTOMRIGHT
                    Case "TOPCENTER"
                        b.LabelPosition = LabelPositions.TOPCENTER
                    Case "TOPLEFT"
                        b.LabelPosition = LabelPositions.TOPLEFT
                    Case "TOPRIGHT"
                        b.LabelPosition = LabelPositions.TOPRIGHT
                    Case Else
                        b.LabelPosition = LabelPositions.TOPLEFT
                End Select

                ' Encode returns the rendered image with the label settings above already applied,
                ' so those properties must be set before this call.
                Using imgBarCode As Image = b.Encode(encod1, str128Code.Trim)
                    e.DrawImage(imgBarCode, rf)
                End Using
            End If

        Catch exBarCode As Exception
            MessageBox.Show(exBarCode.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the same EAN pattern as PrintEANBarCode, but onto a print Graphics with whole-pixel
    ''' module widths, black bars and an optional digit line underneath.
    ''' </summary>
    Public Sub Print바코드KAN(ByVal strEANCode As String, ByVal e As Graphics, ByVal X1 As Int32, ByVal Y1 As Int32, ByVal Xw As Int32, ByVal Yh As Int32, Optional ByVal is코드인쇄 As Boolean = False, Optional ByVal FontForText As System.Drawing.Font = Nothing)
        '입력 체크
        If strEANCode.Trim = "" Then Exit Sub

        Dim w2, w3, w4, lineWidth, w5, iContent As Int32
        Dim strpattern As String
        Dim objStringFormat As New System.Drawing.StringFormat

        iContent = X1 + Xw
        Dim Y2 As Int32 = Y1 + Yh
        '바코드 Memo문자열 추출
        strpattern = GetEANPattern(strEANCode)

        '바코드 빈문자열 체크
        If strpattern = "" Then Exit Sub

        ' When the code is printed, a band of 1.1 font heights is reserved at the bottom, and a
        ' 7-point font is created if none is given.
        If is코드인쇄 Then
            If FontForText Is Nothing Then FontForText = New Font("굴림", 7)
            w4 = Int(1.1 * FontForText.Height)
        Else
            w4 = 0
        End If

        w2 = X1   '출력 길이 및 높이 텍스트 높이만큼 빼기
        w3 = Y2 - w4
        ' The bars take the remaining height; for example, Yh = 60 with a text band of 13 leaves
        ' bars 47 high.
        w5 = Yh - w4
        ' Int floors the quotient, so the drawn barcode can be narrower than Xw; for example, Xw =
        ' 250 over a 100-character pattern gives width 2, covering only 200 pixels.
        lineWidth = Int(Xw / strpattern.Length) '한글자당의 크기

        ' When Xw is smaller than the pattern length the floor is 0, so the width is forced to 1
        ' and the barcode then runs wider than Xw.
        If lineWidth = 0 Then lineWidth = 1
        For i As Int32 = 1 To strpattern.Length '문자열 1~끝까지 반복
            If Mid(strpattern, i, 1) = "B" Then
                e.FillRectangle(System.Drawing.Brushes.Black, w2, Y1, lineWidth, w5)
            End If
            ' Each module's x is taken from X1 plus i times the width, so white modules advance
            ' the position without drawing.
            w2 = X1 + (i * lineWidth)
        Next

        If is코드인쇄 Then
            ' The text box is as wide as the bars actually drawn (lineWidth × pattern length), so
            ' the centred digits line up under the bars rather than under Xw.
            Dim rf As New RectangleF(X1, Int(Y2 - FontForText.Height), lineWidth * strpattern.Length, w4)
            objStringFormat.Alignment = StringAlignment.Center
            objStringFormat.FormatFlags = StringFormatFlags.NoWrap

            e.DrawString(strEANCode, FontForText, System.Drawing.Brushes.Black, rf, objStringFormat)
        End If
    End Sub

    ''' <summary>
    ''' Draws Code 39 by table lookup. a lists the accepted characters, and b holds a 5-character
    ''' numeric chunk for each of them, in the same order. Each chunk's value is read bit by bit
    ''' from bit 15 down to bit 0, drawing a 1-pixel line for every set bit. Every character is
    ''' therefore 16 pixels wide, and Xw does not affect the width.
    ''' </summary>
    Public Sub Print바코드39new(ByVal Input As String, ByVal e As Graphics, ByVal X1 As Int32, ByVal Y1 As Int32, ByVal Xw As Int32, ByVal Yh As Int32, Optional ByVal is코드인쇄 As Boolean = False, Optional ByVal FontForText As System.Drawing.Font = Nothing)
        Dim X2, Y2 As Int32
        Dim w4 As Int32
        ' 입력값 체크
        If Input = "" Then Exit Sub

        Dim x3 As Int16
        Dim a, b As String

        ' Uppercasing before validation lets lowercase letters pass the check against a.
        Input = UCase(Input)
        a = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ- *$/.+%"
        b = "101001101110101001010011010010100110110101101010011010110110010101001101010010110100101101010011011010101001101010110101100101010110010110011001010011010101001101010010110011010101001011010101100101100110100101010110101001100101101101010011010011010010101100101101010011011001010110101101001010101011001101010101001011010011010101101010011010101101001010101101100110101101001010101100101101010011010010101100110101101010010101101001101010010110101101001101001010101011001101010100101101001101010110101001101001010110101101010010101101001101101001010010101101100101010101101001101010010101101010011010001010110101101010101"

        For i As Int32 = 1 To Input.Length
            ' A single character outside a cancels the whole barcode, and nothing is drawn.
            If InStr(1, a, Mid(Input, i, 1)) = 0 Then Exit Sub '입력된 문자열에 문자열에 없는 문자가 있으면 Exit
        Next
        '바코드 양 끝에 * 입력
        Input = UCase(util.StrIF(Left(Input, 1) = "*", "", "*") & Input & util.StrIF(Right(Input, 1) = "*", "", "*"))

        '각 바코드 문자로 사각형을 그릴수 있는 펜
        Dim pn As New System.Drawing.Pen(System.Drawing.Color.Black, 1)

        ' X2 moves right one pixel per bit while Y2 stays at the top edge for every line.
        X2 = X1
        Y2 = Y1

        If is코드인쇄 Then
            If FontForText Is Nothing Then FontForText = New Font("굴림", 7)
            w4 = Int(1.1 * FontForText.Height)
        Else
            w4 = 0
        End If
        Dim w5 As Int32 = Yh - w4 '출력 높이 및 텍스트 높이 뺌
        Dim h1 As Int32 = Y1 + Yh
        Dim t As Int32

        For i As Int32 = 1 To Input.Length
            ' An error while decoding one character is swallowed, and the loop goes on to the next
            ' character.
            Try
                ' The character's 1-based position in a selects its chunk; for example, "A" is at
                ' position 11, so the chunk starts at (11 - 1) × 5 + 1 = 51 and covers characters
                ' 51 to 55 of b.
                t = Val(Mid(b, (InStr(1, a, Mid(Input, i, 1)) - 1) * 5 + 1, 5))
                ' A chunk that evaluates to 0 is replaced with a fixed value before the bit loop
                ' runs.
                t = IIf(t = 0, 36538, t)
                ' The loop runs 16 times, highest bit first. X2 advances on every pass whether or
                ' not a line is drawn, so a 5-character input wrapped in asterisks is 7 × 16 = 112
                ' pixels wide.
                For x3 = 15 To 0 Step -1
                    If t >= 2 ^ x3 Then
                        e.DrawLine(pn, X2, Y2, X2, Y2 + w5)
                        t = t - 2 ^ x3
                    End If
                    X2 = X2 + 1
                Next
            Catch
            End Try

        Next

        If is코드인쇄 Then
            ' The text box spans X2 - X1, the width actually drawn, and sits one font height above
            ' the bottom edge h1.
            Dim rf As New RectangleF(X1, Int(h1 - FontForText.Height), X2 - X1, w4)

            Dim objStringFormat As New System.Drawing.StringFormat
            objStringFormat.Alignment = StringAlignment.Center
            objStringFormat.FormatFlags = StringFormatFlags.NoWrap

            ' The printed text includes the asterisks added above.
            e.DrawString(Input, FontForText, System.Drawing.Brushes.Black, rf, objStringFormat)
        End If

    End Sub

    ''' <summary>
    ''' Draws Code 39 from per-character patterns of nine symbols. A b or B symbol is black and a w
    ''' or W symbol is white. Lowercase symbols are 1 pixel wide and uppercase ones 2 pixels, and a
    ''' 1-pixel white gap follows each character. The bar height is stored in the module field
    ''' barHeight, and the width comes from the patterns alone.
    ''' </summary>
    Public Sub Print바코드39(ByVal Input As String, ByVal g As Graphics, ByVal X1 As Int32, ByVal Y1 As Int32, ByVal Xw As Int32, ByVal Yh As Int32, Optional ByVal is코드인쇄 As Boolean = False, Optional ByVal FontForText As System.Drawing.Font = Nothing)
        '입력 체크
        If Input.Trim = "" Then Exit Sub

        Input = UCase(Input)


        ' A new table is built on every call, so the Add calls never meet keys left over from an
        ' earlier call, which would throw.
        code39Patterns = New Hashtable
        code39Patterns.Add("0", "wwbwbWBwb") : code39Patterns.Add("1", "BwwWbwbwb") : code39Patterns.Add("2", "wwbWbwbwb") : code39Patterns.Add("3", "BwbWbwbww") : code39Patterns.Add("4", "wwBwbwbWb") : code39Patterns.Add("5", "BwBwbwbww") : code39Patterns.Add("6", "wwbWbwbwB") : code39Patterns.Add("7", "wwBwbwbWb") : code39Patterns.Add("8", "BWbwbwbww") : code39Patterns.Add("9", "wwBWbwbwb") : code39Patterns.Add("A", "BwwwbWbwb")
        code39Patterns.Add("B", "wwBwbWbwb") : code39Patterns.Add("C", "BwBwbWbww") : code39Patterns.Add("D", "wwbwBWbwb") : code39Patterns.Add("E", "BwbwBWbww") : code39Patterns.Add("F", "wwBwBWbwW") : code39Patterns.Add("G", "wwbwbWBwb") : code39Patterns.Add("H", "BwwwBWbwb") : code39Patterns.Add("I", "wwBwBWbwb") : code39Patterns.Add("J", "wwbwBWBwb") : code39Patterns.Add("K", "BwwwbwbWb")
        code39Patterns.Add("L", "wwBwbwbWb") : code39Patterns.Add("M", "BwBwbwbww") : code39Patterns.Add("N", "wwbwBwbWb") : code39Patterns.Add("O", "BwbwBwbww") : code39Patterns.Add("P", "wwBwBwbww") : code39Patterns.Add("Q", "wwbwbwBWb") : code39Patterns.Add("R", "BwwwbwBWb") : code39Patterns.Add("S", "wwBwbwBWb") : code39Patterns.Add("T", "wwbwBwBWb") : code39Patterns.Add("U", "BWbwbwbww")
        code39Patterns.Add("V", "wwbWBwbwb") : code39Patterns.Add("W", "bWbWbwbww") : code39Patterns.Add("X", "wwbwBwbWb") : code39Patterns.Add("Y", "bwbWbwbww") : code39Patterns.Add("Z", "wwbWbwbwB") : code39Patterns.Add("-", "wwbWbwbwB") : code39Patterns.Add(".", "bWbwbwbWw") : code39Patterns.Add(" ", "wwbwBwbWb") : code39Patterns.Add("*", "wwbwBWbwb") : code39Patterns.Add("$", "wwwbWbWbw")
        code39Patterns.Add("/", "wbWbWbwww") : code39Patterns.Add("+", "wWbWbWwww") : code39Patterns.Add("%", "bwbWbwwW")

        Dim strFormat, strText As String
        Dim intHeight As Integer, intWidth As Integer

        intWidth = Xw
        intHeight = Yh

        strText = Input

        barHeight = intHeight

        Dim BCValues As String = String.Format("{0}{1}{0}", "", strText)
        ' The coordinates are Short, so positions above 32767 overflow.
        Dim x, y As Short
        Dim blackorwhite As Boolean
        Dim strSymbol As String = String.Empty

        x = X1 : y = Y1
        blackorwhite = False
        For i As Int16 = 0 To BCValues.Length - 1
            strSymbol = BCValues.Substring(i, 1)
            ' A character with no table entry draws nothing and does not advance x.
            If Not (IsNothing(code39Patterns.Item(strSymbol))) Then
                strFormat = code39Patterns.Item(strSymbol).ToString

                For j As Int16 = 0 To strFormat.Length - 1
                    strSymbol = strFormat.Substring(j, 1)

                    ' The color and width come from the two helpers below, and x moves by that
                    ' same width so that adjacent symbols touch.
                    g.FillRectangle(getBCSymbolColor(strSymbol), x, y, getBCSymbolWidth(strSymbol), barHeight)
                    x = x + getBCSymbolWidth(strSymbol)
                Next

                ' For example, a pattern with three uppercase and six lowercase symbols takes 3 ×
                ' 2 + 6 × 1 = 12 pixels, plus this 1-pixel gap, for 13 pixels per character.
                g.FillRectangle(getBCSymbolColor("w"), x, y, getBCSymbolWidth("w"), barHeight)
                x = x + getBCSymbolWidth("w")
            Else
                '입력값 부족
                blackorwhite = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only "w" and "W" give white; every other symbol, known or not, is drawn black.
    ''' </summary>
    Public Function getBCSymbolColor(ByVal symbol As String) As Brush
        Dim sym_color As Brush = Brushes.Black

        If symbol = "w" Or symbol = "W" Then
            sym_color = Brushes.White
        End If
        Return (sym_color)
    End Function

    ''' <summary>
    ''' Only "W" and "B" are 2 pixels wide; every other symbol is 1 pixel.
    ''' </summary>
    Public Function getBCSymbolWidth(ByVal symbol As String) As Short
        Dim sym_width As Short = 1

        If symbol = "W" Or symbol = "B" Then
            sym_width = 2
        End If

        Return (sym_width)
    End Function
    ''' <summary>
    ''' Scans the installed image encoders in order and returns the first one whose
    ''' FormatDescription equals the given text exactly, or Nothing when none match.
    ''' </summary>
    Public Function FindCodecInfo(ByVal codec As String) As ImageCodecInfo
        ' Get all the installed image encoders.
        Dim info As ImageCodecInfo() = ImageCodecInfo.GetImageEncoders()

        ' Find the one with the desired format description.
        For Each icf As ImageCodecInfo In info

            If icf.FormatDescription.Equals(codec) Then
                Return icf
            End If
        Next

        Return Nothing
    End Function

    Public Sub test바코드39New(ByVal bc_string As String, ByVal obj As Graphics, ByVal X1 As Int32, ByVal Y1 As Int32, ByVal Xw As Int32, ByVal Yh As Int32, Optional ByVal is코드인쇄 As Boolean = False, Optional ByVal FontForText As System.Drawing.Font = Nothing)
        If bc_string = "" Then Exit Sub

        Dim x_string As Integer
        Dim c_b39code As String
        Dim bc_i As Integer
        Dim xx As Single
        Dim unit As Integer = 1 'width of narrow bar
        Dim code_ary(90) As String
        code_ary(1) = "010010100010101"
        code_ary(2) = "101001000010101"
        code_ary(48) = "101000101001000"

        code_ary(49) = "100101000010101"
        code_ary(50) = "101001000010101"
        code_ary(51) = "100101010000101"
        code_ary(52) = "101000010100101"
        code_ary(53) = "100100010101000"
        code_ary(54) = "101000101000101"
        code_ary(55) = "100010101000101"
        code_ary(56) = "101010001000101"
        code_ary(57) = "100010100010101"

        code_ary(65) = "101001010001010"  ' == "A"
        code_ary(66) = "100101010001010"
        code_ary(67) = "101001010001010"
        code_ary(68) = "100010101000101"
        code_ary(69) = "101000101000101"
        code_ary(70) = "100100101000101"
        code_ary(71) = "100010100010101"
        code_ary(72) = "101001000101010"
        code_ary(73) = "100101000101010"
        code_ary(74) = "100010101000101"
        code_ary(75) = "101010001010001"
        code_ary(76) = "100101000101010"
        code_ary(77) = "101100010100010"
        code_ary(78) = "100010101010001"
        code_ary(79) = "101000101010001"
        code_ary(80) = "100100010101010"
        code_ary(81) = "101001010100010"
        code_ary(82) = "100101010100010"
        code_ary(83) = "100010101010100"
        code_ary(84) = "101000101010100"
        code_ary(85) = "101010001010100"
        code_ary(86) = "100010100010101"
        code_ary(87) = "101000100010101"
        code_ary(88) = "100010101000101"
        code_ary(89) = "101000101000101"
        code_ary(90) = "100100010100101"

        code_ary(32) = "100010101010001"
        code_ary(35) = "NNNNNNNNNNNNNNN" 'NULL
        code_ary(36) = "100101000100010"
        code_ary(37) = "101010001000100"
        code_ary(43) = "100010001010001"
        code_ary(45) = "100001010001010"
        code_ary(47) = "100010100010001"
        code_ary(46) = "101000100010100"
        code_ary(64) = "NNNNNNNNNNNNNNN"
        code_ary(42) = "100010100010101"
        bc_string = UCase(bc_string)

        ' Asterisks are always added at both ends here, even when the text already has them.
        Dim t_bc_string As String = "*" & bc_string & "*"
        xx = X1
        For x_string = 1 To util.LEN(t_bc_string)
            bc_i = Asc(Mid(t_bc_string, x_string, 1))
            ' Character codes above 90 fall back to slot 0, which keeps the lookup inside the
            ' array's 0 to 90 bounds.
            If bc_i > 90 Then bc_i = 0

            c_b39code = code_ary(bc_i)
            For bc_i = 1 To util.LEN(c_b39code)


            Next 'bc_i = 1 To LEN(c_b39code)

        Next    'x_string = 1 To Len(t_bc_string)
        xx = xx + unit   'add white width between characters


    End Sub
End Module
