''' <summary>
''' Promissory notes (어음) of table eumTBL. From the menu it lists every note; InGum opens it with
''' p검색어음번호 to pick a note by number (the chosen number is handed back in p검색어음번호) or with p수정코드,
''' a slip number, to edit that slip's note. Due date, face amount and memo of the selected note are saved
''' back by its number.
''' </summary>
Public Class XEM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Defaults to main-menu mode; a caller sets it to False before showing the form to get picker
    ''' mode, which shows 확인 and lets 확인 or a double-click return a note.
    ''' </summary>
    Public p메인메뉴실행 As Boolean = True
    Public p검색어음번호 As String = ""
    ''' <summary>
    ''' F읽기 checks this before p검색어음번호, so any value above 0 filters by slip and ignores the search
    ''' number.
    ''' </summary>
    Public p수정코드 As Integer
    Private dt As DataTable

    Friend WithEvents dg어음 As System.Windows.Forms.DataGridView
    Friend WithEvents lb만기일 As System.Windows.Forms.Label
    Friend WithEvents tb만기일 As System.Windows.Forms.TextBox
    Friend WithEvents lb액면금 As System.Windows.Forms.Label
    Friend WithEvents tb액면금 As System.Windows.Forms.TextBox
    Friend WithEvents lb적요 As System.Windows.Forms.Label
    Friend WithEvents tb적요 As System.Windows.Forms.TextBox
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.dg어음 = New System.Windows.Forms.DataGridView
        Me.lb만기일 = New System.Windows.Forms.Label
        Me.tb만기일 = New System.Windows.Forms.TextBox
        Me.lb액면금 = New System.Windows.Forms.Label
        Me.tb액면금 = New System.Windows.Forms.TextBox
        Me.lb적요 = New System.Windows.Forms.Label
        Me.tb적요 = New System.Windows.Forms.TextBox
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.dg어음.Name = "dg어음"
        Me.dg어음.Location = New System.Drawing.Point(12, 12)
        Me.dg어음.Size = New System.Drawing.Size(600, 300)
        Me.Controls.Add(Me.dg어음)
        Me.lb만기일.Name = "lb만기일"
        Me.lb만기일.Location = New System.Drawing.Point(12, 323)
        Me.lb만기일.Size = New System.Drawing.Size(50, 18)
        Me.lb만기일.Text = "만기일"
        Me.Controls.Add(Me.lb만기일)
        Me.tb만기일.Name = "tb만기일"
        Me.tb만기일.Location = New System.Drawing.Point(64, 320)
        Me.tb만기일.Size = New System.Drawing.Size(100, 21)
        Me.Controls.Add(Me.tb만기일)
        Me.lb액면금.Name = "lb액면금"
        Me.lb액면금.Location = New System.Drawing.Point(172, 323)
        Me.lb액면금.Size = New System.Drawing.Size(50, 18)
        Me.lb액면금.Text = "액면금"
        Me.Controls.Add(Me.lb액면금)
        Me.tb액면금.Name = "tb액면금"
        Me.tb액면금.Location = New System.Drawing.Point(224, 320)
        Me.tb액면금.Size = New System.Drawing.Size(110, 21)
        Me.Controls.Add(Me.tb액면금)
        Me.lb적요.Name = "lb적요"
        Me.lb적요.Location = New System.Drawing.Point(342, 323)
        Me.lb적요.Size = New System.Drawing.Size(40, 18)
        Me.lb적요.Text = "적요"
        Me.Controls.Add(Me.lb적요)
        Me.tb적요.Name = "tb적요"
        Me.tb적요.Location = New System.Drawing.Point(384, 320)
        Me.tb적요.Size = New System.Drawing.Size(228, 21)
        Me.Controls.Add(Me.tb적요)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Location = New System.Drawing.Point(360, 352)
        Me.bt저장.Size = New System.Drawing.Size(80, 26)
        Me.bt저장.Text = "저장(&S)"
        Me.Controls.Add(Me.bt저장)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Location = New System.Drawing.Point(446, 352)
        Me.bt확인.Size = New System.Drawing.Size(80, 26)
        Me.bt확인.Text = "확인(&O)"
        Me.Controls.Add(Me.bt확인)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Location = New System.Drawing.Point(532, 352)
        Me.bt닫기.Size = New System.Drawing.Size(80, 26)
        Me.bt닫기.Text = "닫기(&X)"
        Me.Controls.Add(Me.bt닫기)
        Me.CancelButton = Me.bt닫기
        Me.ClientSize = New System.Drawing.Size(624, 390)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "XEM"
        Me.Text = "어음"
        Me.ResumeLayout(False)
    End Sub

    Private Sub XEM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR <> 0 Then Me.BackColor = config.cfg가변창바탕색
        dg어음.ReadOnly = True
        dg어음.AllowUserToAddRows = False
        dg어음.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dg어음.MultiSelect = False
        ' Read once at load, so the mode flag must be set before the form is shown.
        bt확인.Visible = Not p메인메뉴실행
        F읽기()
    End Sub

    Private Sub F읽기()
        Dim q As String = "SELECT 번호, 종류, 전표일자, 전표번호, 액면금, 만기일, 적요 FROM eumTBL"
        Dim da As New OleDb.OleDbDataAdapter("", config.ConnStr)
        ' With p수정코드 0 and an empty p검색어음번호, no WHERE is added and every note is listed.
        If p수정코드 > 0 Then
            q &= " WHERE 전표번호 = ?"
            da.SelectCommand.Parameters.AddWithValue("@전표번호", p수정코드)
        ElseIf p검색어음번호 <> "" Then
            q &= " WHERE 번호 LIKE ?"
            ' A prefix match: a search number of "12" also finds "123" and "12-A".
            da.SelectCommand.Parameters.AddWithValue("@번호", p검색어음번호 & "%")
        End If
        ' ORDER BY goes on after any WHERE, so both filtered and full lists sort by due date.
        da.SelectCommand.CommandText = q & " ORDER BY 만기일"
        dt = New DataTable
        Try
            da.Fill(dt)
        Catch ex As Exception
            ' On failure the error is only reported and the grid is bound to whatever dt holds.
            F에러리포트(ex.Message)
        End Try
        dg어음.DataSource = dt
    End Sub

    Private Function 선택행() As DataRow
        ' Returns Nothing when there is no current row or the row is not backed by a DataRowView.
        If dg어음.CurrentRow Is Nothing OrElse Not TypeOf dg어음.CurrentRow.DataBoundItem Is DataRowView Then Return Nothing
        Return CType(dg어음.CurrentRow.DataBoundItem, DataRowView).Row
    End Function

    Private Sub dg어음_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg어음.SelectionChanged
        Dim r As DataRow = 선택행()
        ' With no row the boxes keep their previous text.
        If r Is Nothing Then Exit Sub
        tb만기일.Text = util.NullToStr(r("만기일"))
        tb액면금.Text = util.NullToNum(r("액면금")).ToString
        tb적요.Text = util.NullToStr(r("적요"))
    End Sub

    Private Sub bt저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Dim r As DataRow = 선택행()
        If r Is Nothing Then Exit Sub
        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        Try
            cn.Open()
            Dim cmd As OleDb.OleDbCommand = cn.CreateCommand
            cmd.CommandText = "UPDATE eumTBL SET 만기일=?, 액면금=?, 적요=? WHERE 번호=?"
            cmd.Parameters.AddWithValue("@만기일", tb만기일.Text.Trim)
            cmd.Parameters.AddWithValue("@액면금", util.drVAL(tb액면금.Text, True))
            cmd.Parameters.AddWithValue("@적요", tb적요.Text.Trim)
            ' The note number comes from the row selected at save time, not from the boxes.
            cmd.Parameters.AddWithValue("@번호", util.NullToStr(r("번호")))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            F에러리포트(ex.Message)
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            ' The Finally block still closes the connection, and the list is not reloaded after a
            ' failure.
            Exit Sub
        Finally
            cn.Close()
        End Try
        F읽기()
    End Sub

    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click, dg어음.DoubleClick
        ' The grid's double-click also lands here, so main-menu mode must do nothing.
        If p메인메뉴실행 Then Exit Sub
        Dim r As DataRow = 선택행()
        ' With no row selected, p검색어음번호 keeps the value it came in with, and OK is still returned.
        If r IsNot Nothing Then p검색어음번호 = util.NullToStr(r("번호"))
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        Me.Close()
    End Sub
End Class
