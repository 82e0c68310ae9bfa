Partial Public Class BriveLix
    Inherits Form

    Dim 선택시작일 As String, 선택종료일 As String, nF시작번호 As Integer, nF종료번호 As Integer, n검색지점갯수 As Integer, arrJIGum지점() As Integer
    Dim 출력 As frmPRINT

    Dim frm지점 As C지점고정

    Private Sub bt일계표_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt일계표.Click

        If RuntimeGuard.Checker.IsBlocked(13484) Then Exit Sub


        선택시작일 = util.DTOC(dt1.Value, False, 0)


        선택종료일 = util.DTOC(dt2.Value, False, 0)

        ' 선택 지점 알아옴.데모때문에 필요

        If Not config.DemoCheck(선택시작일, 선택종료일, nF시작번호, nF종료번호, True) Then Exit Sub

        ' The branch array and the n검색지점갯수 count both come from this call, based on the list view
        ' and the two radio buttons.
        arrJIGum지점 = frm지점.JIGARR만들기(lst지점, n검색지점갯수, rd본사.Checked, rd지점.Checked, False)
        ' A count of -1 ends the click before any print form is created or registered.
        If n검색지점갯수 = -1 Then Exit Sub

        진행표시(True) '눈에 띄게
        출력 = New frmPRINT
        config.al독립폼.Add(New Object() {출력, ""})
        Me.Cursor = Cursors.WaitCursor
        일계표작업()

    End Sub


End Class
