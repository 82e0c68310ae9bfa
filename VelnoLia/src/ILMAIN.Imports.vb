Option Strict Off
Option Explicit On 
Imports System
Imports System.Buffer
Imports System.Data.SqlClient
Imports System.Resources
Imports System.Security.Principal
Imports System.Threading
Imports System.Text 'encoding
Imports System.Runtime.InteropServices 'dllimport
Imports Microsoft.Win32
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports FarPoint.CalcEngine
Imports System.Net.Mail
Imports System.Web
Imports System.Net.WebRequestMethods
Imports System.Management
Imports System.Windows.Forms.ComboBox
Imports System.Runtime.CompilerServices
Imports System.Diagnostics   'ì?„ë¡œ?„?ˆ ?‹¤?–‰


Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form
End Class
