Imports System.Data.OleDb
Imports System.data.SqlClient
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread.CellType
Imports AxGrapeCity.Win.Editors
Imports System.Math
Imports System.Convert
Imports System.Management
Imports System.text.RegularExpressions
Imports AxMSDataGridLib
Imports System.Net.Json
Imports System.Web.HttpUtility
Imports KorLunarCalendar.Common
Imports extractsavehp.ExHpExtract


Partial Public Class SMS_kt_New
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Declared Public rather than Friend, so code outside this assembly can reach this button, and
    ''' raise or observe its events, through a reference to the form.
    ''' </summary>
    Public WithEvents cmd_ClearUserMsg As System.Windows.Forms.Button

End Class
