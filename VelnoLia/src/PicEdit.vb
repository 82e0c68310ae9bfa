''' <summary>
''' Lets the user set an item's photo from a file or a typed address, view it enlarged, or clear it.
''' The photo's path or address is kept in tb위치, and the zoom, address and clear handlers all read
''' or reset it. On load, a saved layout string sets the window's bounds. On closing, that string is
''' rebuilt and written back only if it changed.
''' </summary>
Public Class PicEdit

    Dim CfgValue As String = ""  '프로그램 설정을 위한 Class
    Dim SEC_P01 As String   '폼 생성코드
    Dim CFGSEC_P As String

    Sub New()
        SEC_P01 = StringVault.Table.GetText(2986086)
        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()
    End Sub

    Private Sub PicEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Restores the normal state first so the saved bounds are those of the normal window, not
        ' a maximized or minimized one.
        Me.WindowState = FormWindowState.Normal '윗줄

        ' Builds fields of fixed width: height (4), width (4), top (5), left (5). Load reads them
        ' back at positions 1, 5, 9 and 14.
        Dim S As String = ""
        S += drSTR(Me.Height, 4)
        S += drSTR(Me.Width, 4)
        S += drSTR(Me.Top, 5)
        S += drSTR(Me.Left, 5)

        If CfgValue <> S Then
            cfg(CFGSEC_P, S)
        End If
    End Sub

    Private Sub PicEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CFGSEC_P = StringVault.Table.GetText(2986396)
        CfgValue = cfgRead(CFGSEC_P, SEC_P01)
        ' An empty saved value falls back to the default layout string kept in SEC_P01.
        If CfgValue.Trim = "" Then CfgValue = SEC_P01
        F폼조정_독립(Me, CInt(drVAL(SUBS(CfgValue, 9, 5))), CInt(drVAL(SUBS(CfgValue, 14, 5))), CInt(drVAL(SUBS(CfgValue, 5, 4))), CInt(drVAL(SUBS(CfgValue, 1, 4))))

    End Sub


    Private Sub bt사진찾기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사진찾기.Click
        Dim fdlg As New OpenFileDialog()
        fdlg.InitialDirectory = StringVault.Table.GetText(2986414)
        fdlg.Filter = StringVault.Table.GetText(2986424)
        If fdlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tb위치.Text = fdlg.FileName
            Dim ex As Exception
            ' Any error from setting the image location is ignored.
            Try
                pb품목사진.ImageLocation = tb위치.Text
            Catch ex
            End Try

        End If

    End Sub

    Private Sub bt사진확대_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사진확대.Click
        Dim frm As New ZoomImage(tb위치.Text)
        frm.Text = tb위치.Text
        frm.ShowDialog()
        frm.Dispose()

    End Sub

    Private Sub bturl입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bturl입력.Click
        Dim s As String = tb위치.Text
        If s.Length = 0 Then
            ' With no current path, the last address entered is offered instead.
            s = cfgRead(StringVault.Table.GetText(2986630))
        End If
        s = InputBox(StringVault.Table.GetText(2986652), StringVault.Table.GetText(2986702), s)
        ' A cancelled prompt returns an empty string, so the path is left unchanged, yet the image
        ' is still reloaded below.
        If s.Length > 0 Then
            tb위치.Text = s
            cfg(StringVault.Table.GetText(2986712), s)
        End If
        Dim ex As Exception
        Try
            pb품목사진.ImageLocation = tb위치.Text
        Catch ex
        End Try
    End Sub

    Private Sub pb품목사진_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb품목사진.Click
        ' Clicking the picture behaves like the zoom button.
        bt사진확대_Click(sender, e)
    End Sub

    Private Sub bt사진삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사진삭제.Click
        If MsgBox(StringVault.Table.GetText(2986734), MsgBoxStyle.YesNo, StringVault.Table.GetText(2986758)) = MsgBoxResult.Yes Then
            ' Only the path and the shown image are cleared; the saved address stays in the
            ' settings.
            tb위치.Text = ""
            pb품목사진.Image = Nothing
        End If
    End Sub

End Class
