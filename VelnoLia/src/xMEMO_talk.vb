Imports System.Threading
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class xMEMO_talk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Windows Forms raises no separate event when the window state changes, but minimizing or
    ''' restoring does change the client size, so this override checks for state changes here. The
    ''' base call runs on every path, so normal resize handling and the ClientSizeChanged event
    ''' still happen even before 폼생성완료 is True.
    ''' </summary>
    Protected Overrides Sub OnClientSizeChanged(ByVal e As EventArgs)
        If 폼생성완료 = True Then '창이 생성되었을때만 resizing 하도록. 폼 로딩시 실행하면 속도 느려짐.
            ' winstate is updated before the handler is called, so OnWindowStateChanged reads the
            ' new state. Size changes within the same state leave winstate equal, so the handler
            ' is not called again; for example, dragging the border of a Normal window several
            ' times calls it no more than once.
            If WindowState <> winstate Then
                winstate = WindowState
                OnWindowStateChanged(e)
            End If
        End If
        MyBase.OnClientSizeChanged(e)
    End Sub

    ''' <summary>
    ''' Acts only on the cached winstate, not on the form's WindowState property, so it should be
    ''' called after winstate has been updated. Minimizing is the only case here that changes
    ''' anything: it clears 팜업창표시용.
    ''' </summary>
    Protected Sub OnWindowStateChanged(ByVal e As EventArgs)
        Select Case winstate
            Case Windows.Forms.FormWindowState.Minimized
                팜업창표시용 = False
            ' Nothing is done here, so restoring the window leaves 팜업창표시용 False, and Maximized has
            ' no case at all.
            Case Windows.Forms.FormWindowState.Normal
        End Select
    End Sub
End Class
