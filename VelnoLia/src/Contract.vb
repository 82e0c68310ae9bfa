Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Public Class Contract

    ''' <summary>
    ''' WORK decides which text Load shows and which confirmation FormClosing asks for, so it must
    ''' be set before the form is shown. Only the exact strings "해지동의" and "정보제공" are matched; any
    ''' other value, including this default, takes the usage-consent path.
    ''' </summary>
    Public WORK As String = "사용동의"


    ''' <summary>
    ''' This runs on every close, including the title-bar close button, not only on bt진행. Under
    ''' "정보제공" MsgStr stays empty, so declining closes without a prompt. Answering No sets e.Cancel
    ''' and keeps the dialog open.
    ''' </summary>
    Private Sub Contract_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim MsgStr As String = ""

        Select Case WORK
            Case "해지동의"
                MsgStr = "정말로 해지를 거부하시겠습니까?"
            Case "정보제공"
            Case Else
                MsgStr = "동의하지 않으면 본 프로그램을 이용하실 수 없습니다.  정말로 거부하시겠습니까?"
        End Select

        If rd동의안함.Checked = True Then
            If MsgStr.Length > 0 Then
                If MsgBox(MsgStr, MsgBoxStyle.YesNo, "알림") = vbNo Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The title, label and agreement text are filled once here, so changing WORK after the form
    ''' has loaded does not refresh them.
    ''' </summary>
    Private Sub Contract_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case WORK
            Case "해지동의" : 해지()
            Case "정보제공" : 정보제공()
            Case Else : 사용동의()
        End Select
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, where a decline may be cancelled, and then FormClosed, which sets
    ''' the result.
    ''' </summary>
    Private Sub bt진행_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt진행.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The result depends only on the radio state at close. The designer checks rd동의안함 by default,
    ''' so closing without touching the radios returns Cancel once any confirmation is answered Yes.
    ''' </summary>
    Private Sub Contract_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If rd동의안함.Checked = True Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

#Region "계약서 문구"


    ''' <summary>
    ''' This text is the same as 정보제공's with an added paragraph on collecting resident registration
    ''' numbers, so shared sentences must be edited in both places.
    ''' </summary>
    Private Sub 사용동의()
        Me.Text = "전산망 정보제공 확인서"

        lb동의안내.Text = "제공하는 정보제공 동의서에 동의 하십니까? (다른 컴퓨터로 전송됩니다.)"

        tb계약서.Text = "본 프로그램은 LormeLia 소프트웨어를 이용하시므로 개인의 취향으로 선택된 소프트웨어이며 " & _
                                ControlChars.CrLf & "본 프로그램에게 제공하는 정보는 LormeLia 전산망에 전송됩니다." & _
                                ControlChars.CrLf & "본 프로그램는 제공되는 정보의 오남용에 관한 책임은(LormeLiaNt지고 있습니다." & _
                                ControlChars.CrLf & "관련법규와 기관의 업무 매뉴얼에 의거하여 기관전산망의 정보제공는 허가되지 않은 정보의 열람이나 유포,무단사용을 금지합니다. " & _
                                ControlChars.CrLf & "" & _
                                ControlChars.CrLf & "주민등록번호 수집에 대한 동의" & _
                                ControlChars.CrLf & "해당 기능은 일부 지방자치단체 및 관련기관에서 제공하는 데이터 조회서비스의 경우, 법률에 정해진 의무적절차로 지급된 고유식별정보를 입력하여서만 가능한 서비스입니다. "
    End Sub

    Private Sub 정보제공()
        Me.Text = "전산망 정보제공 확인서"

        lb동의안내.Text = "제공하는 정보제공 동의서에 동의 하십니까? (다른 컴퓨터로 전송됩니다.)"

        tb계약서.Text = "본 프로그램은 LormeLia 소프트웨어를 이용하시므로 개인의 취향으로 선택된 소프트웨어이며 " & _
                                ControlChars.CrLf & "본 프로그램에게 제공하는 정보는 LormeLia 전산망에 전송됩니다." & _
                                ControlChars.CrLf & "본 프로그램는 제공되는 정보의 오남용에 관한 책임은(LormeLiaNt지고 있습니다." & _
                                ControlChars.CrLf & "관련법규와 기관의 업무 매뉴얼에 의거하여 기관전산망의 정보제공는 허가되지 않은 정보의 열람이나 유포,무단사용을 금지합니다. "
    End Sub

    Private Sub 해지()
        Me.Text = "전산망 정보제공 해지동의서"

        lb동의안내.Text = "사용중인 데이터가 모두 삭제되며 해지 후에는 다시 복구할 수 없습니다."

        tb계약서.Text = "1. 사용중인 데이터(기본정보,CB정보 등)는 모두 삭제됩니다." & _
                                "" & _
                                ControlChars.CrLf & "2. 해지 후 재가입하여도 이전 데이터는 복구되지 않습니다." & _
                                "" & _
                                ControlChars.CrLf & "3. 전산망에 보관중인 받은처방전은 모두 삭제됩니다." & _
                                "" & _
                                ControlChars.CrLf & "4. 데이터가 유출되지 않도록 컴퓨터 보안에 신경쓰시기 바랍니다."
    End Sub

#End Region

    ''' <summary>
    ''' The hidden spread receives the window title in row 0, and in row 1 four sv공급자대체 lines
    ''' followed by the agreement text. The page header joins the current time with VER_NO,
    ''' VER_NO_SUB, xID, xCPU and IPAddress().
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Dim header1 As String
        header1 = Format(Now, "yyyy-MM-dd HH:mm") & _
                                 "   PCID:" & SUBS(VER_NO, 6, 8) & RSPACE(VER_NO_SUB, 2) & " 제품번호:" & xID & " CPU:" & xCPU & " IP:" & IPAddress()

        fpS.Cells(0, 0).Text = Me.Text

        fpS.Cells(1, 0).Text = "공백이 유지되지않은경우:" & sv공급자대체("공급받는자", "", "", False, 0) & vbCrLf & _
                                sv공급자대체("사업자번호", "", "", False, 0) & vbCrLf & _
                                sv공급자대체("근로기준법에 의한 표준취업규칙", "", "", False, 0) & vbCrLf & _
                               sv공급자대체("본인", "", "", False, 0) & vbCrLf & _
                                 Me.tb계약서.Text

        ' Preview is on, so a preview window opens instead of printing directly. Row and column
        ' headers are off, so only the two cells print.
        Dim mp As New FarPoint.Win.Spread.PrintInfo With {.Preview = True, .ShowRowHeaders = False, .ShowColumnHeaders = False, .UseMax = False}

        ' These sizes replace the designer's 700 and 600 and are not reset, so they stay in effect
        ' for later prints.
        fpS.Columns(0).Width = 928.5714F
        fpS.Rows(1).Height = 1214.2858F

        mp.PrintType = FarPoint.Win.Spread.PrintType.All
        mp.Header = header1
        mp.Margin.Header = 10
        mp.Margin.Footer = 10
        mp.ZoomFactor = 0.8
        mp.Margin.Top = 70
        mp.Margin.Left = 70

        fpS.PrintInfo = mp
        fp.PrintSheet(fpS)
    End Sub
End Class
