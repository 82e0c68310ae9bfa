''' <summary>
''' Asks what to do when a slip with the same number already exists. nResult: 1 enter anyway, 3 load the
''' existing slip, 0 cancel (also when the window is closed).
''' </summary>
Public Class Ask중복전표
    Inherits System.Windows.Forms.Form

    Public nResult As Integer = 0

    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents bt입력 As System.Windows.Forms.Button
    Friend WithEvents bt불러오기 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lb안내 = New System.Windows.Forms.Label
        Me.bt입력 = New System.Windows.Forms.Button
        Me.bt불러오기 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Location = New System.Drawing.Point(12, 12)
        Me.lb안내.Size = New System.Drawing.Size(396, 60)
        Me.lb안내.Text = ""
        Me.Controls.Add(Me.lb안내)
        Me.bt입력.Name = "bt입력"
        Me.bt입력.Location = New System.Drawing.Point(12, 84)
        Me.bt입력.Size = New System.Drawing.Size(124, 28)
        Me.bt입력.Text = "그래도 입력(&Y)"
        Me.Controls.Add(Me.bt입력)
        Me.bt불러오기.Name = "bt불러오기"
        Me.bt불러오기.Location = New System.Drawing.Point(142, 84)
        Me.bt불러오기.Size = New System.Drawing.Size(140, 28)
        Me.bt불러오기.Text = "기존전표 불러오기(&L)"
        Me.Controls.Add(Me.bt불러오기)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Location = New System.Drawing.Point(288, 84)
        Me.bt취소.Size = New System.Drawing.Size(120, 28)
        Me.bt취소.Text = "취소(&X)"
        Me.Controls.Add(Me.bt취소)
        Me.CancelButton = Me.bt취소
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New System.Drawing.Size(420, 124)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Ask중복전표"
        Me.Text = "중복전표"
        Me.ResumeLayout(False)
    End Sub

    Private Sub bt입력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt입력.Click
        ' The result is stored before Close, so it already holds the choice once the window has
        ' closed.
        nResult = 1 : Me.Close()
    End Sub

    Private Sub bt불러오기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt불러오기.Click
        nResult = 3 : Me.Close()
    End Sub

    ''' <summary>
    ''' CancelButton is bt취소, so pressing Escape also runs this handler and sets the cancel value.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        nResult = 0 : Me.Close()
    End Sub
End Class
