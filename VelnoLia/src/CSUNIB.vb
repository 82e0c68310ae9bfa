Imports System.Data

'[기말재고]
' 1. 기말품목 만듬
' 2. 기말전표 만듬

'[순이익]
' 1. 기초상품 재고액 : 기초전표 만듬

' 2. 상품매입액 : 기초전표 만듬
' 3. 기말상품 재고액 : 기말전표 만듬
Public Class CSUNIB
    ''' <summary>
    ''' The DataViews let callers filter or sort rows without changing the order of the
    ''' underlying table.
    ''' </summary>
    Public dt기초품목, dt기말품목, dt기초전표, dt기말전표 As DataTable, dv기초품목, dv기말품목 As DataView
    ''' <summary>
    ''' Shared error flag; it starts as False.
    ''' </summary>
    Public is오류발생 As Boolean

    ''' <summary>
    ''' pConn must be open. p기초일자/p기말일자 are YYMMDD: the item table (T1) and the voucher table
    ''' (T2) of each date's year are read whole, as CDatePrice reads them; callers narrow the
    ''' vouchers through DefaultView.RowFilter. A failed read sets is오류발생.
    ''' </summary>
    Public Sub New(ByVal pConn As OleDb.OleDbConnection, ByVal p기초일자 As String, ByVal p기말일자 As String)
        Try
            dt기초품목 = s테이블(pConn, "T1", p기초일자)
            dt기말품목 = s테이블(pConn, "T1", p기말일자)
            dt기초전표 = s테이블(pConn, "T2", p기초일자)
            dt기말전표 = s테이블(pConn, "T2", p기말일자)
            dv기초품목 = New DataView(dt기초품목) : dv기초품목.Sort = "품번"
            dv기말품목 = New DataView(dt기말품목) : dv기말품목.Sort = "품번"
        Catch ex As Exception
            is오류발생 = True
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function s테이블(ByVal pConn As OleDb.OleDbConnection, ByVal p접두 As String, ByVal pDAY As String) As DataTable
        s테이블 = New DataTable
        Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM " & p접두 & util.drLEFT(pDAY, 2), pConn)
        da.Fill(s테이블)
    End Function

End Class
