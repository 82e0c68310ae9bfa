Imports dNet2008.dNet2008
Partial Public Class BUGA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Quarter bounds as "yyyy-MM" strings; they are set in BUGA_Load and not read anywhere in this
    ''' code.
    ''' </summary>
    Dim 이전년도, 이후년도 As String
    ''' <summary>
    ''' Becomes True only at the very end of BUGA_Load, after every control has been filled.
    ''' </summary>
    Dim s시작 As Boolean
    Private Sub BUGA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If s권한처리 returns False, the form keeps its designer defaults and none of the setup below
        ' runs.
        If s권한처리(s권한, "") = False Then Exit Sub
        Me.KeyPreview = True


        ' In this one-line If, the F버튼색상처리 call belongs to the Else branch, so buttons are
        ' recoloured only when cfgFCOLOR is not 0.
        If cfgFCOLOR = 0 Then Me.BackColor = SystemColors.Control Else Me.BackColor = cfg메뉴바탕색 : F버튼색상처리(Me.BackColor, bt거래처, bt양식변경, bt인쇄, bt취소)

        bt양식변경.Enabled = ChkPass(pub_s회사코드, 70, "")
        Dim 이전날짜 As String

        Dim yy As Int32
        Dim mm As Int32
        이전날짜 = DTOC(x가상시계, False, 0)

        yy = nYY4(이전날짜)
        mm = Val(SUBS(이전날짜, 4, 2))

        ' Each bound lags the calendar by one month, e.g. mm=7 gives "-04" to "-06", and mm=1
        ' falls to Else, giving the prior year's "-10" to "-12".
        If mm >= 2 And mm <= 4 Then
            이전년도 = cYY4(yy) & "-01" : 이후년도 = cYY4(yy) & "-03"
        ElseIf mm >= 5 And mm <= 7 Then
            이전년도 = cYY4(yy) & "-04" : 이후년도 = cYY4(yy) & "-06"
        ElseIf mm >= 8 And mm <= 10 Then
            이전년도 = cYY4(yy) & "-07" : 이후년도 = cYY4(yy) & "-09"
        ElseIf mm = 11 Or mm = 12 Then
            이전년도 = cYY4(yy) & "-10" : 이후년도 = cYY4(yy) & "-12"
        Else
            이전년도 = cYY4(yy - 1) & "-10" : 이후년도 = cYY4(yy - 1) & "-12"
        End If

        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01-01")
        ' The first eight characters of the DTOC text plus "01" give the first day of x가상시계's month.
        dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
        dt2.MinDate = dt1.MinDate
        dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        dt1.Format = DateTimePickerFormat.Custom : dt1.CustomFormat = "yyyy-MM-dd"
        dt2.Format = DateTimePickerFormat.Custom : dt2.CustomFormat = "yyyy-MM-dd"


        rd강제발행분.Checked = True

        F복수공급자컨트롤제어(cb복수공급자선택)
        F복수공급자배열작성()

        For ii As Int32 = 0 To xl복수공급자.Count - 1
            If xl복수공급자(ii)(0) <> "" Then cb복수공급자선택.Items.Add(xl복수공급자(ii)(1) & "" & xl복수공급자(ii)(0))
        Next
        cb복수공급자선택.Text = cb복수공급자선택.Items(0)

        ck전체사업자.Checked = True
        ' The checkbox takes the enabled state F복수공급자컨트롤제어 gave the combo, and the combo stays
        ' disabled while the all-businesses box is checked.
        ck전체사업자.Enabled = cb복수공급자선택.Enabled : cb복수공급자선택.Enabled = False

        cb전표입력분조건.DataSource = New String() {"기표일자조건", "발행일자조건", "입력일자조건", "진체입력분조건"}
        ' Index 2 makes "입력일자조건" the default filter.
        cb전표입력분조건.Text = cb전표입력분조건.Items(2)
        s시작 = True
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub
End Class
