Partial Public Class SMS_kt

#Region " 화면 상태 "
    ''' <summary>
    ''' Layout records: the column widths and options of Fp최근거래/lstitem and the form's size and
    ''' position. LOC is the setting key, DEF the default (blank: columns fall back to width 50),
    ''' OLD what was read at load and NOW the record being applied; Frm_Closing writes a record back
    ''' only when it differs from OLD.
    ''' </summary>
    Private Const cfgLOC_Size_fpFEE_S_ColWidth As String = "SMS_kt:컬럼폭"
    Private Const cfgDEF_Size_fpFEE_S_ColWidth As String = ""
    Private cfgOLD_Size_fpFEE_S_ColWidth As String = ""
    Private cfgNOW_Size_fpFEE_S_ColWidth As String = ""
    Private Const cfgLOC_Size_Form As String = "SMS_kt:폼크기"
    Private Const cfgDEF_Size_Form As String = ""
    Private cfgOLD_Size_Form As String = ""
    Private is_Size_read As Boolean

    Private mv_clickrowIndex As Integer = -1
    ''' <summary>
    ''' KT phone control mode read at load (0 and 3 hide the re-login button) and the guide-service
    ''' flags.
    ''' </summary>
    Private mn_KTPC제어 As Integer
    Private mv_b안서비스 As Boolean
    Private mv_b안서비스_사전정보 As Boolean
#End Region

#Region " KT 로그인 "
    ''' <summary>
    ''' alyv: the guide service is on; alys: the user-message log shown in txtUserMsg (newest first);
    ''' alzb/alzc: the announcement phone number and password handed to the KT login.
    ''' </summary>
    Private alyv As Boolean
    Private alys As String = ""
    Private alzb As String = ""
    Private alzc As String = ""
#End Region

End Class
