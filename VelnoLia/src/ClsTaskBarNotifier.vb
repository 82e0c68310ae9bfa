''' <summary>
''' The small notice window that clsTaskBarObj watches: a borderless window over the task bar
''' whose text line raises TextClick and whose other area raises the window's own Click. Its
''' resources are named VelnoLia.ClsTaskBarNotifier (see ClsTaskBarNotifier1).
''' </summary>
Public Class ClsTaskBarNotifier
    Inherits System.Windows.Forms.Form

    Public Event TextClick(ByVal sender As Object, ByVal e As System.EventArgs)

    Friend WithEvents lbText As System.Windows.Forms.Label

    Public Sub New()
        MyBase.New()
        Me.lbText = New System.Windows.Forms.Label
        Me.lbText.Location = New System.Drawing.Point(10, 30)
        Me.lbText.Size = New System.Drawing.Size(180, 60)
        Me.lbText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Controls.Add(Me.lbText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ClientSize = New System.Drawing.Size(200, 100)
    End Sub

    Private Sub lbText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbText.Click
        RaiseEvent TextClick(Me, e)
    End Sub

End Class
