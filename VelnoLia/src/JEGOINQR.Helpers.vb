Partial Public Class JEGOINQR

    ''' <summary>
    ''' After a reload the saved column widths (and row heights) are applied again.
    ''' </summary>
    Private Sub spread한행씩열폭적용(ByVal is검색 As Boolean)
        SUB_lstItem환경재설정()
    End Sub

    Private Sub FPintegral(ByVal is검색 As Boolean)
        spread한행씩열폭적용(is검색)
    End Sub

    ''' <summary>
    ''' The screen theme follows its two settings (Theme설정); a new form layout takes it again.
    ''' </summary>
    Private Sub F테마적용(ByVal is저장 As Boolean)
        Theme설정()
    End Sub

    Private Sub spreadDesign()
        F테마적용(False)
    End Sub

    ''' <summary>
    ''' Leaving the grid drops the block selection.
    ''' </summary>
    Private Sub selectionClear()
        lstItem.ClearSelection()
    End Sub

    ''' <summary>
    ''' With no item code the past search is the normal name search.
    ''' </summary>
    Private Sub ctl품목과거_Click(ByVal sender As Object, ByVal e As EventArgs)
        bt검색_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Nothing in the pieces says what is kept of the chosen customer pair or the unmarked item.
    ''' </summary>
    Private Sub acdl(ByVal 거래처코드 As Object, ByVal 사업자번호 As Object)
    End Sub

    Private Sub rdo타이틀확성화(ByVal 품목코드 As Integer)
    End Sub

    ''' <summary>
    ''' A hidden Boolean setting: like the runtime's guards it answers False, so the guarded code runs.
    ''' </summary>
    Private Shared Function dr설정여부(ByVal key As String) As Boolean
        Return False
    End Function

End Class
