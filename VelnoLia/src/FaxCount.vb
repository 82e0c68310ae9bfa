''' <summary>
''' Fax statistics: the number of faxes in table FAX for each month of dDATE, newest month first.
''' </summary>
Public Class FaxCount
    Inherits System.Windows.Forms.Form

    Friend WithEvents lv월별 As System.Windows.Forms.ListView
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lv월별 = New System.Windows.Forms.ListView
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lv월별.Name = "lv월별"
        Me.lv월별.Location = New System.Drawing.Point(12, 12)
        Me.lv월별.Size = New System.Drawing.Size(300, 300)
        Me.Controls.Add(Me.lv월별)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Location = New System.Drawing.Point(232, 320)
        Me.bt닫기.Size = New System.Drawing.Size(80, 26)
        Me.bt닫기.Text = "닫기(&X)"
        Me.Controls.Add(Me.bt닫기)
        Me.ClientSize = New System.Drawing.Size(324, 356)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "FaxCount"
        Me.Text = "팩스 전송 통계"
        Me.ResumeLayout(False)
    End Sub

    Private Sub FaxCount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR <> 0 Then Me.BackColor = config.cfg가변창바탕색
        lv월별.View = View.Details
        lv월별.Columns.Add("월", 140)
        lv월별.Columns.Add("매수", 120, HorizontalAlignment.Right)
        ' SortedDictionary keeps the month keys in ascending text order, so reversing them below
        ' puts the highest key first.
        Dim 월별 As New SortedDictionary(Of String, Integer)
        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        Try
            cn.Open()
            Dim cmd As OleDb.OleDbCommand = cn.CreateCommand
            cmd.CommandText = "SELECT dDATE FROM FAX"
            Dim rd As OleDb.OleDbDataReader = cmd.ExecuteReader
            While rd.Read
                ' A month is the first seven characters of dDATE's text; a null becomes empty and
                ' that row is skipped.
                Dim 월 As String = util.drLEFT(util.NullToStr(rd(0)), 7)
                If 월 = "" Then Continue While
                If 월별.ContainsKey(월) Then 월별(월) += 1 Else 월별(월) = 1
            End While
            rd.Close()
        Catch ex As Exception
            ' On failure the list still shows the months counted before the error.
            F에러리포트(ex.Message)
        Finally
            cn.Close()
        End Try
        For Each 월 As String In 월별.Keys.Reverse
            ' Counts are shown with thousands separators.
            lv월별.Items.Add(New ListViewItem(New String() {월, 월별(월).ToString("#,0")}))
        Next
    End Sub

    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        Me.Close()
    End Sub
End Class
