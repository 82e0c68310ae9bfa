Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Windows.Forms
Imports System
Imports System.Data
Imports DrNet.CLS11
Imports System.Data.OleDb

Partial Public Class Desk특수업종
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds up message counts for one certified phone across the SMS and LMS databases and passes
    ''' the total back through n송신건수. Returns False if a database cannot be read or the final report
    ''' fails.
    ''' </summary>
    Function SMS요금재정산(ByVal c인증휴대폰 As String, ByRef n송신건수 As Integer, ByVal autokey As Integer) As Boolean

        ' A Nothing phone number becomes an empty string, so the query parameters are never null.
        Dim s인증휴대폰 As String = If(c인증휴대폰, "")
        ' Zeroed first, so a False return leaves the count at 0 or at a partial sum, never at the
        ' caller's old value.
        n송신건수 = 0
        ' Collects table names from both databases, so each monthly table is queried only if it
        ' exists.
        Dim ar As New ArrayList
        Dim ad1 As OleDbDataAdapter
        Dim cmd1 As OleDbCommand
        Dim s테이블명 As String
        Dim dt테이블 As DataTable
        Dim cn As New OleDbConnection(HostConnStr)
        Dim new작년입력일자 As Date = #12/31/2010#
        Dim 작년입력최대일자 As Date
        Dim ii As Integer

        Dim rs As DataTable
        Dim cnSMS As New OleDbConnection(SMSConnStr)
        cnSMS.Open()
        Dim chk_new As Boolean
        Try
            ' With the Tables schema GUID and the "TABLE" restriction, column index 2 of each
            ' schema row is the table name.
            rs = cnSMS.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            For ii = 0 To rs.Rows.Count - 1
                ar.Add(rs.Rows(ii).ItemArray(2).ToString)
            Next
            cn.Open()
            cmd1 = cn.CreateCommand
            ' The latest 작년입력 date sets the last month that all three monthly loops visit.
            cmd1.CommandText = "select top 1 입력일자 from 작년입력 order by 입력일자 desc"
            작년입력최대일자 = cmd1.ExecuteScalar
            cn.Close()
        Catch ex As Exception
            MsgBox("SMS 데이터베이스에 연결할 수 없습니다.", MsgBoxStyle.Critical, "연결 오류")
            cnSMS.Close()
            cn.Close()
            SMS요금재정산 = False
            Exit Function
        End Try
        ' The parameter is a positional OLE DB "?", bound by AddWithValue in the order it is
        ' added.
        Dim wh As String = " where substring(입력일자,1,2) > '00' and 인증휴대폰=?"
        Dim str As String
        new작년입력일자 = CTOD("2010/12/31")
        ' Walks month by month from the start date while the first seven characters of its DTOC4
        ' text do not exceed those of the latest 작년입력 date.
        Do While drLEFT(DTOC4(new작년입력일자, False), 7) <= drLEFT(DTOC4(작년입력최대일자, False), 7)
            ' From 2010/12/31, AddMonths gives 2011/01/31, then 2011/02/28, so the names are
            ' 작년입력201012, 작년입력201101, 작년입력201102.
            s테이블명 = "작년입력" & CType(new작년입력일자.Year, String) & STRZERO(new작년입력일자.Month, 2)
            ' A month with no matching table adds nothing.
            If ar.IndexOf(s테이블명) > -1 Then
                str = "Select count(*) From " & s테이블명 & wh
                ad1 = New OleDbDataAdapter(str, cnSMS)
                ad1.SelectCommand.Parameters.AddWithValue("?", s인증휴대폰)
                dt테이블 = New DataTable
                ad1.Fill(dt테이블)
                n송신건수 += dt테이블.Rows(0).Item(0)
            End If
            new작년입력일자 = new작년입력일자.AddMonths(1)
        Loop
        ' The current table, 작년입력0, is always counted after the monthly ones.
        str = "Select count(*) From 작년입력0 " & wh
        ad1 = New OleDbDataAdapter(str, cnSMS)
        ad1.SelectCommand.Parameters.AddWithValue("?", s인증휴대폰)
        dt테이블 = New DataTable
        ad1.Fill(dt테이블)
        n송신건수 += dt테이블.Rows(0).Item(0)
        cnSMS.Close()


        Dim cnLMS As New OleDbConnection(LMSConnStr)
        cnLMS.Open()
        Try
            rs = cnLMS.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            For ii = 0 To rs.Rows.Count - 1
                ' LMS table names are added to the same list as the SMS names, so a lookup can
                ' match a name from either database.
                ar.Add(rs.Rows(ii).ItemArray(2).ToString)
            Next
        Catch ex As Exception
            MsgBox("LMS 데이터베이스에 연결할 수 없습니다.", MsgBoxStyle.Critical, "연결 오류")
            cnLMS.Close()
            SMS요금재정산 = False
            Exit Function
        End Try

        wh = " where substring(등록일자,1,2) > '00' and 인증휴대폰=?"
        new작년입력일자 = CTOD("2011/01/01")
        Do While drLEFT(DTOC4(new작년입력일자, False), 7) <= drLEFT(DTOC4(작년입력최대일자, False), 7)
            s테이블명 = "전차대" & CType(new작년입력일자.Year, String) & STRZERO(new작년입력일자.Month, 2)
            If ar.IndexOf(s테이블명) > -1 Then
                str = "Select count(*) From " & s테이블명 & wh
                ad1 = New OleDbDataAdapter(str, cnLMS)
                ad1.SelectCommand.Parameters.AddWithValue("?", s인증휴대폰)
                dt테이블 = New DataTable
                ad1.Fill(dt테이블)
                ' Each row in a 전차대 table counts as three sends.
                n송신건수 += dt테이블.Rows(0).Item(0) * 3
            End If
            new작년입력일자 = new작년입력일자.AddMonths(1)
        Loop
        str = "Select count(*) From 전차대 " & wh
        ad1 = New OleDbDataAdapter(str, cnLMS)
        ad1.SelectCommand.Parameters.AddWithValue("?", s인증휴대폰)
        dt테이블 = New DataTable
        ad1.Fill(dt테이블)
        n송신건수 += dt테이블.Rows(0).Item(0) * 3

        ' LMS발송 tables are checked from January 2008, and 전차대 tables from January 2011.
        wh = " where substring(지원일자,1,2) > '00' and 인증휴대폰=?"
        new작년입력일자 = CTOD("2008/01/01")
        Do While drLEFT(DTOC4(new작년입력일자, False), 7) <= drLEFT(DTOC4(작년입력최대일자, False), 7)
            s테이블명 = "LMS발송" & CType(new작년입력일자.Year, String) & STRZERO(new작년입력일자.Month, 2)
            If ar.IndexOf(s테이블명) > -1 Then
                str = "Select count(*) From " & s테이블명 & wh
                ad1 = New OleDbDataAdapter(str, cnLMS)
                ad1.SelectCommand.Parameters.AddWithValue("?", s인증휴대폰)
                dt테이블 = New DataTable
                ad1.Fill(dt테이블)
                ' Each LMS발송 row counts as eight sends. For example, 10 SMS rows, 2 전차대 rows and 1
                ' LMS발송 row give 10 + 6 + 8 = 24.
                n송신건수 += dt테이블.Rows(0).Item(0) * 8
            End If
            new작년입력일자 = new작년입력일자.AddMonths(1)
        Loop
        str = "Select count(*) From LMS발송 " & wh
        ad1 = New OleDbDataAdapter(str, cnLMS)
        ad1.SelectCommand.Parameters.AddWithValue("?", s인증휴대폰)
        dt테이블 = New DataTable
        ad1.Fill(dt테이블)
        n송신건수 += dt테이블.Rows(0).Item(0) * 8

        cnLMS.Close()

        ' The report holds the total, the staff name, the virtual clock and the caller's autokey.
        Dim checkString As String = "자동재정산 송신건수 = " & n송신건수 & vbCr &
            "현재 직원수 = " & xJIGWON명 & vbCr &
            "가상시계 = " & Format(x가상시계, "yyyy-MM-dd HH:mm:ss") & vbCr &
            "순번 = " & autokey

        ' The Boolean that NoneQryHome returns decides the result. False shows an error and
        ' returns False.
        chk_new = NoneQryHome(checkString, "")
        If Not chk_new Then
            MsgBox("AutoKey 업데이트 오류!!", MsgBoxStyle.Critical, "오류")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' For every trading partner flagged 한미전자='Y', adds the sales and purchase invoice amounts
    ''' found for it. It stores the total in 전표금액 when that differs, then sends messenger summaries.
    ''' </summary>
    Sub F전자계산서전체재정산()

        Dim nn As Integer
        Dim ad1 As OleDbDataAdapter
        Dim nmon As Integer
        Dim cmd1 As OleDbCommand
        Dim cmd2 As OleDbCommand
        Dim cmd3 As OleDbCommand
        Dim s소재지 As String
        Dim s사업자등록번호 As String
        Dim dt거래처 As DataTable
        Dim dt매출세금 As DataTable
        Dim dt매입세금 As DataTable
        Dim n전표금액 As Integer
        Dim n수정금액 As Integer
        Dim ishost As Integer
        Dim autokey As Integer
        Dim s전표금액 As Integer


        Me.Cursor = Cursors.WaitCursor

        ' Three connections are used: old-format sales invoices, sync-format purchase invoices,
        ' and the host 거래처 table.
        Dim cn As New OleDbConnection(HostTaxOldConnStr)
        cn.Open()
        cmd1 = cn.CreateCommand

        Dim cn2 As New OleDbConnection(HostTax싱크ConnStr)
        cn2.Open()
        cmd2 = cn2.CreateCommand

        Dim cn3 As New OleDbConnection(HostConnStr)
        cn3.Open()
        cmd3 = cn3.CreateCommand

        ad1 = New OleDbDataAdapter("select auto_key,한미전자,사업자등록번호,전표금액,소재지 from 거래처 where 한미전자='Y'", cn3)
        dt거래처 = New DataTable
        ad1.Fill(dt거래처)

        ad1 = New OleDbDataAdapter("select 사업자등록번호,소재지,매출금액 from 전자계산서 where 합계금액<>0", cn)
        dt매출세금 = New DataTable
        ' If an invoice table cannot be read, a message is shown and it stays empty, so its
        ' amounts add nothing.
        Try
            ad1.Fill(dt매출세금)
            If dt매출세금.Rows.Count > 0 Then
                ' DataView.Find later searches this sort column.
                dt매출세금.DefaultView.Sort = "소재지"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "구식계산서")
        End Try

        ad1 = New OleDbDataAdapter("select 소재지,상호,매입금액 from 전자매입계산서 where 합계금액<>0", cn2)
        dt매입세금 = New DataTable
        Try
            ad1.Fill(dt매입세금)
            If dt매입세금.Rows.Count > 0 Then
                dt매입세금.DefaultView.Sort = "소재지"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "신식계산서")
        End Try

        nmon = 0
        For nn = 0 To dt거래처.Rows.Count - 1
            Dim rw As DataRow = dt거래처.Rows(nn)
            autokey = rw("auto_key")
            ' s전표금액 keeps the stored amount for the notice, while n전표금액 is compared with the new
            ' total.
            s전표금액 = CType(NullToNum(rw("전표금액")), Integer)
            n전표금액 = CType(NullToNum(rw("전표금액")), Integer)
            ' The lookup key is the value of the 소재지 column.
            s소재지 = NullToStr(rw("소재지"))
            s사업자등록번호 = NullToStr(rw("사업자등록번호"))
            n수정금액 = 0
            ' Rows with a blank key are skipped. They are neither updated nor counted.
            If s소재지.Trim.Length <> 0 Then
                If dt매출세금.DefaultView.Count > 0 Then
                    ' When the key is found, only one matching row's amount is added.
                    nmon = dt매출세금.DefaultView.Find(s소재지)
                    If nmon > -1 Then
                        n수정금액 += dt매출세금.DefaultView(nmon)("매출금액")
                    End If
                End If
                If dt매입세금.DefaultView.Count > 0 Then
                    ' The purchase lookup passes the key through STRT, which the sales lookup does
                    ' not.
                    nmon = dt매입세금.DefaultView.Find(STRT(s소재지))
                    If nmon > -1 Then
                        n수정금액 += dt매입세금.DefaultView(nmon)("매입금액")
                    End If
                End If
                ' Example: stored 1000, sales 700 and purchases 500 give 1200, so the row is
                ' updated and counted in ishost.
                If n전표금액 <> n수정금액 Then
                    cmd3.CommandText = "update 거래처 set 전표금액=" & n수정금액 & ",최종수정회원ID=? where auto_key=" & autokey
                    cmd3.Parameters.Clear()
                    ' The 최종수정회원ID parameter records the staff name and the virtual clock time.
                    cmd3.Parameters.AddWithValue("?", xJIGWON명 & " " & Format(x가상시계, "yyyy-MM-dd HH:mm:ss"))
                    cmd3.ExecuteNonQuery()
                    ishost += 1
                End If
                ' A notice is sent only when the amount rises. In the example it reports 증가금액=200,
                ' and a decrease updates the row silently.
                If s전표금액 < n수정금액 Then
                    '메시지 로그에 처리
                    Call F메신저처리(s소재지 & " " & s사업자등록번호, xID, "전표금액수정", "기존금액=" & s전표금액 & " 수정후=" & n수정금액 & " 증가금액=" & n수정금액 - s전표금액, "", "", False, False, False, True, False, "", "", "")
                End If
                rw = Nothing
            End If
        Next
        ' The summary reports updated partners out of all flagged partners, for example 거래처수=3/40.
        Call F메신저처리("전자계산서 재정산 완료", xID, "", "거래처수=" & ishost & "/" & dt거래처.Rows.Count, "", "", False, False, False, True, False, "", "", "")

        ad1 = New OleDbDataAdapter("select 상호,대표자명,주소,사업장번호 from 사업장", cn2)
        Dim dt2 As DataTable = New DataTable
        Try
            ad1.Fill(dt2)
        Catch ex As Exception
            dt2.DefaultView.Sort = "상호"
        End Try

        s소재지 = ""
        ' Joins every business site's name, representative and address into one space-separated
        ' text for a single notice.
        For nn = 0 To dt2.DefaultView.Count - 1
            Dim rw As DataRowView = dt2.DefaultView(nn)
            s소재지 += rw("상호") & " " & rw("대표자명") & " " & rw("주소") & " "
            rw = Nothing
        Next
        ' The count is the number of 사업장 rows read. It is 0 if the fill failed.
        Call F메신저처리(s소재지, xID, "사업장수정", "건수=" & dt2.DefaultView.Count & "건 수정", "", "", False, False, False, True, False, "", "", "")

        cn.Close()
        cn2.Close()
        cn3.Close()

        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Runs the full re-total and then reports that processing has finished.
    ''' </summary>
    Private Sub jsz(sender As Object, e As EventArgs) Handles ctm전자계산서전체재정산.Click
        F전자계산서전체재정산()
        MsgBox("처리끝")
    End Sub

    ''' <summary>
    ''' Assigns a chosen trading partner to the active grid row. The partner's business registration
    ''' number must equal the row's number.
    ''' </summary>
    Private Sub jta(sender As Object, e As EventArgs) Handles ctm거래처지정.Click

        Dim n행 As Integer
        Dim n전표금액 As Integer
        Dim sel_사업자등록번호 As String
        Dim Gubun() As String
        Dim n거래처 As Integer
        Dim s거래처 As String

        n행 = FpS.ActiveRowIndex
        ' The cell text must be a whole number, because it becomes the auto_key used to find the
        ' 역방향취합 row below.
        n전표금액 = CType(FpS.Cells(n행, jrw.pos("전표금액", True, True)).Text, Integer)
        sel_사업자등록번호 = FpS.Cells(n행, jrw.pos("사업자등록번호", True, True)).Text
        ' G_EDIT returns a string array whose first item is the partner key and whose second item
        ' is the partner name.
        Gubun = CType(MAINUT3.G_EDIT(0, "", False, True, False, False), String())
        n거래처 = Gubun(0)
        ' A key of 0 or less means nothing was chosen, so nothing is changed.
        If n거래처 > 0 Then
            s거래처 = Gubun(1)
            ' The selected partner's stored registration number is compared as text, and a
            ' mismatch stops before any write.
            If sel_사업자등록번호 <> GuraeRead("사업자등록번호", n거래처, False, False).ToString Then
                MsgBox(s거래처 & "은 선택한 거래처와 사업자등록번호가 다릅니다.", MsgBoxStyle.Critical, sel_사업자등록번호)
                Exit Sub
            End If

            Dim ad1 As OleDbDataAdapter
            Dim cb1 As OleDbCommandBuilder
            Dim dt1 As DataTable
            Dim rw1 As DataRow
            Dim cnHost As New OleDbConnection(HostConnStr)
            Dim s테이블명 As String
            s테이블명 = ""


            s테이블명 = "select auto_key, 판매거래처, 판매거래키, 수정회원ID from 역방향취합 where auto_key=" & n전표금액

            ad1 = New OleDbDataAdapter(s테이블명, cnHost)
            ' The command builder creates the UPDATE that ad1.Update runs, using auto_key from the
            ' select as the row key.
            cb1 = New OleDbCommandBuilder(ad1)
            dt1 = New DataTable
            ad1.Fill(dt1)
            If dt1.Rows.Count > 0 Then
                rw1 = dt1.Rows(0)

                rw1.Item("판매거래처") = s거래처
                rw1.Item("판매거래키") = n거래처
                rw1.Item("수정회원ID") = xJIGWON명 & " " & Format(x가상시계, "yyyy-MM-dd HH:mm:ss")
                rw1 = Nothing
            End If
            ' If no row matched, the table has no changes and Update writes nothing.
            ad1.Update(dt1)


            ' The grid is changed only after the database update, so a failed Update leaves the
            ' row showing its old partner.
            FpS.Cells(n행, jrw.pos("거래처키", True, True)).Text = n거래처
            FpS.Cells(n행, jrw.pos("거래처명", True, True)).Text = s거래처

        End If
    End Sub

End Class
