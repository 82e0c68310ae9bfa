Option Strict On
Option Explicit On

Partial Public Class clsPayment_Multi

	''' <summary>
	''' dtbGum receives the payment rows, decPayMoney is today's sale and decTot the balance
	''' carried in.
	''' </summary>
	Public Sub New(ByVal dtbGum As System.Data.DataTable, ByVal decPayMoney As Decimal, ByVal decTot As Decimal)
		dtPayment = dtbGum
		mon금일매출 = decPayMoney
		mon전잔액 = decTot
		Calc()
	End Sub

	''' <summary>
	''' Same, with the work-type row whose 업무형태번호 goes into each payment row.
	''' </summary>
	Public Sub New(ByVal dtbGum As System.Data.DataTable, ByVal decPayMoney As Decimal, ByVal decTot As Decimal, ByVal dr As System.Data.DataRow)
		Me.New(dtbGum, decPayMoney, decTot)
		dr업무형태 = dr
		b업무형태 = dr IsNot Nothing
	End Sub

End Class
