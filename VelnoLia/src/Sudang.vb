''' <summary>
''' Names the payroll allowance (수당) items, one a line, kept under the "Sudang" setting with "│" between
''' them. OK saves and returns OK, and GitaForm then has the pay form rebuilt.
''' </summary>
Public Class Sudang
    Inherits System.Windows.Forms.Form

    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents tb항목 As System.Windows.Forms.TextBox
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lb안내 = New System.Windows.Forms.Label
        Me.tb항목 = New System.Windows.Forms.TextBox
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Location = New System.Drawing.Point(12, 12)
        Me.lb안내.Size = New System.Drawing.Size(300, 18)
        Me.lb안내.Text = "급여 수당 항목 (한 줄에 하나)"
        Me.Controls.Add(Me.lb안내)
        Me.tb항목.Name = "tb항목"
        Me.tb항목.Location = New System.Drawing.Point(12, 34)
        Me.tb항목.Size = New System.Drawing.Size(300, 240)
        Me.Controls.Add(Me.tb항목)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Location = New System.Drawing.Point(146, 282)
        Me.bt확인.Size = New System.Drawing.Size(80, 26)
        Me.bt확인.Text = "확인(&O)"
        Me.Controls.Add(Me.bt확인)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Location = New System.Drawing.Point(232, 282)
        Me.bt취소.Size = New System.Drawing.Size(80, 26)
        Me.bt취소.Text = "취소(&X)"
        Me.Controls.Add(Me.bt취소)
        Me.CancelButton = Me.bt취소
        Me.ClientSize = New System.Drawing.Size(324, 318)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Sudang"
        Me.Text = "급여 수당 항목"
        Me.ResumeLayout(False)
    End Sub

    Private Sub Sudang_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tb항목.Multiline = True
        tb항목.ScrollBars = ScrollBars.Vertical
        ' The stored "Sudang" text is split on "│" and rejoined with line breaks, so each saved
        ' item shows on its own line.
        tb항목.Text = String.Join(vbCrLf, util.cfgRead("Sudang", "", "").Split("│"c))
    End Sub

    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Dim a As New List(Of String)
        For Each s As String In tb항목.Lines
            ' Blank lines are dropped, and any "│" typed inside an item is removed so it cannot
            ' split the item when read back; for example, " 식│대 " is saved as "식대".
            If s.Trim <> "" Then a.Add(s.Trim.Replace("│", ""))
        Next
        util.cfg("Sudang", String.Join("│", a.ToArray))
        ' The items are saved before OK is set, so a caller that sees OK finds the new list
        ' already stored.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' Because bt취소 is the form's CancelButton, pressing Esc also reaches this handler.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
