''' <summary>
''' Key table that SMS거래표's designer code asks before it builds the form's controls
''' (If clsCrypt.get_Key(n) Then ... build ... End If). The table itself is not in the commit; no
''' hidden text is read here. Every asked key counts as present, so the form is built as its
''' designer code sets out.
''' </summary>
Public Module clsCrypt

    Public Function get_Key(ByVal n As Integer) As Boolean
        Return True
    End Function

End Module
