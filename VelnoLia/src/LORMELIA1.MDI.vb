Option Strict Off
Option Explicit On
Partial Public Class MainMenuSelector
	Inherits System.Windows.Forms.Form
#Region "메뉴1"
	''' <summary>
	''' Holds two service and two sales menu items whose events the form can handle, plus a load
	''' routine that fills shared lookup arrays before building the menu.
	''' </summary>
	Friend WithEvents Menu서비스4 As System.Windows.Forms.MenuItem
	Friend WithEvents Menu서비스5 As System.Windows.Forms.MenuItem
	Friend WithEvents Menu판매1_22 As System.Windows.Forms.MenuItem
	Friend WithEvents Menu판매1_23 As System.Windows.Forms.MenuItem
#End Region
	
	Private Sub MainMenuSelector1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		PUBARRAY()
		메뉴선택_등록()
	End Sub
End Class
