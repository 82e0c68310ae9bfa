''' <summary>
''' The page preview that fmChkPrtGyunjuk opens for its print document: the document's pages in a
''' PrintPreviewControl, one page at a time, with buttons for the previous and next page, printing
''' and closing.
''' </summary>
Public Class fmPreviewPages
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The document shown in the preview and printed by bt인쇄; it is set once, in the constructor.
    ''' </summary>
    Private mDoc As System.Drawing.Printing.PrintDocument

    Friend WithEvents ppv As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents pnl As System.Windows.Forms.Panel
    Friend WithEvents bt이전 As System.Windows.Forms.Button
    Friend WithEvents bt다음 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New(ByVal doc As System.Drawing.Printing.PrintDocument)
        mDoc = doc
        InitializeComponent()
        ' Assigned after InitializeComponent, because ppv is only created there.
        ppv.Document = mDoc
    End Sub

    Private Sub InitializeComponent()
        Me.ppv = New System.Windows.Forms.PrintPreviewControl
        Me.pnl = New System.Windows.Forms.Panel
        Me.bt이전 = New System.Windows.Forms.Button
        Me.bt다음 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.pnl.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl
        '
        Me.pnl.Controls.Add(Me.bt이전)
        Me.pnl.Controls.Add(Me.bt다음)
        Me.pnl.Controls.Add(Me.bt인쇄)
        Me.pnl.Controls.Add(Me.bt닫기)
        Me.pnl.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl.Height = 36
        Me.pnl.Name = "pnl"
        '
        'bt이전
        '
        Me.bt이전.Location = New System.Drawing.Point(6, 6)
        Me.bt이전.Size = New System.Drawing.Size(75, 24)
        Me.bt이전.Name = "bt이전"
        Me.bt이전.Text = "이전"
        '
        'bt다음
        '
        Me.bt다음.Location = New System.Drawing.Point(86, 6)
        Me.bt다음.Size = New System.Drawing.Size(75, 24)
        Me.bt다음.Name = "bt다음"
        Me.bt다음.Text = "다음"
        '
        'bt인쇄
        '
        Me.bt인쇄.Location = New System.Drawing.Point(176, 6)
        Me.bt인쇄.Size = New System.Drawing.Size(75, 24)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Text = "인쇄"
        '
        'bt닫기
        '
        Me.bt닫기.Location = New System.Drawing.Point(256, 6)
        Me.bt닫기.Size = New System.Drawing.Size(75, 24)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Text = "닫기"
        '
        'ppv
        '
        Me.ppv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ppv.Name = "ppv"
        Me.ppv.Zoom = 1.0R
        '
        'fmPreviewPages
        '
        Me.ClientSize = New System.Drawing.Size(860, 700)
        Me.Controls.Add(Me.ppv)
        Me.Controls.Add(Me.pnl)
        Me.Name = "fmPreviewPages"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "미리보기"
        Me.pnl.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Private Sub bt이전_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt이전.Click
        ' StartPage is 0-based, so this stops at the first page.
        If ppv.StartPage > 0 Then ppv.StartPage -= 1
    End Sub

    Private Sub bt다음_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt다음.Click
        ppv.StartPage += 1
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        ' Print runs the document's page events again to print, rather than reusing the preview
        ' images.
        mDoc.Print()
    End Sub

    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        Me.Close()
    End Sub
End Class
