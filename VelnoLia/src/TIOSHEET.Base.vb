Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic
	
Partial Public Class TIOSHEET
	Inherits System.Windows.Forms.Form
    
End Class
