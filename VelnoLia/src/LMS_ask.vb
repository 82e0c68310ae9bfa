Option Strict Off
Option Explicit On

Public Class LMS_ask

    ''' <summary>
    ''' Holds the result after the dialog closes: 1 for long messages, 2 for short ones, 0 if
    ''' neither was picked, and -1 for any close other than OK.
    ''' </summary>
    Public LMS_ask리턴값 As Int32
    Public p전달내용 As String = ""
    Public n송신예상건수 As Int32 = 0

    Dim m현재잔여건수 As Int32
    Dim m예상차감건수 As Int32
    Dim m예상잔여건수 As Int32

    ''' <summary>
    ''' Stays False during Load and while a radio handler checks the other group's hidden button, so
    ''' the CheckedChanged events raised meanwhile return at once instead of re-entering.
    ''' </summary>
    Dim m초기화 As Boolean = False

    Public isKT_PC폰 As Boolean              'KT혜택폰 발송시 True

    ''' <summary>
    ''' When True, counts come from the selected rows of FpS, so FpS, f and tb전달내용 must be set
    ''' before the form is shown; otherwise p전달내용 is used.
    ''' </summary>
    Public is문자일괄발송 As Boolean


    Public FpS As FarPoint.Win.Spread.SheetView
    Public f As fp유틸

    Public tb전달내용 As TextBox


    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        If rdLMS.Checked Then
            If tbLMS제목.Text.Trim.Length = 0 Then
                MsgBox("장문메시지를 보내려면 LMS제목을 지정해 주셔야 합니다")
                ' Pre-fills the company name and leaves the dialog open, so the user can confirm
                ' or edit the title and press OK again.
                tbLMS제목.Text = svCOMPANY
                Exit Sub
            End If
            LMS_ask리턴값 = 1
            ' Saves the title; Load reads it back through cfgRead the next time the dialog opens.
            cfg("LMS제목", tbLMS제목.Text)
        ElseIf rdSMS.Checked Then
            LMS_ask리턴값 = 2
        Else
            LMS_ask리턴값 = 0
        End If
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub LMS_ask_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Also catches the title-bar close button, so the caller sees -1 whenever OK was not used.
        If DialogResult <> Windows.Forms.DialogResult.OK Then
            LMS_ask리턴값 = -1
        End If
    End Sub

    Private Sub LMS_ask_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim c전체건수 As Int32
        Dim c송신건수 As Int32
        Dim cSMS계정ID As Int32
        Dim c쿼리 As String

        ' Each group box is its own radio group, so checking the hidden buttons leaves both
        ' visible options unchecked and OK stays disabled until one is picked.
        rdLMSdummy.Checked = True
        rdSMSdummy.Checked = True

        tbLMS제목.Text = cfgRead("LMS제목", "", "")
        If tbLMS제목.Text.Trim.Length = 0 Then
            tbLMS제목.Text = svCOMPANY
        End If

        ' The account ID is taken from the first row of the existing pSMS테이블 before that table is
        ' replaced by the fresh query result, so the table must hold at least one row.
        cSMS계정ID = pSMS테이블.Rows(0)("SMS계정ID")

        c쿼리 = "SELECT * FROM SMS계정 WHERE SMS계정ID = " & cSMS계정ID
        pSMS테이블 = QryHome(c쿼리, True)
        With pSMS테이블.Rows(0)
            c전체건수 = Convert.ToInt32(NullToNum(.Item("전체건수")))
            c송신건수 = Convert.ToInt32(NullToNum(.Item("송신건수")))
        End With
        ' For example, 송신건수 1000 and 전체건수 400 give 600.
        m현재잔여건수 = c송신건수 - c전체건수

        F예상건수계산()

        m초기화 = True
    End Sub

    Private Sub rdLMS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdLMS.CheckedChanged
        If m초기화 = False Then Exit Sub
        m초기화 = False
        ' Selecting long clears the short group through its hidden button, keeping only one
        ' visible choice checked across both groups.
        rdSMSdummy.Checked = True
        bt확인.Enabled = True
        m초기화 = True

        F예상건수계산()
        '장문일때 제목입력가능
        tbLMS제목.Enabled = True
    End Sub

    Private Sub rdSMS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdSMS.CheckedChanged
        If m초기화 = False Then Exit Sub
        m초기화 = False
        rdLMSdummy.Checked = True
        bt확인.Enabled = True
        m초기화 = True

        F예상건수계산()
        '단문발송일때 제목입력불가
        tbLMS제목.Enabled = False
    End Sub

    Sub F예상건수계산()
        Dim i As Int32
        Dim n송신횟수 As Int32

        Dim c문자열 As String
        Dim c전달문구 As String

        If is문자일괄발송 Then
            For i = 0 To FpS.RowCount - 1
                If FpS.Cells(i, f.pos("선택", True, True)).Value = True Then
                    n송신횟수 = n송신횟수 + F예상건수계산(FpS.Cells(i, f.pos("수신처메모", True, True)).Text, FpS.Cells(i, f.pos("비고사항메모", True, True)).Text, FpS.Cells(i, f.pos("가변항목1", True, True)).Text, FpS.Cells(i, f.pos("가변항목2", True, True)).Text, FpS.Cells(i, f.pos("가변항목3", True, True)).Text)
                End If
            Next
        Else
            '내부 자동계산
            c전달문구 = p전달내용

            ' A long message longer than 90 by prtLEN counts as a flat 3; otherwise the text is
            ' counted in 90-wide pieces, e.g. length 200 gives pieces starting at 1, 91 and 181,
            ' so 3.
            If rdLMS.Checked AndAlso prtLEN(c전달문구) > 90 Then n송신횟수 = 3 : GoTo step_로컬
            For i = 0 To 100
                c문자열 = prtSUBS(c전달문구, i * 90 + 1, 90)
                If c문자열.Length <= 0 Then Exit For
                '문자열이 존재하면
                n송신횟수 = n송신횟수 + 1
            Next
        End If
step_로컬:
        ' With no option chosen the deduction is 0, whatever was counted above.
        If rdLMS.Checked = False And rdSMS.Checked = False Then n송신횟수 = 0

        m예상차감건수 = n송신횟수
        m예상잔여건수 = m현재잔여건수 - m예상차감건수

        lb현재잔여건수.Text = "현재잔여건수: " & TRA(m현재잔여건수)
        lb예상차감건수.Text = "예상차감건수: " & TRA(m예상차감건수)
        lb예상잔여건수.Text = "예상잔여건수: " & TRA(m예상잔여건수)

        ' The radio handlers enable OK before calling here, so this check has the final say;
        ' n송신예상건수 keeps its earlier value when the balance would go negative.
        If m예상잔여건수 < 0 Then
            bt확인.Enabled = False
        Else
            n송신예상건수 = m예상차감건수
        End If

    End Sub

    ''' <summary>
    ''' Fills the placeholders in the template text with one row's values through STRT.
    ''' </summary>
    Public Function F전달내용(ByVal c수신처메모 As String, ByVal c비고사항메모 As String, ByVal c가변항목1 As String, ByVal c가변항목2 As String, ByVal c가변항목3 As String) As String
        F전달내용 = tb전달내용.Text
        F전달내용 = STRT(F전달내용, "수신처메모", c수신처메모)
        F전달내용 = STRT(F전달내용, "비고사항메모", c비고사항메모)
        F전달내용 = STRT(F전달내용, "가변항목1", c가변항목1)
        F전달내용 = STRT(F전달내용, "가변항목2", c가변항목2)
        F전달내용 = STRT(F전달내용, "가변항목3", c가변항목3)
    End Function


    ''' <summary>
    ''' Stops at the first selected row whose filled-in text is longer than 90 by prtLEN.
    ''' </summary>
    Public Function F90자초과발송대상존재() As Boolean
        Dim c전달내용 As String
        Dim i As Int32

        For i = 0 To FpS.RowCount - 1
            If FpS.Cells(i, f.pos("선택", True, True)).Value = True Then
                c전달내용 = F전달내용(FpS.Cells(i, f.pos("수신처메모", True, True)).Text, FpS.Cells(i, f.pos("비고사항메모", True, True)).Text, FpS.Cells(i, f.pos("가변항목1", True, True)).Text, FpS.Cells(i, f.pos("가변항목2", True, True)).Text, FpS.Cells(i, f.pos("가변항목3", True, True)).Text)
                If prtLEN(c전달내용) > 90 Then Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Applies the same counting rule as the non-bulk branch, but to one row's filled-in template.
    ''' </summary>
    Public Function F예상건수계산(ByVal c수신처메모 As String, ByVal c비고사항메모 As String, ByVal c가변항목1 As String, ByVal c가변항목2 As String, ByVal c가변항목3 As String) As Int32
        Dim i As Int32
        Dim s문자열 As String
        Dim n송신횟수 As Int32
        Dim c전달문구 As String
        Dim arMsg As ArrayList

        '내부 자동계산
        c전달문구 = tb전달내용.Text
        c전달문구 = STRT(c전달문구, "수신처메모", c수신처메모)
        c전달문구 = STRT(c전달문구, "비고사항메모", c비고사항메모)
        c전달문구 = STRT(c전달문구, "가변항목1", c가변항목1)
        c전달문구 = STRT(c전달문구, "가변항목2", c가변항목2)
        c전달문구 = STRT(c전달문구, "가변항목3", c가변항목3)
        arMsg = New ArrayList

        If rdLMS.Checked AndAlso prtLEN(c전달문구) > 90 Then Return 3

        For i = 0 To 100
            s문자열 = prtSUBS(c전달문구, i * 90 + 1, 90)
            If s문자열.Length <= 0 Then Exit For
            '문자열이 존재하면
            n송신횟수 = n송신횟수 + 1
        Next
        Return n송신횟수
    End Function

End Class
