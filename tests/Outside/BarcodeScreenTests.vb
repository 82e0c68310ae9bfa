Imports VelnoLia

''' <summary>
''' The barcode label screen behind the licence check: the stock menu's BARCODE screen opens
''' through F폼실행 as a user with the stock rights, and its code39 test window (shown to the maker's
''' own sites) draws the code typed into it through BarcodeLib; the drawn picture is read back with ZXing.
''' </summary>
Public Class BarcodeScreenTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    <Fact>
    Public Sub 바코드화면의_테스트창이_입력한_코드의_바코드를_그린다()
        Dim thrown As List(Of String) = ProgramStart.Thrown
        thrown.Clear()
        Dim id As String = config.xID, level As String = config.xPassLevel, site As String = config.xJIGWON
        Dim layout As Decimal = util.cfg숫자("FORM")
        Dim drawn As Bitmap = Nothing
        config.xID = "MENU"
        config.xPassLevel = New String("1"c, 400)
        config.xJIGWON = "ixnefen"
        util.cfg("FORM", 1)
        Dim screen As Form = Nothing
        Try
            menuGO.F폼실행("BARCODE", "")
            Application.DoEvents()
            screen = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) TypeOf f Is BARCODE)
            Assert.True(screen IsNot Nothing, String.Join(vbLf, thrown))
            Assert.True(thrown.Count = 0, String.Join(vbLf, thrown))
            Dim test39 As Button = screen.Controls.Find("btcode39테스트", True).Single
            CType(test39.Parent.Parent, TabControl).SelectedTab = CType(test39.Parent, TabPage)
            ' The test window is modal: once it shows, the code goes into its text box and its button draws it.
            ProgramStart.Answering(Function(f) f.Name = "Test_Bar129",
                                   Sub(w)
                                       w.Controls("tb내용").Text = "A1234"
                                       CType(w.Controls("bt생성"), Button).PerformClick()
                                       Dim pb As PictureBox = w.Controls("pb바코드")
                                       If pb.Image IsNot Nothing Then drawn = New Bitmap(pb.Image)
                                       w.Close()
                                   End Sub, AddressOf test39.PerformClick)
            Assert.True(drawn IsNot Nothing, String.Join(vbLf, thrown))
            Dim reader As New ZXing.BarcodeReader
            reader.Options.PossibleFormats = {ZXing.BarcodeFormat.CODE_39}
            Assert.Equal("A1234", reader.Decode(drawn)?.Text)
            ' Closing saves the screen's settings through its own FormClosing.
            screen.Close()
            screen = Nothing
            Assert.True(thrown.Count = 0, String.Join(vbLf, thrown))
        Finally
            If screen IsNot Nothing Then screen.Close()
            util.cfg("FORM", layout)
            config.xID = id
            config.xPassLevel = level
            config.xJIGWON = site
        End Try
    End Sub

End Class
