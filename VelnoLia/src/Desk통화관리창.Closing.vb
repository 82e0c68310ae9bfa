Imports AxLGUBASEOPENAPILib

Partial Public Class Desk통화관리창
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The FormClosing handler aborts these worker threads, together with th순번보정. Any thread that
    ''' was never created stays Nothing and is skipped.
    ''' </summary>
    Dim th통계용콜수 As Threading.Thread
    Dim th미통건수 As Threading.Thread
    Dim th통계 As Threading.Thread

    Dim sFormName As String
    ''' <summary>
    ''' Compared on close with the option string that is rebuilt there. The settings are written
    ''' only when the two strings differ.
    ''' </summary>
    Dim sCfg0 As String
    ''' <summary>
    ''' Passed to cfg as its first argument when a changed option string is saved.
    ''' </summary>
    Dim sCfg As String
    Dim th순번보정 As Threading.Thread
    ''' <summary>
    ''' On close, F모두끄기 is called on this flasher and then it is disposed.
    ''' </summary>
    Private flasher As New MegaLock_LED_test

    ''' <summary>
    ''' Last step of j폼로드: turns every LED of the flasher off and makes this form the one the
    ''' flasher's blinking flashes (MyFlashForm).
    ''' </summary>
    Private Sub j통화관리창_로드(ByVal sender As Object, ByVal e As System.EventArgs)
        flasher.F모두끄기()
        flasher.MyFlashForm = Me
    End Sub

    Private Sub Desk통화관리창_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' When this check returns False, the handler returns at once. The threads keep running,
        ' the tray icons stay and nothing is saved.
        If StringTable.Save_log_Dic(4280) = False Then Exit Sub
        '안해주면 콜 적립 못함. 적립과 잔여 동시 처리못함.
        If th통계용콜수 Is Nothing = False Then
            th통계용콜수.Abort()
        End If
        If th미통건수 Is Nothing = False Then
            th미통건수.Abort()
        End If
        If th순번보정 Is Nothing = False Then
            th순번보정.Abort()
        End If
        If th통계 IsNot Nothing Then
            th통계.Abort()
        End If
        ' Visible is set to False before Dispose, so the icon leaves the tray before the object is
        ' released.
        Noti고객.Visible = False
        Noti고객.Dispose()

        Noti원피스.Visible = False
        Noti원피스.Dispose()

        Noti영업.Visible = False
        Noti영업.Dispose()

        flasher.F모두끄기()
        flasher.Dispose()
        ' Any exception is shown in a message box and swallowed, so the layout and options below
        ' are still saved.
        Try
            AxLGUBaseOpenApi1.DisconnectServer()
        Catch ex As Exception
            MsgBox(ex.Message, , StringTable.GetString(900026))
        End Try


        ' The string is built in a fixed order: Height, Width, Top and Left, then jfm, then
        ' one segment for each option. Keeping this order is what makes the comparison with j화면설정값
        ' (the string j폼로드 read under j화면설정키) meaningful.
        Dim sNewCfg As String
        sNewCfg = ""
        sNewCfg += drSTR(Me.Height, 4)
        sNewCfg += drSTR(Me.Width, 4)
        sNewCfg += drSTR(Me.Top, 5)
        sNewCfg += drSTR(Me.Left, 5)
        sNewCfg += ASPACE(jfm, 5)
        ' Each option adds one of two StringTable strings, chosen by its Checked state, so every
        ' option always adds a segment.
        sNewCfg += StrIF(ck자동.Checked, StringTable.GetString(900072), StringTable.GetString(900078))
        sNewCfg += StrIF(ctm통화시간시분만표시.Checked, StringTable.GetString(900084), StringTable.GetString(900090))
        sNewCfg += StrIF(ctm전화받을때검색.Checked, StringTable.GetString(900096), StringTable.GetString(900102))
        sNewCfg += StrIF(ctm창고정.Checked, StringTable.GetString(900108), StringTable.GetString(900114))
        sNewCfg += StrIF(ctm프로그램실행시자동실행.Checked, StringTable.GetString(900120), StringTable.GetString(900126))

        ' For example, moving the window changes the Top or Left segment, so the strings differ
        ' and cfg stores the new one. An unchanged layout skips the write.
        If j화면설정값 <> sNewCfg Then
            cfg(j화면설정키, sNewCfg)
        End If
    End Sub

End Class
