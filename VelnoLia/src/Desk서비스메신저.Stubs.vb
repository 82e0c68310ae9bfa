Partial Public Class Desk서비스메신저

    ''' <summary>
    ''' Loads the list for the given search mode (-1 everything, -2 the assistant-window search, ...):
    ''' the class's full read, F전체읽기.
    ''' </summary>
    Private Sub 자료조회(ByVal p초기검색모드 As Integer)
        F전체읽기(p초기검색모드)
    End Sub

    ''' <summary>
    ''' The auto-refresh tick's reload (the same as the refresh with mode -1).
    ''' </summary>
    Private Sub F자동새로고침()
        새로고침(-1)
    End Sub

    ''' <summary>
    ''' Loads the selected row's request into the input area before it is edited or deleted.
    ''' </summary>
    Private Sub F선택행입력세팅()
        F입력내용세팅()
    End Sub

    ''' <summary>
    ''' Switches between browsing (True) and writing (False, set by add/edit/notice with is추가모드 and is질문수정):
    ''' the class's screen-mode switch, fs화면모드.
    ''' </summary>
    Private Sub F폼활성화(ByVal b목록 As Boolean)
        fs화면모드(b목록)
    End Sub
    Private Sub hse(ByVal b목록 As Boolean)
        F폼활성화(b목록)
    End Sub

    ''' <summary>
    ''' Runs a company-name search with the text put in tb검색 (the caller passes the search mode).
    ''' </summary>
    Private Sub x상호검색(ByVal p검색모드 As Integer)
        새로고침(p검색모드)
    End Sub

    ''' <summary>
    ''' Reloads the list (the date picker and the history check call it with -1, the refresh's
    ''' everything mode).
    ''' </summary>
    Private Sub fn커서(ByVal p검색모드 As Integer)
        새로고침(p검색모드)
    End Sub

    ''' <summary>
    ''' Saves the answer being written. No part holds how it was stored, so it reports failure and the
    ''' caller stops before marking the save done.
    ''' </summary>
    Private Function hso() As Boolean
        MsgBox("hso : 오류가 발생하였습니다", MsgBoxStyle.OkOnly)
        Return False
    End Function

    ' The decoder of the request's 비고 field (the program's fixed-width field codec).
    Private 비고복호기 As New COrderMsn

    ' The members below are called by the class but nothing says what they did; each keeps its caller's
    ' contract and does nothing more (listed in the sweepC report as guesses).

    Private Sub 화면정보체크()
    End Sub

    Private Sub hsj()
    End Sub

    Private Sub hsv(ByVal p거래처코드 As String)
    End Sub

    Private Sub F정보설정(ByVal pRow As Integer, ByVal b As Boolean)
    End Sub

    Private Sub sub첨부경로()
    End Sub

    Private Sub bt서비스등록_click1(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub F알림해제처리(ByVal pRow As Integer)
    End Sub
End Class
