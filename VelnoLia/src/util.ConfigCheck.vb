Partial Module util
    ' Members that screens call on util and that no part declared (from their uses).

    ''' <summary>True when the named setting is switched on (its cfg number is not 0).</summary>
    Public Function cfg체크(ByVal cField As String) As Boolean
        Return cfg숫자(cField, "0", "") <> 0
    End Function

    Public Const Mesg_Values As String = ") VALUES (" ' joins the column list and the value list of an INSERT
    Public Const Require As String = "0" ' default of a cfg number that must be set
    Public Const DISPLAY_NAME_사원 As String = "DISPLAY_NAME_사원" ' cfg key: show the employee name
    Public Const DISPLAY_NAME_과 As String = "DISPLAY_NAME_과" ' cfg key: show the department name
    Public Const part_전자입금증 As String = "0" ' default of the e-deposit-slip display settings
    Public Const 누계현금과자기앞수표 As String = "누계현금과자기앞수표" ' sv공급자대체 key of the cash and cashier's cheque total
    Public Const NL As String = vbCrLf ' a line break in messages
    Public Const vbStCRLF As String = vbCrLf ' the line break stripped from texts
    Public Const vbQuote As String = """" ' a double quote
    Public Const VBCRLF2BY As String = vbCrLf & vbCrLf ' a blank line between message parts
    Public Const vbEnter As String = vbCrLf ' a line break in messages
    Public Const TIME_MASK As String = "HH:mm:ss" ' format of a clock time
    Public Const StrY As String = "Y"
    Public Const StrN As String = "N"
    Public Const ICONINFORMATION As String = "[안내]" ' title of information notices (SIGN's default title)
End Module
