Public Class XORDER매출등록
	Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.

    End Sub

    Public cGet As String
    Public c메시지 As String

    ''' <summary>
    ''' Becomes True only at the end of Load. Until then, the SelectedIndexChanged handler ignores
    ''' the change caused by restoring the saved index, so only the user's later choices are written
    ''' back.
    ''' </summary>
    Dim mf로드끝 As Boolean

    '*********************************************************************
    Private Sub XORDER매출등록_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR = 0 Then '기본값 
            Me.BackColor = System.Drawing.SystemColors.Control
        End If
        ' The stored setting is converted to an integer and used as the drop-down position. The
        ' list holds two items, so the value must be 0, 1 or -1 for the assignment to succeed.
        Me.cb본지이동.SelectedIndex = Convert.ToInt32(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE21A), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE232), ""))

        Me.mf로드끝 = True
    End Sub

    '*********************************************************************
    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        ' On a modally shown dialog, setting DialogResult closes it and returns OK to ShowDialog's
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    '*********************************************************************
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' Cancel leaves the caller an empty cGet.
        Me.cGet = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    '*********************************************************************
    Private Sub XORDER매출등록_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Keys pressed in child controls reach this handler only after the timer turns KeyPreview
        ' on.
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                bt확인_Click(sender, e)
                Return
            Case Windows.Forms.Keys.Escape
                bt취소_Click(sender, e)
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Runs once, because it disables the timer. It hides the dummy button that held the first
    ''' focus and enables KeyPreview.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'bt더미(바둑이포커스)를 보이지않게
        Me.bt더미.Visible = False
        Me.Timer1.Enabled = False
        Me.KeyPreview = True
    End Sub

    Private Sub cb본지이동_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb본지이동.SelectedIndexChanged
        If Me.mf로드끝 = False Then Exit Sub
        util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(&H3AE238), util.PSTR(Me.cb본지이동.SelectedIndex))
    End Sub
End Class
