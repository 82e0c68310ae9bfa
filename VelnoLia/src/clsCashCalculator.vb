''' <summary>
''' Turns a count for each denomination into an amount: set a count through a NumX property, then
''' read the matching GumX property or GumTotal.
''' </summary>
Public Class clsCashCalculator
	Private GresGum10 As Decimal
	Private GresGum50 As Decimal

	Private GresGum100 As Decimal
	Private GresGum500 As Decimal

	Private GresGum1000 As Decimal
	Private GresGum5000 As Decimal

	Private GresGum10000 As Decimal
	Private GresGum50000 As Decimal
	Private GresGum100000 As Decimal
	Private GresGumTotal As Decimal

	Private NumGum10 As Integer
	Private NumGum50 As Integer

	Private NumGum100 As Integer
	Private NumGum500 As Integer

	Private NumGum1000 As Integer
	Private NumGum5000 As Integer

	Private NumGum10000 As Integer
	Private NumGum50000 As Integer
	Private NumGum100000 As Integer


	''' <summary>
	''' Stays 0 until Num10 is set; each amount property returns the value computed by the last set,
	''' not a running sum.
	''' </summary>
	Public ReadOnly Property Gum10() As Decimal
		Get
			Return GresGum10
		End Get
	End Property

	Public ReadOnly Property Gum50() As Decimal
		Get
			Return GresGum50
		End Get
	End Property

	Public ReadOnly Property Gum100() As Decimal
		Get
			Return GresGum100
		End Get
	End Property

	Public ReadOnly Property Gum500() As Decimal
		Get
			Return GresGum500
		End Get
	End Property

	Public ReadOnly Property Gum1000() As Decimal
		Get
			Return GresGum1000
		End Get
	End Property

	Public ReadOnly Property Gum5000() As Decimal
		Get
			Return GresGum5000
		End Get
	End Property

	Public ReadOnly Property Gum10000() As Decimal
		Get
			Return GresGum10000
		End Get
	End Property

	Public ReadOnly Property Gum50000() As Decimal
		Get
			Return GresGum50000
		End Get
	End Property

	Public ReadOnly Property Gum100000() As Decimal
		Get
			Return GresGum100000
		End Get
	End Property

	''' <summary>
	''' Sums the nine amounts on every read, so it reflects the latest counts, e.g. 3 × 1000 + 2 ×
	''' 50000 = 103000.
	''' </summary>
	Public ReadOnly Property GumTotal() As Decimal
		Get
            Return GresGum10 + GresGum50 + GresGum100 + GresGum500 + GresGum1000 + _
             GresGum5000 + GresGum10000 + GresGum50000 + GresGum100000
		End Get
	End Property

	''' <summary>
	''' Setting a count replaces the earlier one rather than adding to it, and the amount is
	''' recomputed at once as 10 × count.
	''' </summary>
	Public WriteOnly Property Num10() As Integer
		Set(ByVal Value As Integer)
			NumGum10 = Value
			' The D suffix makes the product a Decimal, and a negative count gives a negative
			' amount, since no count is rejected.
			GresGum10 = 10D * NumGum10
		End Set
	End Property

	Public WriteOnly Property Num50() As Integer
		Set(ByVal Value As Integer)
			NumGum50 = Value
			GresGum50 = 50D * NumGum50
		End Set
	End Property

	Public WriteOnly Property Num100() As Integer
		Set(ByVal Value As Integer)
			NumGum100 = Value
			GresGum100 = 100D * NumGum100
		End Set
	End Property

	Public WriteOnly Property Num500() As Integer
		Set(ByVal Value As Integer)
			NumGum500 = Value
			GresGum500 = 500D * NumGum500
		End Set
	End Property

	Public WriteOnly Property Num1000() As Integer
		Set(ByVal Value As Integer)
			NumGum1000 = Value
			GresGum1000 = 1000D * NumGum1000
		End Set
	End Property

	Public WriteOnly Property Num5000() As Integer
		Set(ByVal Value As Integer)
			NumGum5000 = Value
			GresGum5000 = 5000D * NumGum5000
		End Set
	End Property

	Public WriteOnly Property Num10000() As Integer
		Set(ByVal Value As Integer)
			NumGum10000 = Value
			GresGum10000 = 10000D * NumGum10000
		End Set
	End Property

	Public WriteOnly Property Num50000() As Integer
		Set(ByVal Value As Integer)
			NumGum50000 = Value
			GresGum50000 = 50000D * NumGum50000
		End Set
	End Property

	Public WriteOnly Property Num100000() As Integer
		Set(ByVal Value As Integer)
			NumGum100000 = Value
			' This is the largest product: 100000 × Integer.MaxValue is about 2.1 × 10^14, well
			' inside the Decimal range, so no count can overflow.
			GresGum100000 = 100000D * NumGum100000
		End Set
	End Property

End Class
