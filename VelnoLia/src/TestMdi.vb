''' <summary>
''' Keeps one borderless child form filling the area beside an optional left panel. Load attaches
''' and shows it, and Resize recomputes its size. Two buttons show or hide the panel, then call the
''' Resize handler themselves, because the form's size does not change. A third button opens another
''' child.
''' </summary>
Public Class TestMdi

    ''' <summary>
    ''' Created with this form and reused for its whole lifetime.
    ''' </summary>
    Dim layoutForm1 As New Form15

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Panel1.Visible = True

        TestMdi_Resize(sender, e)
    End Sub

    Private Sub TestMdi_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed


    End Sub

    Private Sub TestMdi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        layoutForm1.MdiParent = Me
        layoutForm1.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        layoutForm1.Size = New Size(ClientSize.Width - Panel1.Width - 8, ClientSize.Height - MenuStrip1.Height - ToolStrip1.Height - 8)
        layoutForm1.Show()
    End Sub

    Private Sub TestMdi_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' With the designer sizes and the panel shown, width is 790-171-8=611 and height is
        ' 617-24-25-8=560.
        layoutForm1.Size = New Size(ClientSize.Width - util.IntIF(Panel1.Visible, Panel1.Width, 0) - 8, ClientSize.Height - MenuStrip1.Height - ToolStrip1.Height - 8)

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Panel1.Visible = False

        TestMdi_Resize(sender, e)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Each click creates and shows a new instance.
        Dim frm As New Form00
        frm.MdiParent = Me
        frm.Show()


    End Sub
End Class
