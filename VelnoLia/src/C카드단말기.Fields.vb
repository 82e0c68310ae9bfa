Partial Public Class C카드단말기


    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so it is never Nothing until it is
    ''' reassigned.
    ''' </summary>
    Public mDate As String = ""
    Public InWorkKind As Integer

    Public p판매처Name As String = ""

    ''' <summary>
    ''' Created with each instance, so entries can be added without creating the list first.
    ''' </summary>
    Public al미니프린터_인쇄정보 As ArrayList = New ArrayList


    Public gum수정전 As Decimal
    Public vat수정전 As Decimal

    Public is카드영수증_계정인쇄 As Boolean

    Public is현금영수증 As Boolean
    Public is카드영수증재발행 As Boolean
    Public is이중빼기방지 As Boolean


    Public is소득공제 As Boolean
    Public isDR_POS As Boolean
    '이게 켜지면 복합결재승인영수(일명 받는사람)만 인쇄됨.
    Public is복합결재승인only As Boolean


    ''' <summary>
    ''' Each instance gets its own ComboBox; nothing shown here places it on a form.
    ''' </summary>
    Public cb할부개월수 As New ComboBox
    Public _Dt As New DataTable

    ''' <summary>
    ''' Defaults to True, unlike the other Boolean flags here, which start as False.
    ''' </summary>
    Public is포인트누적표시 As Boolean = True

End Class
