Option Strict Off
Option Explicit On
Partial Public Class BUG
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Takes the standard event-handler arguments but reads neither of them.
	''' </summary>
	Private Sub bck(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim ApplExcel As Excel.Application

		Try
		Catch ex As Exception
		End Try
		' A local object variable starts as Nothing, so this branch creates a new Excel automation
		' instance.
		If ApplExcel Is Nothing Then
			ApplExcel = New Excel.Application
		End If
	End Sub

End Class
