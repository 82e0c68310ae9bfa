Imports System.Resources
Imports System.Drawing
Imports FarPoint.Win.Spread
Imports LormeLiaSpread
Imports mshtml
Imports Dr_ClassLibrary
Imports Dr_ClassLibrary.ClsCommon
Imports Dr_ClassLibrary.ClsCommon.ObjProperty
Imports OpenNETCF.Desktop.Communication
Partial Public Class MainMdi
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
