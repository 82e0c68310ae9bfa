Partial Class SA_ITEM
    ''' <summary>
    ''' Pads cTEXT with spaces to nEA characters (util.ASPACE), as cfgDefault needs for its unset
    ''' option positions.
    ''' </summary>
    Private Shared Function FILL(ByVal cTEXT As String, ByVal nEA As Integer) As String
        Return util.ASPACE(cTEXT, nEA)
    End Function
End Class
