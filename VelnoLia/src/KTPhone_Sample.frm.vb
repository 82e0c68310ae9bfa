Imports System
Imports System.ServiceProcess
Imports System.Net.Json
Imports System.Math
Imports CSUtil51.DSO.DSO
Imports CSUtil51.Utility
Imports VelnoLia.KT_UCodeEncoding
Imports VelnoLia.KT_BaseLib

Partial Friend Class KTPhone_Sample
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Shared slot for the form's default instance. The constructor fills it at most once and
	''' leaves it untouched for every later instance. It takes the first instance built when
	''' s_blnIsFormInstanced is True; otherwise it takes an instance only when this class declares
	''' the assembly's entry point.
	''' </summary>
	Private Shared defaultInstance As KTPhone_Sample
	''' <summary>
	''' When True, the constructor adopts the first instance as default without the entry-point
	''' check; while False, only an instance of the start-up form can become the default.
	''' </summary>
	Private Shared s_blnIsFormInstanced As Boolean
	
	''' <summary>
	''' The default instance is recorded before InitializeComponent builds the controls, so the slot
	''' is already filled even if building the controls later throws.
	''' </summary>
	Public Sub New()
		MyBase.New()
		
		' Checked first so that a second instance never replaces the one already stored.
		If defaultInstance Is Nothing Then
			' With the flag set, the entry-point test is skipped and this first instance is taken
			' directly.
			If s_blnIsFormInstanced Then
				defaultInstance = Me
			Else
				' EntryPoint is Nothing when the executing assembly is a library, which makes the
				' chained access throw. The empty Catch swallows that and any other failure,
				' leaving the slot empty while construction goes on.
				Try 
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						' The comparison uses the runtime type, so an instance of a class derived
						' from this form does not match the declaring type and is not stored.
						defaultInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True on an explicit Dispose call and False from the finalizer. Managed
		' components are released only in the first case, since during finalization they may
		' already have been collected.
		If Disposing Then
			' components is Nothing until something assigns it, so this check avoids a null
			' dereference when no container was created.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs whether Disposing is True or False, so the form's own handle and base
		' resources are released even when no container exists.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents cmd_Exit As System.Windows.Forms.Button
End Class
