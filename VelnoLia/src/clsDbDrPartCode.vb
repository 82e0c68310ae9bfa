''' <summary>
''' Looks up DRPART rows by code or by name fragment, with the search kind chosen by
''' clsSetInfo.eHowSearchPartCode. FindSQL builds each request into a SQL SELECT and passes it to
''' the inherited string-based Find or SelectDataTable. Info(PartCode) runs a Find, then both Info
''' properties return the row the base class holds.
''' </summary>
Public Class clsDbDrPartCode
    Inherits clsDb
    Overloads ReadOnly Property Info() As DataRow
        Get
            Return MyBase.Info
        End Get
    End Property
    Overloads ReadOnly Property Info(ByVal PartCode As Integer) As DataRow
        Get
            Call Find(PartCode)
            Return MyBase.Info
        End Get
    End Property
    Overloads Function Find(ByVal Code As Integer) As Boolean
        ' CStr turns the integer into text, so 12 is compared as '12' against PARTCODE.
        If Find(FindSQL(CStr(Code), clsSetInfo.eHowSearchPartCode.FindPartCode)) Then
            Return True
        Else
            Return False
        End If
    End Function
    Overloads Function Find(ByVal mSearchString As String, ByVal mHowSearch As clsSetInfo.eHowSearchPartCode) As Boolean
        If Find(FindSQL(mSearchString, mHowSearch)) Then
            Return True
        Else
            Return False
        End If
    End Function
    Overloads Function SelectDataTable(ByVal SearchStr As String, ByVal HowSearch As clsSetInfo.eHowSearchPartCode) As Boolean
        If SelectDataTable(FindSQL(SearchStr, HowSearch)) Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Function FindSQL(ByVal SearchStr As String, ByVal How As clsSetInfo.eHowSearchPartCode) As String
        Dim strWhere As String = ""


        Select Case How
            Case clsSetInfo.eHowSearchPartCode.FindPartCode
                ' An empty code is replaced by "%" before quoting, giving WHERE ( A.PARTCODE =
                ' '%').
                If SearchStr = "" Then SearchStr = "%"

                strWhere = vbCrLf & " WHERE ( A.PARTCODE = '" & Replace(SearchStr, "'", "''") & "')"
            Case clsSetInfo.eHowSearchPartCode.FindPartName
                ' The fragment is wrapped in % on both sides after its quotes are doubled.
                strWhere = vbCrLf & " WHERE ( A.PARTNAME like '%" & Replace(SearchStr, "'", "''") & "%'  ) "

        End Select

        ' Results are capped at 2000 rows and sorted by PARTNAME.
        Dim strSql As String = "SELECT TOP 2000 A.PARTCODE,A.PARTNAME FROM DRPART A"
        strSql = strSql + strWhere + util.SPACE(1)
        strSql += " ORDER BY PARTNAME"
        Return strSql
    End Function
End Class
