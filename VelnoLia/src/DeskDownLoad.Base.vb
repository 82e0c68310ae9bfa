Imports LormeLia.DB.Controls
Imports System.Web


Partial Public Class DeskDownLoad
    Inherits System.Windows.Forms.Form

End Class
