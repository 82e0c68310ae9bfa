' Stand-in for the 금융결제원 (bank clearing house) card-terminal payment window: no terminal or VAN service is reached here,
' so it never approves: every call answers "not connected / not approved" (nResult = -1).
''' <summary>
''' Modal window that C카드단말기.go금융결제원카드승인및취소 opens with pCardInfo, pCardResult and is소득공제 set, and
''' reads pCardResult back from after it closes.
''' </summary>
Public Class 금융결제원
    Inherits System.Windows.Forms.Form

    Public pCardInfo As sCardInfo
    Public pCardResult As sCardResult
    Public is소득공제 As Boolean

    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents bt닫기 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lb안내 = New System.Windows.Forms.Label
        Me.bt닫기 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lb안내.Location = New System.Drawing.Point(12, 12)
        Me.lb안내.Size = New System.Drawing.Size(300, 48)
        Me.lb안내.Name = "lb안내"
        Me.bt닫기.Location = New System.Drawing.Point(232, 68)
        Me.bt닫기.Size = New System.Drawing.Size(80, 26)
        Me.bt닫기.Name = "bt닫기"
        Me.bt닫기.Text = "닫기(&X)"
        Me.ClientSize = New System.Drawing.Size(324, 104)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.bt닫기)
        Me.CancelButton = Me.bt닫기
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "금융결제원"
        Me.Text = "금융결제원 카드결제"
        Me.ResumeLayout(False)
    End Sub

    Private Sub 금융결제원_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Not approved: the caller logs the failure and prints no receipt.
        pCardResult.nResult = -1
        pCardResult.응답코드 = ""
        pCardResult.CARD_OK_NO = ""
        lb안내.Text = "카드단말기가 연결되어 있지 않습니다." & vbCrLf & "카드 승인(취소)이 처리되지 않았습니다."
    End Sub

    Private Sub bt닫기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt닫기.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
