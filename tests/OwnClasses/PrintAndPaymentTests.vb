Imports VelnoLia

''' <summary>
''' The Code 128 barcode that C바코드128 builds and draws itself (Print바코드128), against the same text encoded by
''' BarcodeLib, whose modules BarCodeFunctions.Print128 hands to the same class to draw.
''' </summary>
Public Class PrintAndPaymentTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' Letters and "?" get their own patterns, the check character is drawn as its pattern (a letter for "Ab?", a value
    ''' with no character for "Ok"), and the stop character ends in its two-module bar.
    ''' </summary>
    <Fact>
    Public Sub 바코드128은_검사문자까지_규격의_막대로_그린다()
        Using bmp As New Bitmap(400, 80), g As Graphics = Graphics.FromImage(bmp)
            For Each text As String In {"Ab?", "Ok"}
                Dim c As New C바코드128
                c.Print바코드128(text, g, 0, 0, 300, 60)
                Dim bc As New BarcodeLib.Barcode
                bc.Encode(BarcodeLib.TYPE.CODE128, text).Dispose()
                Assert.Equal(bc.EncodedValue, CStr(ProgramStart.GetField(c, "code")))
            Next
        End Using
    End Sub

End Class
