Namespace My
    ' The start: the compiler supplies My.Application and its Main; the project names its main form here.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.VelnoLia.LOGO2015
        End Sub
    End Class
End Namespace
