Option Strict Off
Option Explicit On
Partial Public Class PDA
    Inherits System.Windows.Forms.Form

End Class
