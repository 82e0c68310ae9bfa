Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports VelnoLia.util

Imports System.Drawing.Color
Imports System.Drawing

Imports System.Windows.Forms

Imports System.Web.Services
Imports System.Data.OleDb
Imports System.Data

Partial Public Class SMSimg
    Inherits System.Windows.Forms.Form

    '/*******************************************************************************/
    '/* SMS테이블체크(서버) :   송신건수재계산                         */
    '/*******************************************************************************/
    Dim s접수번호 As String
    ''' <summary>
    ''' Gates Timer2_Tick: queued messages are pulled into the grid only while this is True.
    ''' </summary>
    Private b자동수신 As Boolean
    Private mFp유틸 As fp유틸
    ''' <summary>
    ''' Set by fp_EnterCell, then read and reset to 0 by fp_EditModeOn.
    ''' </summary>
    Private n편집열 As Integer
    ''' <summary>
    ''' When True, fp_EditModeOn leaves the editor without its highlight.
    ''' </summary>
    Private b편집잠금 As Boolean

    ''' <summary>
    ''' Recomputes the quota's used count from the log databases and stores it through F송신건수갱신,
    ''' returning that result or False when a connection fails. Every pending ('대기') row whose 접수번호
    ''' differs from s접수번호 counts: rows in the SMS database weigh 1, short 'SMS' rows in the LMS
    ''' database weigh 3, and other LMS rows weigh 8. Example: 10 pending rows in the SMS database
    ''' plus 2 short and 1 long in the LMS database give 10 + 2*3 + 1*8 = 24.
    ''' </summary>
    Public Function F송신건수재계산() As Boolean

        ' Running weighted total; all six count queries add into it, so their order does not
        ' change the result.
        Dim l총발송건수 As Integer
        ' Table names from the current database's schema are held here; a monthly table is queried
        ' only when its name is in this list, so months without a table are skipped rather than
        ' failing the query.
        Dim arr쿼리대상 As New ArrayList
        Dim odt As OleDbDataAdapter
        Dim sql, s월, s조건 As String
        Dim sdt As DataTable
        Dim Cm As OleDbCommand
        Dim d기준월, d현재 As Date

        ' The host connection is opened only inside the Try below, to read the value that bounds
        ' the month loops.
        Dim sqlCnn As New OleDbConnection(config.HostConnStr)

        d현재 = "2007-08-01"
        Dim sqlCnn2 As New OleDbConnection(config.SMSConnStr)
        sqlCnn2.Open()
        '========================================
        Try
            '사용되는 년월 테이블을 검색
            Dim SchemaTable As DataTable = sqlCnn2.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, _
                                                        New Object() {Nothing, Nothing, Nothing, "TABLE"})
            ' In the OLE DB Tables schema rowset the third column is TABLE_NAME, so ItemArray(2)
            ' yields each base table's name.
            For I As Integer = 0 To SchemaTable.Rows.Count - 1
                arr쿼리대상.Add(SchemaTable.Rows(I).ItemArray(2).ToString)
            Next I
            '========================================
            sqlCnn.Open()
            Cm = sqlCnn.CreateCommand
            Cm.CommandText = "select getdate()"
            ' The host's current time becomes the inclusive upper bound of every month loop below,
            ' so the server clock decides the last month counted; a failure ends in the Catch and
            ' returns False.
            d기준월 = CDate(Cm.ExecuteScalar())
            sqlCnn.Close()

        Catch ex As Exception
            sqlCnn.Close()
            sqlCnn2.Close()
            MsgBox("연결에 실패하였습니다", MsgBoxStyle.Critical, "")
            Return False
        End Try

        '====================================================================================================
        '====================================================================================================
        '====================================================================================================

        s조건 = "발송상태 = '대기' and 접수번호 <> ?"

        #Region "현재"
        '현재년월
        d현재 = CTOD("2007-08-01")
        ' Steps a month at a time from the fixed start while the first seven characters of the
        ' formatted current date do not exceed those of d기준월, so both the start month and the
        ' bound month are visited.
        Do While drLEFT(DTOC4(d현재, False), 7) <= drLEFT(DTOC4(d기준월, False), 7)

            ' A monthly table name is the log name followed by the year and STRZERO's two-place
            ' month.
            s월 = "SMS발송내역" & d현재.Year & STRZERO(d현재.Month, 2)

            If arr쿼리대상.IndexOf(s월) > -1 Then
                sql = "select count(*) From " & s월 & " Where " & s조건
                odt = New OleDbDataAdapter(sql, sqlCnn2)
                ' OLE DB binds ? by position, so the parameter name is ignored; when s접수번호 is
                ' Nothing the empty string is bound, which excludes only rows whose 접수번호 is empty.
                odt.SelectCommand.Parameters.AddWithValue("?", If(s접수번호, ""))
                sdt = New DataTable
                odt.Fill(sdt)
                ' count(*) always returns exactly one row, so Rows(0) exists even when nothing
                ' matches.
                l총발송건수 += sdt.Rows(0).Item(0)
            End If

            '1달 더해준다
            d현재 = d현재.AddMonths(1)

        Loop
        #End Region

        '금월
        sql = "select count(*) From sms발송내역 Where " & s조건

        ' The unsuffixed log table is counted in addition to whatever dated tables the loop found.
        odt = New OleDbDataAdapter(sql, sqlCnn2)
        odt.SelectCommand.Parameters.AddWithValue("?", If(s접수번호, ""))
        sdt = New DataTable
        odt.Fill(sdt)
        l총발송건수 += sdt.Rows(0).Item(0)

        '====================================================================================================
        '====================================================================================================
        '====================================================================================================

        sqlCnn2.Close()

        '====================================================================================================
        'ALOG
        '====================================================================================================
        Dim sqlCnn3 As New OleDbConnection(config.LMSConnStr)
        sqlCnn3.Open()
        Try
            '사용되는 년월 테이블을 검색
            Dim SchemaTable As DataTable = sqlCnn3.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, _
                                                        New Object() {Nothing, Nothing, Nothing, "TABLE"})
            ' Replaces the list with the LMS database's table names so the loops below can test for monthly
            ' tables there.
            arr쿼리대상.Clear()
            For I As Integer = 0 To SchemaTable.Rows.Count - 1
                arr쿼리대상.Add(SchemaTable.Rows(I).ItemArray(2).ToString)
            Next I
            '========================================
        Catch ex As Exception
            sqlCnn3.Close()
            MsgBox("연결에 실패하였습니다", MsgBoxStyle.Critical, "")
            Return False
        End Try

        s조건 = "발송상태 = '대기' and 접수번호 <> ?"

        #Region "현재: 단문"
        '현재년월
        d현재 = CTOD("2007-08-01")
        Do While drLEFT(DTOC4(d현재, False), 7) <= drLEFT(DTOC4(d기준월, False), 7)

            s월 = "SMS발송내역" & d현재.Year & STRZERO(d현재.Month, 2)

            If arr쿼리대상.IndexOf(s월) > -1 Then
                ' Filtering on 메시지구분 = 'SMS' separates short messages from all other kinds, so
                ' each kind can get its own weight.
                sql = "select count(*) From " & s월 & " Where " & s조건 & " and 메시지구분 = 'SMS'"
                odt = New OleDbDataAdapter(sql, sqlCnn3)
                odt.SelectCommand.Parameters.AddWithValue("?", If(s접수번호, ""))
                sdt = New DataTable
                odt.Fill(sdt)
                ' Each pending short row counts as 3 toward the total.
                l총발송건수 += (sdt.Rows(0).Item(0) * 3)
            End If

            '1달 더해준다
            d현재 = d현재.AddMonths(1)

        Loop
        #End Region

        '금월: 단문
        sql = "select count(*) From sms발송내역 Where " & s조건 & " and 메시지구분 = 'SMS'"

        odt = New OleDbDataAdapter(sql, sqlCnn3)
        odt.SelectCommand.Parameters.AddWithValue("?", If(s접수번호, ""))
        sdt = New DataTable
        odt.Fill(sdt)
        l총발송건수 += (sdt.Rows(0).Item(0) * 3)

        #Region "현재: 장문+그림"
        '현재년월
        d현재 = CTOD("2007-08-01")
        Do While drLEFT(DTOC4(d현재, False), 7) <= drLEFT(DTOC4(d기준월, False), 7)

            s월 = "SMS발송내역" & d현재.Year & STRZERO(d현재.Month, 2)

            If arr쿼리대상.IndexOf(s월) > -1 Then
                ' The <> 'SMS' filter takes every other kind, so together with the short-message
                ' loop each pending LMS row is counted exactly once.
                sql = "select count(*) From " & s월 & " Where " & s조건 & " and 메시지구분 <> 'SMS'"
                odt = New OleDbDataAdapter(sql, sqlCnn3)
                odt.SelectCommand.Parameters.AddWithValue("?", If(s접수번호, ""))
                sdt = New DataTable
                odt.Fill(sdt)
                ' Each such row counts as 8.
                l총발송건수 += (sdt.Rows(0).Item(0) * 8)
            End If

            '1달 더해준다
            d현재 = d현재.AddMonths(1)

        Loop
        #End Region

        '금월: 장문+그림
        sql = "select count(*) From sms발송내역 Where " & s조건 & " and 메시지구분 <> 'SMS'"

        odt = New OleDbDataAdapter(sql, sqlCnn3)
        odt.SelectCommand.Parameters.AddWithValue("?", If(s접수번호, ""))
        sdt = New DataTable
        odt.Fill(sdt)
        l총발송건수 += (sdt.Rows(0).Item(0) * 8)

        '====================================================================================================
        '====================================================================================================
        '====================================================================================================

        sqlCnn3.Close()

        '====================================================================================================
        Return F송신건수갱신(l총발송건수)

    End Function
    ''' <summary>
    ''' Reloads the cached quota row and checks whether n발송예정건수 more messages fit in the remaining
    ''' allowance; on a shortfall it shows the used and remaining counts, disables both send buttons
    ''' and returns False. Example: 한도건수 1000 and 발송한건수 990 leave 10, so a request of 10 passes (10
    ''' - 10 = 0) but 11 fails (-1).
    ''' </summary>
    Public Function F송신건수인증(ByVal n발송예정건수 As Integer) As Boolean

        Dim r As DataRow
        Dim 기준년월 As Integer
        Dim odt As OleDbDataAdapter
        Dim 발송한건수, l남은건수, 한도건수 As Integer
        Dim sqlCnn2 As OleDbConnection

        기준년월 = config.pSMS테이블.Rows(0).Item("기준년월")
        ' The month key is read from the cached table's first row, so config.pSMS테이블 must already
        ' hold a row before this call.
        sqlCnn2 = New OleDbConnection(config.HostConnStr)
        odt = New OleDbDataAdapter("select * from SMS테이블 where 기준년월 = " & 기준년월, sqlCnn2)
        ' The cache is replaced before the fill, so when no row matches it is left empty.
        config.pSMS테이블 = New DataTable
        odt.Fill(config.pSMS테이블)
        sqlCnn2.Close()
        ' A month with no quota row is reported with the same connection-failure message.
        If config.pSMS테이블.Rows.Count = 0 Then
            MsgBox("연결에 실패하였습니다", MsgBoxStyle.Critical, "")
            Return False
        End If
        '====================================================================================================

        r = config.pSMS테이블.Rows(0)

        발송한건수 = NullToNum(r("발송한건수"))
        한도건수 = NullToNum(r("한도건수"))

        l남은건수 = 한도건수 - 발송한건수
        If (l남은건수 - n발송예정건수) < 0 Then
            MsgBox("이번달 발송 1개수량은" & vbNewLine & "송신가능건수:" & CStr(발송한건수) & "건" & "  " & "남은건수" & ":" & CStr(l남은건수) & "건" & vbNewLine & "입니다", 0)
            bt발송.Enabled = False
            bt문자일괄발송.Enabled = False
            Return False
        End If
        r = Nothing
        '====================================================================================================
        Return True

    End Function

    ''' <summary>
    ''' Writes sql건수 as the month's 발송한건수, reloads the quota row into config.pSMS테이블, and shows the
    ''' used and remaining counts in lb송신건수. F송신건수재계산 passes its Integer total, which arrives here
    ''' as a string and is bound as the update value.
    ''' </summary>
    Public Function F송신건수갱신(ByVal sql건수 As String) As Boolean
        '====================================================================================================
        Dim 기준년월 As Integer
        기준년월 = config.pSMS테이블.Rows(0).Item("기준년월")
        '====================================================================================================
        '====================================================================================================
        Dim Cm As OleDbCommand

        Dim odt As OleDbDataAdapter
        Dim 발송한건수, l남은건수, 한도건수 As Integer
        Dim sqlCnn2 As OleDbConnection

        sqlCnn2 = New OleDbConnection(config.HostConnStr)
        sqlCnn2.Open()

        Cm = sqlCnn2.CreateCommand
        ' The month key is concatenated into the SQL, while the count goes through the positional
        ' parameter.
        Cm.CommandText = "update SMS테이블 set 발송한건수 = ? where 기준년월 = " & 기준년월
        Cm.Parameters.AddWithValue("?", If(sql건수, ""))

        Try
            Cm.ExecuteNonQuery()
        Catch ex As Exception
            sqlCnn2.Close()
            MsgBox("발송건수 갱신에 실패하였습니다", MsgBoxStyle.Critical, "")
            Return False
        End Try

        '====================================================================================================
        odt = New OleDbDataAdapter("select * from SMS테이블 where 기준년월 = " & 기준년월, sqlCnn2)
        ' The cache is reloaded over the same open connection, so the label reflects the value
        ' just written.
        config.pSMS테이블 = New DataTable
        odt.Fill(config.pSMS테이블)
        sqlCnn2.Close()

        If config.pSMS테이블.Rows.Count = 0 Then
            MsgBox("연결에 실패하였습니다", MsgBoxStyle.Critical, "")
            Return False
        End If
        '====================================================================================================
        '====================================================================================================


        Dim r As DataRow = config.pSMS테이블.Rows(0)

        발송한건수 = NullToNum(r("발송한건수"))
        한도건수 = NullToNum(r("한도건수"))

        l남은건수 = 한도건수 - 발송한건수
        lb송신건수.Text = "발송가능:" & CStr(발송한건수) & "건" & "   남은건수" & ":" & CStr(l남은건수) & "건"
        ' When nothing remains, both send buttons are disabled but the function still returns
        ' True, because the update itself succeeded.
        If l남은건수 < 1 Then
            bt발송.Enabled = False
            bt문자일괄발송.Enabled = False
            Return True
        End If
        r = Nothing
        '====================================================================================================
        Return True

    End Function
    ''' <summary>
    ''' On each tick, while b자동수신 is set and 연동금지 is off, moves every queued message in
    ''' config.xSMS메시지 into new grid rows.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If b자동수신 = True Then
            '------------------------------------------------------------------------------
            #Region "DB연동비사용"
            If config.xSMS연동금지 = True Then
                Return
            End If
            #End Region
            Dim r As Integer
            Dim n행 As Integer

            ' When exactly one message is queued, its first three fields also fill the entry text
            ' boxes.
            If config.xSMS메시지.Count = 1 Then
                tb휴대폰번호.Text = config.xSMS메시지(0)(0).Trim
                tb수신처메모.Text = config.xSMS메시지(0)(1).Trim
                tb비고사항메모.Text = config.xSMS메시지(0)(2).Trim
            End If
            If config.xSMS메시지.Count > 0 Then
                For r = 0 To config.xSMS메시지.Count - 1
                    ' Each message gets its own appended row, and n행 is the index of that new last
                    ' row.
                    fpS.RowCount = fpS.RowCount + 1
                    n행 = fpS.RowCount - 1
                    ' The 발송 check box is ticked only when F휴대폰검사 accepts field 0; otherwise the
                    ' row is added unticked.
                    If F휴대폰검사(config.xSMS메시지(r)(0)) Then
                        fpS.Cells(n행, mFp유틸.pos("발송", True, True)).Value = True
                    End If
                    ' Column indexes are looked up through mFp유틸.pos with each column's name.
                    fpS.Cells(n행, mFp유틸.pos("순번", True, True)).Text = config.xSMS메시지(r)(0).Trim
                    fpS.Cells(n행, mFp유틸.pos("휴대폰번호", True, True)).Text = config.xSMS메시지(r)(1).Trim
                    fpS.Cells(n행, mFp유틸.pos("수신처", True, True)).Text = config.xSMS메시지(r)(2).Trim
                    fpS.Cells(n행, mFp유틸.pos("비고사항", True, True)).Text = config.xSMS메시지(r)(3).Trim
                    fpS.Cells(n행, mFp유틸.pos("접수번호", True, True)).Text = config.xSMS메시지(r)(4).Trim
                    fpS.Cells(n행, mFp유틸.pos("회원번호", True, True)).Text = config.xSMS메시지(r)(5).Trim
                    fpS.Cells(n행, mFp유틸.pos("회원명", True, True)).Text = config.xSMS메시지(r)(6)
                Next
                ' Replacing the queue after copying keeps the next tick from adding the same rows
                ' again.
                config.xSMS메시지 = New ArrayList
                bt목록저장.FlatAppearance.BorderColor = ColorTranslator.FromHtml("#615C35")
                Me.Focus()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Records the entered column and switches on edit mode, which raises EditModeOn, where n편집열 is
    ''' read.
    ''' </summary>
    Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        n편집열 = e.Column
        fp.EditMode = True
    End Sub
    Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn

        ' Column 0, or a set b편집잠금, skips the highlight.
        If n편집열 > 0 And b편집잠금 = False Then
            ' EditingControl is cast to GeneralEditor, so this branch expects the edited cell to
            ' use that editor.
            Dim tb As FarPoint.Win.Spread.CellType.GeneralEditor = fp.EditingControl
            tb.BackColor = GreenYellow
            tb.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.KeyboardPosition
        End If
        ' Clearing n편집열 means only an edit started through EnterCell is highlighted; a later
        ' EditModeOn without a new cell entry sees 0.
        n편집열 = 0

    End Sub
End Class
