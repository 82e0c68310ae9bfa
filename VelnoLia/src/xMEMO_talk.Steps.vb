Imports System.Threading

Partial Public Class xMEMO_talk

    ''' <summary>
    ''' Takes the window state as it opens and prepares the member table of the grid.
    ''' </summary>
    Private Sub 폼초기화()
        winstate = WindowState
        fp정의()
    End Sub

    Private Sub F로딩()
    End Sub

    ''' <summary>
    ''' Whether things may be dropped on the form itself (the input box takes its own drops).
    ''' </summary>
    Private Sub 폼드래그가능설정(ByVal b가능 As Boolean)
        Me.AllowDrop = b가능
    End Sub

    ''' <summary>
    ''' Runs one refresh of the comments at once, as the timer would.
    ''' </summary>
    Private Sub Timer조회()
        tm덧글갱신_Tick(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Reloads the memo body after its display setting changed.
    ''' </summary>
    Private Sub fp본문조회_본문조회(ByVal sender As Object, ByVal e As EventArgs)
        XMEMO_LIST로딩(False)
    End Sub

    Private Sub fp연속파일확인()
    End Sub

    ''' <summary>
    ''' Thread start of the download button: the argument is fp조회's C25.
    ''' </summary>
    Private Sub fp조회다운로드(ByVal o As Object)
        fp조회(CBool(o))
    End Sub
End Class
