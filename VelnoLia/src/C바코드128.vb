Public Class C바코드128
    ''' <summary>
    ''' Holds the bit string that GenerateBINARY builds, one "1" or "0" character per module.
    ''' Print바코드128 reads it right after that call, so it always reflects the most recent input.
    ''' </summary>
    Dim code As String
    ''' <summary>
    ''' A weighted sum taken modulo 103, so it always lies between 0 and 102, each with a matching
    ''' case in ConvertCheckCharValueToCharacter.
    ''' </summary>
    Private m_CheckCharIndex As Integer
    ''' <summary>
    ''' ConvertCheckCharValueToCharacter fills this with the check character's pattern, and
    ''' GenerateBINARY places it between the data patterns and the closing pattern in code.
    ''' </summary>
    Private m_CheckChar As String
    Private m_XArrStart As Integer
    ''' <summary>
    ''' Serves as both the pen width and the horizontal step per bit, so neighbouring lines touch. A
    ''' pattern of N characters spans N times this value in the surface's current units.
    ''' </summary>
    Private bar_Width As Integer = 1
    Private bar_Height As Integer = 50
    ''' <summary>
    ''' Text printed under the bars. Both print methods set it from Input.
    ''' </summary>
    Private barcodeX As String

    ''' <summary>
    ''' Drawing surface supplied by the caller on each print call. GenerateBarcode draws on whatever
    ''' was stored last, so one of the print methods has to run before it.
    ''' </summary>
    Private gr As Drawing.Graphics

    ''' <summary>
    ''' Left edge of the target box. GenerateBarcode starts stepping the bars from here.
    ''' </summary>
    Private intX1 As Integer
    ''' <summary>
    ''' Set to X1 + Xw by the print methods.
    ''' </summary>
    Private intX2 As Integer

    ''' <summary>
    ''' Top edge where every bar line begins.
    ''' </summary>
    Private intY1 As Integer
    ''' <summary>
    ''' Bottom edge of the target box. The text band, when requested, is measured upward from here.
    ''' </summary>
    Private intY2 As Integer

    ''' <summary>
    ''' Requested width and height, stored exactly as the print methods receive them.
    ''' </summary>
    Private m_intXw As Integer
    Private m_intYw As Integer

    Private is코드인쇄 As Boolean = False '코드를 바코드의 하단에 인쇄할지 결정
    Private 디버깅 As Boolean = False '디버깅 중이면 코드 생성과 인쇄를 건너뜀
    ''' <summary>
    ''' When this is Nothing and text is requested, GenerateBarcode falls back to a 7-point default
    ''' font and stores it here.
    ''' </summary>
    Private printFont As Drawing.Font = Nothing

    ''' <summary>
    ''' Turns each character of Input into its 11-character pattern and a value, builds the weighted
    ''' checksum, and leaves the framed result in code without drawing anything. A character with no
    ''' case adds no bits, but checkchar keeps the previous character's value, so it still counts in
    ''' the checksum.
    ''' </summary>
    Public Sub GenerateBINARY(ByVal [Input] As String)
        ' When 디버깅 is True the method returns at once, and code keeps whatever it held before.
        If 디버깅 = True Then Exit Sub

        code = ""
        Dim checksumValue As Integer = 0
        Dim tempValue As Integer = 0
        Dim checkchar As Integer
        ' Position counter that starts at 1 for the first character. It is the weight each value
        ' is multiplied by in the checksum.
        Dim t As Integer = 0


        ' Each case appends one pattern and sets checkchar to that character's value in the table,
        ' counting from space as 0.
        For Each ch As Char In [Input]
            Select Case ch
                Case " "
                    code = code & "11011001100"
                    checkchar = 0
                Case "!"
                    code = code & "11001101100"
                    checkchar = 1
                Case """"
                    code = code & "11001100110"
                    checkchar = 2
                Case "#"
                    code = code & "10010011000"
                    checkchar = 3
                Case "$"
                    code = code & "10010001100"
                    checkchar = 4
                Case "%"
                    code = code & "10001001100"
                    checkchar = 5
                Case "&"
                    code = code & "10011001000"
                    checkchar = 6
                Case "'"
                    code = code & "10011000100"
                    checkchar = 7
                Case "("
                    code = code & "10001100100"
                    checkchar = 8
                Case ")"
                    code = code & "11001001000"
                    checkchar = 9
                Case "*"
                    code = code & "11001000100"
                    checkchar = 10
                Case "+"
                    code = code & "11000100100"
                    checkchar = 11
                Case ","
                    code = code & "10110011100"
                    checkchar = 12
                Case "-"
                    code = code & "10011011100"
                    checkchar = 13
                Case "."
                    code = code & "10011001110"
                    checkchar = 14
                Case "/"
                    code = code & "10111001100"
                    checkchar = 15
                Case "0"
                    code = code & "10011101100"
                    checkchar = 16
                Case "1"
                    code = code & "10011100110"
                    checkchar = 17
                Case "2"
                    code = code & "11001110010"
                    checkchar = 18
                Case "3"
                    code = code & "11001011100"
                    checkchar = 19
                Case "4"
                    code = code & "11001001110"
                    checkchar = 20
                Case "5"
                    code = code & "11011100100"
                    checkchar = 21
                Case "6"
                    code = code & "11001110100"
                    checkchar = 22
                Case "7"
                    code = code & "11101101110"
                    checkchar = 23
                Case "8"
                    code = code & "11101001100"
                    checkchar = 24
                Case "9"
                    code = code & "11100101100"
                    checkchar = 25
                Case ":"
                    code = code & "11100100110"
                    checkchar = 26
                Case ";"
                    code = code & "11101100100"
                    checkchar = 27
                Case "<"
                    code = code & "11100110100"
                    checkchar = 28
                Case "="
                    code = code & "11100110010"
                    checkchar = 29
                Case ">"
                    code = code & "11011011000"
                    checkchar = 30
                Case "?"
                    code = code & "11011000110"
                    checkchar = 31
                Case "@"
                    code = code & "11000110110"
                    checkchar = 32
                Case "A"
                    code = code & "10100011000"
                    checkchar = 33
                Case "B"
                    code = code & "10001011000"
                    checkchar = 34
                Case "C"
                    code = code & "10001000110"
                    checkchar = 35
                Case "D"
                    code = code & "10110001000"
                    checkchar = 36
                Case "E"
                    code = code & "10001101000"
                    checkchar = 37
                Case "F"
                    code = code & "10001100010"
                    checkchar = 38
                Case "G"
                    code = code & "11010001000"
                    checkchar = 39
                Case "H"
                    code = code & "11000101000"
                    checkchar = 40
                Case "I"
                    code = code & "11000100010"
                    checkchar = 41
                Case "J"
                    code = code & "10110111000"
                    checkchar = 42
                Case "K"
                    code = code & "10110001110"
                    checkchar = 43
                Case "L"
                    code = code & "10001101110"
                    checkchar = 44
                Case "M"
                    code = code & "10111011000"
                    checkchar = 45
                Case "N"
                    code = code & "10111000110"
                    checkchar = 46
                Case "O"
                    code = code & "10001110110"
                    checkchar = 47
                Case "P"
                    code = code & "11101110110"
                    checkchar = 48
                Case "Q"
                    code = code & "11010001110"
                    checkchar = 49
                Case "R"
                    code = code & "11000101110"
                    checkchar = 50
                Case "S"
                    code = code & "11011101000"
                    checkchar = 51
                Case "T"
                    code = code & "11011100010"
                    checkchar = 52
                Case "U"
                    code = code & "11011101110"
                    checkchar = 53
                Case "V"
                    code = code & "11101011000"
                    checkchar = 54
                Case "W"
                    code = code & "11101000110"
                    checkchar = 55
                Case "X"
                    code = code & "11100010110"
                    checkchar = 56
                Case "Y"
                    code = code & "11101101000"
                    checkchar = 57
                Case "Z"
                    code = code & "11101100010"
                    checkchar = 58
                Case "["
                    code = code & "11100011010"
                    checkchar = 59
                Case "\"
                    code = code & "11101111010"
                    checkchar = 60
                Case "]"
                    code = code & "11001000010"
                    checkchar = 61
                Case "^"
                    code = code & "11110001010"
                    checkchar = 62
                Case "_"
                    code = code & "10100110000"
                    checkchar = 63
                Case "`"
                    code = code & "10100001100"
                    checkchar = 64
                Case "a"
                    code = code & "10010110000"
                    checkchar = 65
                Case "b"
                    code = code & "10010000110"
                    checkchar = 66
                Case "c"
                    code = code & "10000101100"
                    checkchar = 67
                Case "d"
                    code = code & "10000100110"
                    checkchar = 68
                Case "e"
                    code = code & "10110010000"
                    checkchar = 69
                Case "f"
                    code = code & "10110000100"
                    checkchar = 70
                Case "g"
                    code = code & "10011010000"
                    checkchar = 71
                Case "h"
                    code = code & "10011000010"
                    checkchar = 72
                Case "i"
                    code = code & "10000110100"
                    checkchar = 73
                Case "j"
                    code = code & "10000110010"
                    checkchar = 74
                Case "k"
                    code = code & "11000010010"
                    checkchar = 75
                Case "l"
                    code = code & "11001010000"
                    checkchar = 76
                Case "m"
                    code = code & "11110111010"
                    checkchar = 77
                Case "n"
                    code = code & "11000010100"
                    checkchar = 78
                Case "o"
                    code = code & "10001111010"
                    checkchar = 79
                Case "p"
                    code = code & "10100111100"
                    checkchar = 80
                Case "q"
                    code = code & "10010111100"
                    checkchar = 81
                Case "r"
                    code = code & "10010011110"
                    checkchar = 82
                Case "s"
                    code = code & "10111100100"
                    checkchar = 83
                Case "t"
                    code = code & "10011110100"
                    checkchar = 84
                Case "u"
                    code = code & "10011110010"
                    checkchar = 85
                Case "v"
                    code = code & "11110100100"
                    checkchar = 86
                Case "w"
                    code = code & "11110010100"
                    checkchar = 87
                Case "x"
                    code = code & "11110010010"
                    checkchar = 88
                Case "y"
                    code = code & "11011011110"
                    checkchar = 89
                Case "z"
                    code = code & "11011110110"
                    checkchar = 90
                Case "{"
                    code = code & "11110110110"
                    checkchar = 91
                Case "|"
                    code = code & "10101111000"
                    checkchar = 92
                Case "}"
                    code = code & "10100011110"
                    checkchar = 93
                Case "~"
                    code = code & "10001011110"
                    checkchar = 94
            End Select
            ' Worked example for "12": "1" has value 17 at weight 1 and "2" has value 18 at weight
            ' 2, so after the loop checksumValue is 17 + 36 = 53.
            t = t + 1
            tempValue = checkchar * t
            checksumValue = checksumValue + tempValue
        Next

        ' Continuing the example: 53 + 104 = 157, and 157 Mod 103 = 54, which
        ' ConvertCheckCharValueToCharacter maps to the pattern of "V". An empty input gives 104 Mod
        ' 103 = 1.
        checksumValue = checksumValue + 104
        m_CheckCharIndex = checksumValue Mod 103
        ' Reset before the lookup, which has a case for every index from 0 to 102 and so always
        ' replaces it.
        m_CheckChar = 0
        ConvertCheckCharValueToCharacter(m_CheckCharIndex)

        ' Wraps the data in a fixed opening pattern and a fixed closing pattern, the stop
        ' character with its final two-module bar. GenerateBarcode draws this string from left to
        ' right, one character per line.
        code = "11010010000" & code & m_CheckChar & "1100011101011"
        m_XArrStart = 0
        Dim C As String

        For Each C In code
            t = t + 1
        Next
    End Sub
    ''' <summary>
    ''' Maps a checksum index to its 11-module pattern, the one the table in GenerateBINARY gives
    ''' the character of that value; 95 to 102 have no character there. It stores the result in
    ''' m_CheckChar instead of returning it, and any value outside 0 to 102 leaves m_CheckChar
    ''' unchanged.
    ''' </summary>
    Private Sub ConvertCheckCharValueToCharacter(ByVal CheckCharValue As Integer)
        ' With 디버깅 True, m_CheckChar keeps the value GenerateBINARY reset it to.
        If 디버깅 = True Then Exit Sub

        Select Case CheckCharValue
            Case 0
                m_CheckChar = "11011001100"
            Case 1
                m_CheckChar = "11001101100"
            Case 2
                m_CheckChar = "11001100110"
            Case 3
                m_CheckChar = "10010011000"
            Case 4
                m_CheckChar = "10010001100"
            Case 5
                m_CheckChar = "10001001100"
            Case 6
                m_CheckChar = "10011001000"
            Case 7
                m_CheckChar = "10011000100"
            Case 8
                m_CheckChar = "10001100100"
            Case 9
                m_CheckChar = "11001001000"
            Case 10
                m_CheckChar = "11001000100"
            Case 11
                m_CheckChar = "11000100100"
            Case 12
                m_CheckChar = "10110011100"
            Case 13
                m_CheckChar = "10011011100"
            Case 14
                m_CheckChar = "10011001110"
            Case 15
                m_CheckChar = "10111001100"
            Case 16
                m_CheckChar = "10011101100"
            Case 17
                m_CheckChar = "10011100110"
            Case 18
                m_CheckChar = "11001110010"
            Case 19
                m_CheckChar = "11001011100"
            Case 20
                m_CheckChar = "11001001110"
            Case 21
                m_CheckChar = "11011100100"
            Case 22
                m_CheckChar = "11001110100"
            Case 23
                m_CheckChar = "11101101110"
            Case 24
                m_CheckChar = "11101001100"
            Case 25
                m_CheckChar = "11100101100"
            Case 26
                m_CheckChar = "11100100110"
            Case 27
                m_CheckChar = "11101100100"
            Case 28
                m_CheckChar = "11100110100"
            Case 29
                m_CheckChar = "11100110010"
            Case 30
                m_CheckChar = "11011011000"
            Case 31
                m_CheckChar = "11011000110"
            Case 32
                m_CheckChar = "11000110110"
            Case 33
                m_CheckChar = "10100011000"
            Case 34
                m_CheckChar = "10001011000"
            Case 35
                m_CheckChar = "10001000110"
            Case 36
                m_CheckChar = "10110001000"
            Case 37
                m_CheckChar = "10001101000"
            Case 38
                m_CheckChar = "10001100010"
            Case 39
                m_CheckChar = "11010001000"
            Case 40
                m_CheckChar = "11000101000"
            Case 41
                m_CheckChar = "11000100010"
            Case 42
                m_CheckChar = "10110111000"
            Case 43
                m_CheckChar = "10110001110"
            Case 44
                m_CheckChar = "10001101110"
            Case 45
                m_CheckChar = "10111011000"
            Case 46
                m_CheckChar = "10111000110"
            Case 47
                m_CheckChar = "10001110110"
            Case 48
                m_CheckChar = "11101110110"
            Case 49
                m_CheckChar = "11010001110"
            Case 50
                m_CheckChar = "11000101110"
            Case 51
                m_CheckChar = "11011101000"
            Case 52
                m_CheckChar = "11011100010"
            Case 53
                m_CheckChar = "11011101110"
            Case 54
                m_CheckChar = "11101011000"
            Case 55
                m_CheckChar = "11101000110"
            Case 56
                m_CheckChar = "11100010110"
            Case 57
                m_CheckChar = "11101101000"
            Case 58
                m_CheckChar = "11101100010"
            Case 59
                m_CheckChar = "11100011010"
            Case 60
                m_CheckChar = "11101111010"
            Case 61
                m_CheckChar = "11001000010"
            Case 62
                m_CheckChar = "11110001010"
            Case 63
                m_CheckChar = "10100110000"
            Case 64
                m_CheckChar = "10100001100"
            Case 65
                m_CheckChar = "10010110000"
            Case 66
                m_CheckChar = "10010000110"
            Case 67
                m_CheckChar = "10000101100"
            Case 68
                m_CheckChar = "10000100110"
            Case 69
                m_CheckChar = "10110010000"
            Case 70
                m_CheckChar = "10110000100"
            Case 71
                m_CheckChar = "10011010000"
            Case 72
                m_CheckChar = "10011000010"
            Case 73
                m_CheckChar = "10000110100"
            Case 74
                m_CheckChar = "10000110010"
            Case 75
                m_CheckChar = "11000010010"
            Case 76
                m_CheckChar = "11001010000"
            Case 77
                m_CheckChar = "11110111010"
            Case 78
                m_CheckChar = "11000010100"
            Case 79
                m_CheckChar = "10001111010"
            Case 80
                m_CheckChar = "10100111100"
            Case 81
                m_CheckChar = "10010111100"
            Case 82
                m_CheckChar = "10010011110"
            Case 83
                m_CheckChar = "10111100100"
            Case 84
                m_CheckChar = "10011110100"
            Case 85
                m_CheckChar = "10011110010"
            Case 86
                m_CheckChar = "11110100100"
            Case 87
                m_CheckChar = "11110010100"
            Case 88
                m_CheckChar = "11110010010"
            Case 89
                m_CheckChar = "11011011110"
            Case 90
                m_CheckChar = "11011110110"
            Case 91
                m_CheckChar = "11110110110"
            Case 92
                m_CheckChar = "10101111000"
            Case 93
                m_CheckChar = "10100011110"
            Case 94
                m_CheckChar = "10001011110"
            Case 95
                m_CheckChar = "10111101000"
            Case 96
                m_CheckChar = "10111100010"
            Case 97
                m_CheckChar = "11110101000"
            Case 98
                m_CheckChar = "11110100010"
            Case 99
                m_CheckChar = "10111011110"
            Case 100
                m_CheckChar = "10111101110"
            Case 101
                m_CheckChar = "11101011110"
            Case 102
                m_CheckChar = "11110101110"
        End Select
    End Sub

    ''' <summary>
    ''' Draws a bit string that is already built, so GenerateBINARY is never called here. Input
    ''' serves only for the emptiness test and as the text under the bars, and it must not be
    ''' Nothing because Trim is called on it.
    ''' </summary>
    Public Sub Print바코드128인코드(ByVal BINARY As String, ByVal Input As String, _
                                ByVal e As System.Drawing.Graphics, ByVal X1 As Integer, ByVal Y1 As Integer, _
                                ByVal Xw As Integer, ByVal Yh As Integer, Optional ByVal is코드인쇄 As Boolean = False, Optional ByVal FontForText As Drawing.Font = Nothing)


        ' Empty or all-space text draws nothing and leaves every field from the previous call
        ' untouched.
        If Input.Trim = "" Then Return

        ' Every drawing setting is copied into fields because GenerateBarcode takes only the bit
        ' string and reads the rest from the instance.
        barcodeX = Input
        gr = e
        intX1 = X1
        intY1 = Y1
        m_intXw = Xw
        m_intYw = Yh
        ' Me is needed because the parameter has the same name as the field and would otherwise
        ' hide it.
        Me.is코드인쇄 = is코드인쇄
        printFont = FontForText

        ' Example: with Y1 = 100 and Yh = 60, intY2 is 160, the line from which GenerateBarcode
        ' measures the text band upward.
        intX2 = X1 + Xw
        intY2 = Y1 + Yh

        GenerateBarcode(BINARY)
    End Sub

    ''' <summary>
    ''' Builds the bit string from Input and draws it in one call. Input must not be Nothing,
    ''' because Trim is called on it.
    ''' </summary>
    Public Sub Print바코드128(ByVal Input As String, _
                        ByVal e As System.Drawing.Graphics, ByVal X1 As Integer, ByVal Y1 As Integer, _
                        ByVal Xw As Integer, ByVal Yh As Integer, Optional ByVal is코드인쇄 As Boolean = False, Optional ByVal FontForText As Drawing.Font = Nothing)


        If Input.Trim = "" Then Return

        barcodeX = Input
        gr = e
        intX1 = X1
        intY1 = Y1
        m_intXw = Xw
        m_intYw = Yh
        Me.is코드인쇄 = is코드인쇄
        printFont = FontForText

        intX2 = X1 + Xw
        intY2 = Y1 + Yh

        ' Must come before GenerateBarcode, because GenerateBarcode is handed the code field that
        ' this call fills. Otherwise the previous input's bits would be drawn.
        GenerateBINARY(Input)
        GenerateBarcode(code)
    End Sub

    ''' <summary>
    ''' Draws one vertical line per character of BINARY, black for "1" and white for anything else.
    ''' It uses the surface, position and text settings that a print method stored. Each character
    ''' is read with CDbl, so it has to be a digit character.
    ''' </summary>
    Public Sub GenerateBarcode(ByVal BINARY As String)
        ' With 디버깅 True nothing is drawn, even though a print method has already stored its
        ' settings.
        If 디버깅 = True Then Exit Sub

        Dim xPos As Integer = 0
        Dim YPos As Integer = 0
        Dim CODE_PEN As System.Drawing.Pen
        Dim SPACE_PEN As System.Drawing.Pen

        Dim one_code As String
        Dim two_code As String

        Dim intCodeHeig As Integer '코드의 바로 아래에서 부터 시작함

        Dim intStringBoundRy As Integer
        Dim intTextHeight As Integer

        CODE_PEN = New System.Drawing.Pen(Drawing.Color.Black)
        SPACE_PEN = New System.Drawing.Pen(Drawing.Color.White)

        CODE_PEN.Width = bar_Width
        SPACE_PEN.Width = bar_Width

        ' A band at the bottom is reserved for text only when text is requested. Otherwise the
        ' bars run all the way down to intY2.
        If is코드인쇄 Then
            ' The default font is saved in the field, so a later direct call to GenerateBarcode
            ' reuses it until a print method replaces printFont.
            If printFont Is Nothing Then printFont = New System.Drawing.Font("MS Sans Serif", 7)

            ' The band is 10 percent taller than the font's line height, truncated. For example, a
            ' font with Height 12 gives Int(13.2) = 13.
            intTextHeight = Int((1.1 * printFont.Height))
        Else
            intTextHeight = 0
        End If


        ' Bars end at the top of the text band. With intY2 = 160 and a band of 13, they run from
        ' intY1 down to 147.
        intCodeHeig = intY2 - intTextHeight

        YPos = YPos + bar_Height
        xPos = intX1
        ' xPos is stepped before each line, so the first line lands at intX1 + bar_Width. After
        ' the loop, xPos holds the x of the last line drawn.
        For Each one_code In BINARY
            xPos = xPos + bar_Width

            ' White lines are drawn for "0" characters too, so gaps overwrite anything already on
            ' the surface behind the barcode.
            If CDbl(one_code) = 1 Then
                gr.DrawLine(CODE_PEN, xPos, intY1, xPos, intCodeHeig)
            Else
                gr.DrawLine(SPACE_PEN, xPos, intY1, xPos, intCodeHeig)
            End If
        Next

        '콤바인 여부에 따라서 코드를 그려준다
        If is코드인쇄 Then
            ' The text box starts at the left edge of the bars and one font height above intY2.
            ' Its width is xPos, the end position of the bars, and its height is the reserved
            ' band.
            Dim rc1 As Drawing.RectangleF = New Drawing.RectangleF(intX1, Int(intY2 - printFont.Height), xPos, intTextHeight)
            Dim drawFormat As New StringFormat
            drawFormat.Alignment = StringAlignment.Center
            ' Centres the text horizontally in the box on a single line, and NoWrap stops long
            ' text from breaking onto a second line.
            drawFormat.FormatFlags = StringFormatFlags.NoWrap

            ' Draws barcodeX, the input text as given, not the check character or the bit string.
            gr.DrawString(barcodeX, printFont, New System.Drawing.SolidBrush(Color.Black), rc1, drawFormat)
        End If

    End Sub
End Class
