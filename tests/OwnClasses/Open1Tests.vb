Imports VelnoLia

''' <summary>
''' Issue 6's screens opened the way their callers open them, where a fault that stopped them was mended.
''' </summary>
Public Class Open1Tests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' The desk's windows open as the desk's menu opens them (util.F독립폼관리, a logged-in user): each loads without
    ''' an exception and is shown.
    ''' </summary>
    <Fact>
    Public Sub 데스크_메뉴의_창들이_열린다()
        ProgramStart.LogIn()
        Try
            For Each make As Func(Of Form) In New Func(Of Form)() {Function() New DeskTop, Function() New DeskUpdater(), Function() New Desk클라우드백업통합("")}
                Dim f As Form = util.F독립폼관리(make(), "", False, False)
                Application.DoEvents()
                Try
                    Assert.True(f.Visible, f.Name)
                    Assert.Empty(ProgramStart.Thrown)
                Finally
                    f.Close()
                    f.Dispose()
                End Try
            Next
        Finally
            ProgramStart.LogOut()
        End Try
    End Sub

    ''' <summary>Opens DeskFAQ as the service messenger's FAQ button does (modal, with its answer list) and acts on it.</summary>
    Private Sub OpenFAQ(ByVal user As Action(Of DeskFAQ))
        Dim dlg As New DeskFAQ()
        dlg.a메뉴모음 = New CL답변모음().QNA배열()
        ProgramStart.Answering(Function(f) f Is dlg, Sub(f)
                                                         user(dlg)
                                                         dlg.Close()
                                                     End Sub, Sub() dlg.ShowDialog())
    End Sub

    ''' <summary>
    ''' DeskFAQ keeps its sort choice and column widths under its layout key when it closes, and the next opening
    ''' shows them again.
    ''' </summary>
    <Fact>
    Public Sub FAQ창이_정렬과_열폭을_저장하고_다시_열면_그대로_보인다()
        ProgramStart.LogIn()
        Try
            OpenFAQ(Sub(f)
                        f.rd많이본글.Checked = True
                        f.fpS.Columns(1).Width = 120
                    End Sub)
            Dim sorted As Boolean, width As Single
            OpenFAQ(Sub(f)
                        sorted = f.rd많이본글.Checked
                        width = f.fpS.Columns(1).Width
                    End Sub)
            Assert.Empty(ProgramStart.Thrown)
            Assert.True(sorted)
            Assert.Equal(120.0F, width)
        Finally
            ProgramStart.LogOut()
        End Try
    End Sub

End Class
