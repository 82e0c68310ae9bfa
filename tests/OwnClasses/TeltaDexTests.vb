Imports VelnoLia

''' <summary>
''' The bank transfer screen (DeskTeltaDex10), opened as DeskTeltaDex's transfer button opens it: the holder lookup
''' writes its request to a file in the InternetBanking folder, and the poll reads the bot's answer from its result file.
''' </summary>
Public Class TeltaDexTests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    <Fact>
    Public Sub 예금주조회는_요청파일을_쓰고_결과파일의_예금주를_보인다()
        Dim folder As String = IO.Path.Combine(Application.StartupPath, "InternetBanking", "Result")
        IO.Directory.CreateDirectory(folder)
        ProgramStart.LogIn()
        Dim f As DeskTeltaDex10 = CType(util.F독립폼관리(New DeskTeltaDex10(), "", False, False), DeskTeltaDex10)
        Application.DoEvents()
        Try
            Dim path = Function(name As String) CStr(GetType(DeskTeltaDex10).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
            f.tb예금주계좌.Text = "1002-123-456789"
            Try
                f.bt예금주.PerformClick()
            Catch ex As ComponentModel.Win32Exception
                ' The bot (JsonAldavelBot.jar) is not here, so starting it fails after the request is written.
            End Try
            Assert.Contains("'2' : '1002-123-456789'", IO.File.ReadAllText(path("s입력폴더")))
            IO.File.WriteAllText(path("s결과폴더"), "{""data"" : ""홍길동""}")
            GetType(DeskTeltaDex10).GetMethod("tm결과찾기_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
            Assert.Equal("홍길동", f.lb예금주.Text)
        Finally
            ProgramStart.Done(f)
            IO.Directory.Delete(IO.Path.GetDirectoryName(folder), True)
        End Try
    End Sub

End Class
