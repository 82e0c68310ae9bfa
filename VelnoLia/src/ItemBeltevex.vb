''' <summary>
''' The item ranking screen of the menu registry, sibling of GurBeltevex (the customer ranking). Only the
''' window is here: the ranking query is not written, since the item columns of the daily tables it would
''' read are in no source; the list stays empty.
''' </summary>
Public Class ItemBeltevex
    Inherits System.Windows.Forms.Form

    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt조회 As System.Windows.Forms.Button
    Friend WithEvents lv순위 As System.Windows.Forms.ListView
    Friend WithEvents lb결과 As System.Windows.Forms.Label
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.bt조회 = New System.Windows.Forms.Button
        Me.lv순위 = New System.Windows.Forms.ListView
        Me.lb결과 = New System.Windows.Forms.Label
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.dt1.Name = "dt1"
        Me.dt1.Location = New System.Drawing.Point(12, 12)
        Me.dt1.Size = New System.Drawing.Size(120, 21)
        Me.Controls.Add(Me.dt1)
        Me.dt2.Name = "dt2"
        Me.dt2.Location = New System.Drawing.Point(140, 12)
        Me.dt2.Size = New System.Drawing.Size(120, 21)
        Me.Controls.Add(Me.dt2)
        Me.bt조회.Name = "bt조회"
        Me.bt조회.Location = New System.Drawing.Point(266, 10)
        Me.bt조회.Size = New System.Drawing.Size(60, 24)
        Me.bt조회.Text = "조회"
        Me.Controls.Add(Me.bt조회)
        Me.lv순위.Name = "lv순위"
        Me.lv순위.Location = New System.Drawing.Point(12, 42)
        Me.lv순위.Size = New System.Drawing.Size(600, 380)
        Me.Controls.Add(Me.lv순위)
        Me.lb결과.Name = "lb결과"
        Me.lb결과.Location = New System.Drawing.Point(12, 428)
        Me.lb결과.Size = New System.Drawing.Size(500, 18)
        Me.lb결과.Text = ""
        Me.Controls.Add(Me.lb결과)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Location = New System.Drawing.Point(532, 426)
        Me.bt닫기.Size = New System.Drawing.Size(80, 26)
        Me.bt닫기.Text = "닫기(&X)"
        Me.Controls.Add(Me.bt닫기)
        Me.CancelButton = Me.bt닫기
        Me.ClientSize = New System.Drawing.Size(624, 462)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "ItemBeltevex"
        Me.Text = "품목 순위"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' The background colour changes only when cfgFCOLOR is nonzero. Details view is needed for the
    ''' five column headers to show, and quantity and amount are right-aligned.
    ''' </summary>
    Private Sub ItemBeltevex_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR <> 0 Then Me.BackColor = config.cfg가변창바탕색
        lv순위.View = View.Details
        lv순위.Columns.Add("순위", 60)
        lv순위.Columns.Add("품목코드", 90)
        lv순위.Columns.Add("품목명", 250)
        lv순위.Columns.Add("수량", 90, HorizontalAlignment.Right)
        lv순위.Columns.Add("금액", 100, HorizontalAlignment.Right)
    End Sub

    ''' <summary>
    ''' Each click empties the list before setting the result label, so rows from an earlier click
    ''' never remain.
    ''' </summary>
    Private Sub bt조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt조회.Click
        lv순위.Items.Clear()
        lb결과.Text = "품목 순위 조회는 아직 없습니다."
    End Sub

    ''' <summary>
    ''' The form's CancelButton points at this button, so pressing Escape also runs this handler and
    ''' closes the form.
    ''' </summary>
    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        Me.Close()
    End Sub
End Class
