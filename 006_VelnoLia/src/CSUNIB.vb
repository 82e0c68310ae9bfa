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

End Class
