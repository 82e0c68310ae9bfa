''' <summary>
''' Uses the same agree/disagree flow as the ASP terms dialog with its own terms text. The result is
''' decided only in the Closed handler.
''' </summary>
Public Class ContractKeyLock

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()
    End Sub

    Private Sub ContractKeyLock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Filled at Load because the designer sets the box to an empty string. The three trailing
        ' CrLf pairs leave blank lines after the last term.
        tb계약서.Text = _
            "1) 추가로 부가되는 라이선스나 상품은 비용이 발생 되어져 있는 상태입니다." + ControlChars.CrLf + _
            "   가급적 사용하시는 부가 프로그램은 지점에 문의해 주시기 바랍니다." + ControlChars.CrLf + _
            "2) 부가 프로그램 버그로 인한 사항은 지점에 문의해 주시기 바랍니다." + ControlChars.CrLf + _
            "3) 단기 사용자만을 위해 등록된 일반 사용자 Product Key의 경우 부가 " + ControlChars.CrLf + _
            "   라이선스 요청 및 Reset 불가합니다. " + ControlChars.CrLf + _
            "4) Reset 후 기존사용 후 남아있던 부가 라이선스 파일도 삭제되므로 신규 " + ControlChars.CrLf + _
            "   재설치하셔야 합니다. " + ControlChars.CrLf + _
            "5) 임시사용자는 ASP 서비스는 가입이 되지 않습니다. " + ControlChars.CrLf + _
            "6) Product Key Reset 이후에는 관리할 수 있는 인증서발급에 대해서는 " + ControlChars.CrLf + _
            "   삭제로 지점에서 관리하는 KeyLock 지점서버에 등록하지 않습니다." + ControlChars.CrLf + _
            "7) Key Reset 후에는 신규설치 후에 발생하는 업데이트는 어플리케이션 " + ControlChars.CrLf + _
            "   설치 및 버전에 대해서 지원하지 않습니다." + ControlChars.CrLf + _
            "8) 부가상품 라이선스 요청 후에는 요청 후 KeyLock 지점서버에 생성되므로 " + ControlChars.CrLf + _
            "   라이선스 은행에서도 확인도 가능합니다. (부직합, 만료 등)" + ControlChars.CrLf + _
            "9) 업데이트 및 신규설치로 생성되는 부가 라이선스 생성은 메인서버에서" + ControlChars.CrLf + _
            "   라이선스를 발행 후에도 불구하고 라이선스가 생성되지 않을 경우 KeyLock " + ControlChars.CrLf + _
            "   지점서버에 강제적으로 생성하여 인식시켜야 합니다. " + ControlChars.CrLf + _
            "   이 방법에 대한 문의사항은 기술지원팀 및 고객만족팀에 문의해주시기 " + ControlChars.CrLf + _
            "   바랍니다." + ControlChars.CrLf + _
            "" + ControlChars.CrLf + _
            "" + ControlChars.CrLf + _
            "" + ControlChars.CrLf + ""
    End Sub

    Private Sub bt진행_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt진행.Click
        ' Closing the form is the button's only job. Cancellation and the result are left to the
        ' Closing and Closed handlers.
        Me.Close()
    End Sub


    Private Sub ContractKeyLock_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' rd동의안함 starts checked, so unless the user switched to agree, any close attempt reaches
        ' this prompt.
        If Me.rd동의안함.Checked = True Then

            If MsgBox("서비스를 취소하셔야 합니다.예/아니오 클릭 시 [아니오]를 클릭하십시오.", MsgBoxStyle.YesNo, "경고") = MsgBoxResult.No Then
                ' Answering No cancels the close, so the form stays up and Closed does not fire.
                ' Yes lets it close with disagree still checked, which yields Cancel.
                e.Cancel = True
            End If

        End If
    End Sub

    Private Sub ContractKeyLock_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Read after the close is final, so disagree maps to Cancel and the only other state,
        ' agree, maps to OK.
        If Me.rd동의안함.Checked Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub


End Class
