Partial Public Class GuraeGet
    Inherits Form

    ''' <summary>
    ''' tdt is set to True by cb선택사항_SelectedIndexChanged when one of the listed combo boxes changes its selection while tdu
    ''' is True, and it is never cleared in this code.
    ''' </summary>
    Private tdt As Boolean
    ''' <summary>
    ''' tdu gates cb선택사항_SelectedIndexChanged, so while it is False, selection changes in those combo boxes leave tdt
    ''' untouched.
    ''' </summary>
    Private tdu As Boolean
    ''' <summary>
    ''' al최근검색메뉴 holds the twenty recent-name menu items in display order, where index 0 is ctm최근검색1 and
    ''' holds the newest name.
    ''' </summary>
    Private al최근검색메뉴 As ArrayList

    ''' <summary>
    ''' F최근담당목록읽기 fills al최근검색메뉴 only when it is empty, so repeated calls never append the items twice, and
    ''' then reloads all twenty captions from the saved setting.
    ''' </summary>
    Private Sub F최근담당목록읽기()
        If al최근검색메뉴.Count = 0 Then
            al최근검색메뉴.Add(ctm최근검색1)
            al최근검색메뉴.Add(ctm최근검색2)
            al최근검색메뉴.Add(ctm최근검색3)
            al최근검색메뉴.Add(ctm최근검색4)
            al최근검색메뉴.Add(ctm최근검색5)
            al최근검색메뉴.Add(ctm최근검색6)
            al최근검색메뉴.Add(ctm최근검색7)
            al최근검색메뉴.Add(ctm최근검색8)
            al최근검색메뉴.Add(ctm최근검색9)
            al최근검색메뉴.Add(ctm최근검색10)
            al최근검색메뉴.Add(ctm최근검색11)
            al최근검색메뉴.Add(ctm최근검색12)
            al최근검색메뉴.Add(ctm최근검색13)
            al최근검색메뉴.Add(ctm최근검색14)
            al최근검색메뉴.Add(ctm최근검색15)
            al최근검색메뉴.Add(ctm최근검색16)
            al최근검색메뉴.Add(ctm최근검색17)
            al최근검색메뉴.Add(ctm최근검색18)
            al최근검색메뉴.Add(ctm최근검색19)
            al최근검색메뉴.Add(ctm최근검색20)
        End If
        ' The loop below reads items(0) through items(19), the same count of twenty passed here.
        Dim items() As String = drSPLIT(cfgRead("최근담당사용목록", "", ""), ",", 20, 1000)
        For i As Integer = 0 To 19
            al최근검색메뉴.Item(i).Text = items(i)
        Next
    End Sub
    ''' <summary>
    ''' F최근담당추가 moves a new name to the front, so with the list A,B,C,… entering X gives X,A,B,… and the
    ''' twentieth entry is dropped.
    ''' </summary>
    Private Sub F최근담당추가(ByVal name As String)
        Dim newName As String = name
        F최근담당목록읽기()
        ' An exact match leaves the order unchanged and skips the save, and empty text matches any
        ' blank slot.
        For i As Integer = 0 To al최근검색메뉴.Count - 1
            If al최근검색메뉴.Item(i).Text = name Then
                Exit Sub
            End If
        Next
        ' Copying from the end downward reads each slot before it is overwritten.
        For i As Integer = 19 To 1 Step -1
            al최근검색메뉴.Item(i).Text = al최근검색메뉴.Item(i - 1).Text
        Next
        ctm최근검색1.Text = newName
        Dim list As String = ""
        ' The saved string ends with a comma, for example "X,A,…,", and F최근담당목록읽기 reads it back in this
        ' form.
        For i As Integer = 0 To 19
            list = list & al최근검색메뉴.Item(i).Text & ","
        Next
        cfg("최근담당사용목록", list)
    End Sub

    ''' <summary>
    ''' Leave and LostFocus both call F최근담당추가, and the second call finds the name already present and
    ''' returns.
    ''' </summary>
    Private Sub tb담당_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb담당.Leave
        F최근담당추가(tb담당.Text)
    End Sub
    Private Sub tb담당_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb담당.LostFocus
        F최근담당추가(tb담당.Text)
    End Sub
    Private Sub cb선택사항_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    cb부가세입력.SelectedIndexChanged, _
    cb단가처리법.SelectedIndexChanged, _
    cb단가등급.SelectedIndexChanged, _
    cb발수주처리.SelectedIndexChanged, _
    cb선결재.SelectedIndexChanged, _
    cb디엠.SelectedIndexChanged, cb디엠발송지.SelectedIndexChanged
        If Not tdu Then Exit Sub
        tdt = True

    End Sub

    ''' <summary>
    ''' Selecting index 0 leaves the address as it is.
    ''' </summary>
    Private Sub cb이메일_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb이메일.SelectedIndexChanged
        If cb이메일.SelectedIndex = 0 Then Exit Sub
        Dim atPos As Integer = drAT("@", tb이메일.Text, False)
        If atPos > 0 Then
            tb이메일.Text = SUBS(tb이메일.Text, 1, atPos - 1) & "@" & cb이메일.Text
        Else
            tb이메일.Text = tb이메일.Text & "@" & cb이메일.Text
        End If
    End Sub

    Private Sub bt사업번호_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt사업번호.Click
        Dim nowCo As String = tb사업자번호.Text
        휴폐업사업자번호조회(nowCo, "", True)
    End Sub

    ''' <summary>
    ''' After a Yes, all twenty captions are blanked and the setting is rewritten as twenty commas.
    ''' </summary>
    Private Sub bt최근담당사용내역지우기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt최근담당사용내역지우기.Click
        If MsgBox("최근 담당 사용내역을 모두 지우시겠습니까?", MsgBoxStyle.YesNo, "LormeLia") = MsgBoxResult.Yes Then
            F최근담당목록읽기()
            For i As Integer = 0 To al최근검색메뉴.Count - 1
                al최근검색메뉴.Item(i).Text = ""
            Next
            Dim list As String = ""
            For i As Integer = 0 To 19
                list = list & al최근검색메뉴.Item(i).Text & ","
            Next
            cfg("최근담당사용목록", list)
        End If
    End Sub

    ''' <summary>
    ''' tgx only moves the focus to tb상호.
    ''' </summary>
    Private Sub tgx(ByVal sender As Object, ByVal e As System.EventArgs)
        tb상호.Focus()
    End Sub
End Class
