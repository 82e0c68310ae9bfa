''' <summary>
''' Opened by Initial when the base settings cannot be read from the database: edits the database settings
''' that Initial reads at start (DB kind "DB", folder "DBDIR", source "DBAS"); the caller reloads them after.
''' </summary>
Public Class DB정보입력
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbDB As System.Windows.Forms.Label
    Friend WithEvents tbDB As System.Windows.Forms.TextBox
    Friend WithEvents lbDBDIR As System.Windows.Forms.Label
    Friend WithEvents tbDBDIR As System.Windows.Forms.TextBox
    Friend WithEvents bt폴더 As System.Windows.Forms.Button
    Friend WithEvents lbDBAS As System.Windows.Forms.Label
    Friend WithEvents tbDBAS As System.Windows.Forms.TextBox
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lbDB = New System.Windows.Forms.Label
        Me.tbDB = New System.Windows.Forms.TextBox
        Me.lbDBDIR = New System.Windows.Forms.Label
        Me.tbDBDIR = New System.Windows.Forms.TextBox
        Me.bt폴더 = New System.Windows.Forms.Button
        Me.lbDBAS = New System.Windows.Forms.Label
        Me.tbDBAS = New System.Windows.Forms.TextBox
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lbDB.Name = "lbDB"
        Me.lbDB.Location = New System.Drawing.Point(12, 15)
        Me.lbDB.Size = New System.Drawing.Size(80, 18)
        Me.lbDB.Text = "DB 종류"
        Me.Controls.Add(Me.lbDB)
        Me.tbDB.Name = "tbDB"
        Me.tbDB.Location = New System.Drawing.Point(96, 12)
        Me.tbDB.Size = New System.Drawing.Size(260, 21)
        Me.Controls.Add(Me.tbDB)
        Me.lbDBDIR.Name = "lbDBDIR"
        Me.lbDBDIR.Location = New System.Drawing.Point(12, 43)
        Me.lbDBDIR.Size = New System.Drawing.Size(80, 18)
        Me.lbDBDIR.Text = "DB 폴더"
        Me.Controls.Add(Me.lbDBDIR)
        Me.tbDBDIR.Name = "tbDBDIR"
        Me.tbDBDIR.Location = New System.Drawing.Point(96, 40)
        Me.tbDBDIR.Size = New System.Drawing.Size(200, 21)
        Me.Controls.Add(Me.tbDBDIR)
        Me.bt폴더.Name = "bt폴더"
        Me.bt폴더.Location = New System.Drawing.Point(302, 38)
        Me.bt폴더.Size = New System.Drawing.Size(54, 24)
        Me.bt폴더.Text = "찾기"
        Me.Controls.Add(Me.bt폴더)
        Me.lbDBAS.Name = "lbDBAS"
        Me.lbDBAS.Location = New System.Drawing.Point(12, 71)
        Me.lbDBAS.Size = New System.Drawing.Size(80, 18)
        Me.lbDBAS.Text = "DB 소스"
        Me.Controls.Add(Me.lbDBAS)
        Me.tbDBAS.Name = "tbDBAS"
        Me.tbDBAS.Location = New System.Drawing.Point(96, 68)
        Me.tbDBAS.Size = New System.Drawing.Size(260, 21)
        Me.Controls.Add(Me.tbDBAS)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Location = New System.Drawing.Point(190, 100)
        Me.bt저장.Size = New System.Drawing.Size(80, 26)
        Me.bt저장.Text = "저장(&S)"
        Me.Controls.Add(Me.bt저장)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Location = New System.Drawing.Point(276, 100)
        Me.bt취소.Size = New System.Drawing.Size(80, 26)
        Me.bt취소.Text = "취소(&X)"
        Me.Controls.Add(Me.bt취소)
        Me.CancelButton = Me.bt취소
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New System.Drawing.Size(368, 136)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "DB정보입력"
        Me.Text = "DB 정보 입력"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Fills the three boxes with the values currently stored under DB, DBDIR and DBAS, so the user
    ''' edits them rather than typing them again.
    ''' </summary>
    Private Sub DB정보입력_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbDB.Text = util.cfgRead("DB", "", "")
        tbDBDIR.Text = util.cfgRead("DBDIR", "", "")
        tbDBAS.Text = util.cfgRead("DBAS", "", "")
    End Sub

    Private Sub bt폴더_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt폴더.Click
        Using f As New FolderBrowserDialog
            ' A cancelled folder dialog leaves whatever path is already in the box.
            If f.ShowDialog = DialogResult.OK Then tbDBDIR.Text = f.SelectedPath
        End Using
    End Sub

    Private Sub bt저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' Each value is trimmed before it is stored, and a blank box stores an empty setting.
        util.cfg("DB", tbDB.Text.Trim)
        util.cfg("DBDIR", tbDBDIR.Text.Trim)
        util.cfg("DBAS", tbDBAS.Text.Trim)
        ' Setting DialogResult lets the caller tell a save from a cancel.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' The form's CancelButton is this button, so Esc also reaches this handler, and nothing is
        ' written.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
