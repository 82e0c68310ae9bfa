''' <summary>
''' The program's own browser window. WORK holds what to show: an http address is opened as it is;
''' the e-tax viewer passes "OLD;전송번호;출력번호" or "NEW;출력번호;사업자번호", which is only shown in the title.
''' Callers set WORK (or pass it to New) before the window is shown, because Load reads it.
''' </summary>
Public Class InterNet
    Inherits System.Windows.Forms.Form

    Public WORK As String = ""

    Friend WithEvents web As AxSHDocVw.AxWebBrowser
    Friend WithEvents lb상태 As System.Windows.Forms.Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal WORK As String)
        InitializeComponent()
        Me.WORK = WORK
    End Sub

    Private Sub InitializeComponent()
        Me.web = New AxSHDocVw.AxWebBrowser()
        Me.lb상태 = New System.Windows.Forms.Label
        CType(Me.web, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.web.Dock = System.Windows.Forms.DockStyle.Fill
        Me.web.Name = "web"
        Me.lb상태.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lb상태.Size = New System.Drawing.Size(1008, 18)
        Me.lb상태.Name = "lb상태"
        Me.ClientSize = New System.Drawing.Size(1008, 566)
        Me.Controls.Add(Me.web)
        Me.Controls.Add(Me.lb상태)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.KeyPreview = True
        Me.Name = "InterNet"
        Me.Text = "인터넷"
        CType(Me.web, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Private Sub InterNet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR <> 0 Then Me.BackColor = config.cfg가변창바탕색
        Dim 주소 As String = StrIF(WORK Is Nothing, "", WORK).Trim
        If 주소.StartsWith("http", StringComparison.OrdinalIgnoreCase) Then
            lb상태.Text = 주소
            web.Navigate(주소)
        ElseIf 주소 <> "" Then
            Me.Text = "인터넷 - " & 주소
        End If
    End Sub

    Private Sub web_NavigateError(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateErrorEvent) Handles web.NavigateError
        lb상태.Text = "연결할 수 없습니다: " & CStr(e.URL)
    End Sub

    Private Sub InterNet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
