Imports VelnoLia.clsSetInfo
''' <summary>
''' Looks up SQ_Gejong rows by dNo, by a name fragment, or only those with GURAE=1, and every mode
''' sorts by Sortno. FindSQL builds the SELECT text and hands it to the inherited Find or
''' SelectDataTable.
''' </summary>
Public Class clsDbDrSqGeJong
    Inherits clsDb

    ' The table name, as in clsDbDrSawon.
    Private XXX As String

    Public Sub New()
        MyBase.new()
        XXX = "SQ_GeJong"
    End Sub

    Overloads ReadOnly Property Info() As System.Data.DataRow
        Get
            Return MyBase.Info
        End Get
    End Property

    ''' <summary>
    ''' The integer overload always searches by dNo.
    ''' </summary>
    Overloads Function Find(ByVal Code As Integer) As Boolean
        If Find(FindSQL(CStr(Code), clsSetInfo.eHowSearchGejong.FinddNo)) Then
            Return True
        Else
            Return False
        End If
    End Function

    Overloads Function Find(ByVal mSearchString As String, ByVal mHowSearch As eHowSearchGejong) As Boolean
        If Find(FindSQL(mSearchString, mHowSearch)) Then
            Return True
        Else
            Return False
        End If
    End Function


    Overloads Function SelectDataTable(ByVal SearchStr As String, ByVal HowSearch As eHowSearchGejong) As Boolean
        If SelectDataTable(FindSQL(SearchStr, HowSearch)) Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Overloads Function FindSQL(ByVal Search As String, ByVal mHowSearch As clsSetInfo.eHowSearchGejong) As String
        Dim mSearchSQL As String = "" ' 찾는 요소

        ' Single quotes are doubled before the text is spliced into the LIKE pattern.
        ' FindOnlyGurae ignores Search entirely.
        If Search IsNot Nothing Then Search = Search.Replace("'", "''")

        Select Case mHowSearch
            Case clsSetInfo.eHowSearchGejong.FinddNo
                ' A non-numeric or Nothing value is replaced by 0, so for instance "x" gives dNo=0,
                ' sorted by Sortno.
                If Not IsNumeric(Search) Then Search = "0"
                mSearchSQL = "dNo=" & Search
            Case clsSetInfo.eHowSearchGejong.FindGejong
                mSearchSQL = "((Name LIKE '%" & Search & "%'))"
            Case clsSetInfo.eHowSearchGejong.FindOnlyGurae
                mSearchSQL = "GURAE=1"
        End Select

        Dim t As String
        t = "SELECT *            FROM SQ_Gejong            WHERE (" & mSearchSQL & ") Order By Sortno"
        Return t
    End Function
End Class
