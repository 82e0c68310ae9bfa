''' <summary>
''' Chooses the price method (단가처리법) that slips use: the list is config.a단가처리법 and the choice is kept
''' 1-based under the "단가처리법" setting. F로딩초기화 fills the list and lb현재상태 without showing the form, so
''' POSutil.POS단가처리법 can read the current method's text.
''' </summary>
Public Class frm단가처리법
    Inherits System.Windows.Forms.Form

    Friend WithEvents lb현재상태 As System.Windows.Forms.Label
    Friend WithEvents lst단가처리법 As System.Windows.Forms.ListBox
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lb현재상태 = New System.Windows.Forms.Label
        Me.lst단가처리법 = New System.Windows.Forms.ListBox
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb현재상태.Name = "lb현재상태"
        Me.lb현재상태.Location = New System.Drawing.Point(12, 12)
        Me.lb현재상태.Size = New System.Drawing.Size(460, 20)
        Me.lb현재상태.Text = ""
        Me.Controls.Add(Me.lb현재상태)
        Me.lst단가처리법.Name = "lst단가처리법"
        Me.lst단가처리법.Location = New System.Drawing.Point(12, 40)
        Me.lst단가처리법.Size = New System.Drawing.Size(460, 300)
        Me.Controls.Add(Me.lst단가처리법)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Location = New System.Drawing.Point(300, 350)
        Me.bt확인.Size = New System.Drawing.Size(80, 26)
        Me.bt확인.Text = "확인(&O)"
        Me.Controls.Add(Me.bt확인)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Location = New System.Drawing.Point(392, 350)
        Me.bt취소.Size = New System.Drawing.Size(80, 26)
        Me.bt취소.Text = "취소(&X)"
        Me.Controls.Add(Me.bt취소)
        Me.ClientSize = New System.Drawing.Size(484, 388)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm단가처리법"
        Me.Text = "단가처리법"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frm단가처리법_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR <> 0 Then Me.BackColor = config.cfg가변창바탕색
        F로딩초기화()
    End Sub

    ''' <summary>
    ''' Fills the list from config.a단가처리법 and selects the stored method; a stored value outside 1 to the
    ''' list length selects nothing and lb현재상태 says so.
    ''' </summary>
    Public Sub F로딩초기화()
        lst단가처리법.Items.Clear()
        If config.a단가처리법 Is Nothing Then
            lb현재상태.Text = "현재 단가처리법: 미지정"
            Exit Sub
        End If
        lst단가처리법.Items.AddRange(config.a단가처리법)
        Dim n As Integer = CInt(util.cfg숫자("단가처리법", "1", ""))
        If n >= 1 AndAlso n <= config.a단가처리법.Length Then
            lst단가처리법.SelectedIndex = n - 1
            lb현재상태.Text = "현재 단가처리법: " & config.a단가처리법(n - 1).Trim
        Else
            lb현재상태.Text = "현재 단가처리법: 미지정"
        End If
    End Sub

    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click
        If lst단가처리법.SelectedIndex < 0 Then Exit Sub
        util.cfg("단가처리법", CStr(lst단가처리법.SelectedIndex + 1))
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
