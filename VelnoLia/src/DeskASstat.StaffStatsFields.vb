Imports System.Data.OleDb

Partial Public Class DeskASstat

#Region " 직원별 통계 (통계조회) "
    ''' <summary>
    ''' The chosen day as DTOC text, the local database the per-staff tables are read from, and
    ''' what the last run read: the latest month and contract sum seen, the past table's name and
    ''' rows, and the consultation records. A re-run for the same day reuses the rows it already
    ''' has until a newer month or a larger sum shows up; another day reads them again.
    ''' </summary>
    Dim 기준일자 As String = ""
    Dim cnLocal As New OleDbConnection(config.ConnStr)
    Dim 최종월 As Integer
    Dim 최종계약 As Decimal
    Dim 과거테이블 As String = ""
    Dim dt과거 As New DataTable
    Dim dt상담내역 As New DataTable
    Dim _nm As Integer
#End Region

End Class
