''' <summary>
''' The key-lock window that the install step opens when the lock of the chosen product gives no
''' answer; it only has to open and close, and it leaves keylockOut and isKeylockOut to the wizard.
''' </summary>
Public Class frmKEY
    Inherits System.Windows.Forms.Form
End Class
