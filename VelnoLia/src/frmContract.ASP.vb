''' <summary>
''' Shows the terms in a read-only text box and turns the agree/disagree radio choice into the
''' dialog result on close. Every close runs Closing, then Closed if Closing did not cancel.
''' </summary>
Public Class ContractASP

    Public Sub New()
        MyBase.New()

        ' Must run before Load so that tb계약서 and the radio buttons exist when the Load and close
        ' handlers use them.
        Me.InitializeComponent()
    End Sub

    Private Sub ContractASP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The designer leaves this box empty, so the terms appear only once Load runs. Each line
        ' ends in ControlChars.CrLf because a multiline TextBox breaks lines on CR+LF pairs.
        tb계약서.Text = _
            "       담당자 안내사항 및 ASP 서비스 이용약관            " + ControlChars.CrLf + ControlChars.CrLf + _
            "1) LormeLia 기기 고장시에 센터에서는 대체 병원 장비 대여를 하지 않습니다." + ControlChars.CrLf + _
            "2) A/S 기간은 기기설치일로부터 정확히 1년입니다." + ControlChars.CrLf + _
            "   A/S 기간내 수리 비용은 무료이나 출장비는 유료입니다." + ControlChars.CrLf + _
            "   출장비는 \60,000입니다." + ControlChars.CrLf + _
            "3) A/S조건 : 당사 제공 소모품 이외의 제품으로 장착 후 발생된 고장" + ControlChars.CrLf + _
            "            은 유료 입니다." + ControlChars.CrLf + _
            "4) CD 분실 시 추가 비용 발생하며, 정가로 부담합니다. 또는 운영체제 점검" + ControlChars.CrLf + _
            "   및 예방 서비스를 지속적으로 받은 병원 및 회원님은 시스템 기기 점검 " + ControlChars.CrLf + _
            "   후 재설치가 가능합니다." + ControlChars.CrLf + _
            "5) 보안제품은 설치 시 관리센터와 연결 후 설치하셔야 합니다." + ControlChars.CrLf + _
            "   바이러스 감염 또는 포맷 후 설치시 재설치 비용 청구될 수 있습니다." + ControlChars.CrLf + _
            "6) 보안점검서비스에 동의하신 병원 및 약국은 지속적인 관리 서비스가 " + ControlChars.CrLf + _
            "   필요합니다." + ControlChars.CrLf + _
            "7) 명절이나 공휴일 이후에는 100개이상의 업데이트가 밀리므로 원격지원 " + ControlChars.CrLf + _
            "   실패 시 별도 방문 서비스를 원하시면 출장서비스(유료)를 진행하시면 " + ControlChars.CrLf + _
            "   빠른 시간내에 A/S가 가능합니다." + ControlChars.CrLf + _
            "8) ASP 서비스 요청시에 관리센터와 통화 중 불가피하게 전화가 끊어질 경우 " + ControlChars.CrLf + _
            "   원 통화번호로 전화예약을 해주시면 우선적으로 연결해드립니다." + ControlChars.CrLf + _
            "9) 보안 또는 원격지원을 요청하시면 우선 처리해드리나, 그렇지 않은 경우 " + ControlChars.CrLf + _
            "   예약을 원칙으로 하므로 대기시간이 발생할 수 있습니다. " + ControlChars.CrLf + _
            "   예약이 밀린 경우 정해진 시간에 원격을 접속하지 못할 경우 재예약해야 " + ControlChars.CrLf + _
            "   합니다." + ControlChars.CrLf + _
            "10) 시스템 설정을 변경하지 마십시오. 프로그램 업데이트 및 각 보안, " + ControlChars.CrLf + _
            "    바이러스 대응에 차질이 발생가능 합니다. " + ControlChars.CrLf + _
            "11) 원격지원 시나 업데이트 시 네트워크가 원활하지 않으면 원활하게 원격지원 " + ControlChars.CrLf + _
            "    및 업데이트가 이루어지지 않을 수 있습니다." + ControlChars.CrLf + _
            "12) 방문 A/S 요청 시 부품 준비여부에 따라서 부품수급에 시간이 걸릴 수 " + ControlChars.CrLf + _
            "    있습니다. " + ControlChars.CrLf + _
            "13) 보안점검 및 원격지원 대상 및 범위 : 라이센스 등록이 되어있지 않거나 " + ControlChars.CrLf + _
            "    외부에서 설치된 프로그램 오류는 서비스 대상 및 서비스 범위에서 " + ControlChars.CrLf + _
            "    제외됩니다. " + ControlChars.CrLf + _
            "14) 조작이 미숙할 경우 시스템 오류로 인한 원격지원 및 방문 A/S를 " + ControlChars.CrLf + _
            "    요청시에 지원 대상 및 지원 범위에서 제외됩니다." + ControlChars.CrLf + _
            "15) 잦은 응급콜 지원 요청 시에 보안관리지식을 다시 교육받으셔야 할 수도 " + ControlChars.CrLf + _
            "    있습니다." + ControlChars.CrLf + _
            ""
    End Sub

    Private Sub bt진행_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt진행.Click
        ' Sets no result itself. Close raises Closing, where a disagreeing user may stop the
        ' close, and then Closed, which picks the result.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for every kind of close, including the title-bar close box. The designer checks rd동의안함
    ''' by default, so a user who never touches the radios also gets this prompt.
    ''' </summary>
    Private Sub ContractASP_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Me.rd동의안함.Checked = True Then
            ' The message asks the user to answer No. No keeps the form open so agreement can
            ' still be chosen, while Yes lets the close go on.
            If MsgBox("서비스를 취소하셔야 합니다.예/아니오 클릭 시 [아니오]를 클릭하십시오.", MsgBoxStyle.YesNo, "경고") = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires only when Closing did not cancel, so the radio state read here is the final choice.
    ''' </summary>
    Private Sub ContractASP_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Both radios sit directly on the form and form one exclusive group, so anything other
        ' than disagree means rd동의함 is checked and gives OK.
        If Me.rd동의안함.Checked Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

End Class
