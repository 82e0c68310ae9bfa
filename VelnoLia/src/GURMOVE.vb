''' <summary>
''' Merges one customer code into another (거래처코드합병): every row of the database's tables that names the
''' old code in its CUST column is moved to the new code, in one transaction; the old customer row itself
''' stays. XBROW passes the old code and name in p외부호출정보 (code, name); WORK names the kind ("거래처").
''' </summary>
Public Class GURMOVE
    Inherits System.Windows.Forms.Form

    Public WORK As String = "거래처"
    ''' <summary>
    ''' Starting as an empty array rather than Nothing lets the Length check in the Load handler run
    ''' safely when no caller fills it in.
    ''' </summary>
    Public p외부호출정보() As Object = New Object() {}

    Friend WithEvents lb원본 As System.Windows.Forms.Label
    Friend WithEvents tb원본코드 As System.Windows.Forms.TextBox
    Friend WithEvents lb원본명 As System.Windows.Forms.Label
    Friend WithEvents lb대상 As System.Windows.Forms.Label
    Friend WithEvents tb대상코드 As System.Windows.Forms.TextBox
    Friend WithEvents lb결과 As System.Windows.Forms.Label
    Friend WithEvents bt실행 As System.Windows.Forms.Button
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lb원본 = New System.Windows.Forms.Label
        Me.tb원본코드 = New System.Windows.Forms.TextBox
        Me.lb원본명 = New System.Windows.Forms.Label
        Me.lb대상 = New System.Windows.Forms.Label
        Me.tb대상코드 = New System.Windows.Forms.TextBox
        Me.lb결과 = New System.Windows.Forms.Label
        Me.bt실행 = New System.Windows.Forms.Button
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb원본.Name = "lb원본"
        Me.lb원본.Location = New System.Drawing.Point(12, 15)
        Me.lb원본.Size = New System.Drawing.Size(90, 18)
        Me.lb원본.Text = "합병할 코드"
        Me.Controls.Add(Me.lb원본)
        Me.tb원본코드.Name = "tb원본코드"
        Me.tb원본코드.Location = New System.Drawing.Point(106, 12)
        Me.tb원본코드.Size = New System.Drawing.Size(80, 21)
        Me.Controls.Add(Me.tb원본코드)
        Me.lb원본명.Name = "lb원본명"
        Me.lb원본명.Location = New System.Drawing.Point(192, 15)
        Me.lb원본명.Size = New System.Drawing.Size(200, 18)
        Me.lb원본명.Text = ""
        Me.Controls.Add(Me.lb원본명)
        Me.lb대상.Name = "lb대상"
        Me.lb대상.Location = New System.Drawing.Point(12, 43)
        Me.lb대상.Size = New System.Drawing.Size(90, 18)
        Me.lb대상.Text = "합병될 코드"
        Me.Controls.Add(Me.lb대상)
        Me.tb대상코드.Name = "tb대상코드"
        Me.tb대상코드.Location = New System.Drawing.Point(106, 40)
        Me.tb대상코드.Size = New System.Drawing.Size(80, 21)
        Me.Controls.Add(Me.tb대상코드)
        Me.lb결과.Name = "lb결과"
        Me.lb결과.Location = New System.Drawing.Point(12, 70)
        Me.lb결과.Size = New System.Drawing.Size(380, 36)
        Me.lb결과.Text = ""
        Me.Controls.Add(Me.lb결과)
        Me.bt실행.Name = "bt실행"
        Me.bt실행.Location = New System.Drawing.Point(226, 110)
        Me.bt실행.Size = New System.Drawing.Size(80, 26)
        Me.bt실행.Text = "실행(&R)"
        Me.Controls.Add(Me.bt실행)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Location = New System.Drawing.Point(312, 110)
        Me.bt닫기.Size = New System.Drawing.Size(80, 26)
        Me.bt닫기.Text = "닫기(&X)"
        Me.Controls.Add(Me.bt닫기)
        Me.CancelButton = Me.bt닫기
        Me.ClientSize = New System.Drawing.Size(404, 146)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "GURMOVE"
        Me.Text = "코드 합병"
        Me.ResumeLayout(False)
    End Sub

    Private Sub GURMOVE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFCOLOR <> 0 Then Me.BackColor = config.cfg가변창바탕색
        Me.Text = WORK & " 코드 합병"
        ' Both the code and the name must be present; with fewer than two entries the fields stay
        ' blank for manual entry.
        If p외부호출정보.Length >= 2 Then
            tb원본코드.Text = CStr(p외부호출정보(0))
            lb원본명.Text = CStr(p외부호출정보(1))
            ' A code handed in by the caller is locked so the merge source cannot be edited.
            tb원본코드.ReadOnly = True
        End If
    End Sub

    Private Sub bt실행_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt실행.Click
        Dim 원본 As Integer = CInt(util.drVAL(tb원본코드.Text, True))
        Dim 대상 As Integer = CInt(util.drVAL(tb대상코드.Text, True))
        ' Nonpositive codes and a code merged into itself are refused; for example 원본 5 and 대상 5
        ' stop here.
        If 원본 <= 0 OrElse 대상 <= 0 OrElse 원본 = 대상 Then
            lb결과.Text = "코드를 확인하십시오."
            Exit Sub
        End If
        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        Dim tr As OleDb.OleDbTransaction = Nothing
        Try
            cn.Open()
            Dim cmd As OleDb.OleDbCommand = cn.CreateCommand
            cmd.CommandText = "SELECT COUNT(*) FROM Gurae WHERE Code = ?"
            cmd.Parameters.AddWithValue("@Code", 대상)
            ' An Exit Sub inside the Try still runs the Finally block, so the connection is closed
            ' on these early exits too.
            If CInt(cmd.ExecuteScalar) = 0 Then
                lb결과.Text = "합병될 코드 " & 대상 & "이(가) 없습니다."
                Exit Sub
            End If
            If MsgBox(원본 & " → " & 대상 & " 으로 합병하시겠습니까?", MsgBoxStyle.YesNo, Me.Text) <> MsgBoxResult.Yes Then Exit Sub
            ' The tables that carry a CUST column, read from each table's own columns.
            Dim 테이블 As New List(Of String)
            For Each t As String In config.x전체테이블
                ' Gurae is skipped, so the customer rows themselves keep their codes.
                If t Is Nothing OrElse t.Trim = "" OrElse String.Equals(t, "Gurae", StringComparison.OrdinalIgnoreCase) Then Continue For
                cmd.Parameters.Clear()
                ' WHERE 1=0 returns no rows but still exposes the column names, which is all the
                ' scan needs.
                cmd.CommandText = "SELECT * FROM [" & t & "] WHERE 1=0"
                Try
                    Using rd As OleDb.OleDbDataReader = cmd.ExecuteReader
                        For i As Integer = 0 To rd.FieldCount - 1
                            If String.Equals(rd.GetName(i), "CUST", StringComparison.OrdinalIgnoreCase) Then 테이블.Add(t) : Exit For
                        Next
                    End Using
                Catch ex As Exception
                    ' A name in the list that is no table here is skipped.
                End Try
            Next
            ' The transaction starts only after the column scan, so every UPDATE below commits or
            ' rolls back together.
            tr = cn.BeginTransaction
            cmd.Transaction = tr
            Dim n As Integer = 0
            For Each t As String In 테이블
                cmd.Parameters.Clear()
                cmd.CommandText = "UPDATE [" & t & "] SET CUST = ? WHERE CUST = ?"
                cmd.Parameters.AddWithValue("@new", 대상)
                cmd.Parameters.AddWithValue("@old", 원본)
                ' ExecuteNonQuery returns rows changed per table; 3 rows in one table and 2 in
                ' another give n = 5.
                n += cmd.ExecuteNonQuery
            Next
            tr.Commit()
            MainUt.F작업로그기록(WORK & "코드합병 " & 원본 & "→" & 대상, "코드합병")
            lb결과.Text = 테이블.Count & "개 테이블, " & n & "건을 합병했습니다."
            bt실행.Enabled = False
        Catch ex As Exception
            ' tr is still Nothing when the failure comes before the transaction starts, so there
            ' is nothing to roll back then.
            If tr IsNot Nothing Then tr.Rollback()
            F에러리포트(ex.Message)
            lb결과.Text = ex.Message
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        Me.Close()
    End Sub
End Class
