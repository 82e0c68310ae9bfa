''' <summary>
''' MainStart opens it when the base VAT table Vat9901 is missing. 확장 creates Vat9901 with the columns of
''' the newest VatYY table there is (no rows), and adds it to config.x전체테이블.
''' </summary>
Public Class frmVatextender
    Inherits System.Windows.Forms.Form

    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents bt확장 As System.Windows.Forms.Button
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lb안내 = New System.Windows.Forms.Label
        Me.bt확장 = New System.Windows.Forms.Button
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Location = New System.Drawing.Point(12, 12)
        Me.lb안내.Size = New System.Drawing.Size(360, 40)
        Me.lb안내.Text = ""
        Me.Controls.Add(Me.lb안내)
        Me.bt확장.Name = "bt확장"
        Me.bt확장.Location = New System.Drawing.Point(206, 60)
        Me.bt확장.Size = New System.Drawing.Size(80, 26)
        Me.bt확장.Text = "확장(&E)"
        Me.Controls.Add(Me.bt확장)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Location = New System.Drawing.Point(292, 60)
        Me.bt닫기.Size = New System.Drawing.Size(80, 26)
        Me.bt닫기.Text = "닫기(&X)"
        Me.Controls.Add(Me.bt닫기)
        Me.CancelButton = Me.bt닫기
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New System.Drawing.Size(384, 96)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmVatextender"
        Me.Text = "부가세 테이블 확장"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Holds the name of the VatYY table found on load; it stays "" when none is found, which
    ''' leaves the extend button disabled.
    ''' </summary>
    Private 원본테이블 As String = ""

    Private Sub frmVatextender_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The newest VatYY table is the highest two-digit year below 99 that x전체테이블 lists.
        For yy As Integer = 98 To 0 Step -1
            ' Any StrASCAN result above -1 counts as listed, and the first hit counting down from
            ' 98 wins, so Vat23 is chosen over Vat07.
            If util.StrASCAN(config.x전체테이블, "Vat" & Format(yy, "00")) > -1 Then 원본테이블 = "Vat" & Format(yy, "00") : Exit For
        Next
        If 원본테이블 = "" Then
            lb안내.Text = "부가세 테이블이 없어 Vat9901을 만들 수 없습니다."
            bt확장.Enabled = False
        Else
            lb안내.Text = "부가세 기준 테이블(Vat9901)이 없습니다." & vbCrLf & 원본테이블 & "의 구조로 만듭니다."
        End If
    End Sub

    Private Sub bt확장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확장.Click
        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        Try
            cn.Open()
            Dim cmd As OleDb.OleDbCommand = cn.CreateCommand
            ' WHERE 1=0 matches no row, so SELECT INTO copies only the column layout into the new
            ' Vat9901.
            cmd.CommandText = "SELECT * INTO Vat9901 FROM " & 원본테이블 & " WHERE 1=0"
            cmd.ExecuteNonQuery()
            ' The array is copied into a list so the name can be appended; this runs only after
            ' the query has succeeded.
            Dim a As New List(Of String)(config.x전체테이블)
            a.Add("Vat9901")
            config.x전체테이블 = a.ToArray
            lb안내.Text = "Vat9901을 만들었습니다."
            bt확장.Enabled = False
        Catch ex As Exception
            ' On failure the button stays enabled, so the user can try again.
            F에러리포트(ex.Message)
            lb안내.Text = ex.Message
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        Me.Close()
    End Sub
End Class
