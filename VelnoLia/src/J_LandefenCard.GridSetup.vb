' Loads card transactions for the chosen card and date range from the local database into the
' grid, and separately builds a collection request for the selected card. F그리드정의 replaces f그리드
' with a new column layout, then fills rows and totals. zlh reads the card's stored settings from
' 카드리스트, asks for a password when none is stored, and writes a pipe-delimited request line to
' junmunFilePath in EUC-KR. It then calls result파일생성, 알디스카드_발급완료 and zlj in that order. Any code
' that calls f그리드.pos must run after F그리드정의, because that is where the layout those lookups
' resolve against is built.
Imports System.IO
Imports System.Data.OleDb
Imports System.Text

Partial Public Class J_LandefenCard
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each call creates a new fp유틸 over fp, so the column list below becomes the layout that every
    ''' later pos lookup in this form resolves against.
    ''' </summary>
    Private Sub F그리드정의()

        f그리드 = New fp유틸(fp)
        With f그리드
            ' Each row of spFIELD is one grid column with its caption first. The approval date,
            ' time and amount columns take config.xxPICGUM as their second entry, and every other
            ' column takes an empty string.
            .spFIELD = New String(,) { _
                {"매입일", "", ""}, _
                {"가맹점번호", "", ""}, _
                {"매입금액", "", ""}, _
                {"가맹점명", "", ""}, _
                {"승인일", config.xxPICGUM, ""}, _
                {"승인시간", config.xxPICGUM, ""}, _
                {"금액", config.xxPICGUM, ""}, _
                {"원금액", "", ""}, _
                {"거래번호", "", ""}}
        End With

        '정의하기
        f그리드.fp정의(False, True)

        Dim xj As String = J_DTOC(dt1.Value, False, 0)
        Dim xk As String = J_DTOC(dt2.Value, False, 0)
        Dim xm As String
        Dim xm1 As String
        Dim 취소 As String
        Dim 기준 As String
        Dim xn As Integer
        Dim xo, zt, zy, zu, 건수 As Decimal


        ' Picks the date column that drives both the filter and the sort. The combo text 승인일 gives
        ' "승인"; any other text, including empty, gives "매입". For example, "승인" produces WHERE 승인일
        ' BETWEEN ? AND ? ORDER BY 승인일시.
        If cb일자기준.Text = "승인일" Then
            기준 = "승인"
        Else
            기준 = "매입"
        End If

        Dim da As New OleDbDataAdapter
        Dim zm As New OleDbConnection(config.ConnStr)
        Dim xl As String

        ' Only the column prefix is joined into the SQL, and it is always one of two fixed words.
        ' OLE DB placeholders are positional, so the three AddWithValue calls below must stay in
        ' this order whatever their names say.
        xl = "SELECT * FROM 카드사용내역" & _
                " WHERE (" & 기준 & "일 BETWEEN ? AND ?) and 카드번호 = ?" & _
                " ORDER BY " & 기준 & "일시, 가맹점번호 "

        da = New OleDbDataAdapter(xl, zm)
        da.SelectCommand.Parameters.AddWithValue("@시작일", xj)
        da.SelectCommand.Parameters.AddWithValue("@종료일", xk)
        da.SelectCommand.Parameters.AddWithValue("@카드번호", CStr(Me.n사업자번호키))

        Dim dCB As OleDbCommandBuilder = New OleDbCommandBuilder(da)

        Dim dt As New DataTable

        da.Fill(dt)

        ' Rows are sized to the result first, so each record is written by index j. The percent
        ' label shows Value divided by Maximum times 100, and the Integer assignment rounds it;
        ' for example, Value 1 and Maximum 3 gives 33.33, shown as 33.
        fpS.RowCount = dt.Rows.Count
        JProgressBar.Maximum = dt.Rows.Count

        If dt.DefaultView.Count > 0 Then
            Me.lb카드내역안내.Visible = False
            xn = (JProgressBar.Value / JProgressBar.Maximum) * 100
            For j As Integer = 0 To dt.DefaultView.Count - 1
                JProgressBar.PerformStep()
                xn = (JProgressBar.Value / JProgressBar.Maximum) * 100
                Me.lbPer.Text = xn.ToString & "%"
                With dt.DefaultView.Item(j)

                    xm = NullToStr(.Item("매입일"))
                    ' Date.Parse throws on an empty or unparsable date. Nothing in this method
                    ' catches it, so the load stops at that row.
                    Dim xxdt As Date = Date.Parse(xm)
                    Dim xxdt1 As Date

                    xm1 = NullToStr(.Item("승인일시"))
                    xxdt1 = Date.Parse(xm1)

                    ' Each date cell holds the date, a carriage return, then YOIL's weekday text
                    ' followed by ")". The grid therefore shows the date on two lines.
                    fpS.Cells(j, f그리드.pos("매입일", True, True)).Value = xm & Chr(13) & YOIL(xxdt, False) & ")"
                    fpS.Cells(j, f그리드.pos("승인일시", True, True)).Value = xm1 & Chr(13) & YOIL(xxdt1, False) & ")"
                    fpS.Cells(j, f그리드.pos("가맹점번호", True, True)).Value = NullToStr(.Item("가맹점번호"))
                    fpS.Cells(j, f그리드.pos("가맹점명", True, True)).Value = NullToStr(.Item("대표자"))
                    fpS.Cells(j, f그리드.pos("금액", True, True)).Value = TRA(drVAL(NullToStr(.Item("금액")), True), , , 0, -1)
                    fpS.Cells(j, f그리드.pos("승인번호", True, True)).Value = TRA(drVAL(NullToStr(.Item("승인번호")), True), , , 0, -1)
                    fpS.Cells(j, f그리드.pos("거래구분", True, True)).Value = TRA(drVAL(NullToStr(.Item("거래구분")), True), , , 0, -1)

                    취소 = NullToStr(.Item("거래구분일"))
                    Dim xxdt2 As Date = Date.Parse(취소)

                    fpS.Cells(j, f그리드.pos("거래구분일", True, True)).Value = 취소 & Chr(13) & YOIL(xxdt2, False) & ")"
                    fpS.Cells(j, f그리드.pos("거래구분일시", True, True)).Value = NullToStr(.Item("거래구분시"))
                    ' Every row adds its raw 금액 to xo and 건수, so the main total is net of
                    ' cancellations. A negative amount also adds its absolute value to zy and 1 to
                    ' zu. For example, amounts 10000 and -3000 give a total of 7000, a count of 2,
                    ' a cancel total of 3000 and a cancel count of 1.
                    zt = NullToNum(.Item("금액"))
                    xo = xo + zt
                    건수 = 건수 + 1
                    If zt < 0 Then
                        fpS.Cells(j, f그리드.pos("원금액", True, True)).ForeColor = Color.FromArgb(255, 0, 6)
                        zy = zy + Math.Abs(zt)
                        zu += 1

                    Else
                        fpS.Cells(j, f그리드.pos("원금액", True, True)).ForeColor = Color.Black
                    End If
                End With
            Next
        Else

            ' With no rows, the notice label and a message box appear. The totals below still run
            ' and show 0.
            Me.lb카드내역안내.Visible = True
            Me.lb카드내역안내.Text = "조회 결과 없음"
            MsgBox("조회하신 데이터가 존재하지 않습니다.")
        End If

        Me.lb합계.Text = TRA(xo, , , -1, -1).Trim & "원"
        Me.lb건수.Text = 건수 & "건"

        Me.lb취소합계.Text = TRA(zy, , , -1, -1).Trim & "원"
        Me.lb취소건수.Text = zu & "건"

        zm.Close()

        F진행바초기화()
        F작업중표시(False)
    End Sub
    ''' <summary>
    ''' Sets the progress bar to 10 and starts JTimerPer before any lookup. An early exit leaves the
    ''' bar where it stopped until something else resets it.
    ''' </summary>
    Private Sub zlh()

        JTimerPer.Start()
        JProgressBar.Value = 10

        Dim 카드명, 카드번호, 카드사정보, 별칭, 터미널ID, 사업자번호, PG명, F비번, 은행접속ID, 외화송금은행 As String
        카드명 = After(Me.cb카드명.Text, "").Replace("접속기", "")
        Dim da As New OleDbDataAdapter
        Dim zm As New OleDbConnection(config.ConnStr)
        Dim xl As String = ""
        xl = "SELECT * FROM [카드리스트]" & _
                " WHERE (카드명 = ? and 카드번호 = ?)"

        da = New OleDbDataAdapter(xl, zm)
        da.SelectCommand.Parameters.AddWithValue("@카드명", 카드명)
        da.SelectCommand.Parameters.AddWithValue("@카드번호", CStr(Me.n사업자번호키))

        Dim dCB As OleDbCommandBuilder = New OleDbCommandBuilder(da)

        Dim dt As New DataTable

        da.Fill(dt)

        ' Only the first matching row is used. With no match, a message is shown and the method
        ' stops without setting isErrorExist.
        If dt.DefaultView.Count > 0 Then
            With dt.DefaultView.Item(0)
                카드사정보 = NullToStr(.Item("카드사정보"))
                터미널ID = NullToStr(.Item("터미널ID"))
                카드번호 = NullToStr(.Item("카드번호"))
                사업자번호 = NullToStr(.Item("사업자번호"))
                별칭 = NullToStr(.Item("별칭"))
                F비번 = FEncry.F암호풀기(NullToStr(.Item("비번")))
                PG명 = NullToStr(.Item("PG명"))

                If NullToStr(.Item("은행접속ID")) <> "" Then
                    ' drSPLIT cuts 은행접속ID at ";". The first two parts are rejoined as the login
                    ' pair, and the third selects 외화송금은행. For example, "a;b;X" gives 은행접속ID "a;b".
                    Dim 은행정보() As String = drSPLIT(NullToStr(.Item("은행접속ID")), ";", 3, 1000)
                    은행접속ID = 은행정보(0) & ";" & 은행정보(1)

                    ' Only three bank names map to a value. Any other third part leaves 외화송금은행
                    ' empty.
                    Select Case 은행정보(2)

                        Case "KB국민은행"
                            외화송금은행 = "국민은행"

                        Case "우리은행"
                            외화송금은행 = "우리은행"

                        Case "신한은행"
                            외화송금은행 = "신한은행"

                        Case Else
                            외화송금은행 = ""


                    End Select
                Else
                    은행접속ID = ""
                    외화송금은행 = ""
                End If

            End With
        Else
            MsgBox("카드리스트 검색에 오류입니다.")
            Exit Sub
        End If

        ' With no stored password, the dialog asks for one. If nothing is saved, isErrorExist is
        ' set so that JTimerChkError resets the progress bar, and the request is not written.
        If F비번 = "" Then
            Dim f카드비번 As New 자동수집_카드통장등록_비밀번호


            f카드비번.ShowDialog()
            If f카드비번.isSaved = False Then
                isErrorExist = True
                Exit Sub
            End If

            F비번 = f카드비번.비밀번호

        End If

        알디스업데이트_체크(카드사정보)


        ' These use J_DTOC with True, whereas F그리드정의 passes False. The results are kept in the
        ' form fields c조회시작일 and c조회종료일.
        c조회시작일 = J_DTOC(dt1.Value, True, 0)
        c조회종료일 = J_DTOC(dt2.Value, True, 0)

        Dim strAmount As String
        strAmount = ""
        ' Twelve values are joined by "|" in a fixed order. Empty values still keep their
        ' separator, so every field stays at the same position.
        strAmount = 카드사정보 & "|" & _
                    터미널ID & "|" & _
                    카드번호 & "|" & _
                    사업자번호 & "|" & _
                    별칭 & "|" & _
                    F비번 & "|" & _
                    PG명 & "|" & _
                    c조회시작일 & "|" & _
                    c조회종료일 & "|" & _
                    c사업자번호 & "|" & _
                    은행접속ID & "|" & _
                    외화송금은행

        Dim JunmPath = CStr(junmunFilePath)

        Try
            Dim KRenc As Encoding
            KRenc = System.Text.Encoding.GetEncoding("euc-kr")
            ' Append is False, so any previous request file is overwritten. The EUC-KR encoding
            ' writes the Korean text in that code page.
            Dim objWriter As New StreamWriter(JunmPath, False, KRenc)
            objWriter.Write(strAmount)
            objWriter.Close()

            JProgressBar.Value = 20

        Catch fnf As FileNotFoundException
            isErrorExist = True
            MessageBox.Show(JunmPath & "   파일이 존재하지 않습니다.", "Dr마트 확인")
            Exit Sub
        Catch nfa As DirectoryNotFoundException
            isErrorExist = True
            MessageBox.Show(JunmPath & "   경로가 존재하지 않습니다.", "Dr마트 확인")
            Exit Sub
        Catch exouter As IOException
            isErrorExist = True
            MessageBox.Show(exouter.Message, "Dr마트 확인")
            Exit Sub
        Finally

        End Try

        ' Once the file is written, the three follow-up calls run in this order, and zlj finally
        ' reloads the grid from the database.
        JProgressBar.Value = 50
        result파일생성()
        알디스카드_발급완료()
        zlj()

    End Sub

End Class
