Imports VelnoLia

''' <summary>
''' Code behind hidden-string guards that runs when its guard answers True (stubs/HiddenStrings), reached the way the
''' program reaches it.
''' </summary>
Public Class GuardTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' The 어음 menu's fifth command opens CaptureScreen through F폼실행: its view is made (guard 796) and its Load shows
    ''' the service company and phone the settings hold.
    ''' </summary>
    <Fact>
    Public Sub 화면캡처는_메뉴에서_열리고_서비스업체를_보인다()
        Dim saved = {config.sv데모실상호, config.sv서비스상호, config.sv서비스전화}
        config.sv데모실상호 = "" : config.sv서비스상호 = "한빛지원센터" : config.sv서비스전화 = "02-123-4567"
        ProgramStart.LogIn()
        Dim f As CaptureScreen = Nothing
        Try
            menuGO.F폼실행("CaptureScreen", Initial.MAIN어음)
            Application.DoEvents()
            f = Application.OpenForms.OfType(Of CaptureScreen).Single
            Assert.True(f.Visible)
            Assert.Equal("한빛지원센터", f.lb질문업체.Text)
            Assert.Equal("02-123-4567", f.tb전화번호.Text)
            Assert.Same(f, f.tb질문.FindForm())
            Assert.Empty(ProgramStart.Thrown)
        Finally
            config.sv데모실상호 = saved(0) : config.sv서비스상호 = saved(1) : config.sv서비스전화 = saved(2)
            If f IsNot Nothing Then ProgramStart.Done(f) Else ProgramStart.LogOut()
        End Try
    End Sub

    ''' <summary>
    ''' MISUBUL's Load (its guard 15032 runs it on True) offers the print years from the start year to the
    ''' program's clock year, chosen on the clock year, with the red customers selected.
    ''' </summary>
    <Fact>
    Public Sub MISUBUL_출력년도를_시작년도부터_올해까지_올해로_연다()
        ProgramStart.LogIn()
        menuGO.F폼실행("MISUBUL", "MISUBUL", 1, , config.SaName & "대리점용")
        Application.DoEvents()
        Dim f As MISUBUL = Application.OpenForms.OfType(Of MISUBUL).Single()
        Try
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal(CDec(config.svSTARTYEAR), f.up출력년도.Minimum)
            Assert.Equal(CDec(config.x가상시계.Year), f.up출력년도.Maximum)
            Assert.Equal(CDec(config.x가상시계.Year), f.up출력년도.Value)
            Assert.True(f.rd적색거래처.Checked)
        Finally
            Done(f)
        End Try
    End Sub

    ''' <summary>
    ''' The memo window the special-services menu opens (New XMEMO_editNew, Show) loads a new memo (its guard 20540
    ''' runs Load on True, 20544 the look): an empty body on the light-yellow base at full opacity, nothing to send
    ''' yet, and the user's ID at the head of its title.
    ''' </summary>
    <Fact>
    Public Sub 새_메모창은_빈_본문을_연노랑_바탕에_연다()
        ProgramStart.LogIn()
        Dim f As New XMEMO_editNew
        f.Show()
        Application.DoEvents()
        Try
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal("", f.tb본문.Text)
            Assert.Equal(Color.LightYellow, f.tb본문.BackColor)
            Assert.Equal(100, f.TrackBar1.Value)
            Assert.Equal(1.0, f.Opacity)
            Assert.False(f.bt전송.Enabled)
            Assert.StartsWith(config.xID, f.Text)
        Finally
            Done(f)
        End Try
    End Sub

End Class
