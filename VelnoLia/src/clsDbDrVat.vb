''' <summary>
''' Reads rows from the 부가세 table by Code, by an inclusive dDate range, or by date, Num and Gase
''' together, and returns the base class's DTselect() result. mFromDate and mToDate hold the date
''' range, and each change to either bound rebuilds WhereCon, so FindSQL only reads the prebuilt
''' clause.
''' </summary>
Public Class clsDbDrVat
    Inherits clsDb

    Private mFromDate As DateTime = Today
    Private mToDate As DateTime = Today
    Dim WhereCon As String

    Public Enum eHowSearchVat As Byte
        AutoKey
        OutdDate
        날짜전표번호과세면세구분
    End Enum

    Public Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' DTselect() is returned whether or not the select succeeded.
    ''' </summary>
    Overloads Function VatDataTable(ByVal code As Integer) As DataTable
        If SelectDataTable(FindSQL(CStr(code), eHowSearchVat.AutoKey)) Then
            Return DTselect()
        Else
            Return DTselect()
        End If
    End Function

    Overloads Function VatDataTable(ByVal FromDate As DateTime, ByVal ToDate As DateTime) As DataTable
        Me.FromDateX = FromDate
        Me.ToDateX = ToDate
        If SelectDataTable(FindSQL("", eHowSearchVat.OutdDate)) Then
            Return DTselect()
        Else
            Return DTselect()
        End If
    End Function


    ''' <summary>
    ''' The full WHERE clause is built here, and FindSQL passes it through unchanged.
    ''' </summary>
    Overloads Function VatDataTable(ByVal dDate As DateTime, ByVal dNO As Integer, ByVal Gase As Boolean) As DataTable
        Dim sSearch As String = "Where dDate='" & dDateStrLong(dDate) & "'"
        sSearch += " AND Num=" & dNO.ToString & " "
        If Gase = True Then
            sSearch += " AND Gase= True"
        Else
            sSearch += " AND Gase= False"
        End If

        If SelectDataTable(FindSQL(sSearch, eHowSearchVat.날짜전표번호과세면세구분)) Then
            Return DTselect()
        Else
            Return DTselect()
        End If
    End Function

    ''' <summary>
    ''' Setting a bound keeps mFromDate no later than mToDate. With a range of 1 to 5, setting From
    ''' to 8 moves To to 8; then setting To to 3 moves From to 3.
    ''' </summary>
    Private WriteOnly Property FromDateX() As Date
        Set(ByVal Value As Date)
            If mToDate < Value Then mToDate = Value
            mFromDate = Value
            WhereSet()
        End Set
    End Property

    Private WriteOnly Property ToDateX() As Date
        Set(ByVal Value As Date)
            If mFromDate > Value Then mFromDate = Value
            mToDate = Value
            WhereSet()
        End Set
    End Property

    ''' <summary>
    ''' Both ends are inclusive and are formatted by util.dDateStrLong.
    ''' </summary>
    Private Sub WhereSet()
        Dim sFrom As String = dDateStrLong(mFromDate)
        Dim sTo As String = dDateStrLong(mToDate)
        WhereCon = "Where dDate>='" & sFrom & "' AND dDate<='" & sTo & "'"
    End Sub

    Private Function dDateStrLong(ByVal a As Date) As String
        Return util.dDateStrLong(a)
    End Function

    Private Function FindSQL(ByVal a As String, ByVal b As eHowSearchVat) As String
        Dim mSearchSQL As String = "" ' 찾는 요소
        Dim t As String = ""

        Select Case b
            Case eHowSearchVat.AutoKey
                ' An empty key becomes 0, giving Where Code=0.
                If a = "" Then a = "0"
                t = "Where Code=" & a

            ' Only the date setters assign WhereCon, so this mode relies on VatDataTable(FromDate,
            ' ToDate) having set them first.
            Case eHowSearchVat.OutdDate
                t = " " & WhereCon
            Case eHowSearchVat.날짜전표번호과세면세구분
                t = " " & a
            Case Else
                t = " " & WhereCon
        End Select

        mSearchSQL = "Select * FROM 부가세 "
        mSearchSQL += t

        Return mSearchSQL
    End Function
End Class
