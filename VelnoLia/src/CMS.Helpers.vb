Partial Public Class CMS

    ' 실행오류 표식 : 실행을 막을 오류가 잡히면 True (이 화면은 로드와 InitializeComponent 에서 본다)
    Private NotInheritable Class ErrCatch
        Public Shared DO_ERR_NO_EXE As Boolean = False
    End Class

    ' 다국어 적용 : 이 프로그램의 화면은 한 언어(디자이너의 글자)뿐이므로 글자를 바꾸지 않는다
    Private NotInheritable Class MultiLanguage
        Public Shared Sub LoadLanguage(ByVal frm As System.Windows.Forms.Form)
        End Sub
    End Class
End Class
