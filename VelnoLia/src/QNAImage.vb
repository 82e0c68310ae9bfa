''' <summary>
''' Shows one image, lets the caller read back OK or Cancel through DialogResult, and keeps the
''' window's size and position in the config between openings.
''' </summary>
Public Class QNAImage

    Dim 화일파일명 As String = ""
    Dim cfgData형식 As String = ""
    Dim str형식 As String
    Dim cfg형식 As String

    Private Sub 취소(ByVal sender As Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub Form_unload(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Restoring the normal state first makes the saved Height, Width, Top and Left the
        ' restored bounds rather than the maximized or minimized ones.
        Me.WindowState = FormWindowState.Normal
        Dim cfg변경데이타 As String = ""
        ' The record is height (4), width (4), top (5) and left (5), which form_load reads back at
        ' offsets 1, 5, 9 and 14.
        cfg변경데이타 &= util.drSTR(Me.Height, 4)
        cfg변경데이타 &= util.drSTR(Me.Width, 4)
        cfg변경데이타 &= util.drSTR(Me.Top, 5)
        cfg변경데이타 &= util.drSTR(Me.Left, 5)
        ' The config is written only when the geometry differs from what was loaded at open.
        If cfg변경데이타 <> cfgData형식 Then
            util.cfg(cfg형식, cfg변경데이타)
        End If
    End Sub

    Private Sub form_load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cfgData형식 = util.cfgRead(cfg형식, str형식, "")
        ' A blank stored value falls back to str형식 as the default layout.
        If cfgData형식.Trim = "" Then cfgData형식 = str형식

        MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(cfgData형식, 9, 5), True)), CInt(util.drVAL(util.SUBS(cfgData형식, 14, 5), True)), CInt(util.drVAL(util.SUBS(cfgData형식, 5, 4), True)), CInt(util.drVAL(util.SUBS(cfgData형식, 1, 4), True)), False)

    End Sub

    ''' <summary>
    ''' Runs on key release, so Escape closes the window once the key is let go.
    ''' </summary>
    Private Sub key_down(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Dim aa As System.Windows.Forms.Keys = e.KeyCode

        Select Case aa
            Case System.Windows.Forms.Keys.Escape
                e.Handled = True
                Close()
        End Select
    End Sub

    Private Sub ctm_원본크기(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm원본크기.Click
        ' Checked means Normal mode, which shows the image at its real pixel size from the
        ' top-left corner; unchecked goes back to Zoom, which fits it to the box and keeps its
        ' aspect ratio.
        ctm원본크기.Checked = Not ctm원본크기.Checked
        If ctm원본크기.Checked = True Then
            PictureBox1.SizeMode = PictureBoxSizeMode.Normal

        Else
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom

        End If
    End Sub

    Private Sub ctm_저장(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim 대화 As New SaveFileDialog

        대화.FileName = "기본명칭"
        대화.Filter = "Jpeg파일(*.jpg)|*.jpg"
        대화.InitialDirectory = config.XDIR
        If 대화.ShowDialog = Windows.Forms.DialogResult.OK Then
            If 대화.FileName.Trim <> "" Then
                PictureBox1.Image.Save(대화.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
            End If
        End If
    End Sub

    Private Sub CTM_인쇄(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm인쇄.Click
        Dim 파일명 As String = config.XDIR & "\test.jpg"
        파일명 = PictureBox1.ImageLocation
        ' The path is wrapped in quotes so a path with spaces reaches the viewer as one argument.
        System.Diagnostics.Process.Start("jpgview", """" & 파일명 & """")
    End Sub

    Private Sub btn_저장(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' DialogResult is set before closing so the caller of ShowDialog gets OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btn_취소(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

End Class
