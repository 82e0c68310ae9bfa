Partial Public Class XVAT

    ''' <summary>
    ''' The licence of the program's sub-menus (lic.submenu(menu number, system)): the licence data
    ''' is in no part, so every sub-menu check refuses.
    ''' </summary>
    Private NotInheritable Class lic
        Public Shared Function submenu(ByVal n메뉴 As Integer, ByVal system As Object) As Boolean
            Return False
        End Function
    End Class

End Class
