Public Class InGSonig
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

	Public Sub New()
		MyBase.New()
        'Windows Form 디자이너에 필요한 호출입니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

	End Sub

#End Region

#Region "전역변수"
    Public mDate As String = ""
    Public mJunNo As Int32
    '-----------------------------
    Public InWorkKind As Int32
    Public InWork As String = ""
    Public mCust As Int32
    Public mCustName As String = ""
    Public mJi As Int32
    Public mJiName As String

    Public bigo As String
    '-----------------------------
#End Region

#Region "넘기고 받을 전역변수"
    Public kind As Int32    '종류
    Public daeche As Int32  '상대계정
    Public itemcode As Int32 '상품코드
    Public ea As Decimal    '수량
    Public price As Decimal '단가
    Public gum As Decimal   '금액
    Public vat As Decimal   '부가세
    Public POINT As Decimal

    Public itemname As String '품목
    Public gyu As String '규격
    Public danwi As String '단위
#End Region

#Region "실적조회용"
    Public RSUMEX As Decimal '경유공급
    Public RSUMVAT As Decimal 'VAT
    Public RSUMIN As Decimal '휘발유공급
    Public RSUMIBVAT As Decimal
    Public RSUMJU As Decimal '이표책주유
    Public RSUMSJ As Decimal '석유잔금
    Public RSUMJK As Decimal '잡건
    Public RSUMJKVAT As Decimal '잡건부가세
    Public RBONJO As Decimal '본사조정
    Public RHAJO As Decimal '하이포인트
    Public RJI_EX As Decimal '휘발유[경유]지입
    Public RJI_IN As Decimal '경유[휘발유]지입
    Public RJI_PAN As Decimal '판매[소파JI]
#End Region


#Region "지역변수"
    Dim xgum As String = ""
    Dim xLostFocus As Boolean = False
#End Region

#Region " Form Load "

    Private Sub InGSonig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' KeyPreview lets the form's KeyUp handler see Escape whichever box has focus, so Escape
        ' always cancels the dialog.
        Me.KeyPreview = True

        ' A zero cfgFCOLOR keeps the system control colour; any other value applies the configured
        ' menu background and recolours the two action buttons to match it.
        If cfgFCOLOR = 0 Then

            Me.BackColor = SystemColors.Control

        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, New System.Windows.Forms.Button() {bt입력, bt취소})
        End If

        '--
        tb금액.Text = TRG(gum)
        ' bigo is both input and output: the caller's note seeds the box here, and bt입력_Click
        ' writes the edited text back.
        tb비고.Text = bigo
        '--
        xLostFocus = True
    End Sub
#End Region

#Region " 입력 Click "
    Private Sub bt입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt입력.Click
        ea = 0
        bigo = Me.tb비고.Text
        daeche = mJi
        itemcode = 0
        price = 0
        ' The amount box text is parsed back into gum, replacing the value shown at load; the
        ' other quantities are zeroed, so only the amount and note reach the caller.
        gum = drVAL(Me.tb금액.Text, True)
        vat = 0
        kind = 9 '실적전표 칼럼값

        ' The label embeds kind, so with kind 9 the caller gets "기타지출[" plus KSTR2(9, 0) plus "]".
        itemname = "기타지출[" & KSTR2(kind, 0) & "]"
        gyu = ""

        ' Setting DialogResult closes the modal dialog, and OK tells the caller to read the public
        ' fields.
        Me.DialogResult = DialogResult.OK
    End Sub
#End Region

#Region " 컨트롤 KeyPress "
    Private Sub control_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb비고.KeyPress
        ' Enter or Tab in the note box confirms at once, so Enter in the amount box and then Enter
        ' again books the entry.
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(9) Then
            bt입력_Click(sender, e)
        Else
            Return
        End If
    End Sub
#End Region

#Region " 컨트롤 Keyup "
    Private Sub form_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                bt취소_Click(sender, e)
        End Select
    End Sub

#End Region

#Region " 취소 Click "
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
#End Region

#Region " 금액 GotFocus "
    Private Sub bt공급가액_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt공급가액.GotFocus
        tb금액.SelectAll()
    End Sub
#End Region

#Region " Control Click ( For : Viewing Selected Text all )"
    ''' <summary>
    ''' xgum remembers the last Tag seen, so only the first click on a box selects its text and
    ''' later clicks keep the caret where it lands.
    ''' </summary>
    Private Sub ClickText(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb비고.Click, tb금액.Click
        If xgum = sender.tag Then Exit Sub

        xgum = sender.tag

        Select Case CStr(sender.tag)
            Case "gum"
                tb금액.SelectAll()

            Case "bigo"
                tb비고.SelectAll()
        End Select

    End Sub
#End Region

#Region " Control KeyPress ( For : Focus Moving )"
    Private Sub KeyPressA(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb금액.KeyPress
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(9) Then
            ' Marking the key handled keeps Enter or Tab from reaching the amount box before focus
            ' moves to the note box.
            e.Handled = True
            Me.tb비고.Focus()
        Else
            Return
        End If
    End Sub
#End Region

#Region " 금액 LostFocus "
    Private Sub tb금액_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb금액.LostFocus
        ' xLostFocus stays False until Load finishes, so focus changes while the form is still
        ' starting do not touch xgum.
        If xLostFocus = False Then Return
        xgum = sender.text
    End Sub

#End Region

End Class
