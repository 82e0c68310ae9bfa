Imports System.IO
Imports System.Net.Json

Partial Public Class CustTeltaDex
    Inherits System.Windows.Forms.Form

    Dim cow As String
    Dim cox As String

    Dim cpb As String

    Dim cpd As List(Of String)
    Dim cpe As List(Of String)

    Dim cpf As String
    Dim cpg As String

    Dim cph As ProcessStartInfo
    Dim cpi As Process

    Dim cpj As String
    Dim cpk As String

    Dim cpm As String
    Dim cpo As DateTime
    Dim cpp As DateTime

    Dim cpy As Boolean
    Dim cpz As Boolean
    Dim cqa As DateTime

    Dim cqc As Boolean


    ''' <summary>
    ''' Moves the range to the previous Sunday-to-Saturday week, counted from dt1 rather than from
    ''' today, so each click steps back one more week. For example, if dt1 is a Wednesday (DayOfWeek
    ''' 3), AddDays(-3 - 7) lands on the Sunday ten days earlier, and dt2 becomes that Sunday plus
    ''' 6, a Saturday.
    ''' </summary>
    Private Sub bt전주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전주.Click
        Dim Num As Integer
        Num = dt1.Value.DayOfWeek

        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays((-1 * Num) - 7), False, 0))
            ' dt1 was just reassigned, so dt2 is measured from the new Sunday and not from the
            ' date originally shown.
            dt2.Value = dt1.Value.AddDays(6)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Steps dt1 back one day and makes the range that single day. Repeated clicks keep walking
    ''' backwards from whatever dt1 holds.
    ''' </summary>
    Private Sub bt전일_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전일.Click
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unlike the previous-week button, this counts from x가상시계, so the result does not depend on
    ''' dt1. For example, on a Thursday (DayOfWeek 4), AddDays(-4) gives Sunday and AddDays(6 - 4)
    ''' gives Saturday.
    ''' </summary>
    Private Sub bt금주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt금주.Click
        Dim Num As Integer
        Num = x가상시계.DayOfWeek

        Try
            dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * Num), False, 0))
            dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - Num), False, 0))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt금년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The year (the first four characters of the DTOC text) is kept, and "-01-01" or
            ' "-12-31" is appended to it before CTOD converts the result back.
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 4) & "-12-31")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt전년_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The year is taken from dt1 minus one, so each use moves one further year back.
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 4) & "-01-01")
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 4) & "-12-31")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt리스트검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt리스트검색.Click
        ' When X권한확인(1272) returns False nothing is searched, and cpo is left unchanged.
        If X권한확인(1272) = False Then Exit Sub

        cpo = Now

        If fpS.RowCount = 0 Then Exit Sub

        Dim Lee검색 As Integer
        Dim Sco검색열행 As Integer

        Dim UFind As Integer
        Dim scan행 As Integer

        Dim strFind As String

        Dim strFInd2 As String()

        ' The scan starts on the row after the active one, so repeated clicks step through
        ' successive matches. It wraps to row 0 when the active row is the last one or when cpz
        ' asks for a restart.
        scan행 = fpS.ActiveRow.Index + 1
        If cpz = True Or scan행 > fpS.RowCount - 1 Then
            scan행 = 0
        End If

        ' The text goes through F순상호 and is split on "." so that each part is tried as a separate
        ' search term.
        strFind = F순상호(tb검색.Text.Trim)
        strFInd2 = drSPLIT(strFind, ".", 0, 1000)

        ' The first pass removes "*" from each part and tries the parts in order; the first part
        ' that FSCAN finds ends the search.
        For ix As Integer = 0 To strFInd2.Length - 1
            strFind = STRT(strFInd2(ix), "*", "")
            If strFind = "" Then : Continue For : End If
            UFind = FSCAN(fp, strFind, True, scan행)
            If UFind > -1 Then
                Lee검색 = 0
                Sco검색열행 = UFind

                ' On a hit, column 0 of the matched row becomes active and selected, and the row
                ' is scrolled to the vertical centre.
                fpS.SetActiveCell(Sco검색열행, Lee검색)
                fpS.AddSelection(Sco검색열행, Lee검색, 1, 1)
                fp.ShowRow(0, Sco검색열행, FarPoint.Win.Spread.VerticalPosition.Center)

                ' When cpy is set, the result is appended after a comma to the existing message
                ' and cpy is cleared; otherwise the message is replaced.
                If cpy Then
                    cpy = False
                    lb안내.Text &= ",검색성공=" + strFind
                Else
                    lb안내.Text = "검색성공=" + strFind
                End If

                lb안내.ForeColor = Color.Blue
                Me.Focus()

                ' Clearing cpz lets the next click continue from the row after this match instead
                ' of restarting at the top.
                cpz = False

                Exit Sub '성공시 종료시킴
            End If
        Next

        ' This looser second pass runs only when no part matched exactly. It removes "(" and
        ' searches with just the first two characters of each part, so a part "(AB)CD" is searched
        ' as "AB".
        For ix As Integer = 0 To strFInd2.Length - 1
            strFind = STRT(strFInd2(ix), "(", "")
            strFind = drLEFT(strFind, 2)
            If strFind = "" Then : Continue For : End If

            UFind = FSCAN(fp, strFind, True, scan행)

            If UFind > -1 Then
                Lee검색 = 0
                Sco검색열행 = UFind

                fpS.SetActiveCell(Sco검색열행, Lee검색)
                fpS.AddSelection(Sco검색열행, Lee검색, 1, 1)
                fp.ShowRow(0, Sco검색열행, FarPoint.Win.Spread.VerticalPosition.Center)

                If cpy Then
                    cpy = False
                    lb안내.Text &= ",검색성공=" + strFind
                Else
                    lb안내.Text = "검색동일업체성공=" + strFind
                End If

                lb안내.ForeColor = Color.Blue
                Me.Focus()

                cpz = False

                Exit Sub '성공시 종료시킴
            End If
        Next

        ' No part matched in either pass, so the next search starts again from row 0.
        cpz = True

        Me.Focus()

        If cpy Then
            cpy = False
            ' strFind holds the last term tried in the second pass, so the failure message names
            ' that shortened term.
            lb안내.Text &= ",검색실패=" + strFind
        Else
            lb안내.Text = "검색실패=" + strFind
        End If

        lb안내.ForeColor = Color.Red

    End Sub

    Private Sub tm자동검색_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm자동검색.Tick

        ' The remaining steps run only when X자동개인3(1276) returns False.
        If X자동개인3(1276) = True Then Exit Sub

        ' A pending refresh request is handled first: cqa records the time and cqu runs before any
        ' name from the bank message is looked at.
        If OCommMsgBank.is계좌조회갱신요청 = True Then
            cqa = Now
            cqu(sender, e)
            Exit Sub
        End If

        ' With no name waiting, the timer keeps ticking. Once a name arrives, the timer is
        ' switched off so later ticks cannot start a second search while this one runs.
        If OCommMsgBank.계좌검색열_상호 = "" Then
            tm자동검색.Enabled = True
            Exit Sub
        Else
            tm자동검색.Enabled = False
        End If

        If cqc = False Then
            ' An empty lb조회일시 is treated as "no query run yet". A requested start date is applied
            ' only when it compares earlier than today's DTOC4 text, and it is cleared so that it
            ' is used once.
            If lb조회일시.Text = "" Then
                If OCommMsgBank.계좌시작일자요청 <> "" And OCommMsgBank.계좌시작일자요청 < DTOC4(Now, False) Then
                    dt1.Value = CTOD(OCommMsgBank.계좌시작일자요청)
                    OCommMsgBank.계좌시작일자요청 = ""
                End If
                cqa = Now
                cqu(sender, e)
                Exit Sub
            End If
        End If

        If pb시디.Visible = True Then Exit Sub


        ' The name, supplier and item fields are read before set계좌검색열초기화 is called, so this order
        ' must be kept.
        tb검색.Text = F순상호(OCommMsgBank.계좌검색열_상호_중복제거)
        tb거래처.Text = tb검색.Text
        tb품명.Text = OCommMsgBank.계좌검색열_품명
        OCommMsgBank.set계좌검색열초기화()
        lb거래처코드.Text = ""


        ' Polling is resumed here for the next bank message, before the search itself runs.
        tm자동검색.Enabled = True

        ' Setting cpz forces the search to begin at row 0, because a new name may lie above the
        ' current row.
        cpz = True

        bt리스트검색_Click(sender, e)

    End Sub

    ''' <summary>
    ''' cpd and cpe are filled in step, so entry ix of cpe (the text shown in the combo box) pairs
    ''' with entry ix of cpd (the value sent by bt예금주_Click).
    ''' </summary>
    Private Sub Form_Load()
        If X권한확인(1280) = True Then Exit Sub

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("sql")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("db2")


        cpd.Add("DSN=TeltaDex4")
        cpe.Add("ora")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("20170420")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("01단위농협")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("02외환")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("03국민")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("04부산")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("05대구")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("06우리")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("07신한")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("08KEB")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("11농협")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("12기업")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("14")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("17합동")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("20우체국")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("23SC제일")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("26신한")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("27한국씨티")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("31대구")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("32부산")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("34광주")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("35제주")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("37전북")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("38강원")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("39경남")


        cpd.Add("DSN=TeltaDex4")
        cpe.Add("마이너스 GOOGLE ORACLE ")


        cpd.Add("DSN=TeltaDex4")
        cpe.Add("마이너스 ORACLE 외환")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("마이너스 오라클 신한 ")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("마이너스 GOOGLE SQL ")


        cpd.Add("DSN=TeltaDex4")
        cpe.Add("마이너스 SQL 국민")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("마이너스 SQL 부산")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("마이너스 SQL 대구")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("마이너스 SQL 우리")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("마이너스 SQL 신한")

        cpd.Add("DSN=TeltaDex4")
        cpe.Add("마이너스 SQL KEB")


        ''-은행코드설정
        cb은행코드.Items.Clear()
        ' The combo items follow cpe's order exactly, which is what lets SelectedIndex index cpd
        ' directly.
        For ix As Integer = 0 To cpe.Count - 1
            cb은행코드.Items.Add(cpe.Item(ix))
        Next

        ' Index 3 is the default selection, so the fourth pair is used until the user picks
        ' another.
        cb은행코드.SelectedIndex = 3

    End Sub

    Private Sub bt예금주_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt예금주.Click
        If X자동개인3(1284) = True Then
            ' cpp records when the request was launched.
            F시디회전(True)
            cpm = "레드"
            cpp = Now

            Me.Cursor = Cursors.WaitCursor

            Try

                ' The old request and answer files are removed first. The StreamWriter below
                ' appends, so a leftover request file would otherwise collect several lines.
                ' Errors from the deletions are ignored.
                System.IO.File.Delete(cpj)
                System.IO.File.Delete(cpk)
            Catch ex As Exception

            End Try


            Dim st1 As String
            ' The request is one comma-separated line, for example
            ' "cow,cox,cpf,cpg,DSN=TeltaDex4,<account text>,0". The fifth field comes from cpd at
            ' the selected bank index.
            st1 = "" + cow + "," + cox + "," + cpf + "," + cpg + "," + cpd.Item(cb은행코드.SelectedIndex) + "," + tb예금주계좌.Text + ",0"

            Dim sw As StreamWriter = New StreamWriter(cpj, True)
            sw.WriteLine(st1)
            sw.Close()

            ' cpb is joined directly to the file and folder names, so it must end with a path
            ' separator. The helper receives the mode word "OCDSS" followed by the request path
            ' and the answer path.
            cph = New ProcessStartInfo(cpb + "TeltaDex4.EXE", "OCDSS """ + cpj + """ """ + cpk + """")
            cph.WorkingDirectory = cpb + "BIN"
            cph.WindowStyle = ProcessWindowStyle.Hidden

            '-5.실행
            ' The process is started without waiting for it to finish; tm결과찾기 is enabled
            ' afterwards and the method returns at once.
            cpi = Process.Start(cph)

            tm결과찾기.Enabled = True

            lb안내.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' The JSON is expected to be a top-level object. The first member named CUSTOMER_NAME supplies
    ''' the holder name; for example, {"CUSTOMER_NAME":"X"} sets lb예금주 to "X" and shows "결과성공=X" in
    ''' blue.
    ''' </summary>
    Private Function F예금주결과확인(ByVal json As String) As Boolean
        Try
            Dim parser As New JsonTextParser
            Dim obj As JsonObject = parser.Parse(json)

            ' If the parsed root is not an object collection, or the member's value is not a
            ' string, the cast throws; the exception is swallowed and the code falls through to
            ' the red warning below.
            Dim E1 As JsonCollection = CType(obj, JsonObjectCollection)

            For Each ee As JsonObject In E1
                Dim 쿼리 As String = ee.Name

                If 쿼리 = "CUSTOMER_NAME" Then
                    lb예금주.Text = CType(ee, JsonStringValue).Value
                    lb안내.Text = "결과성공=" + lb예금주.Text
                    lb안내.ForeColor = Color.Blue
                    Return True
                End If

            Next
        Catch ex As Exception
        End Try


        ' This warning is reached on parse errors, bad casts, or when no CUSTOMER_NAME member
        ' exists.
        lb안내.Text = "예금주 이상자료 검증요망"
        lb안내.ForeColor = Color.Red

    End Function

End Class
