Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Net.Mail

Partial Public Class frmDM
	Inherits System.Windows.Forms.Form
#Region "DM 추가부분"
#End Region


End Class
