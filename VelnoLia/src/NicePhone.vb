Public Class NicePhone
    ''' <summary>
    ''' p선택 is -1 until a confirmed click stores the index of the chosen radio button, which pairs
    ''' with ARRrd and ARRrd타입.
    ''' </summary>
    Public p선택 As Integer = -1
    Public autokey As Integer = -1
    Public p선택업무 As String

    Public p패스워드해제only As Boolean
    ''' <summary>
    ''' ARRrd and ARRrd타입 are parallel lists filled in Load: entry i of one is a radio button and
    ''' entry i of the other is its service code, so rd2 pairs with "D2P".
    ''' </summary>
    Dim ARRrd As ArrayList = New ArrayList()
    Dim ARRrd타입 As ArrayList = New ArrayList()
    ' Entry i holds the config.xl복수공급자 row index shown at combo position i.
    Dim ARR공급자행 As ArrayList = New ArrayList()

    Private Sub bt인증_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인증.Click
        Dim xindex As Integer = -1
        ' The checks run in order: penalty agreement, then the read-confirmation box, then a
        ' provider. The first one that fails shows a message and leaves the dialog open.
        If rd동의함.Checked = False Then
            MsgBox("약관을 동의하셔야 합니다.")
            Exit Sub
        End If

        If CheckBox1.Checked = False Then
            MsgBox("전 약관을 확인하셨다는 체크를 하셔야 합니다.")
            Exit Sub
        End If

        ' The first checked button wins, and because rd1 to rd3 share GroupBox1, at most one is
        ' checked.
        For i As Integer = 0 To ARRrd.Count - 1
            If ARRrd(i).Checked Then
                xindex = i
                Exit For
            End If
        Next
        If xindex = -1 Then
            MsgBox("업체를 선택하셔야 합니다.")
            Exit Sub
        End If

        p선택 = xindex
        p선택업무 = ARRrd타입(xindex)

        ' The combo position maps through ARR공급자행 to the row index into config.xl복수공급자, whose columns 1, 0, 2,
        ' 6, 7 and 9 supply registration number, name, representative, phone, fax and mobile.
        Dim index As Integer = ARR공급자행(cb복수사용자.SelectedIndex)
        Dim vclid As String = config.xl복수공급자(index)(1)
        Dim clnm As String = config.xl복수공급자(index)(0)
        Dim clfnm As String = config.xl복수공급자(index)(2)
        Dim tel As String = config.xl복수공급자(index)(6)
        Dim fax As String = config.xl복수공급자(index)(7)
        Dim tel2 As String = config.xl복수공급자(index)(9)
        ' In demo mode all six values come from the config's demo fields instead.
        If config.x데모용 = True Then
            vclid = config.sv데모실사업번호
            clnm = config.sv데모실상호
            clfnm = config.sv데모실대표자
            tel = config.sv데모실전화
            fax = config.sv데모실팩스
            tel2 = config.sv데모실휴대폰
        End If

        '인터넷전화 번호 자동 받아오기
        '인터넷전화 번호, ID, Password 자동 입력 (사업자번호 포함)
        Process.Start("iexplore.exe", _
                      "http://voip-setup.example/setting.kt?phone=" & p선택업무 & _
                      "&company=" & config.xCPU.ToUpper & _
                      "&strCorpNo=" & System.Web.HttpUtility.UrlEncode(vclid & "", System.Text.Encoding.Default) & _
                      "&strCorpNm=" & System.Web.HttpUtility.UrlEncode(clnm & "", System.Text.Encoding.Default) & _
                      "&strReMaster=" & System.Web.HttpUtility.UrlEncode(clfnm & "", System.Text.Encoding.Default) & _
                      "&strAreaCode1=" & System.Web.HttpUtility.UrlEncode(tel & "", System.Text.Encoding.Default) & _
                      "&strClientFax1=" & System.Web.HttpUtility.UrlEncode(fax & "", System.Text.Encoding.Default) & _
                      "&strReMasterCellno3=" & System.Web.HttpUtility.UrlEncode(tel2 & "", System.Text.Encoding.Default))

        ' On success the form returns OK with p선택 and p선택업무 already set.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub prePhone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ARRrd.Add(rd1)
        ARRrd.Add(rd2)
        ARRrd.Add(rd3)

        ARRrd타입.Add("VOIP")
        ARRrd타입.Add("D2P")
        ARRrd타입.Add("D2H")

        ' The form opens with no provider picked, so the -1 check in the click handler forces an
        ' explicit choice.
        rd1.Checked = False

        If p패스워드해제only = True Then
            For i As Integer = 1 To ARRrd.Count - 1
                ARRrd(i).checked = False
            Next
        End If

        '복수공급자 배열 작성
        VatUtil.F복수공급자배열작성()

        ' Rows whose name column is blank are left out of the combo.
        For i As Integer = 0 To config.xl복수공급자.Count - 1
            If config.xl복수공급자(i)(0).Trim <> "" Then
                cb복수사용자.Items.Add(config.xl복수공급자(i)(1) & " " & config.xl복수공급자(i)(0))
                ARR공급자행.Add(i)
            End If
        Next
        ' The first entry is shown as the default pick.
        cb복수사용자.Text = cb복수사용자.Items(0)

        tb약관.Text = "여기에 약관에 대한 내용은 아직 준비되지 않았습니다." & vbCrLf & _
                      "서비스 시작전 보여주는 부분이니  라이센스 체크만 넣어주면 됩니다."

    End Sub
End Class
