''' <summary>
''' Edits one employee (사원) row of table SA, found by CODE. c작업 "조회" opens it read-only. DbAppend adds a
''' row with the given name first and returns its CODE, so the callers then open the editor on that code and
''' delete the row themselves when the user does not press OK.
''' </summary>
Public Class SAGTnew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Job name shown in the caption; the value "조회" switches Load into read-only mode.
    ''' </summary>
    Public c작업 As String = ""
    ''' <summary>
    ''' CODE of the SA row that Load reads and the save button updates.
    ''' </summary>
    Public c사원코드 As Integer
    ''' <summary>Name and CODE2 as saved; MainUt reads them back after OK.</summary>
    Public c사원 As String = ""
    Public c관리코드 As String = ""

    Friend WithEvents lb이름 As System.Windows.Forms.Label
    Friend WithEvents tb이름 As System.Windows.Forms.TextBox
    Friend WithEvents lb코드 As System.Windows.Forms.Label
    Friend WithEvents tb코드 As System.Windows.Forms.TextBox
    Friend WithEvents lb부서 As System.Windows.Forms.Label
    Friend WithEvents tb부서 As System.Windows.Forms.TextBox
    Friend WithEvents lb전화 As System.Windows.Forms.Label
    Friend WithEvents tb전화 As System.Windows.Forms.TextBox
    Friend WithEvents lb휴대폰 As System.Windows.Forms.Label
    Friend WithEvents tb휴대폰 As System.Windows.Forms.TextBox
    Friend WithEvents lb우편번호 As System.Windows.Forms.Label
    Friend WithEvents tb우편번호 As System.Windows.Forms.TextBox
    Friend WithEvents lb주소 As System.Windows.Forms.Label
    Friend WithEvents tb주소 As System.Windows.Forms.TextBox
    Friend WithEvents lb입사일 As System.Windows.Forms.Label
    Friend WithEvents tb입사일 As System.Windows.Forms.TextBox
    Friend WithEvents lb비고 As System.Windows.Forms.Label
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.lb이름 = New System.Windows.Forms.Label
        Me.tb이름 = New System.Windows.Forms.TextBox
        Me.lb코드 = New System.Windows.Forms.Label
        Me.tb코드 = New System.Windows.Forms.TextBox
        Me.lb부서 = New System.Windows.Forms.Label
        Me.tb부서 = New System.Windows.Forms.TextBox
        Me.lb전화 = New System.Windows.Forms.Label
        Me.tb전화 = New System.Windows.Forms.TextBox
        Me.lb휴대폰 = New System.Windows.Forms.Label
        Me.tb휴대폰 = New System.Windows.Forms.TextBox
        Me.lb우편번호 = New System.Windows.Forms.Label
        Me.tb우편번호 = New System.Windows.Forms.TextBox
        Me.lb주소 = New System.Windows.Forms.Label
        Me.tb주소 = New System.Windows.Forms.TextBox
        Me.lb입사일 = New System.Windows.Forms.Label
        Me.tb입사일 = New System.Windows.Forms.TextBox
        Me.lb비고 = New System.Windows.Forms.Label
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb이름.Name = "lb이름"
        Me.lb이름.Location = New System.Drawing.Point(12, 15)
        Me.lb이름.Size = New System.Drawing.Size(80, 18)
        Me.lb이름.Text = "이름"
        Me.Controls.Add(Me.lb이름)
        Me.tb이름.Name = "tb이름"
        Me.tb이름.Location = New System.Drawing.Point(96, 12)
        Me.tb이름.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb이름)
        Me.lb코드.Name = "lb코드"
        Me.lb코드.Location = New System.Drawing.Point(12, 43)
        Me.lb코드.Size = New System.Drawing.Size(80, 18)
        Me.lb코드.Text = "코드"
        Me.Controls.Add(Me.lb코드)
        Me.tb코드.Name = "tb코드"
        Me.tb코드.Location = New System.Drawing.Point(96, 40)
        Me.tb코드.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb코드)
        Me.lb부서.Name = "lb부서"
        Me.lb부서.Location = New System.Drawing.Point(12, 71)
        Me.lb부서.Size = New System.Drawing.Size(80, 18)
        Me.lb부서.Text = "부서"
        Me.Controls.Add(Me.lb부서)
        Me.tb부서.Name = "tb부서"
        Me.tb부서.Location = New System.Drawing.Point(96, 68)
        Me.tb부서.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb부서)
        Me.lb전화.Name = "lb전화"
        Me.lb전화.Location = New System.Drawing.Point(12, 99)
        Me.lb전화.Size = New System.Drawing.Size(80, 18)
        Me.lb전화.Text = "전화"
        Me.Controls.Add(Me.lb전화)
        Me.tb전화.Name = "tb전화"
        Me.tb전화.Location = New System.Drawing.Point(96, 96)
        Me.tb전화.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb전화)
        Me.lb휴대폰.Name = "lb휴대폰"
        Me.lb휴대폰.Location = New System.Drawing.Point(12, 127)
        Me.lb휴대폰.Size = New System.Drawing.Size(80, 18)
        Me.lb휴대폰.Text = "휴대폰"
        Me.Controls.Add(Me.lb휴대폰)
        Me.tb휴대폰.Name = "tb휴대폰"
        Me.tb휴대폰.Location = New System.Drawing.Point(96, 124)
        Me.tb휴대폰.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb휴대폰)
        Me.lb우편번호.Name = "lb우편번호"
        Me.lb우편번호.Location = New System.Drawing.Point(12, 155)
        Me.lb우편번호.Size = New System.Drawing.Size(80, 18)
        Me.lb우편번호.Text = "우편번호"
        Me.Controls.Add(Me.lb우편번호)
        Me.tb우편번호.Name = "tb우편번호"
        Me.tb우편번호.Location = New System.Drawing.Point(96, 152)
        Me.tb우편번호.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb우편번호)
        Me.lb주소.Name = "lb주소"
        Me.lb주소.Location = New System.Drawing.Point(12, 183)
        Me.lb주소.Size = New System.Drawing.Size(80, 18)
        Me.lb주소.Text = "주소"
        Me.Controls.Add(Me.lb주소)
        Me.tb주소.Name = "tb주소"
        Me.tb주소.Location = New System.Drawing.Point(96, 180)
        Me.tb주소.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb주소)
        Me.lb입사일.Name = "lb입사일"
        Me.lb입사일.Location = New System.Drawing.Point(12, 211)
        Me.lb입사일.Size = New System.Drawing.Size(80, 18)
        Me.lb입사일.Text = "입사일"
        Me.Controls.Add(Me.lb입사일)
        Me.tb입사일.Name = "tb입사일"
        Me.tb입사일.Location = New System.Drawing.Point(96, 208)
        Me.tb입사일.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb입사일)
        Me.lb비고.Name = "lb비고"
        Me.lb비고.Location = New System.Drawing.Point(12, 239)
        Me.lb비고.Size = New System.Drawing.Size(80, 18)
        Me.lb비고.Text = "비고"
        Me.Controls.Add(Me.lb비고)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Location = New System.Drawing.Point(96, 236)
        Me.tb비고.Size = New System.Drawing.Size(300, 21)
        Me.Controls.Add(Me.tb비고)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Location = New System.Drawing.Point(230, 270)
        Me.bt저장.Size = New System.Drawing.Size(80, 26)
        Me.bt저장.Text = "저장(&S)"
        Me.Controls.Add(Me.bt저장)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Location = New System.Drawing.Point(316, 270)
        Me.bt취소.Size = New System.Drawing.Size(80, 26)
        Me.bt취소.Text = "취소(&X)"
        Me.Controls.Add(Me.bt취소)
        Me.CancelButton = Me.bt취소
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.ClientSize = New System.Drawing.Size(408, 306)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "SAGTnew"
        Me.Text = "사원"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Only stores the job and the CODE. The row is read later, in Load, so both must be set before
    ''' the form is shown.
    ''' </summary>
    Public Sub New(ByVal c작업 As String, ByVal c사원코드 As Integer)
        InitializeComponent()
        Me.c작업 = c작업
        Me.c사원코드 = c사원코드
    End Sub

    ''' <summary>
    ''' Inserts an employee with this name (CODE2 empty) and returns the new CODE, or 0 when the insert fails.
    ''' </summary>
    Public Function DbAppend(ByVal p사원명 As String) As Integer
        Dim iId As Integer = 0
        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        Try
            cn.Open()
            Dim cmd As OleDb.OleDbCommand = cn.CreateCommand
            ' The new row gets an empty CODE2 and a dDATE from the virtual clock via DTOC4. The
            ' name is trimmed and cut to 40 characters, so a 50-character name is stored as its
            ' first 40.
            cmd.CommandText = "INSERT INTO SA (CODE2, NAME, dDATE) VALUES (?, ?, ?)"
            cmd.Parameters.AddWithValue("@CODE2", "")
            cmd.Parameters.AddWithValue("@NAME", util.drLEFT(p사원명.Trim, 40))
            cmd.Parameters.AddWithValue("@dDATE", util.DTOC4(config.x가상시계, False))
            cmd.ExecuteNonQuery()
            ' The parameters are cleared because the identity query that follows takes none.
            cmd.Parameters.Clear()
            ' @@IDENTITY runs on the same open connection as the INSERT, so it returns the CODE
            ' that this insert generated.
            cmd.CommandText = "SELECT @@IDENTITY"
            iId = CInt(util.NullToNum(cmd.ExecuteScalar))
        Catch ex As Exception
            ' Any failure, in the open, the insert or the identity read, is reported and turns the
            ' result into 0. Callers must therefore treat 0 as meaning no row.
            F에러리포트(ex.Message)
            iId = 0
        Finally
            cn.Close()
        End Try
        Return iId
    End Function

    ''' <summary>
    ''' The caption combines SaName("사원"), the job and the CODE. When no row has this CODE, every
    ''' box stays empty and the form still opens.
    ''' </summary>
    Private Sub SAGTnew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR <> 0 Then Me.BackColor = config.cfg가변창바탕색
        Me.Text = config.SaName("사원") & "  " & c작업 & "  " & c사원코드 & "번"
        Dim da As New OleDb.OleDbDataAdapter("SELECT NAME, CODE2, BUSO, TEL, TEL2, ZIP, JUSO, dDATE, BIGO FROM SA WHERE CODE = ?", config.ConnStr)
        da.SelectCommand.Parameters.AddWithValue("@CODE", c사원코드)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            Dim r As DataRow = dt.Rows(0)
            tb이름.Text = util.NullToStr(r("NAME"))
            tb코드.Text = util.NullToStr(r("CODE2"))
            tb부서.Text = util.NullToStr(r("BUSO"))
            tb전화.Text = util.NullToStr(r("TEL"))
            tb휴대폰.Text = util.NullToStr(r("TEL2"))
            tb우편번호.Text = util.NullToStr(r("ZIP"))
            tb주소.Text = util.NullToStr(r("JUSO"))
            tb입사일.Text = util.NullToStr(r("dDATE"))
            tb비고.Text = util.NullToStr(r("BIGO"))
        End If
        ' Read-only mode disables Save and sets ReadOnly on each TextBox placed directly on the
        ' form. Cancel and Escape still close the form.
        If c작업 = "조회" Then
            bt저장.Enabled = False
            For Each c As Control In Me.Controls
                If TypeOf c Is TextBox Then CType(c, TextBox).ReadOnly = True
            Next
        End If
    End Sub

    Private Sub bt저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' A name that is empty after Trim stops the save before any database work and returns
        ' focus to the name box.
        If tb이름.Text.Trim = "" Then
            MsgBox("이름을 입력하십시오.", MsgBoxStyle.Exclamation, Me.Text)
            tb이름.Focus()
            Exit Sub
        End If
        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        Try
            cn.Open()
            Dim cmd As OleDb.OleDbCommand = cn.CreateCommand
            cmd.CommandText = "UPDATE SA SET NAME=?, CODE2=?, BUSO=?, TEL=?, TEL2=?, ZIP=?, JUSO=?, dDATE=?, BIGO=? WHERE CODE = ?"
            cmd.Parameters.AddWithValue("@NAME", tb이름.Text.Trim)
            cmd.Parameters.AddWithValue("@CODE2", tb코드.Text.Trim)
            cmd.Parameters.AddWithValue("@BUSO", tb부서.Text.Trim)
            cmd.Parameters.AddWithValue("@TEL", tb전화.Text.Trim)
            cmd.Parameters.AddWithValue("@TEL2", tb휴대폰.Text.Trim)
            cmd.Parameters.AddWithValue("@ZIP", tb우편번호.Text.Trim)
            cmd.Parameters.AddWithValue("@JUSO", tb주소.Text.Trim)
            cmd.Parameters.AddWithValue("@dDATE", tb입사일.Text.Trim)
            cmd.Parameters.AddWithValue("@BIGO", tb비고.Text.Trim)
            ' OleDb ? placeholders are bound by position, so CODE must be added last to match the
            ' WHERE clause. Every field, dDATE included, is saved as trimmed text.
            cmd.Parameters.AddWithValue("@CODE", c사원코드)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' On failure the dialog stays open with its edits, so the user can retry or cancel.
            ' c사원 and c관리코드 keep their old values.
            F에러리포트(ex.Message)
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        Finally
            cn.Close()
        End Try
        ' These are set only after a successful update, just before OK closes the dialog.
        c사원 = tb이름.Text.Trim
        c관리코드 = tb코드.Text.Trim
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape also lands here, because the form's CancelButton is this button.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
