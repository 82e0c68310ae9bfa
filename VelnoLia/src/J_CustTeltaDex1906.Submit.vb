Imports System.Net
Imports System.IO
Imports System.Data.OleDb
Imports dznet.dzutils

Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bank identifier for this run; it goes into every history record, into the last part of both
    ''' row keys, and into 입력시스템번호 on each insert.
    ''' </summary>
    Private bankid As String
    Private sendGubun As String
    ''' <summary>
    ''' Passed through J_DateFormat into every 히스토리저장 call, together with 자동이체신청만료일시.
    ''' </summary>
    Private 출금이체일자 As String
    Private 자동이체신청만료일시 As String
    Private sendJuminja As String
    Private sendCorp As String

    ''' <summary>
    ''' Only read at the end: when False, the received XML files are deleted after a run that
    ''' reaches that point.
    ''' </summary>
    Private bErrorView As Boolean
    ''' <summary>
    ''' Set before this method runs; when True the method stops before it opens the result file.
    ''' </summary>
    Private bIsError As Boolean


    Private Sub main_TeltaDex제출()

        Dim kk As String
        Dim i As Integer
        Dim v As String
        Dim vv As String
        Dim bFound As Boolean
        Dim count As Integer = 0
        Dim dbcn2 As OleDbConnection = Nothing

        Try

            ' The bar starts at 80, so the percentages shown later begin from that point and do
            ' not start at zero.
            JProgressBar.Value = 80


            If bIsError = True Then
                isErrorExist = True
                MsgBox("필요한 데이터를 구성하던중 오류가 발생하였습니다. ")
                Exit Sub
            End If

            Dim ds As DataSet = New DataSet
            ds.ReadXml(resultFilePath)

            ' A RESULT_DESC column in the first table means the bank returned an error reply. The
            ' first row's message, with "[에러처리]" removed, is shown and logged with status 1, and
            ' nothing is written to the database.
            If ds.Tables(0).Columns.Contains("RESULT_DESC") = True Then
                Dim msg As String

                msg = Replace(ds.Tables(0).Rows(0).Item("RESULT_DESC").ToString, "[에러처리]", "")

                isErrorExist = True
                MsgBox(msg)
                히스토리저장(sendGubun, bankid, 30, 1, xID & "," & Dns.GetHostName(), cb은행명.Text & "|" & msg, J_DateFormat(출금이체일자), J_DateFormat(자동이체신청만료일시))
                Exit Sub
            End If

            dbcn2 = New OleDbConnection(ConnStr)

            Dim cmd As OleDbCommand = dbcn2.CreateCommand

            Dim adapter As New OleDbDataAdapter
            Dim dbcn As OleDbConnection = New OleDbConnection(ConnStr)


            bFound = False

            ' The check is by table name, but every later read uses Tables(2) by index, so the
            ' detail rows must be the third table in the XML.
            If ds.Tables.Contains("결과정보") = False Then
                MsgBox("파일 구조에 문제가 있습니다. 빠른 해결을 위해 관리자에게 연락 바랍니다.")

                히스토리저장(sendGubun, bankid, 30, 1, xID & "," & Dns.GetHostName(), cb은행명.Text & "|" & "자동이체신청결과정보가 없음", J_DateFormat(출금이체일자), J_DateFormat(자동이체신청만료일시))
                사업자별집계_저장(sendJuminja, sendGubun, "30", sendCorp, util.After(cb은행명.Text, "|"), "1", 0)
                ' A missing 결과정보 table is recorded as a business total of 0 with status "1";
                ' otherwise the total is the row count of Tables(2).
                isErrorExist = True
                Exit Sub
            Else

                사업자별집계_저장(sendJuminja, sendGubun, "30", sendCorp, util.After(cb은행명.Text, "|"), "1", util.drVAL(ds.Tables(2).Rows.Count, True))

            End If


            v = ""
            vv = ""
            ' The maximum grows by one unit per detail row because the loop calls PerformStep once
            ' per row. For example, Value 80 and Maximum 100 with 20 rows gives 80/120*100 =
            ' 66.67, which converts to 67%.
            JProgressBar.Maximum = JProgressBar.Maximum + ds.Tables(2).Rows.Count

            Dim temp As Integer = ((JProgressBar.Value / JProgressBar.Maximum) * 100)

            lbPer.Text = temp.ToString & "%"

            If ds.Tables(2).Rows.Count > 0 Then

                ' This duplicate guard counts every row with 구분코드 1 already in the table, not just
                ' rows from this file, so any existing such row stops the whole run.
                kk = "select count(*) ""건수"" "
                kk = kk + " From MERP_출금이체파일납부자관리와출금동의마스타 "
                kk = kk + "where ""구분코드""  = 1 "

                dbcn2.Open()
                cmd = dbcn2.CreateCommand
                cmd.CommandText = kk

                ' NullToNum turns a null scalar into a number before Convert.ToInt32 runs.
                i = Convert.ToInt32((util.NullToNum(cmd.ExecuteScalar)))
                dbcn2.Close()

                If i > 0 Then
                    히스토리저장(sendGubun, bankid, 30, 1, xID & "," & Dns.GetHostName(), cb은행명.Text & "|" & "이미 처리된 파일 " & i.ToString, J_DateFormat(출금이체일자), J_DateFormat(자동이체신청만료일시))
                    MsgBox("이미 처리된 파일 발견(동일파일)")

                    isErrorExist = True
                    Exit Sub
                Else
                    ' i is reset because it is reused below to hold each insert's result.
                    i = 0
                End If

                ' One transaction holds the inserts of every row, so a row that fails partway
                ' leaves none of the file's rows behind (see the Catch below).
                dbcn2.Open()
                Dim tran As OleDbTransaction = dbcn2.BeginTransaction()
                For idx As Integer = 0 To ds.Tables(2).Rows.Count - 1

                    JProgressBar.PerformStep()

                    temp = ((JProgressBar.Value / JProgressBar.Maximum) * 100)
                    lbPer.Text = temp.ToString & "%"

                    count = count + 1

                    ' Builds key v by joining 청구년월 with the policy number and the three amounts,
                    ' in this fixed order, at the widths given to STRZERO (6, 12, 12, 12), then
                    ' the bank id at width 5.
                    v = ds.Tables(2).Rows(idx).Item("청구년월")
                    v = v & util.STRZERO(ds.Tables(2).Rows(idx).Item("증권번호"), 6)
                    v = v & util.STRZERO(util.NullToNum(ds.Tables(2).Rows(idx).Item("청약금")), 12)
                    v = v & util.STRZERO(util.NullToNum(ds.Tables(2).Rows(idx).Item("건정감대보험료")), 12)
                    v = v & util.STRZERO(util.NullToNum(ds.Tables(2).Rows(idx).Item("순보험료")), 12)
                    v = v & util.STRZERO(bankid, 5)

                    ' Builds key vv from 청구년월, the policy number, the instalment fields and the
                    ' bank id, then ends with the header's "파일건수+2" value at width 30.
                    vv = ds.Tables(2).Rows(idx).Item("청구년월")
                    vv = vv & util.STRZERO(ds.Tables(2).Rows(idx).Item("증권번호"), 6)
                    vv = vv & util.STRZERO(util.NullToNum(ds.Tables(2).Rows(idx).Item("분납회차")), 12)
                    vv = vv & util.STRZERO(util.NullToNum(ds.Tables(2).Rows(idx).Item("분납금액")), 12)
                    vv = vv & util.STRZERO(util.NullToNum(ds.Tables(2).Rows(idx).Item("분납종료월")), 12)
                    vv = vv & util.STRZERO(bankid, 5)
                    vv = vv & util.STRZERO(util.NullToNum(ds.Tables(0).Rows(0).Item("파일건수+2")), 30)

                    Dim 피보험자 As String = ds.Tables(2).Rows(idx).Item("피보험자").ToString
                    Dim 납부자 As String = ds.Tables(2).Rows(idx).Item("납부자").ToString
                    Dim 통장번호 As String = ds.Tables(2).Rows(idx).Item("계좌번호").ToString
                    Dim 은행코드 As String = ds.Tables(2).Rows(idx).Item("은행코드").ToString
                    Dim 예금주 As String = ds.Tables(2).Rows(idx).Item("예금주").ToString

                    ' The INSERT lists 33 columns and has 17 "?" markers. OLE DB binds these by
                    ' position, so the AddWithValue calls below must stay in the same order as the
                    ' markers.
                    kk = "insert into MERP_출금이체파일납부자관리와출금동의마스타("
                    kk = kk + """청구년월"",""출금이체파일생성번호"",""CMS상품명"",""CMS계약번호"",""출금동의키"",""CMS순번"",""CMS코드"",""이체결과코드"",""이체결과내용"",""이체결과내용구분코드"",""이체결과입금은행코드"",""이체결과입금계좌번호"",""이체결과이체금액"",""수납번호"",""수납구분"",""입력시스템번호"","
                    kk = kk + """처리일자"",""처리시간"",""증권번호"",""피보험자"",""납부자"",""계좌번호"",""예금주"",""수납금액"",""수납금액2"",""출금금액"",""최초입력일"",""수정일자"",""수정자"",""취소일자"",""입력지점코드"",""입력부서전화번호"",""수납자"") values ("
                    kk = kk + "?,"
                    kk = kk + "null,"
                    kk = kk + "null,"
                    kk = kk + "?,?,"
                    kk = kk + "null,"
                    kk = kk + "?,"
                    kk = kk + "null,"
                    kk = kk + "null,"
                    kk = kk + "null,"
                    kk = kk + "null,"
                    kk = kk + "null,"
                    kk = kk + "null,"
                    kk = kk + "?,"
                    kk = kk + "null,?"
                    kk = kk + ",?"
                    kk = kk + ",?"
                    kk = kk + ",?"
                    kk = kk + ",?"
                    kk = kk + ",?"
                    kk = kk + ",?"
                    kk = kk + ",?"
                    kk = kk + ",?"
                    kk = kk + ",?"
                    kk = kk + ",?"
                    kk = kk + ",?"
                    kk = kk + ",null"
                    kk = kk + ",null"
                    kk = kk + ",null"
                    kk = kk + ",null"
                    kk = kk + ",null"
                    kk = kk + ",null"
                    kk = kk + ")"

                    ' Every row's insert runs in the file's transaction on the one open connection.
                    cmd = dbcn2.CreateCommand
                    cmd.Transaction = tran
                    cmd.CommandText = kk
                    ' In order, v goes to 청구년월 and 출금동의키, and vv goes to CMS계약번호, CMS코드 and 수납번호.
                    ' The header supplies 처리일자 and 처리시간.
                    cmd.Parameters.AddWithValue("?", v)
                    cmd.Parameters.AddWithValue("?", vv)
                    cmd.Parameters.AddWithValue("?", v)
                    cmd.Parameters.AddWithValue("?", vv)
                    cmd.Parameters.AddWithValue("?", vv)
                    cmd.Parameters.AddWithValue("?", bankid)
                    cmd.Parameters.AddWithValue("?", ds.Tables(0).Rows(0).Item("처리일자"))
                    cmd.Parameters.AddWithValue("?", ds.Tables(0).Rows(0).Item("처리시간"))
                    cmd.Parameters.AddWithValue("?", ds.Tables(2).Rows(idx).Item("증권번호"))
                    cmd.Parameters.AddWithValue("?", ds.Tables(2).Rows(idx).Item("피보험자"))
                    cmd.Parameters.AddWithValue("?", ds.Tables(2).Rows(idx).Item("납부자"))
                    cmd.Parameters.AddWithValue("?", ds.Tables(2).Rows(idx).Item("계좌번호"))
                    cmd.Parameters.AddWithValue("?", ds.Tables(2).Rows(idx).Item("예금주"))
                    ' 청약금, 건정감대보험료 and 순보험료 fill 수납금액, 수납금액2 and 출금금액. Here the value goes through
                    ' NullToNum, as when the keys were built, and then through CStr.
                    cmd.Parameters.AddWithValue("?", util.drVAL(CStr(util.NullToNum(ds.Tables(2).Rows(idx).Item("청약금"))), True))
                    cmd.Parameters.AddWithValue("?", util.drVAL(CStr(util.NullToNum(ds.Tables(2).Rows(idx).Item("건정감대보험료"))), True))
                    cmd.Parameters.AddWithValue("?", util.drVAL(CStr(util.NullToNum(ds.Tables(2).Rows(idx).Item("순보험료"))), True))
                    ' 최초입력일 is today's local date in yyyyMMdd form.
                    cmd.Parameters.AddWithValue("?", System.DateTime.Now.ToString("yyyyMMdd"))


                    i = cmd.ExecuteScalar

                    If i > 0 Then
                        bFound = True
                    End If

                Next
                tran.Commit()
                dbcn2.Close()

                ' count equals the number of rows looped over, because every row increments it
                ' before its insert.
                MsgBox("건수 :" & count.ToString)
                lbPer.Text = temp.ToString & "%"

            End If


            '정상 파일인경우
            If bErrorView = False Then
                ' Deletes only top-level Received*.xml files in landefenFolderPath. This also happens
                ' when the file had zero detail rows.
                For Each s As String In Directory.GetFiles(landefenFolderPath, "Received*.xml", SearchOption.TopDirectoryOnly)
                    File.Delete(s)
                Next
            End If
            lbPer.Text = "완료"
            히스토리저장(sendGubun, bankid, 30, 0, xID & "," & Dns.GetHostName(), cb은행명.Text & "|" & count.ToString + "건 처리 완료", J_DateFormat(출금이체일자), J_DateFormat(자동이체신청만료일시))

        Catch ex As Exception
            ' Closing the connection rolls back the rows of a file that failed partway.
            If dbcn2 IsNot Nothing Then dbcn2.Close()
            ' The full exception text is shown to the user and is also stored in the history
            ' record with status 1.
            MsgBox(ex.ToString)

            히스토리저장(sendGubun, bankid, 30, 1, xID & "," & Dns.GetHostName(), cb은행명.Text & "|" & ex.ToString, J_DateFormat(출금이체일자), J_DateFormat(자동이체신청만료일시))

            isErrorExist = True

        Finally
            If dbcn2 IsNot Nothing Then
                dbcn2.Dispose()
            End If

        End Try

    End Sub

End Class
