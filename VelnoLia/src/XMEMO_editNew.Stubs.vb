Imports System.Data.OleDb

Partial Public Class XMEMO_editNew

    ''' <summary>
    ''' Steps of the memo window whose bodies are not in the sources: screen refresh and layout, the
    ''' option string, the photo, reply-list and reader rows, the reload of body and attachments, the
    ''' busy-counter, button colours, pane split, edit rights, the body list, the send check, menu
    ''' state, the expanded-row effect, the file watcher, the notice format and the instant chat.
    ''' They keep the callers' contracts and do nothing else.
    ''' </summary>
    Private Sub 화면갱신(ByVal is전체 As Boolean, ByVal is처음 As Boolean)
    End Sub
    Private Sub F덧글작성_버튼조절()
    End Sub
    Private Sub F기타설정()
    End Sub
    Private Sub F화면출력(ByVal is읽기 As Boolean)
    End Sub
    Private Sub F공지글포맷출력(ByVal is공지 As Boolean)
    End Sub
    Private Sub F즉시대화시작()
    End Sub
    Private Sub aufg(ByVal sOption As String, ByVal isApply As Boolean)
    End Sub
    Private Sub auht()
    End Sub
    Private Sub auiq(ByVal dr As DataRow, ByVal sKind As String, ByVal sHeader As String, ByVal sReaders As String)
    End Sub
    Private Sub auix(ByRef bNoAlert As Boolean, ByRef bFlag As Boolean)
    End Sub
    Private Sub aufi()
    End Sub
    Private Sub aujp(ByVal isTick As Object)
    End Sub
    Private Function auhi() As Boolean
        Return False
    End Function
    Private Sub auia(ByVal isOn As Boolean)
    End Sub
    Private Sub auio()
    End Sub
    Private Sub aufh()
    End Sub
    Private Sub F글읽기(ByVal is알림 As Boolean)
    End Sub
    Private Sub F첨부파일읽기(ByVal is알림 As Boolean)
    End Sub
    Private Sub F인크리멘트(ByVal isOn As Boolean, ByVal is잠금 As Boolean)
    End Sub
    Private Sub F웹에디터사진보이기()
    End Sub
    Private Sub F버튼색()
    End Sub
    Private Sub F화면분할(ByVal is저장 As Boolean)
    End Sub
    Private Sub F화면분할_옵션(ByVal is저장 As Boolean)
    End Sub
    Private Sub F환경에따라본문수정가능설정(ByVal is수정 As Boolean, ByVal is표시 As Boolean)
    End Sub
    Private Sub F본문에목록생성()
    End Sub
    Private Sub EDITCHECK()
    End Sub
    Private Sub My메뉴업데이트(ByVal is글꼴 As Boolean, ByVal is변경 As Boolean)
    End Sub
    Private Sub F확장행선택효과()
    End Sub
    Private Sub fsw_and_go(ByVal isClose As Object)
    End Sub

    ''' <summary>
    ''' "Save and close": the body is saved, then the window closes.
    ''' </summary>
    Private Sub ctm저장만하고닫기_Click(ByVal sender As Object, ByVal e As EventArgs)
        bt본문저장_Click(sender, e)
        Me.Close()
    End Sub

End Class
