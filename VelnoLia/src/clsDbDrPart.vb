''' <summary>
''' Looks up MEDICINEINFO rows by code or by name fragment. FindSQL turns each request into a SQL
''' SELECT, which goes to the inherited string-based Find or SelectDataTable of clsDb. Info and
''' Current only return what the base class holds after the latest Find, and Info(Code) runs a fresh
''' Find first.
''' </summary>
Public Class clsDbDrPart
    Inherits clsDb
    Public Enum eHowSearchPart As Byte
        Code
        Part
    End Enum
    Overloads ReadOnly Property Info() As DataRow
        Get
            Return MyBase.Info
        End Get
    End Property
    Overloads ReadOnly Property Info(ByVal Code As Integer) As DataRow
        Get
            ' The Boolean from Find is discarded, so the caller gets the base Info as it stands
            ' after this lookup.
            Call Find(Code)
            Return MyBase.Info
        End Get
    End Property
    ''' <summary>
    ''' The row the last Find landed on (same as Info).
    ''' </summary>
    ReadOnly Property Current() As DataRow
        Get
            Return MyBase.Info
        End Get
    End Property
    Overloads Function Find(ByVal Code As Integer) As Boolean
        If Find(FindSQL(CStr(Code), eHowSearchPart.Code)) Then
            Return True
        Else
            Return False
        End If
    End Function
    Overloads Function Find(ByVal mSearchString As String, ByVal mHowSearch As eHowSearchPart) As Boolean
        If Find(FindSQL(mSearchString, mHowSearch)) Then
            Return True
        Else
            Return False
        End If
    End Function
    Overloads Function SelectDataTable(ByVal SearchStr As String, ByVal HowSearch As eHowSearchPart) As Boolean
        If SelectDataTable(FindSQL(SearchStr, HowSearch)) Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Function FindSQL(ByVal SearchStr As String, ByVal How As eHowSearchPart) As String
        Dim strWhere As String = ""


        Select Case How
            Case eHowSearchPart.Code
                ' An empty code becomes "0", giving WHERE ( A.MEDCODE = '0' ); single quotes are
                ' doubled, so O'Neil becomes O''Neil.
                If SearchStr = "" Then SearchStr = "0"

                strWhere = vbCrLf & " WHERE ( A.MEDCODE = '" & Replace(SearchStr, "'", "''") & "' ) "
            Case eHowSearchPart.Part
                ' Matches the fragment anywhere in MEDNAME; an empty fragment yields '%%', which
                ' matches every name up to the 2000-row cap.
                strWhere = vbCrLf & " WHERE ( A.MEDNAME like '%" & Replace(SearchStr, "'", "''") & "%'  ) "

        End Select

        Dim strSql As String = "SELECT TOP 2000 A.MEDCODE,A.MEDNAME FROM MEDICINEINFO A"
        strSql = strSql + strWhere + util.SPACE(1)
        strSql += " ORDER BY MEDNAME"
        Return strSql
    End Function
End Class
