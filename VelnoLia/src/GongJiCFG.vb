Option Strict Off
Option Explicit On

''' <summary>
''' Dialog that edits p공지조건, the notice-condition code string: the caller sets p공지조건 before showing
''' the form, F초기화 decodes it into the combo boxes, and bt확인_Click rebuilds it from them and returns
''' OK.
''' </summary>
Public Class GongJiCFG

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        '여기서 InitializeComponent()를 호출한 다음 초기화 코드를 추가합니다.

    End Sub

    '----------------------------------------------------------------------------------------------------------
    Public p공지조건 As String = ""
    '----------------------------------------------------------------------------------------------------------

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '------------------------------------------------------------------------------------------------------------------------
        If config.cfgFCOLOR = 0 Then
            ' A cfgFCOLOR of 0 keeps the standard system colour, and the button is left as it is.
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg가변창바탕색

            ' The confirm button is recoloured with the same background, so it stays readable
            ' against the configurable colour.
            Call F버튼색상처리(Me.BackColor, New Button() {bt확인})
        End If

        '----------------------------------------------------------------------------------------------------------    
        lb버전.Text = SUBS(VER_NO, 6, 8) & RSPACE(VER_NO_SUB, 2)

        '----------------------------------------------------------------------------------------------------------
        Call F초기화()
    End Sub

    '==========================================================================================================
    '가변창 관련 서브루틴
    '----------------------------------------------------------------------------------------------------------
    '[초기화작업]
    Public Sub F초기화()
        ' Each combo's selected index is what gets stored in the code, so the order of these
        ' arrays is part of the format. Inserting or reordering items changes the meaning of codes
        ' that were already saved.
        cbDB.DataSource = New String() {"", "가변창사용안함", "서브창위로"}
        ' The industry list gets a blank first item like the other lists, so index 0 means no
        ' condition and aFWORK(i) sits at index i + 1.
        cb특수업종.Items.Add("")
        Dim i As Integer
        For i = 0 To aFWORK.Length - 1
            cb특수업종.Items.Add(aFWORK(i))
        Next
        cb지점처리.DataSource = New String() {"", "지점사원", "지점출납"}
        cb제조처리.DataSource = New String() {"", "제조관리", "제조생산"}
        cb사원처리.DataSource = New String() {"", "판매관리", "자재관리", "기사관리"}
        cb지점고정.DataSource = New String() {"", "지점구분", "지점코드"}

        cb회계처리.DataSource = New String() {"", "발주회계", "회계추가"}
        cb구버전.DataSource = New String() {"", "구버전번호1", "구버전번호2"}
        cb발주관리.DataSource = New String() {"", "기본값", "직접입력", "통합MT입력"}
        cb사용제품.DataSource = New String() {"", "DOSZ", "WIN98", "WINDOWS", "제품4", "제품5", "제품6"}

        cb재고금액평가.DataSource = New String() {"", "평균매입가", "전입재고가", "최종매입가", "최저매입가", "수동승인가"}
        cb간이이익산출.DataSource = New String() {"", "간이산출미사용", "소매가", "매출가", "판매가", "매출이익"}

        '----------------------------------------------------------------------------------------------------------
        cbDB.SelectedIndex = Val(SUBS(p공지조건, 11, 1))
        ' This field is two characters wide, unlike the one-character fields around it. That lets
        ' the industry index go above 9 when aFWORK is long.
        cb특수업종.SelectedIndex = Val(SUBS(p공지조건, 12, 2))
        ' If a stored value is larger than the list's last index, assigning SelectedIndex throws
        ' ArgumentOutOfRangeException. A list can therefore lose items only if the codes that
        ' already point at them are changed too.
        cb지점처리.SelectedIndex = Val(SUBS(p공지조건, 14, 1))
        cb제조처리.SelectedIndex = Val(SUBS(p공지조건, 15, 1))
        cb사원처리.SelectedIndex = Val(SUBS(p공지조건, 16, 1))
        cb지점고정.SelectedIndex = Val(SUBS(p공지조건, 17, 1))
        cb회계처리.SelectedIndex = Val(SUBS(p공지조건, 18, 1))
        cb구버전.SelectedIndex = Val(SUBS(p공지조건, 19, 1))
        cb발주관리.SelectedIndex = Val(SUBS(p공지조건, 20, 1))
        cb사용제품.SelectedIndex = Val(SUBS(p공지조건, 21, 1))

        cb재고금액평가.SelectedIndex = Val(SUBS(p공지조건, 22, 1))
        ' Decoding must run after the DataSource assignments above, because SelectedIndex needs
        ' the items to be present.
        cb간이이익산출.SelectedIndex = Val(SUBS(p공지조건, 23, 1))
    End Sub

    ''' <summary>
    ''' Starts the code with the version prefix that Form_Load put into lb버전, padded to the 10
    ''' characters F초기화 skips, then appends one field per combo.
    ''' </summary>
    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        '-----------------------------------------------------------------------------------------------------------------------------
        '공지체크정보
        p공지조건 = ASPACE(lb버전.Text, 10)

        ' Each field is appended in the same order and with the same width that F초기화 reads back.
        ' If one width or position changes, both sides must change together.
        p공지조건 = p공지조건 & ASPACE(CStr(cbDB.SelectedIndex), 1)
        ' Width 2 matches the two characters that F초기화 reads for the industry field.
        p공지조건 = p공지조건 & ASPACE(CStr(cb특수업종.SelectedIndex), 2)
        p공지조건 = p공지조건 & ASPACE(CStr(cb지점처리.SelectedIndex), 1)
        p공지조건 = p공지조건 & ASPACE(CStr(cb제조처리.SelectedIndex), 1)
        p공지조건 = p공지조건 & ASPACE(CStr(cb사원처리.SelectedIndex), 1)
        p공지조건 = p공지조건 & ASPACE(CStr(cb지점고정.SelectedIndex), 1)
        p공지조건 = p공지조건 & ASPACE(CStr(cb회계처리.SelectedIndex), 1)
        p공지조건 = p공지조건 & ASPACE(CStr(cb구버전.SelectedIndex), 1)
        p공지조건 = p공지조건 & ASPACE(CStr(cb발주관리.SelectedIndex), 1)
        p공지조건 = p공지조건 & ASPACE(CStr(cb사용제품.SelectedIndex), 1)

        p공지조건 = p공지조건 & ASPACE(CStr(cb재고금액평가.SelectedIndex), 1)
        ' The last field; the caller sees the new p공지조건 only after the OK result below.
        p공지조건 = p공지조건 & ASPACE(CStr(cb간이이익산출.SelectedIndex), 1)

        '----------------------------------------------------------------------------------------------------------
        Me.DialogResult = System.Windows.Forms.DialogResult.OK


        '----------------------------------------------------------------------------------------------------------
        Me.Close()
    End Sub

End Class
