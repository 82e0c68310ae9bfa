Partial Public Class BackupSQL

    ''' <summary>
    ''' The message callback of both zip components (AddHandler in F화면출력준비): each message goes to
    ''' the callback of the component that raised it.
    ''' </summary>
    Private Sub S묶음파일상태2(ByVal MsgID As Object, _
                              ByVal ulProcessed As UInt32, _
                              ByVal iPercentProcessed As Integer, _
                              ByVal iAmountProcessed As Integer, _
                              ByRef strMessage1 As String, _
                              ByRef strMessage2 As String, _
                              ByRef lStatusFlag As Integer)
        If TypeOf MsgID Is CDUnZipNET.MSGID Then
            CDUnZipCallBack(CType(MsgID, CDUnZipNET.MSGID), ulProcessed, iPercentProcessed, iAmountProcessed, strMessage1, strMessage2, lStatusFlag)
        Else
            CDZipCallBack(CType(MsgID, CDZipNET.MSGID), ulProcessed, iPercentProcessed, iAmountProcessed, strMessage1, strMessage2, lStatusFlag)
        End If
    End Sub
End Class
