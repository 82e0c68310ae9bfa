Partial Public Class Desk서비스메신저

    ''' <summary>
    ''' Saves the layout that Load reads back: height and width (4 digits each), top and left (5
    ''' each) and every grid column width (3 each) under hpt, written only when it differs from what
    ''' was loaded (저장화면설정); and under hpu the marker 칼럼정보적용 tests for ctm완료답변제외 (empty when
    ''' unchecked).
    ''' </summary>
    Private Sub 화면정보저장()
        Dim s1 As String = ""
        s1 &= drSTR(Me.Height, 4)
        s1 &= drSTR(Me.Width, 4)
        s1 &= drSTR(Me.Top, 5)
        s1 &= drSTR(Me.Left, 5)
        For n As Integer = 0 To fpS.Columns.Count - 1
            s1 &= drSTR(fpS.Columns(n).Width, 3)
        Next
        If 저장화면설정 <> s1 Then cfg(hpt, s1)

        Dim s2 As String = StrIF(ctm완료답변제외.Checked, 교체(131956), "")
        If 완료답변제외설정 <> s2 Then cfg(hpu, s2)
    End Sub

End Class
