' Stand-in for the barcode library BarcodeLib (outside code): the symbols are encoded by ZXing.Net and drawn here with the label settings.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Text
Imports ZXing.OneD

Namespace BarcodeLib

    Public Enum TYPE
        UNSPECIFIED
        UPCA
        UPCE
        UPC_SUPPLEMENTAL_2DIGIT
        UPC_SUPPLEMENTAL_5DIGIT
        EAN13
        JAN13
        EAN8
        ITF14
        Codabar
        PostNet
        BOOKLAND
        CODE11
        CODE39
        CODE39Extended
        CODE93
        LOGMARS
        MSI_Mod10
        Interleaved2of5
        Standard2of5
        CODE128
        CODE128A
        CODE128B
        CODE128C
        TELEPEN
        FIM
    End Enum

    Public Enum AlignmentPositions
        CENTER
        LEFT
        RIGHT
    End Enum

    Public Enum LabelPositions
        TOPLEFT
        TOPCENTER
        TOPRIGHT
        BOTTOMLEFT
        BOTTOMCENTER
        BOTTOMRIGHT
    End Enum

    Public Class Barcode

        Public Property IncludeLabel As Boolean
        Public Property LabelFont As Font = New Font("Microsoft Sans Serif", 10.0!, FontStyle.Bold)
        Public Property LabelPosition As LabelPositions = LabelPositions.BOTTOMCENTER
        Public Property Alignment As AlignmentPositions = AlignmentPositions.CENTER
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color = Color.White
        Public Property Width As Integer = 300
        Public Property Height As Integer = 150

        ''' <summary>The modules of the last Encode, "1" for a bar and "0" for a space.</summary>
        Public ReadOnly Property EncodedValue As String
            Get
                Return mEncoded
            End Get
        End Property

        Private mEncoded As String = ""

        ''' <summary>Encodes the text in the symbology and returns the drawn barcode; text the symbology cannot hold throws.</summary>
        Public Function Encode(ByVal iType As TYPE, ByVal StringToEncode As String) As Image
            Dim bars As Boolean() = EncodeModules(iType, StringToEncode)
            Dim sb As New StringBuilder(bars.Length)
            For Each m As Boolean In bars
                sb.Append(If(m, "1"c, "0"c))
            Next
            mEncoded = sb.ToString()
            Return Draw(bars, StringToEncode)
        End Function

        Private Shared Function EncodeModules(ByVal iType As TYPE, ByVal text As String) As Boolean()
            If String.IsNullOrEmpty(text) Then Throw New ArgumentException("Input data not allowed to be blank.")
            Select Case iType
                ' CODE128A, CODE128B and CODE128C all go to ZXing's Code128Writer, which picks the
                ' code sets itself, so the named subset is not enforced here as it is in
                ' BarcodeLib.
                Case TYPE.CODE128, TYPE.CODE128A, TYPE.CODE128B, TYPE.CODE128C
                    Return New Code128Writer().encode(text)
                Case TYPE.CODE39, TYPE.CODE39Extended, TYPE.LOGMARS
                    Return New Code39Writer().encode(text)
                Case TYPE.CODE93
                    Return New Code93Writer().encode(text)
                Case TYPE.EAN13, TYPE.JAN13, TYPE.BOOKLAND
                    Return New EAN13Writer().encode(text)
                Case TYPE.UPCA
                    Return New EAN13Writer().encode("0" & text)
                Case TYPE.UPCE
                    Return New UPCEWriter().encode(text)
                Case TYPE.EAN8
                    Return New EAN8Writer().encode(text)
                Case TYPE.ITF14, TYPE.Interleaved2of5
                    Return New ITFWriter().encode(text)
                Case TYPE.Codabar
                    Return New CodaBarWriter().encode(text)
                Case TYPE.MSI_Mod10
                    Return New MSIWriter().encode(text)
                ' PostNet, CODE11, Standard2of5, TELEPEN, FIM and the UPC supplemental types end
                ' in this throw in this stub, though BarcodeLib encodes them.
                Case Else
                    Throw New NotSupportedException("Unsupported encoding type: " & iType.ToString())
            End Select
        End Function

        Private Function Draw(ByVal modules As Boolean(), ByVal text As String) As Image
            Dim bmp As New Bitmap(Width, Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(BackColor)
                Dim labelHeight As Integer = 0
                If IncludeLabel Then labelHeight = CInt(Math.Ceiling(LabelFont.GetHeight(g)))
                Dim barTop As Integer = If(IncludeLabel AndAlso LabelPosition <= LabelPositions.TOPRIGHT, labelHeight, 0)
                Dim barHeight As Integer = Math.Max(1, Height - labelHeight)
                ' Ten blank modules on each side are the quiet zone a reader needs.
                Dim moduleWidth As Integer = Math.Max(1, Width \ (modules.Length + 20))
                Dim barsWidth As Integer = moduleWidth * modules.Length
                Dim left As Integer = 10 * moduleWidth
                If Alignment = AlignmentPositions.CENTER Then left = Math.Max(0, (Width - barsWidth) \ 2)
                If Alignment = AlignmentPositions.RIGHT Then left = Math.Max(0, Width - barsWidth - 10 * moduleWidth)
                Using b As New SolidBrush(ForeColor)
                    For i As Integer = 0 To modules.Length - 1
                        If modules(i) Then g.FillRectangle(b, left + i * moduleWidth, barTop, moduleWidth, barHeight)
                    Next
                    If IncludeLabel Then
                        Using f As New StringFormat
                            Select Case LabelPosition
                                Case LabelPositions.TOPLEFT, LabelPositions.BOTTOMLEFT
                                    f.Alignment = StringAlignment.Near
                                Case LabelPositions.TOPRIGHT, LabelPositions.BOTTOMRIGHT
                                    f.Alignment = StringAlignment.Far
                                Case Else
                                    f.Alignment = StringAlignment.Center
                            End Select
                            Dim labelTop As Integer = If(barTop > 0, 0, barHeight)
                            Using back As New SolidBrush(BackColor)
                                g.FillRectangle(back, 0, labelTop, Width, labelHeight)
                            End Using
                            g.DrawString(text, LabelFont, b, New RectangleF(0, labelTop, Width, labelHeight), f)
                        End Using
                    End If
                End Using
            End Using
            Return bmp
        End Function

    End Class

End Namespace
