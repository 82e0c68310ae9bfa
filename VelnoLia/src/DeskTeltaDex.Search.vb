Imports VelnoLia.ed6Ijd6V48tSg9p6EG
Imports System.IO
Imports System.Net.Json

Partial Public Class DeskTeltaDex
    Inherits System.Windows.Forms.Form

    '
    Private erj As String
    Private erk As String
    Private erm As String
    Private ero As List(Of String)
    Private erp As List(Of String)
    Private erq As String
    Private err As String
    Private ers As System.Diagnostics.ProcessStartInfo
    Private ert As System.Diagnostics.Process
    Private eru As String
    Private erv As String

    Private erx As String
    Private esa As Date
    Private esj As Boolean
    Private esk As Boolean
    Private esl As Date
    Private esn As Boolean


    ''' <summary>
    ''' Moves the range to the previous Sunday-to-Saturday week, measured from dt1 rather than from
    ''' today. DayOfWeek counts Sunday as 0, so for a Wednesday dt1 (3) the offset is -3 - 7 = -10,
    ''' which lands on the Sunday of the week before. dt2 is then that Sunday plus 6, the Saturday.
    ''' If either conversion throws, the error is swallowed and the pickers keep whatever was
    ''' already assigned.
    ''' </summary>
    Private Sub bt전주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전주.Click


        Dim a요일 As Integer = dt1.Value.DayOfWeek
        '
        Try
            ' The shifted date goes through DTOC and then CTOD before it reaches the picker, so
            ' dt1 holds what CTOD returns.
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1 * a요일 - 7), False, 0))
            ' Reads the dt1 value just assigned, so this line must stay after the one above.
            dt2.Value = dt1.Value.AddDays(6)

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Steps dt1 back one day and sets dt2 to the same day, so the range covers a single day.
    ''' </summary>
    Private Sub bt전일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전일.Click


        Try

            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1), False, 0))
            dt2.Value = dt1.Value

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets the range to the current Sunday-to-Saturday week of x가상시계, not of dt1. For a Thursday
    ''' (4), dt1 is four days back and dt2 is 6 - 4 = 2 days ahead.
    ''' </summary>
    Private Sub bt금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt금주.Click

        Dim a요일 As Integer = x가상시계.DayOfWeek


        Try
            dt1.Value = CTOD(DTOC(x가상시계.AddDays(-1 * a요일), False, 0))
            dt2.Value = CTOD(DTOC(x가상시계.AddDays(6 - a요일), False, 0))

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds both ends from the first two characters of the DTOC text for x가상시계, each joined to a
    ''' different decoded suffix. AddYears(0) leaves the date unchanged. No Handles clause is
    ''' attached here.
    ''' </summary>
    Private Sub F금년기간(ByVal sender As Object, ByVal e As System.EventArgs)




        Try
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(604994))
            dt2.Value = CTOD(drLEFT(DTOC(x가상시계.AddYears(0), False, 0), 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(605010))


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Like F금년기간 but works from dt1 one year back. Failures are swallowed as in the other range
    ''' buttons.
    ''' </summary>
    Private Sub F전년기간(ByVal sender As Object, ByVal e As System.EventArgs)


        Try
            dt1.Value = CTOD(drLEFT(DTOC(dt1.Value.AddYears(-1), False, 0), 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(605026))
            ' Reads dt1 after the line above has already moved it back a year, so both ends share
            ' that year's prefix. Swapping the two lines would change dt2.
            dt2.Value = CTOD(drLEFT(DTOC(dt1.Value, False, 0), 2) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(605042))


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Finds the next grid row matching any term in tb검색. The body runs only when e6EgGHlmH(2184)
    ''' returns False. The first hit wins: it becomes the active and selected cell in column 0, its
    ''' row is centred, the message turns blue and esk is cleared. If no row matches, esk is set so
    ''' the next search starts from the top.
    ''' </summary>
    Private Sub bt리스트검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt리스트검색.Click

        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(2184) Then

        Else


            erz = Now()
            If fpS.RowCount = 0 Then Exit Sub


            Dim a검색길이 As Integer
            Dim a검색번호 As Integer

            ' Searching resumes just below the active row. With 10 rows and the active row at 8,
            ' the start row is 9. With the active row at 9, the value 10 is greater than 9, so it
            ' wraps to 0.
            a검색길이 = fpS.ActiveRow.Index + 1
            ' Also restarts at row 0 after a failed search or an automatic feed, since both set
            ' esk.
            If esk Or a검색길이 > fpS.RowCount - 1 Then a검색길이 = 0
            ' 그다음부터 검색 ㄱㄱ 
            '
            Dim aa검색글자 As String
            '
            aa검색글자 = F순상호(tb검색.Text.Trim)
            '
            Dim a검색어 As String()
            '
            a검색어 = drSPLIT(aa검색글자, enOkNhWuVuCNOPbMVj.eaFkVdCf4(605058), 0, 1000)


            ' First pass: each split term, after STRT removes a decoded substring, is scanned from
            ' the start row. An empty term is skipped.
            For i As Integer = 0 To a검색어.Length - 1


                aa검색글자 = STRT(a검색어(i), enOkNhWuVuCNOPbMVj.eaFkVdCf4(605064), "")
                If aa검색글자 <> "" Then
                    a검색번호 = FSCAN(fp, aa검색글자, True, a검색길이)
                    If a검색번호 > -1 Then
                        fpS.SetActiveCell(a검색번호, 0)
                        fpS.AddSelection(a검색번호, 0, 1, 1)
                        fp.ShowRow(0, a검색번호, FarPoint.Win.Spread.VerticalPosition.Center)
                        ' When esj is set, the message is added to the existing text instead of
                        ' replacing it. The flag lasts for one message only.
                        If esj Then
                            esj = False
                            lb안내.Text &= enOkNhWuVuCNOPbMVj.eaFkVdCf4(605070) & aa검색글자
                        Else
                            lb안내.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(605090) & aa검색글자
                        End If
                        '
                        lb안내.ForeColor = Color.Blue
                        Me.Focus()
                        esk = False
                        '
                        Exit Sub
                        '
                    End If
                End If
            Next i

            '미발견 ㄱㄱ 
            For i As Integer = 0 To a검색어.Length - 1
                ' Second pass, reached only when no full term matched: each term is cut with
                ' drLEFT(term, 2) and scanned again from the same start row.
                aa검색글자 = STRT(a검색어(i), enOkNhWuVuCNOPbMVj.eaFkVdCf4(605106), "")
                aa검색글자 = drLEFT(aa검색글자, 2)
                If aa검색글자 <> "" Then
                    a검색번호 = FSCAN(fp, aa검색글자, True, a검색길이)
                    If a검색번호 > -1 Then
                        fpS.SetActiveCell(a검색번호, 0)
                        fpS.AddSelection(a검색번호, 0, 1, 1)
                        fp.ShowRow(0, a검색번호, FarPoint.Win.Spread.VerticalPosition.Center)
                        If esj Then
                            esj = False
                            lb안내.Text &= enOkNhWuVuCNOPbMVj.eaFkVdCf4(605112) & aa검색글자
                        Else
                            lb안내.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(605136) & aa검색글자
                        End If
                        '
                        lb안내.ForeColor = Color.Blue
                        Me.Focus()
                        esk = False
                        '
                        Exit Sub
                        '
                    End If
                End If
            Next i

            ' Nothing matched. The red message shows aa검색글자, which by now holds the last term's
            ' shortened form. If the split gave no terms, it still holds the whole F순상호 result.
            esk = True
            Me.Focus()
            If esj Then
                esj = False
                lb안내.Text &= enOkNhWuVuCNOPbMVj.eaFkVdCf4(605156) & aa검색글자
            Else
                lb안내.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(605192) & aa검색글자
            End If

            lb안내.ForeColor = Color.Red

        End If

    End Sub
    ''' <summary>
    ''' Polls OCommMsgBank for automatic search requests. A refresh request reloads through bt계좌거래내역_Click and
    ''' takes priority. With no pending name, the timer stays on and nothing else happens. Otherwise
    ''' the timer is switched off while the request is handled.
    ''' </summary>
    Private Sub tm자동검색_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm자동검색.Tick

        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(2188) Then

            If OCommMsgBank.is계좌조회갱신요청() Then
                esl = Now()
                bt계좌거래내역_Click(sender, e)
                Exit Sub
            End If

            If OCommMsgBank.계좌검색열_상호 = "" Then
                tm자동검색.Enabled = True
                Exit Sub
            End If

            tm자동검색.Enabled = False

            ' If no query time is shown yet, the grid is loaded first through bt계좌거래내역_Click and the pending
            ' name is left for a later tick. A requested start date is applied only when it comes
            ' before today's DTOC4 text. The two values are compared as strings, so both must use
            ' the same sortable format.
            If Not esn AndAlso lb조회일시.Text = "" Then
                If OCommMsgBank.계좌시작일자요청 <> "" And OCommMsgBank.계좌시작일자요청 < DTOC4(Now(), False) Then
                    dt1.Value = CTOD(OCommMsgBank.계좌시작일자요청)
                    OCommMsgBank.계좌시작일자요청 = ""
                End If
                esl = Now()
                bt계좌거래내역_Click(sender, e)
                Exit Sub
            End If

            ' While pb시디 is visible, the pending name is not consumed and the timer stays off.
            If Not pb시디.Visible Then
                tb검색.Text = F순상호(OCommMsgBank.계좌검색열_상호_중복제거())
                tb거래처.Text = tb검색.Text
                tb품명.Text = OCommMsgBank.계좌검색열_품명
                ' Clears the feed after its values are copied into the text boxes, so the same
                ' name is not searched again on the next tick.
                OCommMsgBank.set계좌검색열초기화()
                lb거래처코드.Text = ""
                tm자동검색.Enabled = True
                ' Forces bt리스트검색_Click to scan from row 0, since the new name is unrelated to the current
                ' position.
                esk = True
                bt리스트검색_Click(sender, e)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Fills ero and erp in pairs so that index i in one list matches index i in the other. Only
    ''' erp is shown in cb은행코드. bt예금주_Click looks up ero with the combo's SelectedIndex. The lists are only
    ''' ever appended to, so a second call would add every pair again and the combo would list them
    ''' twice.
    ''' </summary>
    Private Sub F은행코드목록()

        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(2192) Then

            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605224))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605234))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605246))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605256))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605268))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605278))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605290))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605300))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605312))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605322))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605334))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605344))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605358))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605368))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605382))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605392))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605406))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605416))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605436))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605446))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605458))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605468))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605480))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605490))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605506))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605516))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605536))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605546))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605560))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605570))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605580))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605590))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605602))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605612))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605624))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605634))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605646))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605656))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605668))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605678))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605690))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605700))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605712))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605722))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605734))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605744))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605756))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605766))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605782))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605792))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605810))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605820))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605838))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605848))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605864))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605874))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605888))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605898))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605920))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605930))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605954))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605964))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605978))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(605988))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(606014))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(606024))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(606038))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(606048))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(606068))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(606078))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(606094))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(606104))
            ero.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(606116))
            erp.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(606126))

            cb은행코드.Items.Clear()
            For i As Integer = 0 To erp.Count - 1
                cb은행코드.Items.Add(erp(i))
            Next i
            ' Selects the fourth entry. This needs at least four pairs to have been added above.
            cb은행코드.SelectedIndex = 3

        End If

    End Sub
    ''' <summary>
    ''' Starts the account-holder check as a separate hidden process and returns without waiting for
    ''' it. tm결과찾기 is switched on afterwards. Runs only when e6EgGHlmH(2196) returns True.
    ''' </summary>
    Private Sub bt예금주_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt예금주.Click


        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(2196) = False Then

        Else

        ENB단위기능(True)

        erx = enOkNhWuVuCNOPbMVj.eaFkVdCf4(606138)
        '
        esa = Now()
        '
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The request file is later opened in append mode, so deleting it first keeps the
            ' request to the single line written below. Errors from either delete are ignored.
            File.Delete(eru)
            File.Delete(erv)
            '
        Catch ex As Exception
        End Try
        '

        Dim aa배치문자 As String = enOkNhWuVuCNOPbMVj.eaFkVdCf4(606148) & erj &
            enOkNhWuVuCNOPbMVj.eaFkVdCf4(606194) & erk &
            enOkNhWuVuCNOPbMVj.eaFkVdCf4(606230) & erq &
            enOkNhWuVuCNOPbMVj.eaFkVdCf4(606320) & err &
            enOkNhWuVuCNOPbMVj.eaFkVdCf4(606354) & ero(cb은행코드.SelectedIndex) &
            enOkNhWuVuCNOPbMVj.eaFkVdCf4(606398) & 계좌번호추출(tb예금주계좌.Text) &
            enOkNhWuVuCNOPbMVj.eaFkVdCf4(606438)
        '

        Dim sw As New System.IO.StreamWriter(eru, True)
        sw.WriteLine(aa배치문자)
        sw.Close()

        ' The process path and working directory both come from erm. The arguments pass the
        ' request file eru and the output path erv.
        ers = New System.Diagnostics.ProcessStartInfo(erm & enOkNhWuVuCNOPbMVj.eaFkVdCf4(606446), enOkNhWuVuCNOPbMVj.eaFkVdCf4(606488) & eru & enOkNhWuVuCNOPbMVj.eaFkVdCf4(606546) & erv)
        ers.WorkingDirectory = erm & enOkNhWuVuCNOPbMVj.eaFkVdCf4(606568)
        ers.WindowStyle = ProcessWindowStyle.Hidden
        '
        If ert IsNot Nothing Then ert.Dispose()
        ert = New System.Diagnostics.Process()
        ert.StartInfo = ers
        ert.Start()
        '
        '
        tm결과찾기.Enabled = True
        lb안내.Text = ""


    End If









    End Sub
    ''' <summary>
    ''' Keeps only letters, digits and hyphens, so " 123-45 6789 " becomes "123-456789".
    ''' Char.IsLetterOrDigit also accepts non-Latin letters. Empty input gives an empty string.
    ''' </summary>
    Private Shared Function 계좌번호추출(ByVal a As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In a
            If Char.IsLetterOrDigit(c) OrElse c = "-"c Then sb.Append(c)
        Next
        Return sb.ToString()
    End Function
    ''' <summary>
    ''' Parses the helper's JSON text and looks at the top-level members for the one whose name
    ''' matches a decoded key. That member's string value becomes lb예금주 and a blue message. A parse
    ''' error, a non-object root, a non-string value or a missing member all end at the red message
    ''' below.
    ''' </summary>
    Private Function F기능처리(ByVal a As String) As Boolean
        Try

            Dim json As New JsonTextParser()
            Dim obj As JsonObject
            obj = json.Parse(a)
            '
            For Each jo As JsonObject In DirectCast(obj, JsonObjectCollection)
                Select Case jo.Name
                    Case enOkNhWuVuCNOPbMVj.eaFkVdCf4(606588)
                        '
                        lb예금주.Text = CType(jo, JsonStringValue).Value
                        lb안내.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(606632) & lb예금주.Text
                        lb안내.ForeColor = Color.Blue
                        '
                        '
                        Return False
                        '
                End Select
            Next

        Catch ex As Exception
        End Try
        '
        lb안내.Text = enOkNhWuVuCNOPbMVj.eaFkVdCf4(606656)
        lb안내.ForeColor = Color.Red
    End Function
End Class
