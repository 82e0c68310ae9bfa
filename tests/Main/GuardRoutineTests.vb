Imports VelnoLia

''' <summary>
''' Routines whose guard answers True, so their code runs as written, opened the way their callers open them
''' (a logged-in user, separate windows).
''' </summary>
Public Class GuardRoutineTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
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
