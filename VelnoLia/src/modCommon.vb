''' <summary>
''' Shared state and helpers of the POS screens (fm*, cls* classes): the settings object SetInfo,
''' number formatting for slips and receipts, key sending, the print work file and the INI sections
''' that clsSetInfo keeps its POS options under.
''' </summary>
Public Module modCommon

    ''' <summary>
    ''' The settings of the POS screens; made at start (New clsSetInfo) and read everywhere.
    ''' </summary>
    Public SetInfo As clsSetInfo

    ''' <summary>
    ''' Set when the POS database cannot be reached; screens then skip their database work.
    ''' </summary>
    Public NOT_DBCONNECT As Boolean = False

    ''' <summary>
    ''' The work file of the printed slips: clsGuraePrt writes it in the program folder, the print
    ''' dialogs read its item lines and delete it.
    ''' </summary>
    Public Const PrtFile As String = "PrtFile.txt"

    ''' <summary>
    ''' INI sections of clsSetInfo's POS item and order options.
    ''' </summary>
    Public Const PuKbn00 As String = "PuKbn00"
    Public Const PuKbn00_J As String = "PuKbn00_J"

    ''' <summary>
    ''' A number with thousands separators and no decimals ("1,234,567"); empty or non-numeric
    ''' values give "0".
    ''' </summary>
    Public Function NumStr(ByVal Value As Object) As String
        If Value Is Nothing OrElse IsDBNull(Value) OrElse Not IsNumeric(Value) Then Return "0"
        Return Format(CDec(Value), "#,##0")
    End Function

    ''' <summary>
    ''' Like NumStr, but zero, empty and non-numeric values give "" so the field stays blank.
    ''' </summary>
    Public Function NumStrBlank(ByVal Value As Object) As String
        If Value Is Nothing OrElse IsDBNull(Value) OrElse Not IsNumeric(Value) Then Return ""
        If CDec(Value) = 0 Then Return ""
        Return Format(CDec(Value), "#,##0")
    End Function

    ''' <summary>
    ''' Sends keys (SendKeys syntax, e.g. "{tab}", "{up 5}") to the focused control and waits until
    ''' they are handled.
    ''' </summary>
    Public Sub SendKey(ByVal Keys As String)
        System.Windows.Forms.SendKeys.SendWait(Keys)
    End Sub

End Module
