Partial Public Class SOYO

    ''' <summary>
    ''' Opened from a menu (work mode only, e.g. menuGO's P1) or from the item screen's context menu with
    ''' the mode, the item code and the menu number (7 = materials-by-product listing, see Load).
    ''' </summary>
    Public Sub New(ByVal pWORK As Object, Optional ByVal p품목코드 As Object = Nothing, Optional ByVal p메뉴 As Integer = 0)
        MyBase.New()
        InitializeComponent()
        If pWORK IsNot Nothing AndAlso Val(pWORK.ToString) > 0 Then WORK = CInt(Val(pWORK.ToString))
        If p품목코드 IsNot Nothing Then pITEMCODE = CInt(Val(p품목코드.ToString))
        pMenu = p메뉴
    End Sub
End Class
