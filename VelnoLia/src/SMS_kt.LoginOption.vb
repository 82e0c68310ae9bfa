Partial Public Class SMS_kt
    ''' <summary>
    ''' The connect option F인증 hands to KTPhoneManager.Login as its first argument. Nothing sets it;
    ''' 11 is the default connect option of the KT sample (KTPhone_Sample.cmd_KTPhone_Login_Click).
    ''' </summary>
    Private iLOGNO As Integer = 11
End Class
