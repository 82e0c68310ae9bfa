Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Text

''' <summary>
''' Runs a set of timers that keep a certificate service cycle going and report on documents sent to
''' the tax office. Load sets up the grid and turns on Timer_10sec; that tick starts and then stops
''' the Windows service named in code, while Timer_500ms shows its status. It then hands off to
''' Timer_30sec, which loads certificate lines from a text file into the 인증서 table, lists
''' CORPORATION rows and moves or deletes each one's certificate files before turning Timer_10sec
''' back on, so the two timers alternate. Separately, a one-minute timer runs a daily 09:00 report,
''' guarded by PrevTime, and an hourly timer sends a count of waiting documents.
''' </summary>
Public Class DeskDemonRSA
    ''' <summary>
    ''' Timer_10sec creates a new controller on every tick, and Timer_500ms reads its Status.
    ''' Timer_500ms is only turned on after sc has been assigned.
    ''' </summary>
    Dim sc As System.ServiceProcess.ServiceController
    Dim fp유틸 As fp유틸
    ''' <summary>
    ''' Written only through Me.PrevDay in F국세청전송, because that function declares a local PrevDay
    ''' that hides this field.
    ''' </summary>
    Dim PrevDay As String = ""
    ''' <summary>
    ''' Holds util.DTOC(Today, False, 0) from the last successful 09:00 report. The one-minute tick
    ''' compares it with the same call and does nothing more on a day it matches.
    ''' </summary>
    Dim PrevTime As String = ""

    Private Sub DeskDemonRSA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' fp유틸 must receive spFIELD and spEXTEND before fp정의 is called, because the grid is defined
    ''' from them.
    ''' </summary>
    Private Sub DeskDemonRSA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fp유틸 = New fp유틸(fp)

        fp유틸.spFIELD = New String(,) _
                {{"", "", ""}, _
                 {"", "", ""}}

        fp유틸.spEXTEND = New String(0, 1) _
               {{"", ""}}
        fp유틸.fp정의(False, True)

        With fpS
            .OperationMode = FarPoint.Win.Spread.OperationMode.Normal
            .SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            .SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

            .Rows.Default.Resizable = False
            .DefaultStyle.Locked = False
            ' A value of 0 picks the black skin on the system control colour. Any other value
            ' picks the yellow skin on the configured background colour.
            If config.cfgFCOLOR = 0 Then
                fpS.ActiveSkin = util_Farpoint.BlackSkin
                Me.BackColor = SystemColors.Control
            Else
                fpS.ActiveSkin = util_Farpoint.YellowSkin
                Me.BackColor = config.cfg가변창바탕색
            End If
        End With

        Timer_10sec.Enabled = True

        ' Calling the handler directly sends the first alert at startup. Otherwise the first tick
        ' would come only after the 3,600,000 ms interval.
        tm_1Hour_Tick(sender, e)
        tm_1Hour.Enabled = True

    End Sub

    ''' <summary>
    ''' Both timers are turned off first. Thread.Sleep blocks the UI thread for about 13 seconds,
    ''' and no timer tick, including Timer_500ms, is handled until it returns.
    ''' </summary>
    Private Sub Timer_10sec_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_10sec.Tick
        Timer_10sec.Enabled = False
        Timer_30sec.Enabled = False

        Label1.Text = "종료"

        sc = New System.ServiceProcess.ServiceController("KtClientService3.0") '여기서Kt텔레콤에서생성한서비스명이다
        Timer_500ms.Enabled = True
        ' If Start or Stop throws, Timer_10sec is turned back on and Timer_30sec stays off. The
        ' service restart is then retried every interval.
        Try
            sc.Start()
            System.Threading.Thread.Sleep(10000)
            Label1.Text = "정지"
            sc.Stop()
            System.Threading.Thread.Sleep(3000)
        Catch ex As Exception
            Timer_10sec.Enabled = True
            Exit Sub
        End Try

        ' Only a full start and stop reaches this line, so the import in Timer_30sec runs only
        ' after a successful restart.
        Timer_30sec.Enabled = True


    End Sub

    Private Sub Timer_30sec_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_30sec.Tick
        Timer_10sec.Enabled = False
        Timer_30sec.Enabled = False
        Dim dtHome As New DataTable
        Dim SQL As String = ""
        Dim mcnH As System.Data.OleDb.OleDbConnection = Nothing
        Dim objReader As StreamReader = Nothing

        Try
            fpS.RowCount = 0
            Label1.Text = "서비스시작"

            mcnH = New System.Data.OleDb.OleDbConnection(config.HostTaxNewConnStr)
            mcnH.Open()


            Dim mcmH As System.Data.OleDb.OleDbCommand
            mcmH = mcnH.CreateCommand

            ' The path is fixed. If the file is missing, the StreamReader throws, the Catch shows
            ' the message, and the CORPORATION listing is skipped for this cycle.
            Dim path As String
            path = "D:\TaxFile\newTaxSign_2_0.txt"
            objReader = New StreamReader(path, System.Text.Encoding.Default)
            Dim pBRNO(), strLine As String
            Dim pArrayList As New ArrayList
            Dim i As Integer

            ' Each line is read as "number,certificate", and only lines whose first field is
            ' exactly 10 characters are used. A blank line splits to one empty field and is
            ' skipped. A 10-character line with no comma has no second field, so indexing it
            ' throws and the tick ends in the Catch with the file kept.
            While objReader.Peek() >= 0
                strLine = objReader.ReadLine()
                pBRNO = Split(strLine, ",")
                If pBRNO(0).Length = 10 Then
                    ' pArrayList holds the numbers already seen in this file. When a number
                    ' repeats, only its first line is written and later lines are ignored.
                    If pArrayList.IndexOf(pBRNO(0)) = -1 Then
                        mcmH.CommandText = " Select Count(*) From 인증서 Where 세무공번 = ?"
                        mcmH.Parameters.Clear()
                        mcmH.Parameters.AddWithValue("@세무공번", pBRNO(0))
                        ' The row count decides the write: 0 means insert, and anything else means
                        ' the existing row's certificate is updated.
                        If mcmH.ExecuteScalar = 0 Then
                            mcmH.CommandText = "Insert Into 인증서(세무공번,인증서) Values(?, ?)"
                            mcmH.Parameters.Clear()
                            mcmH.Parameters.AddWithValue("@세무공번", pBRNO(0))
                            mcmH.Parameters.AddWithValue("@인증서", pBRNO(1))
                        Else
                            ' OleDb binds ? markers by position, so 인증서 is added before 세무공번 here
                            ' to match the statement order.
                            mcmH.CommandText = "Update 인증서 Set 인증서=? Where 세무공번=?"
                            mcmH.Parameters.Clear()
                            mcmH.Parameters.AddWithValue("@인증서", pBRNO(1))
                            mcmH.Parameters.AddWithValue("@세무공번", pBRNO(0))
                        End If
                        mcmH.ExecuteNonQuery()
                    End If
                    pArrayList.Add(pBRNO(0))
                End If
            End While
            ' This point is reached only when every line has been written, and the file is deleted
            ' after it. A failure earlier leaves the file in place for the next cycle.
            objReader.Close()

            '정상처리되면 파일삭제
            File.Delete(path)

            SQL = "Select BRNO,JUSO From CORPORATION Where loginid2 is not null"
            Dim dta As System.Data.OleDb.OleDbDataAdapter
            dta = New System.Data.OleDb.OleDbDataAdapter(SQL, mcnH)
            dta.Fill(dtHome)

            Label1.Text = "CERT수=" & dtHome.Rows.Count

            fpS.RowCount = dtHome.Rows.Count

            For i = 0 To dtHome.Rows.Count - 1
                With dtHome.Rows(i)
                    fpS.Cells(i, 0).Text = .Item("BRNO")
                    fpS.Cells(i, 1).Text = .Item("JUSO")
                    ' Arguments map by position: JUSO goes to c유효성결과 and BRNO goes to p사업번호. If
                    ' F인증서복사 throws, the loop stops and the remaining rows are not processed.
                    F인증서복사(.Item("JUSO"), .Item("BRNO"))
                End With
            Next

        Catch ex As Exception
            Label1.Text = ex.Message
        Finally
            If objReader IsNot Nothing Then objReader.Close()
            mcnH.Close()
        End Try

        ' This runs after both success and a caught failure, so the cycle always returns to the
        ' service restart.
        Timer_10sec.Enabled = True
    End Sub

    ''' <summary>
    ''' Exception text replaces the status label if reading Status fails.
    ''' </summary>
    Private Sub Timer_500ms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_500ms.Tick
        Try
            Label2.Text = "홈피:" & sc.Status.ToString
        Catch ex As Exception
            Label2.Text = ex.Message
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Files live in dzTaxCert\&lt;p사업번호&gt; and move to dzTaxCert\my_cert\&lt;p사업번호&gt;. The code
    ''' is trimmed first, so " 00 " acts as "00". "00" moves the six files and removes the source
    ''' folder. "03" and "99" delete the files and the folder. Any other code changes nothing.
    ''' </summary>
    Public Sub F인증서복사(ByVal c유효성결과 As String, ByVal p사업번호 As String)
        '결과    유효성    설명
        '상태코드    공인인증서유효상태코드 설명<BR>
        '00 유효 : 유효기간이 내에 있으며 해지되지 않은 경우 유효한 공인인증서임.
        '01 서명 CRL 유효 : 서명용 인증서 목록(CRL) 유효한 경우임.
        '03 인증서효력정지 : 공인인증서가 해지되었지만 효력상실전에는 유효함<BR>* 실제서비스에서는 해지여부에 상관없이 발행된 인증서에 대하여 유효하다고 인정됩니다.
        Dim VALID_FILE_NAME() As String = {"SIGNCert.der", "SIGNPri.key", "SIGNPri2.key", "SIGNCertE.der", "SIGNPriE.key", "SIGNPriE2.key"}
        Dim sno_cert As String
        Dim sno_enckey As String

        Dim di_copy As DirectoryInfo
        Dim di_del As DirectoryInfo
        Dim i As Integer

        sno_cert = "D:\TaxFile\dzTaxCert\" & p사업번호 & "\"
        sno_enckey = "D:\TaxFile\dzTaxCert\my_cert\" & p사업번호 & "\"

        di_copy = New DirectoryInfo("D:\TaxFile\dzTaxCert\" & p사업번호)
        di_del = New DirectoryInfo("D:\TaxFile\dzTaxCert\my_cert\" & p사업번호)

        c유효성결과 = c유효성결과.Trim

        If c유효성결과 = "00" Then
            '가.   인증서 복사
            '00 유효 : 유효기간이 내에 있으며 해지되지 않은 경우 유효한 공인인증서임.

            If di_del.Exists() = False Then
                di_del.Create()
            End If

            For i = 0 To VALID_FILE_NAME.Length - 1
                If File.Exists(sno_cert & VALID_FILE_NAME(i)) = True Then
                    ' Copy overwrites a file of the same name in the target. The source is deleted
                    ' only after the copy succeeds.
                    File.Copy(sno_cert & VALID_FILE_NAME(i), sno_enckey & VALID_FILE_NAME(i), True)
                    File.Delete(sno_cert & VALID_FILE_NAME(i))
                End If
            Next
            ' Delete() without the recursive flag throws if the folder still holds files other
            ' than the six names. That exception reaches the caller's Catch.
            If di_copy.Exists = True Then
                di_copy.Delete()
            End If
        ElseIf c유효성결과 = "03" Or c유효성결과 = "99" Then
            '나.   인증서삭제
            '03 인증서효력정지 : 공인인증서가 해지되었지만 효력상실전에는 유효함 (실제서비스에서는 해지여부에 상관없이 발행된 인증서에 대하여 유효하다고 인정됩니다.)
            '99    가져오기실패    가져오기실패시 공인인증서를 다시 한번 가져와 주시기 바랍니다.
            For i = 0 To VALID_FILE_NAME.Length - 1
                If File.Exists(sno_cert & VALID_FILE_NAME(i)) = True Then
                    File.Delete(sno_cert & VALID_FILE_NAME(i))
                End If
            Next
            If di_copy.Exists = True Then
                di_copy.Delete()
            End If
        End If

    End Sub

    ''' <summary>
    ''' This handler is empty, so its ticks do nothing.
    ''' </summary>
    Private Sub tm_1min_국세청전송_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm_1min_국세청전송.Tick
    End Sub

    ''' <summary>
    ''' Uses yesterday as an eight-digit yyyyMMdd string. It marks yesterday's E3 rows as E4 for
    ''' each sequence number returned by the web query, then counts yesterday's IF_UPLOAD_MTS
    ''' uploads per BRNO. It returns True and stores today in Me.PrevDay only when the kept total is
    ''' zero.
    ''' </summary>
    Public Function F국세청전송() As Boolean
        Dim pBRNO As String
        Dim PrevDay As String

        '어제날짜
        PrevDay = Format(Now.AddDays(-1), "yyyyMMdd")

        Dim str변환 As String

        '웹서비스에서등록된세무공번
        Dim MainSvr As DataTable
        Dim dtHome As DataTable
        Dim wTSEQ As String

        Dim SQL As String
        Dim da80 As System.Data.OleDb.OleDbDataAdapter

        Dim cmd_80 As System.Data.OleDb.OleDbCommand
        Dim cn간편 As System.Data.OleDb.OleDbConnection
        Dim Sql간편 As String
        Dim i As Integer

        SQL = "세무공번자료요청"
        Try
            ' A failed web call returns False before any database connection is opened.
            MainSvr = UtilWebService.QryHome(SQL, True)
        Catch ex As Exception
            lb국세청전송상태.Text = "오류내용" & ex.Message
            Return False
        End Try

        '오류건은국세청전송대상에서제외시킴
        cn간편 = New System.Data.OleDb.OleDbConnection(config.HostTaxNewConnStr)
        cn간편.Open()

        cmd_80 = cn간편.CreateCommand

        For i = 0 To MainSvr.Rows.Count - 1
            wTSEQ = MainSvr.Rows(i).Item("전송일련번호")

            Sql간편 = " Where MTS_NO=? And MEM_NO=? and 전송종료적재구분='E3'"
            Try
                cmd_80.CommandText = "Update PARYKTEXTDATA set 전송종료적재구분='E4'" & Sql간편
                cmd_80.Parameters.Clear()
                ' The parameters are added in the same order as the ? markers, MTS_NO first and
                ' MEM_NO second.
                cmd_80.Parameters.AddWithValue("@MTS_NO", wTSEQ)
                cmd_80.Parameters.AddWithValue("@MEM_NO", PrevDay)

                cmd_80.ExecuteNonQuery()
            Catch ex As Exception
                ' The first failing row closes the connection and returns. Updates already made to
                ' earlier rows remain.
                lb국세청전송상태.Text = "업데이트오류:" & i & ex.Message
                cn간편.Close()
                Return False
            End Try
        Next


        lb국세청전송상태.Text = "전송건수=" & PrevDay & "   " & MainSvr.Rows.Count

        dtHome = New DataTable

        '세무공번자료요청한후에 전자계산서전송내역을 확인한다
        Sql간편 = " Where substring(UpDateTime6,1,8)=?"
        Try
            ' substring(UpDateTime6,1,8) compares the first eight characters of the timestamp with
            ' yesterday's yyyyMMdd.
            SQL = "Select BRNO, Count(MTS_NO) As CMN From IF_UPLOAD_MTS" & Sql간편 & " Group By BRNO"
            da80 = New System.Data.OleDb.OleDbDataAdapter(SQL, cn간편)
            da80.SelectCommand.Parameters.AddWithValue("@UpDateTime6", PrevDay)
            da80.Fill(dtHome)
        Catch ex As Exception
            lb국세청전송상태.Text = "오류내용" & ex.Message
            Return False
        Finally
            cn간편.Close()
        End Try

        ' DefaultView.Find searches the sort column, so each BRNO is looked up among MTS_NO
        ' values. The loop runs backwards so RemoveAt does not shift rows not yet visited: with
        ' rows 0 to 2, removing row 2 leaves rows 0 and 1 in place.
        MainSvr.DefaultView.Sort = "MTS_NO"
        For i = dtHome.Rows.Count - 1 To 0 Step -1
            pBRNO = dtHome.Rows(i).Item("BRNO")

            If MainSvr.DefaultView.Find(pBRNO) = -1 Then
                dtHome.Rows.RemoveAt(i)
            End If
        Next

        Dim 전송건수 As Integer
        For i = 0 To dtHome.Rows.Count - 1
            전송건수 += dtHome.Rows(i).Item("CMN")
        Next

        str변환 = "세무공번자료전송:" & PrevDay & "  전체대상:" & dtHome.Rows.Count & "총건수" & CStr(전송건수)

        util.F메신저처리(str변환, config.xID, "세금계산서관리", "자동전송중" & MainSvr.Rows.Count, "", "", False, False, False, -1, False, "", "", "")

        If 전송건수 = 0 Then
            Me.PrevDay = util.DTOC(Today, False, 0)
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Work happens only on a tick whose clock reads 09:00. If timer drift skips that minute, the
    ''' day is skipped. The timer is stopped while the work runs, so a tick cannot start it again
    ''' meanwhile.
    ''' </summary>
    Private Sub tm_1min_국세청응답대기_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm_1min_국세청응답대기.Tick
        If PrevTime = util.DTOC(Today, False, 0) Then
            Exit Sub
        End If

        Dim S대기오류 As String = Format(Now, "HH:mm")
        If S대기오류 = "09:00" Then
            tm_1min_국세청응답대기.Stop()
            ' The result is not checked; the full recalculation runs whatever it returns.
            Dim b응답 As Boolean = 국세청응답대기내역점검()
            Threading.Thread.Sleep(1000)

            Dim dsk742 As Desk특수업종 = New Desk특수업종
            dsk742.F전자계산서전체재정산()

            tm_1min_국세청응답대기.Start()
        End If

    End Sub

    ''' <summary>
    ''' Fill opens and closes the connection itself. The DC1 values are joined with "&lt;br&gt;", so
    ''' rows "A" and "B" give "A&lt;br&gt;B&lt;br&gt;". PrevTime is set only after the message is
    ''' sent.
    ''' </summary>
    Private Function 국세청응답대기내역점검() As Boolean
        Dim cn간편 As New System.Data.OleDb.OleDbConnection(config.HostTaxNewConnStr)

        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim dt As System.Data.DataTable

        Dim SQL As String
        Dim IDX As Integer

        SQL = "Select DC1 From PARYKTEXTDATA Where PSG_STS='S8' and UPDT_ID='00'"

        da = New System.Data.OleDb.OleDbDataAdapter(SQL, cn간편)
        dt = New System.Data.DataTable

        Try
            da.Fill(dt)
        Catch ex As Exception
            lb국세청응답대기.Text = ex.Message
            Return False
        End Try

        Dim Dc1 As String = ""

        If dt.Rows.Count = 0 Then

        Else
            For IDX = 0 To dt.Rows.Count - 1
                Dc1 &= dt.Rows(IDX)(0) & "<br>"
            Next
        End If

        lb국세청응답대기.Text = Format(Now, "yyyy-MM-dd 현재") & "응답대기중인문서건수=" & CStr(dt.Rows.Count)
        util.F메신저처리(lb국세청응답대기.Text, config.xID, "국세청응답대기", "응답대기중인문서건수=" & CStr(dt.Rows.Count) & Dc1, "대기내역 S=OK", "", False, False, False, -1, False, "", "", "")
        PrevTime = util.DTOC(Today, False, 0)

        Return True
    End Function

    ''' <summary>
    ''' count() returns one row even when nothing matches, so a successful query sends the SMS and
    ''' report every hour, with 0 included.
    ''' </summary>
    Private Sub tm_1Hour_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm_1Hour.Tick
        Dim cn간편 As New System.Data.OleDb.OleDbConnection(config.HostTaxNewConnStr)

        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim dt As System.Data.DataTable

        Dim SQL As String

        dt = New System.Data.DataTable

        SQL = ""

        SQL = "Select count(DC1) From PARYKTEXTDATA Where PSG_STS='S8' and UPDT_ID='00'"

        da = New System.Data.OleDb.OleDbDataAdapter(SQL, cn간편)
        dt = New System.Data.DataTable

        Try
            da.Fill(dt)
        Catch ex As Exception
            ' A failed query is reported along with the SQL text, and no SMS is sent.
            util.F에러리포트(ex.Message & "tm_1sec_국세청전송  전송용계산서" & SQL, "국세청전송", False)
            Exit Sub
        End Try

        If dt.Rows.Count > 0 Then
            Dim vEMG國稅廳서버응답대기 As String = "국세청서버응답대기중임=" & dt.Rows(0)(0)
            MainUt.F서비스센터문자발송("국세청서버응답대기", vEMG國稅廳서버응답대기, "", "", "홈택스", True)
            util.F에러리포트("국세청서버문제로서비스접수된건수=" & vEMG國稅廳서버응답대기, "국세청서버응답대기", False)
        Else
            util.F에러리포트("없음", "국세청서버응답대기", False)
        End If
    End Sub

    ''' <summary>
    ''' The label is hidden by default. Clicking it starts the one-minute timer, whose handler does
    ''' nothing.
    ''' </summary>
    Private Sub lb홈피서버체크_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lb홈피서버체크.Click
        lb홈피서버체크.Text = "문자전송"
        tm_1min_국세청전송.Start()
    End Sub

End Class
