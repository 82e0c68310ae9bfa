Imports System.Data.OleDb
Imports System.ServiceProcess
Imports System.Management
Imports VelnoLia.util
Imports VelnoLia.config

Partial Public Class GURMAN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ck옵션_CheckedChanged walks this array and recolours each entry through late binding, so every element must
    ''' expose Checked and ForeColor.
    ''' </summary>
    Dim m옵션체크목록() As Object

    ''' <summary>
    ''' Integer counters, each reset by one period of F누적방초기화: uqy by "1", urb by "2", uqz by "3",
    ''' ura by "4".
    ''' </summary>
    Dim uqy As Integer
    Dim uqz As Integer
    Dim ura As Integer
    Dim urb As Integer

    Dim urr As Decimal
    Dim urs As Decimal
    Dim urt As Decimal
    Dim uru As Decimal
    Dim urw As Decimal
    Dim urv As Decimal
    Dim urx As Decimal
    Dim ury As Decimal
    Dim urz As Decimal
    Dim usa As Decimal
    Dim usb As Decimal
    Dim usc As Decimal
    Dim usd As Decimal
    Dim use As Decimal
    Dim usf As Decimal
    Dim usg As Decimal
    Dim ush As Decimal
    Dim usl As Decimal
    Dim usm As Decimal
    Dim usi As Decimal
    Dim usj As Decimal
    Dim usk As Decimal
    Dim usn As Decimal
    Dim uso As Decimal
    Dim usp As Decimal
    Dim usq As Decimal

    Dim ure As Decimal

    Dim usr As Decimal
    Dim uss As Decimal
    Dim ust As Decimal
    Dim usu As Decimal
    Dim usv As Decimal
    Dim usw As Decimal

    Dim usy As Decimal
    Dim usx As Decimal
    Dim usz As Decimal
    Dim uta As Decimal
    Dim utb As Decimal
    Dim utd As Decimal

    Dim ute As Decimal
    Dim utf As Decimal
    Dim utg As Decimal
    Dim uth As Decimal
    Dim uti As Decimal
    Dim utj As Decimal

    Dim utk As Decimal
    Dim uto As Decimal
    Dim utp As Decimal

    Dim utl As Decimal
    Dim utm As Decimal
    Dim utn As Decimal

    Dim utq As Decimal
    Dim utr As Decimal
    Dim uts As Decimal
    Dim utt As Decimal

    Dim utu As Decimal
    Dim utv As Decimal
    Dim utw As Decimal
    Dim utx As Decimal
    Dim uty As Decimal
    Dim utz As Decimal
    Dim uua As Decimal
    Dim uub As Decimal
    Dim uuc As Decimal
    Dim uud As Decimal
    Dim uue As Decimal
    Dim uuf As Decimal
    Dim uug As Decimal
    Dim uuh As Decimal
    Dim uui As Decimal
    Dim uuj As Decimal
    Dim uuk As Decimal
    Dim uul As Decimal
    Dim uum As Decimal
    Dim uun As Decimal
    Dim uuo As Decimal
    Dim uup As Decimal
    Dim uuq As Decimal
    Dim uur As Decimal
    Dim uus As Decimal
    Dim uut As Decimal
    Dim uuu As Decimal
    Dim uuv As Decimal

    Dim uuw As Decimal
    Dim uux As Decimal
    Dim uuy As Decimal
    Dim uuz As Decimal
    Dim uva As Decimal
    Dim uvb As Decimal
    Dim uvc As Decimal
    Dim uvd As Decimal
    Dim uve As Decimal
    Dim uvf As Decimal
    Dim uvg As Decimal
    Dim uvh As Decimal
    Dim uvi As Decimal
    Dim uvj As Decimal
    Dim uvk As Decimal
    Dim uvl As Decimal
    Dim uvm As Decimal
    Dim uvn As Decimal
    Dim uvo As Decimal
    Dim uvp As Decimal
    Dim uvq As Decimal
    Dim uvr As Decimal
    Dim uvs As Decimal
    Dim uvt As Decimal
    Dim uvu As Decimal
    Dim uvv As Decimal
    Dim uvw As Decimal

    ''' <summary>
    ''' F누적방초기화 replaces these lists with new empty ones rather than clearing them: uvz for "1", uvx
    ''' for "3", uvy for "4". Any other reference to an old list keeps its contents.
    ''' </summary>
    Private uvx As ArrayList
    Private uvy As ArrayList
    Private uvz As ArrayList
    ''' <summary>
    ''' p기간 picks one accumulation period to reset, "1" to "4"; any other string matches no Case and
    ''' changes nothing. Only the fields of that period are touched, so the other periods keep
    ''' accumulating.
    ''' </summary>
    Public Sub F누적방초기화(p기간 As String)
        Select Case p기간
            Case "1"
                ' 일별 추가 품목
                m합계증가 = 0
                m합계감소 = 0
                urr = 0
                urs = 0
                urt = 0
                uru = 0

                urw = 0
                urv = 0

                urx = 0
                ury = 0
                urz = 0
                usa = 0
                usb = 0
                usc = 0

                usd = 0
                use = 0
                usf = 0
                usg = 0
                ush = 0

                usl = 0
                usm = 0

                usi = 0
                usj = 0
                usk = 0

                usn = 0

                uso = 0
                usp = 0

                ure = 0
                m잔액 = 0

                uqy = 0
                ' A fresh list is assigned, so the period starts with no entries.
                uvz = New ArrayList

            Case "2"
                ' 금주
                usr = 0
                uss = 0
                ust = 0
                usu = 0
                usv = 0
                usw = 0

                usy = 0
                usx = 0
                usz = 0
                uta = 0
                utb = 0
                utd = 0

                ute = 0
                utf = 0
                utg = 0
                uth = 0
                uti = 0
                utj = 0

                utk = 0
                uto = 0
                utp = 0

                utl = 0
                utm = 0
                utn = 0

                utq = 0
                utr = 0
                uts = 0

                usq = 0

                ' This period resets its counter but assigns no new list.
                urb = 0
            Case "3"
                ' 금월
                utu = 0
                utv = 0
                utw = 0
                utx = 0
                uty = 0
                utz = 0

                uub = 0
                uua = 0
                uuc = 0
                uud = 0
                uue = 0
                uuf = 0

                uug = 0
                uuh = 0
                uui = 0
                uuj = 0
                uuk = 0
                uul = 0
                uum = 0

                uuq = 0
                uur = 0
                uun = 0
                uuo = 0
                uup = 0

                uus = 0
                uut = 0
                uuu = 0

                utt = 0

                uqz = 0
                uvx = New ArrayList
            Case "4"
                ' 금해
                uuw = 0
                uux = 0
                uuy = 0
                uuz = 0
                uva = 0
                uvb = 0

                uvd = 0
                uvc = 0

                uve = 0
                uvf = 0
                uvg = 0
                uvh = 0
                uvi = 0

                uvj = 0
                uvk = 0
                uvl = 0
                uvm = 0
                uvn = 0
                uvo = 0

                uvs = 0
                uvt = 0

                uvp = 0
                uvq = 0
                uvr = 0

                uvu = 0
                uvv = 0
                uvw = 0

                uuv = 0

                ura = 0
                uvy = New ArrayList
        End Select
    End Sub
    Private Sub GURMAN_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        ' Runs when the form has closed and lowers x모달창카운트 by one, undoing Load's count; no
        ' lower bound is checked here.
        x모달창카운트 = x모달창카운트 - 1
    End Sub

    Private Function F인쇄구분명(ByVal con As OleDbConnection, _
                              ByVal LNG1 As Integer, ByVal STR1 As String, ByVal STR2 As String) As String
        Dim ls회사코드 As Integer
        Dim lb거래내역표 As Boolean
        Dim lb공정계산서 As Boolean
        Dim ls색깔 As Integer

        ' The company code is read from STR2 starting at character 9 and turned into an Integer by
        ' drVAL. It is then passed to both print checks together with STR1 and LNG1.
        ls회사코드 = util.drVAL(util.SUBS(STR2, 9, 10000000), True)
        ' The two checks run independently; both results are needed because the label depends on
        ' their combination.
        lb거래내역표 = chk거래표인쇄(con, STR1, LNG1, ls회사코드, -1)
        lb공정계산서 = chkSPR(con, STR1, LNG1, ls회사코드, 0, ls색깔)
        '
        If lb거래내역표 And lb공정계산서 Then
            Return "거래명세서와 계산서"
        ElseIf lb거래내역표 Then
            Return "거래명세서"
        ElseIf lb공정계산서 Then
            Return "세금계산서"
        Else
            Return ""
        End If
    End Function

    Private Sub ck오늘_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        ' Both guards must pass before any picker is reformatted, so the handler is inert while
        ' input is blocked or m로드완료 is False.
        If 입력금지상태() Then Exit Sub
        If m로드완료 = False Then Exit Sub

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yy.M.d (ddd)"

        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yy.M.d (ddd)"

        ' MinDate is the first day of the year built from svSTARTYEAR and is shared by both
        ' pickers. It is set before Value, so the assignments below are checked against it.
        dt1.MinDate = util.CTOD(util.drSTR(svSTARTYEAR, 4) + "-01" + "-01")
        dt2.MinDate = dt1.MinDate

        ' 오늘로 선택 후 해제하면 날짜 변경
        If ck오늘.Checked Then
            ' These use the machine's Today, not x가상시계, so ticking the box can give a different
            ' day from the period buttons.
            dt1.Value = Today
            dt2.Value = Today
        Else
            ' On untick, the period becomes the whole month of x가상시계: the first eight characters of
            ' its DTOC text plus "01" give day one, and ENDDAY gives the last day.
            dt1.Value = util.CTOD(util.drLEFT(DTOC(x가상시계, False, 0), 8) + "01")
            dt2.Value = util.CTOD(util.ENDDAY(DTOC(x가상시계, False, 0)))
        End If
    End Sub

    Private Sub bt오늘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt오늘.Click
        ' Like ticking ck오늘, this uses the real system date rather than x가상시계.
        dt1.Value = Today
        dt2.Value = Today
    End Sub

    Private Sub bt금월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금월.Click
        ' Any exception from the conversion or from a date outside the picker range is swallowed,
        ' and the click then has no further effect.
        Try
            dt1.Value = util.CTOD(drLEFT((DTOC(x가상시계, False, 0)), 8) + "01")
            dt2.Value = util.CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전월_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전월.Click
        Try
            ' The step back is taken from the current dt1, not from the clock, so repeated clicks
            ' walk back one month at a time.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddMonths(-1), False, 0), 8) + "01")
            ' dt2 must be computed after dt1 changes, because ENDDAY is taken from the new dt1.
            ' That gives the last day of the earlier month, 28 to 31 days as appropriate.
            dt2.Value = util.CTOD(util.ENDDAY(util.DTOC(dt1.Value, False, 0)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim li요일 As Integer = dt1.Value.DayOfWeek
        Try
            ' DayOfWeek counts Sunday as 0, so subtracting it plus 7 lands on the Sunday of the
            ' week before dt1. For example, a Wednesday (3) moves back 10 days.
            dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1 * li요일 - 7), False, 0))
            ' The period spans Sunday to Saturday, seven days inclusive.
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            ' Moves one day back from the current dt1 and collapses the period to that single day.
            dt1.Value = util.CTOD(util.DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금주.Click
        ' The week is taken from x가상시계. For example, a Thursday (4) gives the Sunday 4 days before
        ' and the Saturday 2 days after.
        Dim li요일 As Integer = x가상시계.DayOfWeek
        Try
            dt1.Value = util.CTOD(util.DTOC(x가상시계.AddDays(-1 * li요일), False, 0))
            dt2.Value = util.CTOD(util.DTOC(x가상시계.AddDays(6 - li요일), False, 0))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt금년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금년.Click
        Try
            ' The leading four characters of the DTOC text, followed by -01 and -01, give the
            ' first day of the year; AddYears(0) leaves the clock date unchanged.
            dt1.Value = util.CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) + "-01" + "-01")
            dt2.Value = util.CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) + "-12" + "-31")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt전년_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전년.Click
        Try
            ' Steps back one year from the current dt1, so repeated clicks move one year each
            ' time.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value.AddYears(-1), False, 0), 4) + "-01" + "-01")
            ' Reads the year from the dt1 just set, so dt2 closes the same year on 12/31.
            dt2.Value = util.CTOD(util.drLEFT(util.DTOC(dt1.Value, False, 0), 4) + "-12" + "-31")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt도움말_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim frm As QNAhelp = New QNAhelp
        ' Opens a help window for topic 1332 with Show rather than ShowDialog, so this form stays
        ' usable while the help is open.
        frm.url = UtilWebService.url_Help(1332)
        frm.Show()
    End Sub

    Private Sub ck옵션_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    ck현금거래내역표시.CheckedChanged, ck현재잔액표시.CheckedChanged, ck견적내역.CheckedChanged, ck발수주내역.CheckedChanged, _
    ck거래있는곳만.CheckedChanged, ck소계잔액표시.CheckedChanged, ck관리코드.CheckedChanged, ck한건소계표시.CheckedChanged, _
    ck건별소계.CheckedChanged, ck단위인쇄.CheckedChanged, ck3개월거래집계.CheckedChanged, ck부품전표인쇄.CheckedChanged, _
    ck반품상대위치.CheckedChanged, ck건계라인에대표비고인쇄.CheckedChanged, ck수신처검색.CheckedChanged, ck발신처검색.CheckedChanged, _
    ck거래광고문.CheckedChanged, ck계좌번호.CheckedChanged, ckAS내역인쇄.CheckedChanged, ck셋트입출고제품만인쇄.CheckedChanged, _
    ck소계색상표시.CheckedChanged, ck회계거래처자동회계용.CheckedChanged, ck팩스.CheckedChanged, ck주소.CheckedChanged, _
    ck이메일.CheckedChanged, ck휴대폰.CheckedChanged, ck전화번호.CheckedChanged, ck담당.CheckedChanged, _
    ck내부코드.CheckedChanged, ck품목별집계.CheckedChanged, ck상호타이틀.CheckedChanged
        ' Shares the guards used by ck오늘_CheckedChanged, so changes to Checked made while m로드완료 is False leave the
        ' colours as they are.
        If 입력금지상태() Then Exit Sub
        If m로드완료 = False Then Exit Sub
        Dim li As Integer
        ' Every entry in m옵션체크목록 is recoloured, not just the sender: ticked boxes become blue and
        ' unticked ones black after any single change.
        For li = 0 To m옵션체크목록.Length - 1
            If m옵션체크목록(li).Checked Then
                m옵션체크목록(li).ForeColor = System.Drawing.Color.Blue
            Else
                m옵션체크목록(li).ForeColor = System.Drawing.Color.Black
            End If
        Next
    End Sub

End Class
