Imports FarPoint.Win.Spread
Imports System.Data.SqlClient

Partial Class KTPhone_Sample
    Inherits System.Windows.Forms.Form

	Public WithEvents Label9 As System.Windows.Forms.Label
End Class
