Partial Module modCommon
    ''' <summary>Keys for SendKey (SendKeys syntax).</summary>
    Public Const VK_RIGHT As String = "{RIGHT}"
    Public Const vbLeft As String = "{LEFT}"

    ''' <summary>Sends a key with Shift held (e.g. Shift+Tab to go back a field).</summary>
    Public Sub SendKey_Shift(ByVal Keys As String)
        If Keys = vbTab Then Keys = "{TAB}"
        System.Windows.Forms.SendKeys.SendWait("+" & Keys)
    End Sub

    Public Const fmNumber As String = "#,##0" ' number format of the lists (as NumStr)
End Module
