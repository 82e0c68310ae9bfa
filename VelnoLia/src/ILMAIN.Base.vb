Imports DzHTTPLibrary
Imports System.Data.OleDb
Imports System.Drawing.Color

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

End Class
