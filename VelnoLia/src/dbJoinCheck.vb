' Stand-in for the hosting server's recent-connection lookup: the hosting server is not reachable here,
' so the list stays empty and the window says so.
''' <summary>
''' DeskDbHosting opens it with tbDB명 set to the hosted database's name.
''' </summary>
Public Class dbJoinCheck
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbDB명 As System.Windows.Forms.Label
    Friend WithEvents tbDB명 As System.Windows.Forms.TextBox
    Friend WithEvents bt조회 As System.Windows.Forms.Button
    Friend WithEvents lst접속 As System.Windows.Forms.ListBox
    Friend WithEvents lb결과 As System.Windows.Forms.Label
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lbDB명 = New System.Windows.Forms.Label
        Me.tbDB명 = New System.Windows.Forms.TextBox
        Me.bt조회 = New System.Windows.Forms.Button
        Me.lst접속 = New System.Windows.Forms.ListBox
        Me.lb결과 = New System.Windows.Forms.Label
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lbDB명.Name = "lbDB명"
        Me.lbDB명.Location = New System.Drawing.Point(12, 15)
        Me.lbDB명.Size = New System.Drawing.Size(60, 18)
        Me.lbDB명.Text = "DB명"
        Me.Controls.Add(Me.lbDB명)
        Me.tbDB명.Name = "tbDB명"
        Me.tbDB명.Location = New System.Drawing.Point(76, 12)
        Me.tbDB명.Size = New System.Drawing.Size(200, 21)
        Me.Controls.Add(Me.tbDB명)
        Me.bt조회.Name = "bt조회"
        Me.bt조회.Location = New System.Drawing.Point(282, 10)
        Me.bt조회.Size = New System.Drawing.Size(60, 24)
        Me.bt조회.Text = "조회"
        Me.Controls.Add(Me.bt조회)
        Me.lst접속.Name = "lst접속"
        Me.lst접속.Location = New System.Drawing.Point(12, 40)
        Me.lst접속.Size = New System.Drawing.Size(330, 180)
        Me.Controls.Add(Me.lst접속)
        Me.lb결과.Name = "lb결과"
        Me.lb결과.Location = New System.Drawing.Point(12, 226)
        Me.lb결과.Size = New System.Drawing.Size(330, 18)
        Me.lb결과.Text = ""
        Me.Controls.Add(Me.lb결과)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Location = New System.Drawing.Point(262, 248)
        Me.bt닫기.Size = New System.Drawing.Size(80, 26)
        Me.bt닫기.Text = "닫기(&X)"
        Me.Controls.Add(Me.bt닫기)
        Me.CancelButton = Me.bt닫기
        Me.ClientSize = New System.Drawing.Size(354, 284)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "dbJoinCheck"
        Me.Text = "최근접속조회"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' The lookup runs as soon as the window is shown, so the list is reset before the user acts;
    ''' the 조회 button repeats it.
    ''' </summary>
    Private Sub dbJoinCheck_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        조회()
    End Sub

    Private Sub bt조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt조회.Click
        조회()
    End Sub

    ''' <summary>
    ''' Clears earlier entries and only reports in lb결과 that the hosting server cannot be reached,
    ''' so the list stays empty.
    ''' </summary>
    Private Sub 조회()
        lst접속.Items.Clear()
        lb결과.Text = "호스팅 서버에 연결할 수 없습니다."
    End Sub

    ''' <summary>
    ''' Esc reaches this too, because bt닫기 is the form's CancelButton.
    ''' </summary>
    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        Me.Close()
    End Sub
End Class
