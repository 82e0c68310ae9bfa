' Stand-in for the e-tax (전자계산서) data restore: the invoices issued between the backup and now are
' kept by the e-tax server, which is not reachable here, so nothing is restored and False is returned.
''' <summary>
''' Backup, BackupSQL and XVAT call F전자계산서자료복원(from, to) after a restore; from the menu the window asks
''' for the range itself.
''' </summary>
Public Class frm자료초기화
    Inherits System.Windows.Forms.Form

    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt전자계산서자료복원 As System.Windows.Forms.Button
    Friend WithEvents lb결과 As System.Windows.Forms.Label
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.bt전자계산서자료복원 = New System.Windows.Forms.Button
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
        Me.bt전자계산서자료복원.Name = "bt전자계산서자료복원"
        Me.bt전자계산서자료복원.Location = New System.Drawing.Point(12, 42)
        Me.bt전자계산서자료복원.Size = New System.Drawing.Size(248, 28)
        Me.bt전자계산서자료복원.Text = "전자계산서 자료복원"
        Me.Controls.Add(Me.bt전자계산서자료복원)
        Me.lb결과.Name = "lb결과"
        Me.lb결과.Location = New System.Drawing.Point(12, 76)
        Me.lb결과.Size = New System.Drawing.Size(248, 36)
        Me.lb결과.Text = ""
        Me.Controls.Add(Me.lb결과)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Location = New System.Drawing.Point(180, 116)
        Me.bt닫기.Size = New System.Drawing.Size(80, 26)
        Me.bt닫기.Text = "닫기(&X)"
        Me.Controls.Add(Me.bt닫기)
        Me.CancelButton = Me.bt닫기
        Me.ClientSize = New System.Drawing.Size(272, 152)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm자료초기화"
        Me.Text = "자료초기화"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Restores the e-tax invoices dated from 시작일 to 종료일 ("yyyy-MM-dd"); False when they could not be had.
    ''' </summary>
    Public Function F전자계산서자료복원(ByVal 시작일 As String, ByVal 종료일 As String) As Boolean
        Dim msg As String = "전자계산서 서버에 연결할 수 없어 " & 시작일 & " ~ " & 종료일 & " 자료를 복원하지 못했습니다."
        F에러리포트(msg)
        lb결과.Text = msg
        Return False
    End Function

    Private Sub bt전자계산서자료복원_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전자계산서자료복원.Click
        F전자계산서자료복원(util.DTOC4(dt1.Value, False), util.DTOC4(dt2.Value, False))
    End Sub

    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        Me.Close()
    End Sub
End Class
