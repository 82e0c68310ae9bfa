Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each reg_ pair holds a setting key and the string compared against at closing, so a setting
    ''' is written only when the newly built string differs from it.
    ''' </summary>
    Dim reg_기본 As String
    Dim reg_기본_값 As String
    Dim reg_은행 As String
    Dim reg_은행_값 As String
    Dim reg_기타 As String
    Dim reg_기타_값 As String
    Dim reg_전표 As String
    Dim reg_전표_값 As String
    ''' <summary>
    ''' Saved under reg_기타 at closing, but only when the condition checked there holds.
    ''' </summary>
    Dim xcom_x사원인사번호 As String

    ''' <summary>
    ''' Two gates run in order: the feature flag must be nonzero, then the permission check must
    ''' pass; either failure shows a message box and closes the form.
    ''' </summary>
    Private Sub FrmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If config.cfgFWORK_renbenor = 0 Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Me.Close()
            Exit Sub
        End If
        If Not config.ChkPass("", 85, "") Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds one string per setting from the current form state and writes each to user settings
    ''' only if it changed.
    ''' </summary>
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Resetting to Normal first makes Height, Width, Top and Left report the restored bounds
        ' rather than the maximized or minimized ones.
        Me.WindowState = FormWindowState.Normal
        Dim i As Integer
        Dim valu As String = ""
        ' Field widths passed to util.drSTR are 4, 4, 5 and 5, then 3 per column, so with 10
        ' columns the widths requested add up to 18 + 30 = 48.
        valu &= util.drSTR(Me.Height, 4)
        valu &= util.drSTR(Me.Width, 4)
        valu &= util.drSTR(Me.Top, 5)
        valu &= util.drSTR(Me.Left, 5)
        ' Columns are appended in index order, so the saved layout follows the sheet's column
        ' order and count.
        For i = 0 To fpS.Columns.Count - 1
            valu &= util.drSTR(fpS.Columns(0 + i).Width, 3)
        Next
        If reg_기본_값 <> valu Then
            util.cfg(reg_기본, valu)
        End If
        valu = ""
        ' SelectedIndex is -1 when no bank is selected, and that value is still passed through
        ' util.drSTR.
        valu &= util.drSTR(cb은행명.SelectedIndex, 3)
        If reg_은행_값 <> valu Then
            util.cfg(reg_은행, valu)
        End If

        ' VB's And does not short-circuit, so util.cfg숫자 is called even when config.x사원고정 is
        ' nonzero; the employee number is saved only when both conditions hold.
        If config.x사원고정 = 0 And util.cfg숫자("날자적용방식", "", "") <> 1 Then
            valu = ""
            valu = xcom_x사원인사번호
            If reg_기타_값 <> valu Then
                util.cfg(reg_기타, valu)
            End If
        End If

        valu = ""
        ' The checkbox state is stored as the single character "1" or "0".
        If chk전표입력숨기기.Checked = True Then
            valu = "1"
        Else
            valu = "0"
        End If
        ' As with the other settings, an unchanged value causes no write.
        If reg_전표_값 <> valu Then
            util.cfg(reg_전표, valu)
        End If
    End Sub

End Class
