Public Class LOGOinfo

    Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub

    Private Sub LOGOinfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim X사용자수 As String = ""
        Dim X종료예정시간 As String = ""
        Dim 특수업종마감일 As String = ""
        Dim 작업인수 As String = ""

        ' The user-count text stays empty unless xUSERS is 2 or more, so a single-user setup shows
        ' nothing after the status codes.
        If xUSERS >= 2 Then
            X사용자수 = STRZERO(xUSERS, 2)
        End If

        ' Only an ACCESS database fills the XDBDIR line, and X종료예정시간 holds XDBDIR here.
        If xDB = "ACCESS" Then
            X종료예정시간 = XDBDIR
        End If

        ' cfgFWORK is used as a one-based index into aFWORK, hence the minus one; for example, 3
        ' reads aFWORK(2), while values under 2 or past the array length leave the deadline empty.
        If cfgFWORK >= 2 And cfgFWORK <= aFWORK.Length Then
            특수업종마감일 = SUBS(aFWORK(cfgFWORK - 1), 5, 10000000).Trim() & " " & x특수업종마감일
        End If

        Dim 표시내용 As String = "제품명 : " & x제품명 & vbCrLf &
                          "현재상태 : " & xJIGWON & MAINWORK & drLEFT(xJIGWON명, 1) & X사용자수 & _
                          drLEFT(cMainParameter, 2) & vbCrLf & "버전 : " & short버전 & vbCrLf &
                          "XDIR : " & XDIR & vbCrLf & "XDB : " & xDB & vbCrLf & _
                          "XDBDIR : " & X종료예정시간 & vbCrLf & "xID : " & xID & vbCrLf & _
                          "x시작시각 : " & x시작시각 & vbCrLf & _
                          "특수업종마감일 : " & 특수업종마감일 & vbCrLf & "BuildVer : " & C닷넷버전.Main() & vbCrLf & "IS46 : " & C닷넷버전.is46이상().ToString() & vbCrLf

        ' Label1 has AutoSize set, so it grows to fit the multi-line text.
        Me.Label1.Text = 표시내용

        If IsNetworkConnected() Then
            ' Any navigation error is swallowed, so the form still opens with a blank page.
            Try
                web.ScriptErrorsSuppressed = True
                web.Navigate("http://www.company.example/")
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub bt강제종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt강제종료.Click
        ' The button is created hidden, so this close only runs once the button is made visible.
        Me.Close()
    End Sub

    Private Sub web_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles web.DocumentCompleted

    End Sub

End Class
