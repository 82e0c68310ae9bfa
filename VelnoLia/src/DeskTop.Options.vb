Option Strict Off
Option Explicit On
Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form
End Class
