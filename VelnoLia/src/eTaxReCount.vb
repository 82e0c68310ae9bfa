Option Strict Off
Option Explicit On

Imports VelnoLia.VatUtil
''' <summary>
''' Confirms a send run of electronic invoices. On load it restores the attachment checkbox, format
''' and text from settings, shows the counts held in the public fields, and marks the expiry date
''' red when it falls within 20 days. The confirm button stores the attachment format and text in
''' shared globals, checks the password, then asks the server for the quota, and it closes with OK
''' only when enough sends remain. Every close writes the attachment settings back. Timer1 fires
''' once to show the expiry tooltip, while tm패스워드focus moves focus to the password box whenever
''' bNotchecked is set.
''' </summary>
Public Class eTaxReCount
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Passed to F요금재정산 by the recount button.
    ''' </summary>
    Public autokey As Integer
    Public n허용건수 As Integer
    Public n송신건수 As Integer
    Public n잔여건수 As Integer
    Public n발송예정건수 As Integer
    Public c만료일 As String = ""
    Public c사용공급자번호 As String = ""
    ''' <summary>
    ''' bt확인 compares the typed password with this value, ignoring case.
    ''' </summary>
    Public c패스워드_정답 As String = ""
    ''' <summary>
    ''' When set, the remaining-count label leaves out n발송예정건수.
    ''' </summary>
    Public is발송예정건수_표시생략 As Boolean

    Dim c섹션key0 As String = encrypt(1161456)
    Dim c키key0 As String = encrypt(1161476)
    ''' <summary>
    ''' Settings string as read at load, or c키key0 when nothing was stored. FormClosing writes the
    ''' checkbox and format string only if it differs from this.
    ''' </summary>
    Dim c읽은내용 As String
    ''' <summary>
    ''' Set when the password box should get focus. The next tm패스워드focus tick uses it once and
    ''' clears it.
    ''' </summary>
    Dim bNotchecked As Boolean
    ''' <summary>
    ''' Counts wrong passwords for the life of this dialog.
    ''' </summary>
    Dim nPass오류 As Integer
    Friend WithEvents ttip As System.Windows.Forms.ToolTip = New System.Windows.Forms.ToolTip

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub eTaxReCount_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim cTemp As String

        cTemp = ""
        ' Builds, for example, "CT" or "UH" from the current checkbox and format
        ' choice.
        cTemp &= StrIF(ck첨부내용입력.Checked, "C", "U")
        If rdTXT.Checked Then cTemp &= "T" Else cTemp &= "H"

        If c읽은내용 <> cTemp Then
            cfg(c섹션key0, cTemp)
        End If

        cTemp = STRT(tb첨부내용입력.Text, vbCrLf, "`")

        cTemp = STRT(cTemp, "`", vbCrLf)

        ' The attachment text is saved on every close, whether or not it changed.
        cfg(encrypt(1162038), cTemp)
    End Sub

    Private Sub eTaxReCount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Escape takes the same path as the Cancel button.
        If e.KeyCode = Keys.Enter And tb첨부내용입력.Focused = False Then
        ElseIf e.KeyCode = Keys.Escape Then
            bt취소_Click(sender, e)
        End If
    End Sub

    Private Sub eTaxReCount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cTemp As String

        ' Lets the form's KeyUp handler see keys before the focused control does.
        Me.KeyPreview = True
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            BackColor = cfg메뉴바탕색
            F버튼색상처리(BackColor, bt확인, bt요금재정산, bt취소)
        End If

        cTemp = cfgRead(c섹션key0, c키key0, "")
        c읽은내용 = cTemp
        If cTemp = "" Then c읽은내용 = c키key0

        ' The shared attachment text stays empty unless bt확인 fills it while the checkbox is
        ' checked.
        x전자계산서첨부내용 = ""
        ' The first character of the stored string sets the checkbox, and the second sets the
        ' format radio button.
        ck첨부내용입력.Checked = BooIF(SUBS(c읽은내용, 1, 1) = "C", True, False)
        If SUBS(c읽은내용, 2, 1) = "T" Then
            rdTXT.Checked = True
        Else
            rdHTM.Checked = True
        End If


        cTemp = cfgRead(encrypt(1162064), "", "")
        cTemp = STRT(cTemp, encrypt(1162078), encrypt(1162088))
        cTemp = STRT(cTemp, encrypt(1162096), encrypt(1162106))

        tb첨부내용입력.Text = cTemp
        Me.Text = encrypt(1162112) & xTaxWay & encrypt(1162136) & c사용공급자번호

        lb공인인증서종료일.Text = encrypt(1162146) & YEAR4(c만료일)
        ' Red when the expiry is earlier than 20 days past x가상시계. For example, a clock date of the
        ' 1st gives a threshold of the 21st.
        If YEAR4(c만료일) < DTOC4(x가상시계.AddDays(20), False) Then
            lb공인인증서종료일.ForeColor = System.Drawing.Color.Red
        End If

        F건수표시처리(True)

        ' Arms tm패스워드focus so that its next tick puts focus in the password box.
        bNotchecked = True
    End Sub

    ''' <summary>
    ''' When bF is true, the labels show the allowed, sent and remaining counts from the fields.
    ''' When it is false, a fixed text is shown and the remaining label is emptied.
    ''' </summary>
    Private Sub F건수표시처리(ByVal bF As Boolean)
        If bF Then
            lb구입_송신.Text = encrypt(1162170) & n허용건수 & encrypt(1162180) & n송신건수

            If is발송예정건수_표시생략 Then
                lb잔여건수.Text = encrypt(1162194) & n잔여건수 & encrypt(1162208)
            Else
                lb잔여건수.Text = encrypt(1162214) & n잔여건수 & encrypt(1162228) & n발송예정건수 & encrypt(1162248)
            End If


        Else
            lb구입_송신.Text = encrypt(1162254)
            lb잔여건수.Text = ""
        End If
    End Sub

    Private Sub bt확인_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Dim strRet As DialogResult

        ' The format is always recorded, but the attachment text only when the checkbox is
        ' checked.
        If rdTXT.Checked Then
            x전자계산서첨부내용양식 = encrypt(1162296)
        Else
            x전자계산서첨부내용양식 = encrypt(1162308)
        End If


        If ck첨부내용입력.Checked Then
            x전자계산서첨부내용 = tb첨부내용입력.Text.Trim
        End If

        If tb패스워드.Text.ToUpper <> c패스워드_정답.ToUpper Then
            nPass오류 = nPass오류 + 1
            ' The first three wrong entries show the count and keep the dialog open, and the
            ' fourth closes it with Cancel.
            If nPass오류 > 3 Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()

                Exit Sub
            End If

            MsgBox(encrypt(1162320) & nPass오류 & encrypt(1162352), vbCritical, encrypt(1162358))


            ' Focus moves away and the 500 ms timer restarts, so focus returns to the password box
            ' after the message box closes.
            btDummy.Focus()
            tm패스워드focus.Stop()
            tm패스워드focus.Start()
            bNotchecked = True

            Exit Sub

        End If

        Dim cjson As String
        Dim dt상태 As DataTable
        Dim s전화번호, juminno As String

        ' Phone number and ID come from sv공급자대체 with given text stripped, and they are placed into
        ' the server query.
        s전화번호 = STRT(sv공급자대체(encrypt(1162376), "", "", False, 0), encrypt(1162388), "")
        juminno = STRT(sv공급자대체(encrypt(1162394), "", "", False, 0), encrypt(1162402), "")

        Dim qst As String

        qst = encrypt(1162408) & juminno & encrypt(1162530) & s전화번호 & encrypt(1162590)

        Dim n요금발송건수, nn加算日, n발송가능건수 As Integer

        Try
            dt상태 = UtilWebService.QryHome(qst, True)
        Catch exp As Exception
            ' On a query failure the dialog stays open and nothing is sent.
            MsgBox(encrypt(1162668), MsgBoxStyle.Critical, encrypt(1162716))
            Exit Sub

        End Try


        If dt상태.Rows.Count > 0 Then
            With dt상태.Rows(0)
                n요금발송건수 = CInt(NullToNum(.Item(encrypt(1162740))))
                n발송가능건수 = CInt(NullToNum(.Item(encrypt(1162762))))

                ' Remaining after this run. For example, 100 − 90 − 15 = −5 brings up the prompt,
                ' while 100 − 90 − 10 = 0 passes.
                nn加算日 = n발송가능건수 - n요금발송건수 - n발송예정건수
                If nn加算日 <= -1 Then

                    strRet = MsgBox(encrypt(1162782), MsgBoxStyle.YesNo, encrypt(1162952))
                    ' Yes opens a menu screen. No sends a top-up request carrying the negative
                    ' shortfall. Either way the dialog stays open without OK.
                    If strRet = DialogResult.Yes Then
                        MainMenuExcuterGO(encrypt(1162972), "")
                        Exit Sub
                    End If

                    cjson = encrypt(1162984) & F특수업종명() & encrypt(1163022) & config.svCOMPANY & encrypt(1163036) & config.svCOMPTEL & encrypt(1163050) & config.svCOMPNO & encrypt(1163068) & config.MAINWORK & xUSERS & encrypt(1163084) & nn加算日

                    F메신저처리(cjson, xID, encrypt(1163098), "", "", "", True, False, False, -1, True, "", "", "")

                    Exit Sub

                End If

            End With
        End If

        ' Also reached when the query returns no rows, so an empty result does not block sending.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub bt요금재정산_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt요금재정산.Click
        Dim bOk As Boolean

        Cursor = Cursors.WaitCursor

        ' The wait cursor covers only this call, and its result flag chooses how the counts are
        ' displayed.
        bOk = F요금재정산(c사용공급자번호, n송신건수, autokey)

        Cursor = Cursors.Arrow

        F건수표시처리(bOk)


    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disables itself on the first tick, so the tooltip check runs only once.
        Timer1.Enabled = False

        With ttip
            .ToolTipIcon = ToolTipIcon.Info
            .ToolTipTitle = encrypt(1163106)
            .IsBalloon = True
            .UseAnimation = True
            .ShowAlways = True
        End With

        If YEAR4(c만료일) < DTOC4(x가상시계.AddDays(20), False) Then
            ' The balloon sits above the form's corner and stays for 600000 ms, which is ten
            ' minutes.
            ttip.Show(encrypt(1163128) & YEAR4(c만료일) & encrypt(1163148), Me, 20, -60, 600000)

        End If


    End Sub

    Private Sub tb패스워드_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb패스워드.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter in the password box acts as the confirm button.
            e.Handled = True
            bt확인_Click(sender, e)
        End If
    End Sub

    Private Sub tm패스워드focus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm패스워드focus.Tick
        If bNotchecked Then
            bNotchecked = False
            tb패스워드.Focus()
        End If
    End Sub

    Private Sub bt전자충전요청_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전자충전요청.Click
        Dim strRet As DialogResult

        ' Yes opens a menu screen. No sends a top-up request with the current n잔여건수.
        strRet = MsgBox(encrypt(1163234), MsgBoxStyle.YesNo, encrypt(1163412))
        If strRet = DialogResult.Yes Then
            MainMenuExcuterGO(encrypt(1163432), "")
            Exit Sub
        End If

        Dim cjson As String

        cjson = encrypt(1163444) & F특수업종명() & encrypt(1163482) & config.svCOMPANY & encrypt(1163496) & config.svCOMPTEL & encrypt(1163510) & config.svCOMPNO & encrypt(1163528) & config.MAINWORK & xUSERS & encrypt(1163544) & n잔여건수

        F메신저처리(cjson, xID, encrypt(1163558), "", "", "", True, False, False, -1, True, "", "", "")
    End Sub
End Class
