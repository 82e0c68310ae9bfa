''' <summary>
''' Edits the memo texts of receipts and estimates (SetInfo.MiniMemo, MiniMemo2): the caller puts
''' them into tbMemo and tbMemo2, shows the dialog, and keeps their texts when it closes with OK.
''' </summary>
Public Class fmMemo
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbMemo As System.Windows.Forms.TextBox
    Friend WithEvents tbMemo2 As System.Windows.Forms.TextBox
    Friend WithEvents btOk As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the modal dialog with OK, the result the caller checks before
    ''' keeping both texts.
    ''' </summary>
    Private Sub btOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOk.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Esc does the same, since btCancel is the form's CancelButton.
    ''' </summary>
    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub InitializeComponent()
        Me.tbMemo = New System.Windows.Forms.TextBox
        Me.tbMemo2 = New System.Windows.Forms.TextBox
        Me.btOk = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.tbMemo.Location = New System.Drawing.Point(12, 12)
        Me.tbMemo.Multiline = True
        Me.tbMemo.Name = "tbMemo"
        Me.tbMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbMemo.Size = New System.Drawing.Size(360, 120)
        Me.tbMemo.TabIndex = 0
        Me.tbMemo2.Location = New System.Drawing.Point(12, 138)
        Me.tbMemo2.Multiline = True
        Me.tbMemo2.Name = "tbMemo2"
        Me.tbMemo2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbMemo2.Size = New System.Drawing.Size(360, 120)
        Me.tbMemo2.TabIndex = 1
        Me.btOk.Location = New System.Drawing.Point(216, 266)
        Me.btOk.Name = "btOk"
        Me.btOk.Size = New System.Drawing.Size(75, 25)
        Me.btOk.TabIndex = 2
        Me.btOk.Text = "확인"
        Me.btCancel.Location = New System.Drawing.Point(297, 266)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(75, 25)
        Me.btCancel.TabIndex = 3
        Me.btCancel.Text = "취소"
        Me.CancelButton = Me.btCancel
        Me.ClientSize = New System.Drawing.Size(384, 303)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tbMemo, Me.tbMemo2, Me.btOk, Me.btCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmMemo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "메모"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
