Imports VelnoLia.util
Imports dznet.dbutil
Imports System.IO

Partial Public Class J_LandefenCard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' c조회시작일 and c조회종료일 hold the formatted start and end dates from dt1 and dt2 that F조회요청파일작성 writes into the
    ''' query file.
    ''' </summary>
    Private c조회시작일, c조회종료일 As String

    ''' <summary>
    ''' CheckedChanged fires both when the radio button becomes checked and when it becomes
    ''' unchecked. The clearing below runs in both cases, but the grid and combo setup runs only
    ''' when the button becomes checked.
    ''' </summary>
    Private Sub rb카드사_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb카드사.CheckedChanged
        ' Emptying the grid, counts and totals keeps rows from the other mode from staying on
        ' screen after a switch.
        fpS.RowCount = 0
        lb건수.Text = ""
        lb합계.Text = ""
        lb취소합계.Text = ""
        lb취소건수.Text = ""


        If rb카드사.Checked Then
            lb카드내역안내.Visible = True
            lb카드내역안내.Text = "카드사 거래내역 조회는 알디스 프로그램을 사용하시면 됩니다."

            ' Each button is enabled only when config.ChkPass returns True for its key, so
            ' permissions are re-read on every switch to this mode.
            bt계좌거래내역.Enabled = config.ChkPass("자동수집_조회_계좌거래내역", 87, "")
            bt저장된계좌조회.Enabled = config.ChkPass("자동수집_조회_저장된계좌조회", 87, "")
            btDB검색.Enabled = config.ChkPass("자동수집_조회_DB검색", 87, "")
            btn카드등록.Enabled = config.ChkPass("자동수집_등록_카드통장", 90, "")
            Button1.Text = "알디스 프로그램 실행"

            pn여신.Visible = False
            pn카드사.Visible = True

            f그리드 = New fp유틸(fp)
            With f그리드
                ' Each row is {header, format, third setting}. Only 금액 and VAT get the
                ' config.xxPICGUM format, giving ten columns in this order.
                .spFIELD = {{"날짜", "", ""}, _
                                 {"카드사", "", ""}, _
                                 {"승인번호", "", ""}, _
                                 {"매입마감", "", ""}, _
                                 {"금액", config.xxPICGUM, ""}, _
                                 {"VAT", config.xxPICGUM, ""}, _
                                 {"가맹점번호", "", ""}, _
                                 {"가맹점명", "", ""}, _
                                 {"카드번호", "", ""}, _
                                 {"비고", "", ""}}
            End With
            ' fp정의 has to run after spFIELD is assigned, because it builds the columns from that
            ' array.
            f그리드.fp정의(False, True)

            F카드목록읽기()
            F열폭적용()

        End If


    End Sub

    ''' <summary>
    ''' Rebuilds the card list from scratch. "전체" is always item 0, followed by one "(code)nickname"
    ''' item per card-company row; a row with xxCardCode 01 and nickname Main shows as "(01)Main".
    ''' </summary>
    Private Sub F카드목록읽기()
        cb카드명.Items.Clear()
        cb카드명.Items.Add("전체")

        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim cb As System.Data.OleDb.OleDbCommandBuilder
        Dim cnt As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim dt As DataTable
        ' Only rows for the current n사업자번호키 with xxValNeco '카드사' are returned, sorted by xxVALcard,
        ' which sets the combo order.
        Dim strQuery As String = "select * from t_neco WHERE  xxVAL='" & n사업자번호키 & "' and xxValNeco='카드사' order by xxVALcard"

        da = New System.Data.OleDb.OleDbDataAdapter(strQuery, cnt)
        cb = New System.Data.OleDb.OleDbCommandBuilder(da)
        dt = New DataTable

        ' Fill opens and closes the connection itself, so cnt is never opened explicitly.
        da.Fill(dt)

        If dt.DefaultView.Count > 0 Then
            For i As Integer = 0 To dt.DefaultView.Count - 1
                With dt.DefaultView.Item(i)
                    cb카드명.Items.Add("(" + NullToStr(.Item("xxCardCode")) + ")" + NullToStr(.Item("xxVALcardNickName")))
                End With
            Next
        End If
        ' Selecting index 0 makes "전체" the default, and bt계좌거래내역_Click refuses to run with that choice.
        cb카드명.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Shows the registered 여신 login (xxSDN of the first matching row), or "신규등록 필요" when no row
    ''' exists. btn아이디등록_Click calls it after funSetup.exe exits to show the new registration.
    ''' </summary>
    Private Sub F여신아이디표시()
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim cb As System.Data.OleDb.OleDbCommandBuilder
        Dim cnt As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim dt As DataTable
        Dim strQuery As String = "select * from t_neco WHERE  xxVAL='" & n사업자번호키 & "' and xxValNeco='카드사' AND xxCardCode='여신' order by xxVALcard"

        da = New System.Data.OleDb.OleDbDataAdapter(strQuery, cnt)
        cb = New System.Data.OleDb.OleDbCommandBuilder(da)
        dt = New DataTable

        da.Fill(dt)

        If dt.DefaultView.Count > 0 Then
            With dt.DefaultView.Item(0)
                lb여신아이디.Text = NullToStr(.Item("xxSDN"))

            End With
        Else
            lb여신아이디.Text = "신규등록 필요"
        End If

    End Sub

    Private Sub btn아이디등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn아이디등록.Click
        Dim strFileName As String
        Dim bCopy As Boolean

        Dim dbFileName As String = zkh + "\BIN\뼈대DB\"

        Dim proc As Process = Nothing
        ' The user is asked to confirm only when at least one "alphus" process is running;
        ' answering anything but Yes stops before any download.
        Dim procAry() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName("alphus")
        If procAry.Length > 0 Then
            If MsgBox("알디스를 종료합니다. 작업중인 자료는 저장여부를 확인해주세요.", MsgBoxStyle.YesNo, "알림") <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If


        ' A download failure is only shown in a message box; execution continues, and the file
        ' checks below decide whether registration goes ahead.
        Try
            MainUt.F유틸다운로드("LGU+뼈대DB", 387848, bCopy, "", False)

            MainUt.F유틸다운로드("alphus.exe", 1, False, "", True)


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try


        If Not System.IO.Directory.Exists(zkh + "\temp\") Then
            System.IO.Directory.CreateDirectory(zkh + "\temp\")
        End If

        strFileName = "CARDDATA_LANDEFEN.mdb"
        ' A missing file stops registration before anything is copied or the setup tool is
        ' started.
        If Not System.IO.File.Exists(zkh + "\" + strFileName) Then
            MsgBox("아이디등록용 DB파일이 없습니다.", MsgBoxStyle.Critical, "알림")
            Exit Sub
        End If


        ' The copy runs only when bCopy is True after the download call; the True argument
        ' overwrites any existing copy under \BIN\.
        If bCopy = True Then
            System.IO.File.Copy(zkh + "\" + strFileName, zkh + "\BIN\" + strFileName, True)
        End If


        If Not System.IO.Directory.Exists(dbFileName) Then
            MsgBox("DB파일이 없습니다.", MsgBoxStyle.Critical, "알림")
            Exit Sub
        End If

        ' The connection string, n사업자번호키 and config.xID are joined with ';' and then encrypted with
        ' FEncry.F암호걸기 before being passed as the command line.
        Dim args As String = config.ConnStr + ";" + n사업자번호키.ToString + ";" + config.xID

        Dim proc2 As Object = Process.Start(My.Application.Info.DirectoryPath + "\BIN\jonggun\funSetup.exe", FEncry.F암호걸기(args, False))
        ' Waiting for the tool to exit blocks the form, so F여신아이디표시 reads t_neco only after the tool
        ' has finished writing the registration.
        proc2.WaitForExit()


        F여신아이디표시()
    End Sub

    Private Sub bt계좌거래내역_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt계좌거래내역.Click
        Me.Cursor = Cursors.WaitCursor
        ' Every exit path below ends with F작업중표시(False), pairing it with this call.
        F작업중표시(True)
        JProgressBar.Value = 10

        If rb여신.Checked Then '-------------------------카드통장 계좌거래내역
            ' The flag is cleared before the run, so a True value afterwards comes from this run;
            ' F조회요청파일작성 sets it on each failure.
            J_config.isErrorExist = False

            F진행바초기화()
            F조회요청파일작성()
        Else
            ' "전체" is the placeholder F카드목록읽기 puts at index 0, not a real card, so no specific card
            ' company is selected.
            If cb카드명.Text = "전체" Then
                MsgBox("카드명을 선택해야 합니다.")
                F진행바초기화()

                F작업중표시(False)
                Exit Sub
            End If

            zlh()
            J_config.isErrorExist = False
            F진행바초기화()

        End If
        F작업중표시(False)
    End Sub

    ''' <summary>
    ''' Resets the progress bar to 0 of 100 and clears the percentage label.
    ''' </summary>
    Private Sub F진행바초기화()
        JProgressBar.Value = 0
        lbPer.Text = ""
        JProgressBar.Maximum = 100

    End Sub

    ''' <summary>
    ''' Reads the first CMS login row, resolves the password, writes the query file for the
    ''' collector, then calls result파일생성 and F결과파일읽기. Every failure sets J_config.isErrorExist and
    ''' returns before the file is handed on.
    ''' </summary>
    Private Sub F조회요청파일작성()
        JTimerPer.Start()
        JProgressBar.Value = 10

        Dim strID As String
        Dim strPW As String
        Dim strJunmun As String = ""

        Dim daN As New System.Data.OleDb.OleDbDataAdapter()
        Dim cnt As New OleDb.OleDbConnection(config.ConnStr)
        Dim cbN As OleDb.OleDbCommandBuilder
        Dim dt As DataTable
        Dim strQuery As String = ""

        strQuery = "select * from t_neco WHERE  xxVAL='" & n사업자번호키 & "' and xxValNeco='카드사' AND xxCardCode='CMS' ORDER BY xxVAL"
        daN = New System.Data.OleDb.OleDbDataAdapter(strQuery, cnt)
        cbN = New System.Data.OleDb.OleDbCommandBuilder(daN)
        dt = New DataTable
        daN.Fill(dt)

        Dim strAccount As String
        Dim frmPassword As 자동수집_카드통장등록_비밀번호

        If dt.DefaultView.Count > 0 Then
            With dt.DefaultView.Item(0)
                ' The account comes from c사업자번호, not from the database row.
                strAccount = c사업자번호
                strID = NullToStr(.Item("xxID"))
                ' A stored password is decrypted here; if it is empty, the dialog below asks for
                ' one instead.
                strPW = FEncry.F암호풀기(NullToStr(.Item("xxKeyNum")))
            End With
        Else
            MsgBox("자동등록된 아이디가 없습니다. " & vbCrLf & "카드통장등록 아이콘을 사용하여 계좌거래내역 Data를 등록해 주시기 바랍니다.")
            J_config.isErrorExist = True
            Exit Sub
        End If

        ' A password entered in the dialog is used only for this run. If the dialog is closed
        ' without saving, the run ends with the error flag set.
        If strPW = "" Then
            frmPassword = New 자동수집_카드통장등록_비밀번호
            frmPassword.ShowDialog()
            If frmPassword.isSaved = False Then
                J_config.isErrorExist = True
                Exit Sub
            Else
                strPW = frmPassword.비밀번호
            End If
        End If
        J_config.알디스업데이트_체크("DYCOLLECT_34")

        c조회시작일 = J_config.J_DTOC(dt1.Value, True, 0)
        c조회종료일 = J_config.J_DTOC(dt2.Value, True, 0)

        ' The file is eight CRLF-terminated lines: "java", ID, password, account, start date, end
        ' date, c사업자번호 again, and a closing ".".
        strJunmun = "java" & vbCrLf + strID & vbCrLf + strPW & vbCrLf + strAccount & vbCrLf + c조회시작일 & vbCrLf + c조회종료일 & vbCrLf + c사업자번호 & vbCrLf + "." & vbCrLf

        Dim strFile As String = J_config.junmunFilePath
        Dim sw As StreamWriter
        Try
            ' Code page 949 writes the Korean text in that encoding, and append=False replaces any
            ' earlier file.
            Dim objEncoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(949)

            sw = New StreamWriter(strFile, False, objEncoding)

            sw.Write(strJunmun)

            sw.Close()

            JProgressBar.Value = 20
        Catch ex As FileNotFoundException
            J_config.isErrorExist = True
            MessageBox.Show(strFile + "を開けませんでした。", "エラー")
            Return
        Catch ex As DirectoryNotFoundException
            J_config.isErrorExist = True
            MessageBox.Show(strFile + "フォルダが存在しません。", "エラー")
            Return
        Catch ex As IOException
            J_config.isErrorExist = True
            MessageBox.Show(ex.Message, "エラー")
            Return
        Finally
        End Try
        JProgressBar.Value = 50

        ' result파일생성 runs first and F결과파일읽기 second, both only after the query file has been written.
        J_config.result파일생성()

        F결과파일읽기()

    End Sub

End Class
