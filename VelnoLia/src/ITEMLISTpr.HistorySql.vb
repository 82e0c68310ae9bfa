Option Strict Off
Option Explicit On
Imports System.Data.SqlClient

Partial Public Class ITEMLISTpr
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Produces a SQL fragment that begins with AND, so callers must append it after an existing
    ''' WHERE condition.
    ''' </summary>
    Private Function F이동이력CASE_상품이력SQL(ByVal gysr As Date) As String

        Try
            ' The yyyy/MM/dd pattern mirrors SQL Server style 111, so the string comparisons below
            ' order the same way as the dates.
            Dim nowhtcs As String = gysr.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture)
            ' The lower bound is the same calendar day one year earlier.
            Dim h15yht = DateAdd(DateInterval.Year, -1, gysr).ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture)

            Dim clqzhi As String = gysr.ToString("yyyy")
            Dim sql As String = "AND ( convert(varchar(10),outdate,111)<='" & nowhtcs.ToString & "' ) AND ( convert(varchar(10),outdate,111)>='" & h15yht.ToString & "' and convert(varchar(10),outdate,111)<='" & clqzhi.ToString & "/12/31') AND ( left(convert(varchar(10),outdate,111),4)<='" & clqzhi.ToString & "' ) "

            Return sql
        Catch ex As Exception

            ' Option Strict Off lets this Boolean convert implicitly to the String return type.
            Return False
        End Try
    End Function
End Class
