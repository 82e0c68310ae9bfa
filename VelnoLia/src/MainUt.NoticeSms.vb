' Queues text messages, migrates the SV_Extender column of the server master table, picks a print
' line count from page settings, and asks for the user's password. F공지문자발송 writes one row per
' usable phone number, into SMS_MSG for short text and into SC_TRAN otherwise, each through a
' connection it opens and closes itself. SV_Extender works inside a transaction on an open
' connection the caller supplies, then reloads the shared ini settings. GPR_PageLine reads
' configuration only, while F패스워드검사 compares against the global xID and sets x패스워드 on success.
Imports System.Data.OleDb

Partial Module MainUt


#Region "---------------------------< 공지문자발송 >--------------------------"

'--------------------------------------------------------------------------------------
' 기능: LMS 메시지 발송처리
'--------------------------------------------------------------------------------------
Function F공지문자발송(ByVal a전화번호 As String(), ByVal c전달내용 As String, ByVal c수신처메모 As String, ByVal c비고사항메모 As String, Optional ByVal TR_CALLBACK As String = "0000-0000", Optional ByVal is메시지 As Boolean = True) As Integer
    ' m이전건수 receives the identity of the row just inserted and m이후건수 the count of rows with that
    ' id, so the result reflects only the last number written.
    Dim i, m이전건수, m이후건수 As Integer
    Dim conn_Sms As OleDbConnection, cmdSms9 As OleDbCommand
    Dim conn_L As OleDbConnection, cmdL9 As OleDbCommand

    ' The callback is cleared before use, so SEND_PHONE and SEND_NAME receive an empty string
    ' whatever the caller passes.
    TR_CALLBACK = ""

    ' Text whose prtLEN is 80 or less goes to SMS_MSG through SMSConnStr; anything longer falls
    ' through to the SC_TRAN block through LMSConnStr. Neither Open call is inside a Try, so a
    ' connection failure propagates to the caller.
    If prtLEN(c전달내용) <= 80 Then
100:    conn_Sms = New OleDbConnection(config.SMSConnStr)
        conn_Sms.Open()

        cmdSms9 = conn_Sms.CreateCommand()
        cmdSms9.CommandTimeout = 1000
        ' OleDb fills the ? placeholders in the order parameters were added, not by name, so these
        ' ten map in sequence onto the ten placeholders of the insert below.
        cmdSms9.Parameters.Add("NAME", OleDbType.VarChar)
        cmdSms9.Parameters.Add("MSG_BODY", OleDbType.VarChar, 160)
        cmdSms9.Parameters.Add("SEND_PHONE", OleDbType.VarChar, 20)
        cmdSms9.Parameters.Add("DEST_PHONE", OleDbType.VarChar, 20)
        cmdSms9.Parameters.Add("ASP_UNDEFINED2", OleDbType.VarChar, 160)
        cmdSms9.Parameters.Add("ASP_UNDEFINED", OleDbType.VarChar, 160)
        cmdSms9.Parameters.Add("ASP_UNDEFINED4", OleDbType.VarChar, 160)
        cmdSms9.Parameters.Add("ASP_UNDEFINED1", OleDbType.VarChar, 160)
        cmdSms9.Parameters.Add("ASP_UNDEFINED6", OleDbType.VarChar, 160)
        cmdSms9.Parameters.Add("ASP_UNDEFINED7", OleDbType.VarChar, 160)


        For i = 0 To a전화번호.Length - 1
            ' Numbers shorter than 10 characters after trimming are skipped silently; if none
            ' qualifies, or the array is empty, the function returns 0.
            If a전화번호(i).Trim.Length >= 10 Then  '오류전화번호 제거 20140213
                cmdSms9.Parameters("NAME").Value = ""
                cmdSms9.Parameters("DEST_PHONE").Value = a전화번호(i)
                cmdSms9.Parameters("SEND_PHONE").Value = TR_CALLBACK
                cmdSms9.Parameters("MSG_BODY").Value = c전달내용

                cmdSms9.Parameters("ASP_UNDEFINED2").Value = c수신처메모
                cmdSms9.Parameters("ASP_UNDEFINED4").Value = c비고사항메모

                cmdSms9.Parameters("ASP_UNDEFINED").Value = ""
                cmdSms9.Parameters("ASP_UNDEFINED1").Value = ""
                cmdSms9.Parameters("ASP_UNDEFINED6").Value = config.xCPU
                cmdSms9.Parameters("ASP_UNDEFINED7").Value = "Y"  '----CTYPE -> 'Y' 컬럼신설/20170309

                ' By position, ASP_UNDEFINED3 and ASP_UNDEFINED5 get the empty parameters named
                ' ASP_UNDEFINED and ASP_UNDEFINED1, the column ASP_UNDEFINED gets the CPU id from
                ' ASP_UNDEFINED6, and ASP_UNDEFINED7 gets "Y"; SUBJECT, REQ_DATE, status_code,
                ' PRIORITY, CMID, MTYPE and ID are fixed in the SQL.
                cmdSms9.CommandText = "
                Insert Into SMS_MSG
                ( NAME, SUBJECT, MSG_BODY, 
                  SEND_PHONE, DEST_PHONE, 
                  REQ_DATE, status_code, PRIORITY, CMID, MTYPE, ID, 
                  ASP_UNDEFINED2, ASP_UNDEFINED3, ASP_UNDEFINED4, ASP_UNDEFINED5, ASP_UNDEFINED, ASP_UNDEFINED7  ) Values   
                (  ?,'DrNET', ?, 
                   ?, ?, 
                   Now() , '2' ,9 , now() ,'S', 'CTI', 
                   ?, ?, ?, ?, ?, ?    ) "
                Try
                    cmdSms9.ExecuteNonQuery()

                    ' @@IDENTITY is read on the same connection right after the insert, and the
                    ' count query then gives 1 when a row with that id exists.
                    cmdSms9.CommandText = "Select @@IDENTITY ID "
                    m이전건수 = cmdSms9.ExecuteScalar()

                    cmdSms9.CommandText = "Select count(*) from SMS_MSG where id=" & m이전건수
                    m이후건수 = cmdSms9.ExecuteScalar()
                Catch ex As Exception
                    ' Any failure closes the connection and returns -1 at once, so later numbers
                    ' are not sent, while rows already inserted remain.
                    conn_Sms.Close()
                    MsgBox(ex.Message, MsgBoxStyle.Critical, i)
                    Return -1
                End Try
            End If

        Next
        conn_Sms.Close()

        If is메시지 Then
            MsgBox("발송되었습니다.")
        End If
        ' The confirmation shows only when is메시지 is True, and the value returned is the last row's
        ' count, not the number of messages sent.
        Return m이후건수
    End If


500:
    conn_L = New OleDbConnection(config.LMSConnStr)
    conn_L.Open()

    cmdL9 = conn_L.CreateCommand()
    cmdL9.CommandTimeout = 1000
    ' These ten parameters are added in the same order as the SC_TRAN placeholders, so each value
    ' lands in the column of the same name.
    cmdL9.Parameters.Add("SUBJECT", OleDbType.VarChar, 60)
    cmdL9.Parameters.Add("SEND_NUMBER", OleDbType.VarChar, 15)
    cmdL9.Parameters.Add("SEND_NAME", OleDbType.VarChar, 15)
    cmdL9.Parameters.Add("SMS_TEXT", OleDbType.VarChar, 2000)

    cmdL9.Parameters.Add("ASP_UNDEFINED2", OleDbType.VarChar, 32)
    cmdL9.Parameters.Add("ASP_UNDEFINED3", OleDbType.VarChar)
    cmdL9.Parameters.Add("ASP_UNDEFINED4", OleDbType.VarChar, 32)
    cmdL9.Parameters.Add("ASP_UNDEFINED5", OleDbType.VarChar)
    cmdL9.Parameters.Add("ASP_UNDEFINED", OleDbType.VarChar, 32)
    cmdL9.Parameters.Add("ASP_UNDEFINED6", OleDbType.VarChar, 20)


    For i = 0 To a전화번호.Length - 1
        If a전화번호(i).Trim.Length >= 10 Then  '오류전화번호 제거 20140213
            cmdL9.Parameters("SUBJECT").Value = "DrNET"
            ' SEND_NUMBER receives the destination number and SEND_NAME the cleared callback
            ' value.
            cmdL9.Parameters("SEND_NUMBER").Value = a전화번호(i)
            cmdL9.Parameters("SEND_NAME").Value = TR_CALLBACK
            cmdL9.Parameters("SMS_TEXT").Value = c전달내용

            cmdL9.Parameters("ASP_UNDEFINED2").Value = c수신처메모
            cmdL9.Parameters("ASP_UNDEFINED3").Value = ""
            cmdL9.Parameters("ASP_UNDEFINED4").Value = c비고사항메모
            cmdL9.Parameters("ASP_UNDEFINED5").Value = ""
            cmdL9.Parameters("ASP_UNDEFINED").Value = config.xCPU
            cmdL9.Parameters("ASP_UNDEFINED6").Value = "99"             '----후불제 99 구분임. 20170731


            cmdL9.CommandText = "
                Insert Into SC_TRAN
                ( SUBJECT, SEND_NUMBER, SEND_NAME, 
                  SMS_TEXT, REQUEST_TIME, MSG_TYPE, RESERVED1, SMS_ID, 
                  ASP_UNDEFINED2, ASP_UNDEFINED3, ASP_UNDEFINED4, ASP_UNDEFINED5, ASP_UNDEFINED, ASP_UNDEFINED6 ) Values   
                (    ?, ?, ?, 
                    ?,NOW(), '5','9', 'CTI', 
                    ?, ?, ?, ?, ?, ?    ) "
            Try
                cmdL9.ExecuteNonQuery()

                cmdL9.CommandText = "Select @@IDENTITY ID "
                m이전건수 = cmdL9.ExecuteScalar()

                cmdL9.CommandText = "Select count(*) from SC_TRAN where id=" & m이전건수
                m이후건수 = cmdL9.ExecuteScalar()
            Catch ex As Exception
                conn_L.Close()
                MsgBox(ex.Message)
                Return -1
            End Try

        End If
    Next
    conn_L.Close()

    If is메시지 Then
        MsgBox("발송되었습니다.")
    End If
    ' Returns the count for the last inserted row, or 0 when no number was long enough.
    Return m이후건수
End Function

#End Region

#Region "---------------------------< SV_Extender >--------------------------"

'----DB 일반화에서 SV_Extender 칼럼이 있을 경우 생성시 싱크로 맞춰야함
Public Sub SV_Extender(ByVal connUpdate As OleDbConnection)
        ' Within one transaction, finds one SV_Extender value other than '1.01000', rewrites every
        ' row holding it to '1.01000', and blanks CREATE_SQL_SERVER in config_emrtwo and
        ' config.ini rows whose SV_Extender starts with '1.01000'.
        Dim gcmdTmp1 As OleDbCommand
        Dim SV_ExtenderV As String
        Dim 쿼리 As String = ""

12:     gcmdTmp1 = connUpdate.CreateCommand()
        gcmdTmp1.CommandTimeout = 1000
14:     Dim trn As OleDbTransaction = connUpdate.BeginTransaction()
16:     gcmdTmp1.Transaction = trn

        ' ExecuteScalar returns only the first matching value, so when rows hold two different old
        ' values, only one of them is rewritten per call.
        Try
20:         gcmdTmp1.CommandText = "SELECT SV_Extender From EMR_SERVER_MASTER WHERE SV_Extender<>'1.01000' AND SV_Extender is Not null"
            쿼리 = gcmdTmp1.CommandText
            SV_ExtenderV = NullToStr(gcmdTmp1.ExecuteScalar())

            ' An empty result, from no row or a null, skips every update and just commits.
            If SV_ExtenderV <> "" Then
                'EMR_SERVER_MASTER 을 1001000 로 모두 변경해주어야함.  20201014
22:             gcmdTmp1.CommandText = "UPDATE EMR_SERVER_MASTER SET SV_Extender='1.01000' WHERE SV_Extender=?"
                gcmdTmp1.Parameters.AddWithValue("SV_Extender", SV_ExtenderV)
                쿼리 = gcmdTmp1.CommandText
                gcmdTmp1.ExecuteNonQuery()
                ' The parameter is cleared so the two following updates, which have no
                ' placeholder, run without a leftover value.
                gcmdTmp1.Parameters.Clear()

                'config.ini 의 SV_Extender 가 1001000 로 시작하면 칼럼 생성 구문은 모두 제거해야한다.  20201014
24:             gcmdTmp1.CommandText = "Update config_emrtwo Set CREATE_SQL_SERVER ='' Where CREATE_SQL_SERVER <> '' And Sv_extender Like '1.01000%'  "
                쿼리 = gcmdTmp1.CommandText
                gcmdTmp1.ExecuteNonQuery()

26:             gcmdTmp1.CommandText = "UPDATE config.ini SET CREATE_SQL_SERVER='' WHERE CREATE_SQL_SERVER<>'' and SV_Extender Like '1.01000%' "
                쿼리 = gcmdTmp1.CommandText
                gcmdTmp1.ExecuteNonQuery()
            End If
            trn.Commit()
        Catch ex1 As Exception
            Try
                ' Any failure in the migration lands here and tries instead to widen SV_Extender
                ' to varchar(16) NULL on the same transaction, clearing parameters first because
                ' the failure may have come after one was added.
                gcmdTmp1.Parameters.Clear()
                gcmdTmp1.CommandText = "ALTER TABLE EMR_SERVER_MASTER ALTER COLUMN SV_Extender varchar(16) NULL"      '-----varchar(16)
                쿼리 = gcmdTmp1.CommandText
                gcmdTmp1.ExecuteNonQuery()
                trn.Commit()
            Catch ex2 As Exception
                ' 쿼리 is set before each statement, so here it holds the ALTER statement, which
                ' both the report and the SIGN call show.
                F에러리포트(쿼리 & vbNewLine & ex2.Message & vbNewLine & _
                            "------< SV_Extender or 서버관리자(DB일반화_서버추가) >------", , False)
                Call SIGN(쿼리, 1, "SV_Extender or 서버관리자(DB일반화_서버추가)", True, False, True)
                ' After the outer Try the shared ini settings are reloaded whether the transaction
                ' committed or rolled back.
                trn.Rollback()
            End Try
        End Try
30:     ini.F공통처리초기화읽기("", True)
    End Sub

#End Region

    '-----< 용지스프레드에서 적용할 라인수 구하기 >-----
    '-----'processing to Use in PageLine   13--fwork=15 duplex  20--2-up    38--3-up    25--3-up   48--1 set
    Function GPR_PageLine() As Integer
        '-----2003 VIP용지(VIP1~VIP8) 준양식은 라인수 10
20:     If cfg숫자("", "_CurrentPageInfo", "") = 2 AndAlso VIP유료(False) Then Return 10            '---like문 찾지 않고 이문장 체크  20100715
22:     If cfg숫자("", "_CurrentPageInfo", "") = 3 AndAlso (cfgFWORK = 15 Or cfgFWORK = 24) AndAlso cfg숫자("", "_DetailMedicationPageDefault", "") = 3 Then Return 10

        '앞에 준양식은 라인수 48
        '-----미리 인쇄된 1매짜리 13,15, 준양식은 라인수 48
24:     If cfg숫자("", "_CurrentPageInfo", "") = 1 Then Return 48                                 '-----20110804_CurrentPageInfo로 알아야하나, 안타깝게 dr.net 전 버전에 20110408로 바로 잘못 업그레이드 되어있어서 불가능

26:     If cfg숫자("", "_CurrentPageInfo", "") = 3 AndAlso VIP유료(False) AndAlso _
                cfg숫자("", "_DetailMedicationPageDefault", "") = 2 Then                              '-----'All Page fWORK=38      공단용지
            ' Page info 3 with a paid VIP and a detail default of 2 gives 13 lines.
            Return 13
        Else
            ' Every other case gives 15; for example page info 3, VIP, detail default 3 and
            ' cfgFWORK 38 misses the earlier return of 10, which needs cfgFWORK 15 or 24, and ends
            ' here.
            Return 15
        End If
    End Function

#Region " < 패스워드 검사 문자열구하기 > "

    Function F패스워드검사() As Boolean
        Dim i As Integer, conn As OleDbConnection

        ' At most three attempts are offered; Cancel ends the loop at once, and both that and
        ' three failed attempts return False.
        For i = 1 To 3
20:         Dim pib As New PassInputBox
            pib.is취소시확인 = True
22:         Select Case (pib.ShowDialog())
                Case Windows.Forms.DialogResult.OK
30:                 conn = New OleDbConnection(connStr)

                    Dim sSql As String = _
                    "select * from doctorpasswd where userid=? and passwd=?"

                    Dim adapter As OleDbDataAdapter
                    ' Each attempt makes a new connection, which the adapter's Fill opens and
                    ' closes itself.
                    adapter = New OleDbDataAdapter(sSql, conn)
                    ' Both ID and password are uppercased before matching, so a match needs the
                    ' stored values in uppercase.
                    adapter.SelectCommand.Parameters.AddWithValue("userid", xID.ToUpper)
                    adapter.SelectCommand.Parameters.AddWithValue("passwd", pib.c패스워드.ToUpper)
                    Dim Tmp_Table As DataTable = New DataTable
34:                 adapter.Fill(Tmp_Table)


                    If Tmp_Table.Rows.Count > 0 Then
                        ' On a match x패스워드 takes the PASSWD column of the first row, the stored
                        ' value rather than the typed text.
                        x패스워드 = Tmp_Table.Rows(0)("PASSWD")
                        Return True
                    Else
                        ' The warning carries the attempt number, e.g. "비밀번호 확인불가능 : 2" on the
                        ' second failure; a dialog result other than OK or Cancel just moves to
                        ' the next attempt.
                        Call SIGN("비밀번호 확인불가능 : " & i, 2, "비밀번호 확인", True, False, True)
                    End If
                Case Windows.Forms.DialogResult.Cancel
                    Exit For
            End Select

        Next
38:     Return False
    End Function

#End Region

End Module
