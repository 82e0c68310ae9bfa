''' <summary>
''' On load, builds an HTML page holding a hidden POST form of card payment fields and loads it into
''' the docked embedded browser. The form targets the gateway's mobile endpoint, and P_NEXT_URL
''' names the page that receives the result.
''' </summary>
Partial Public Class INICIS
    Private Sub Form_Load(ByVal _SenderObject As System.Object, ByVal E As System.EventArgs) Handles MyBase.Load
        Dim sHTML As String
        sHTML = "<html>" & vbCrLf
        sHTML = sHTML & "<head>" & vbCrLf
        sHTML = sHTML & "<title>NICE</title>" & vbCrLf
        ' Declares the euc-kr charset for the page and the form it submits.
        sHTML = sHTML & "<meta http-equiv=""Content-Type"" content=""text/html; charset=euc-kr"">" & vbCrLf
        sHTML = sHTML & "</head>" & vbCrLf
        sHTML = sHTML & "<body onload=""document.TO_INICIS.submit();"">" & vbCrLf
        sHTML = sHTML & "<form name=""TO_INICIS"" method=""post"" action=""https://mobile.inicis.com/smart/IFSP008A.asp"">"
        sHTML = sHTML & "<input type=""hidden"" name=""P_INI_PAYMENT"" value=""CARD""/>" & vbCrLf & "<input type=""hidden"" name=""P_MID"" value=""YOUR_MERCHANT_ID""/>"
        ' Order number and amount both come from VatUtil.sv공급자대체, with the field name as the first
        ' argument and the same remaining arguments.
        sHTML = sHTML & "<input type=""hidden"" name=""P_OID"" value=""" & VatUtil.sv공급자대체("P_OID", "", "", False, 0) & """/>" '<!-- 주문번호 -->
        sHTML = sHTML & "<input type=""hidden"" name=""P_AMT"" value=""" & VatUtil.sv공급자대체("P_AMT", "", "", False, 0) & """/>"
        sHTML = sHTML & "<input type=""hidden"" name=""P_UNAME"" value="" " & config.xCPU & """/>"
        sHTML = sHTML & "<input type=""hidden"" name=""P_MOBILE"" value="""" />"
        sHTML = sHTML & "<input type=""hidden"" name=""P_NOTI"" value="""" />"
        sHTML = sHTML & "<input type=""hidden"" name=""P_NEXT_URL"" value=""http://www.clinicsvc.example/dbbase/채권/INICIS/RECEIVE.ASP""/>"
        sHTML = sHTML & "<input type=""hidden"" name=""P_CARD_OPTION"" value=""selcode=04""/>"
        sHTML = sHTML & "<input type=""hidden"" name=""P_RETURN_URL"" value="""" />"
        sHTML = sHTML & "</form></body></html>"
        ' Assigning DocumentText loads this string as the browser's page, and the designer sets
        ' ScriptErrorsSuppressed, so script errors on it raise no dialogs.
        WebBrowser1.DocumentText = sHTML
    End Sub
End Class
