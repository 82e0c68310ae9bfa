' Reconciles the local ETC_NOTAX_EXTRACT table with electronic tax invoice data fetched through
' UtilWebService.QryETax, and provides helpers for viewing and changing an invoice's status. aplt
' first re-keys or deletes each local extract row depending on how many remote ETAX_HISTORY rows
' match it. It then copies changed fields from a remote prior-year table into the matching local
' rows and saves them in one adapter update. P전자계산서상태변경메뉴 reads keys from a spreadsheet row, loads
' the invoice record with P전자계산서SEQ레코드 and shows a status dialog. F확실한싱크 and P전자계산서상태 turn a
' stored STAT_CD into a label using two parallel config arrays.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices

Imports VelnoLia.MainUt
Imports VelnoLia.UtilDB
Imports VelnoLia.io
Imports VelnoLia.frmSpread
Imports VelnoLia.fpSpread
Imports VelnoLia.UtilExcel
Imports VelnoLia.util
#End Region

Partial Module VatUtil

    ''' <summary>
    ''' Returns "" for Nothing or DBNull and otherwise doubles each single quote so the text can sit
    ''' inside a quoted SQL literal, e.g. O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SQL따옴표처리(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then
            Return ""
        End If
        Return CStr(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Runs in two phases on the same connection. Phase one errors are reported and the loop goes
    ''' on. Phase two returns False if the prior-year query finds no rows or if the query, the local
    ''' fill or the final update fails; otherwise it returns True. Phase one changes stay committed
    ''' even when the function later returns False.
    ''' </summary>
    Private Function aplt( _
                        ByVal a_Connection As OleDbConnection, _
                        ByVal cFromDate As String, _
                        ByVal cToDate As String, _
                        ByVal is매출탭 As Boolean, _
                        ByVal 당해년 As String, _
                        ByVal 전년 As String, _
                        ByVal is일부만 As Boolean _
                        ) As Boolean
        Dim dtAdapter As OleDbDataAdapter
        Dim upd列 As OleDbDataAdapter
        Dim SQL월거래처 As String
        Dim SQL년도별 As String
        Dim SQL현년 As String
        Dim builder列 As OleDbCommandBuilder
        Dim command As OleDbCommand
        Dim cFromDateT As String
        Dim cToDateT As String
        Dim dt As DataTable
        Dim dt월거래처 As DataTable
        Dim dt_현년 As DataTable
        Dim dt_전년 As DataTable
        Dim dtFromDate As Date
        Dim dtToDate As Date
        Dim TRANS_ID As String
        Dim TRANS_MONTH As String
        Dim REG_ID As String
        Dim CV_TEL As String
        Dim CV_ID As String
        Dim BUSINESS_NO As String
        Dim IDSEQ As String
        Dim INVOICE_AMT As String
        Dim CV_NAME As String
        Dim TAX_GBN As String
        Dim cTRANS_ID As String
        Dim cTRANS_MONTH As String
        Dim cREG_ID As String
        Dim cCV_TEL As String
        Dim cCV_ID As String
        Dim cBUSINESS_NO As String
        Dim cIDSEQ As String
        Dim cINVOICE_AMT As String
        Dim cCV_NAME As String
        Dim cTAX_GBN As String
        Dim autokey As Integer
        Dim autokey_전년 As Integer
        Dim nRow As Integer
        Dim 연도 As String
        Dim 종료연도 As String
        Dim nRow년도 As Integer
        Dim dr As DataRow

        SQL년도별 = ""
        SQL현년 = ""
        ' Loads every local extract row. The single command object created next is reused for each
        ' per-row UPDATE or DELETE, so its parameters are cleared before each use.
        dtAdapter = New OleDbDataAdapter("SELECT * FROM ETC_NOTAX_EXTRACT", a_Connection)
        dt = New DataTable
        dtAdapter.Fill(dt)
        command = a_Connection.CreateCommand

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                dr = dt.Rows(i)
                ' Builds a window of five seconds on each side of the row's write stamp, so a
                ' stamp at 12:00:00 searches from 11:59:55 to 12:00:05, both written as 14-digit
                ' yyyyMMddHHmmss text.
                dtFromDate = F날짜변환C14TOD(dr("ETAX_WRITE_DT")).AddSeconds(-5)
                dtToDate = F날짜변환C14TOD(dr("ETAX_WRITE_DT")).AddSeconds(5)
                cFromDateT = Format(dtFromDate, "yyyyMMddHHmmss")
                cToDateT = Format(dtToDate, "yyyyMMddHHmmss")
                ' Hyphens are stripped from business number, phone and customer id, and quotes are
                ' doubled before they are embedded. The IDSEQ test is appended without quotes.
                SQL월거래처 = _
                    "SELECT ETAX_HISTORY.CV_NAME, ETAX_HISTORY.CV_ID, ETAX_HISTORY.ETAX_WRITE_DT, ETAX_HISTORY.IDSEQ," & _
                    "ETAX_HISTORY.CV_TEL," & _
                    "ETAX_HISTORY.APPROVAL_NO, ETAX_HISTORY.BUSINESS_NO, " & _
                    "ETAX_HISTORY.SUPPLY_AMT, ETAX_HISTORY.VAT_AMT, ETAX_HISTORY.FREIGHT_AMT," & _
                    "ETAX_HISTORY.TAX_GBN," & _
                    "ETAX_HISTORY.INVOICE_AMT," & _
                    "ETC_NOTAX_EXTRACT.autokey," & _
                    "ETC_NOTAX_EXTRACT.ETAX_WRITE_DT," & _
                    "ETC_NOTAX_EXTRACT.TRANS_ID," & _
                    "ETC_NOTAX_EXTRACT.TAX_ID," & _
                    "ETC_NOTAX_EXTRACT.TRANS_MONTH," & _
                    "ETC_NOTAX_EXTRACT.TRANS_DAY," & _
                    "ETC_NOTAX_EXTRACT.REG_ID," & _
                    "ETC_NOTAX_EXTRACT.CV_TEL," & _
                    "ETC_NOTAX_EXTRACT.CV_ID," & _
                    "ETC_NOTAX_EXTRACT.BUSINESS_NO," & _
                    "ETC_NOTAX_EXTRACT.SUPPLY_AMT," & _
                    "ETC_NOTAX_EXTRACT.VAT_AMT," & _
                    "ETC_NOTAX_EXTRACT.FREIGHT_AMT," & _
                    "ETC_NOTAX_EXTRACT.TAX_GBN," & _
                    "ETC_NOTAX_EXTRACT.INVOICE_AMT," & _
                    "ETC_NOTAX_EXTRACT.IDSEQ," & _
                    "ETC_NOTAX_EXTRACT.CUSTOM," & _
                    "ETC_NOTAX_EXTRACT.CV_NAME" & _
                    " FROM ETAX_HISTORY INNER JOIN ETC_NOTAX_EXTRACT" & _
                    " ON ETAX_HISTORY.ETAX_WRITE_DT = ETC_NOTAX_EXTRACT.ETAX_WRITE_DT" & _
                    " WHERE (ETAX_HISTORY.BUSINESS_NO = '" & SQL따옴표처리(util.STRT(dr("BUSINESS_NO"), "-", "")) & _
                    "') AND (ETAX_HISTORY.CV_TEL = '" & SQL따옴표처리(util.STRT(dr("CV_TEL"), "-", "")) & _
                    "') AND (ETAX_HISTORY.CV_ID = '" & SQL따옴표처리(util.STRT(dr("CV_ID"), "-", "")) & _
                    "') AND (ETAX_HISTORY.ETAX_WRITE_DT >= '" & cFromDateT & _
                    "') AND (ETAX_HISTORY.ETAX_WRITE_DT <= '" & cToDateT & _
                    "') AND ETAX_HISTORY.IDSEQ = " & dr("IDSEQ") + dr("CUSTOM")
                dt월거래처 = UtilWebService.QryETax(SQL월거래처)

                ' With exactly one remote match, the local row takes the autokey returned by the
                ' join. OleDb parameters are positional, so the new value must be added before the
                ' old key; the names given are ignored.
                If dt월거래처.Rows.Count = 1 Then
                    Try
                        command.Parameters.Clear()
                        command.CommandText = "UPDATE ETC_NOTAX_EXTRACT SET autokey = ? WHERE autokey = ?"
                        command.Parameters.AddWithValue("autokey_new", dt월거래처.Rows(0)("autokey"))
                        command.Parameters.AddWithValue("autokey", dr("autokey"))
                        command.ExecuteNonQuery()
                        MainUt.F작업로그기록(a_Connection, command.CommandText, "UPDATE", False, "", 0, "DB")
                    Catch ex As Exception
                        F에러리포트(ex.Message & vbCrLf & command.CommandText, "UPDATE", False)
                    End Try
                ElseIf dt월거래처.Rows.Count = 0 Then
                    Try
                        command.Parameters.Clear()
                        command.CommandText = "DELETE * FROM ETC_NOTAX_EXTRACT WHERE autokey = ?"
                        command.Parameters.AddWithValue("autokey", dr("autokey"))
                        command.ExecuteNonQuery()
                        MainUt.F작업로그기록(a_Connection, command.CommandText, "DELETE", False, "", 0, "DB")
                    Catch ex As Exception
                        F에러리포트(ex.Message & vbCrLf & command.CommandText, "DELETE", False)
                    End Try
                Else
                    ' More than one match stops phase one for the remaining rows. Phase two still
                    ' runs afterwards.
                    MsgBox("하나의 매출 주문번호에 대하여 2건이상의 월거래처 전표가 연결되어 있음, " & dr("ETAX_WRITE_DT") & " " & "IDSEQ " & dr("IDSEQ") & " " & "CUSTOM " & dr("CUSTOM"))
                    Exit For
                End If
                dr = Nothing
            Next
        End If

        dt_전년 = New DataTable

        연도 = util.STRT(util.YEAR4(cFromDate), "-", "")
        종료연도 = util.STRT(util.YEAR4(cToDate), "-", "")

        ' SALE_FLAG '0' is chosen for the sales tab and '1' otherwise. The table name comes from
        ' the 전년 argument as given.
        If is매출탭 Then
            SQL년도별 = "SELECT * FROM " & 전년 & " WHERE (SALE_FLAG='0') AND (WRITE_DT>='" & 연도 & "'"
        Else
            SQL년도별 = "SELECT * FROM " & 전년 & " WHERE (SALE_FLAG='1') AND (WRITE_DT>='" & 연도 & "'"
        End If

        ' The local query uses the YEAR4 value as returned, while the remote query uses the
        ' hyphen-stripped form.
        SQL현년 = "select * from [ETC_NOTAX_EXTRACT] where WRITE_DT>='" & util.YEAR4(cFromDate) & "'"

        ' When is일부만 is True neither query gets an upper TRANS_MONTH bound. Otherwise both are
        ' capped by the end year. Each branch closes the parenthesis opened on the WRITE_DT
        ' condition.
        If Not is일부만 Then
            SQL년도별 = SQL년도별 & ") AND (TRANS_MONTH<='" & 종료연도 & "')"
            SQL현년 = SQL현년 & " and TRANS_MONTH<='" & util.YEAR4(cToDate) & "'"
        Else
            SQL년도별 = SQL년도별 & ")"
        End If

        Try
            dt_전년 = UtilWebService.QryETax(SQL년도별)
            ' An empty prior-year result ends the sync before the local table is read.
            If dt_전년.Rows.Count = 0 Then
                Return False
            End If
        Catch ex As Exception
            F에러리포트("전년싱크" & vbCrLf & ex.Message, "SELECT", False)
            MsgBox(ex.Message, MsgBoxStyle.Critical, "전년싱크")
            Return False
        End Try

        ' Sorting on SEQ is what lets DefaultView.Find match a local autokey against the remote
        ' SEQ column. Find returns -1 when no row has that value.
        dt_전년.DefaultView.Sort = "SEQ"
        dt_현년 = New DataTable
        ' The command builder produces the UPDATE command used by upd列.Update at the end, based on
        ' this SELECT.
        upd列 = New OleDbDataAdapter(SQL현년, a_Connection)
        builder列 = New OleDbCommandBuilder(upd列)
        Try
            upd列.Fill(dt_현년)
        Catch ex As Exception
            F에러리포트("현년 ETC_NOTAX_EXTRACT" & vbCrLf & ex.Message, "ETC_NOTAX_EXTRACT", False)
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ETC_NOTAX_EXTRACT")
            Return False
        End Try

        For nRow = 0 To dt_현년.Rows.Count - 1
            ' All compared fields are read as strings, so the checks below are text comparisons.
            autokey = NullToNum(dt_현년.Rows(nRow)("autokey"))
            TRANS_ID = NullToStr(dt_현년.Rows(nRow)("TRANS_ID"))
            TRANS_MONTH = NullToStr(dt_현년.Rows(nRow)("TRANS_MONTH"))
            CV_NAME = NullToStr(dt_현년.Rows(nRow)("CV_NAME"))
            CV_TEL = NullToStr(dt_현년.Rows(nRow)("CV_TEL"))
            REG_ID = NullToStr(dt_현년.Rows(nRow)("REG_ID"))
            CV_ID = NullToStr(dt_현년.Rows(nRow)("CV_ID"))
            BUSINESS_NO = NullToStr(dt_현년.Rows(nRow)("BUSINESS_NO"))
            IDSEQ = NullToStr(dt_현년.Rows(nRow)("IDSEQ"))
            TAX_GBN = NullToStr(dt_현년.Rows(nRow)("TAX_GBN"))
            INVOICE_AMT = NullToStr(dt_현년.Rows(nRow)("INVOICE_AMT"))

            ' Local rows with no prior-year row of the same SEQ fall past the End If and are left
            ' unchanged.
            nRow년도 = dt_전년.DefaultView.Find(autokey)
            If nRow년도 > -1 Then
                autokey_전년 = NullToNum(dt_전년.DefaultView(nRow년도)("SEQ"))
                cTRANS_ID = NullToStr(dt_전년.DefaultView(nRow년도)("TRANS_ID"))
                cTRANS_MONTH = NullToStr(dt_전년.DefaultView(nRow년도)("TRANS_MONTH"))
                cCV_NAME = NullToStr(dt_전년.DefaultView(nRow년도)("CV_NAME"))
                cCV_TEL = NullToStr(dt_전년.DefaultView(nRow년도)("CV_TEL"))
                cREG_ID = NullToStr(dt_전년.DefaultView(nRow년도)("REG_ID"))
                cCV_ID = NullToStr(dt_전년.DefaultView(nRow년도)("CV_ID"))
                cBUSINESS_NO = NullToStr(dt_전년.DefaultView(nRow년도)("BUSINESS_NO"))
                cIDSEQ = NullToStr(dt_전년.DefaultView(nRow년도)("IDSEQ"))
                cTAX_GBN = NullToStr(dt_전년.DefaultView(nRow년도)("TAX_GBN"))
                cINVOICE_AMT = NullToStr(dt_전년.DefaultView(nRow년도)("INVOICE_AMT"))
                ' A differing TRANS_ID drops straight through to 변경 and overwrites all ten fields.
                ' With the same TRANS_ID, any difference among the other nine fields jumps to 변경,
                ' and if none differ the row is skipped.
                If TRANS_ID = cTRANS_ID Then
                    If TRANS_MONTH <> cTRANS_MONTH Then
                        GoTo 변경
                    End If
                    If CV_NAME <> cCV_NAME Then
                        GoTo 변경
                    End If
                    If REG_ID <> cREG_ID Then
                        GoTo 변경
                    End If
                    If CV_TEL <> cCV_TEL Then
                        GoTo 변경
                    End If
                    If CV_ID <> cCV_ID Then
                        GoTo 변경
                    End If
                    If BUSINESS_NO <> cBUSINESS_NO Then
                        GoTo 변경
                    End If
                    If IDSEQ <> cIDSEQ Then
                        GoTo 변경
                    End If
                    If TAX_GBN <> cTAX_GBN Then
                        GoTo 변경
                    End If
                    If INVOICE_AMT <> cINVOICE_AMT Then
                        GoTo 변경
                    End If
                    GoTo 변경안함
                End If

변경:
                ' Remote values replace the local ones in memory only. They are written back by
                ' the single Update after the loop.
                dt_현년.Rows(nRow)("TRANS_ID") = cTRANS_ID
                dt_현년.Rows(nRow)("TRANS_MONTH") = cTRANS_MONTH
                dt_현년.Rows(nRow)("CV_NAME") = cCV_NAME
                dt_현년.Rows(nRow)("CV_TEL") = cCV_TEL
                dt_현년.Rows(nRow)("REG_ID") = cREG_ID
                dt_현년.Rows(nRow)("CV_ID") = cCV_ID
                dt_현년.Rows(nRow)("BUSINESS_NO") = cBUSINESS_NO
                dt_현년.Rows(nRow)("IDSEQ") = cIDSEQ
                dt_현년.Rows(nRow)("TAX_GBN") = cTAX_GBN
                dt_현년.Rows(nRow)("INVOICE_AMT") = cINVOICE_AMT
            End If
변경안함:
        Next
        Try
            ' One Update call writes every modified row. A failure shows a message and returns
            ' False.
            upd列.Update(dt_현년)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "동기화오류")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Returns the dialog's result string, or the text "전자계산서레코드가 없음" when no invoice record
    ''' exists. autokeyVAT is ByRef, so the caller receives the value the dialog leaves in it.
    ''' </summary>
    Public Function P전자계산서상태변경메뉴( _
         ByVal fps As SheetView, _
         ByVal f As fp유틸, _
         ByVal is매입 As Boolean, _
        ByVal nRow As Integer, _
        ByRef autokeyVAT As Integer _
        ) As String
        Dim cReturn As String
        Dim SEQ As Integer
        Dim eTAX_WAY As Integer
        Dim dt As DataTable
        cReturn = ""

        ' The SEQ and way cells are read as text through drVAL before CInt, while autokeyVAT is
        ' taken from the cell's Value.
        SEQ = CInt(drVAL(fps.Cells(nRow, f.pos("ETAX_SEQ", True, True)).Text, True))
        eTAX_WAY = CInt(drVAL(fps.Cells(nRow, f.pos("ETAX_WAY", True, True)).Text, True))
        autokeyVAT = fps.Cells(nRow, f.pos("autokeyVAT", True, True)).Value

        dt = New DataTable
        ' The table created on the previous line is replaced by the one returned here.
        dt = VatUtil.P전자계산서SEQ레코드(SEQ, eTAX_WAY, True)

        Dim fm상태수정 As New eTaxSTAT사용안함

        If dt.Rows.Count > 0 Then
            With dt.DefaultView(0)
                cReturn = util.NullToStr(.Item("STAT_CD"))
            End With
        Else
            ' The dialog was already constructed, so it is disposed before the early return.
            fm상태수정.Dispose()
            Return "전자계산서레코드가 없음"
        End If

        Dim else_format As String()
        ' ReDim with upper bound 1 gives exactly the two cancel codes below.
        ReDim else_format(1)

        else_format(0) = "MODIFY_CANCEL"
        else_format(1) = "REWRITE_CANCEL"

        ' An invoice whose current STAT_CD is one of the two cancel codes cannot be reissued from
        ' the dialog.
        If StrASCAN(else_format, cReturn) > -1 Then
            fm상태수정.rd재발행.Enabled = False
        End If

        With fm상태수정
            .autokeyVAT = autokeyVAT
            .SEQ = SEQ
            .eTAX_WAY = eTAX_WAY
            .is매입 = is매입
            .dt_DOC_NUMBER = dt
            ' The dialog is modal, so its autokeyVAT and cReturn are read only after it closes.
            .ShowDialog()
        End With

        autokeyVAT = fm상태수정.autokeyVAT
        cReturn = fm상태수정.cReturn
        fm상태수정.Dispose()
        Return cReturn
    End Function
    ''' <summary>
    ''' Returns the incoming c상태 unchanged when eTAX_SEQ is zero or negative, or when no record is
    ''' found. Otherwise it returns the translated STAT_CD of the first record.
    ''' </summary>
    Public Function F확실한싱크(ByVal autokey As Integer, ByVal eTAX_SEQ As Integer, ByVal eTAX_WAY As Integer, ByVal c사용사업자 As String, ByVal c상태 As String) As String
        Dim cAutokey As String
        cAutokey = STRZERO(autokey, 10)
        Dim dt As New DataTable
        If eTAX_SEQ > 0 Then
            dt = VatUtil.P전자계산서SEQ레코드(eTAX_SEQ, eTAX_WAY, True)
        End If
        If dt.Rows.Count > 0 Then
            With dt.DefaultView(0)
                c상태 = P전자계산서상태(util.NullToStr(.Item("STAT_CD")))
            End With
        End If
        Return c상태
    End Function
    ''' <summary>
    ''' config.h전자계산서상태 and config.e전자계산서상태 are treated as parallel arrays. The index of the first
    ''' match in one array selects the entry at the same index in the other. By default a code from
    ''' the e-array is turned into its h-array label, and with is한글to영문 the lookup runs the other
    ''' way. Text found in neither array is returned as is.
    ''' </summary>
    Public Function P전자계산서상태( _
            ByVal c상태 As String, _
            Optional ByVal is한글to영문 As Boolean = False _
        ) As String

        Dim nArray As Integer
        If is한글to영문 Then
            nArray = Array.IndexOf(config.h전자계산서상태, c상태)
            If nArray > -1 Then
                Return config.e전자계산서상태(nArray)
            Else
                Return c상태
            End If
        Else
            nArray = Array.IndexOf(config.e전자계산서상태, c상태)
            If nArray > -1 Then
                Return config.h전자계산서상태(nArray)
            Else
                Return c상태
            End If
        End If

    End Function

End Module
