Partial Class GoogleNews
    ' The signed-in account the feed is meant for. No part of the program says where the account number
    ' comes from, so none is signed in (0): the account-8 check stays in force and the form stays empty.
    Private NotInheritable Class CurrentClass
        Public Shared ReadOnly 계정번호 As Integer = 0
    End Class
End Class
