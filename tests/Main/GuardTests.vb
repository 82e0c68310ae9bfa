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

End Class
