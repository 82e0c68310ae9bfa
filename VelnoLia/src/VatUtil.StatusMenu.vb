Partial Module VatUtil

    ''' <summary>
    ''' Reads the invoice SEQ and the auto key from row nRow of the grid and loads the matching
    ''' record. It then hands everything to an eTaxSTAT and returns what its bt실행_Click reports.
    ''' autokeyVAT is passed back ByRef, so the caller sees its value after the run.
    ''' </summary>
    Public Function P전자계산서상태변경메뉴(ByVal oDr As Dr_Web, ByVal FPS As Cfps, ByVal is매입 As Boolean, ByVal nRow As Integer, ByRef autokeyVAT As Integer) As String
        Dim eTax As eTaxSTAT
        ' In the public build the menu stops here and returns "제조사" without touching the grid or
        ' the server.
        If config.is공개버젼 Then Return "제조사"
        Dim 전표상태 As String = "" : Dim 계산서상태 As String = ""
        Dim SEQ As Integer = util.drVAL(FPS.Cells(nRow, FPS.Pos("계산서SEQ")).Text, True)
        autokeyVAT = CInt(FPS.Cells(nRow, FPS.Pos("자동키")).Value)
        Dim dt_DOC_NUMBER As New DataTable
        P전자계산서상태변경메뉴 = "" : Dim ErrorMsg As String = ""
        ' The third argument here is True, while eTaxSTAT_Load later reads the same SEQ with
        ' False.
        dt_DOC_NUMBER = P전자계산서SEQ레코드(SEQ, ErrorMsg, True)
        If util.drLEFT(ErrorMsg, 5) = "에러입니다,계산서SEQ = " Then Return "전자계산서SEQ_에러입니다,계산서SEQ = " & ErrorMsg
        ' An empty result ends the call with a "해당값조회안됨" message, so eTaxSTAT never runs for a SEQ
        ' that has no record.
        If dt_DOC_NUMBER.Rows.Count > 0 Then
            Dim dr As DataRowView = dt_DOC_NUMBER.DefaultView(0)
            계산서상태 = util.NullToStr(dr("DOC_STATUS"))
        Else
            Return "전자계산서SEQ_해당값조회안됨"
        End If

        eTax = New eTaxSTAT
        Dim strArray() As String = New String(1) {"TIME_OUT", "SEND_FAIL"}
        If util.StrASCAN(strArray, 계산서상태) > -1 Then
        End If

        eTax.autokeyVAT = autokeyVAT
        eTax.SEQ = SEQ
        eTax.is매입 = is매입
        eTax.dt_DOC_NUMBER = dt_DOC_NUMBER
        eTax.oDR = oDr
        ' Load must run before bt실행_Click, because it refreshes dt_DOC_NUMBER, TAX_BIGO and SEQ
        ' from the stored record.
        eTax.eTaxSTAT_Load()
        P전자계산서상태변경메뉴 = eTax.bt실행_Click()
        autokeyVAT = eTax.autokeyVAT
    End Function

    ''' <summary>
    ''' Returns True only when the host is OK and the first column of the first Taxbill_USE_YN row
    ''' is "Y". In every other case it shows the config file text in a message box and returns
    ''' False.
    ''' </summary>
    Public Function config전자계산서_서버정상() As Boolean
        Dim 메세지 As String
        If config.is호스트OK Then
            Dim dt As DataTable = UtilWebService.QryHome("select  LormeLiaENVR from Taxbill_USE_YN  WITH (nolock)", True)
            If dt.Rows.Count > 0 Then
                If dt.Rows(0)(0) = "Y" Then Return True
            End If
        End If
        메세지 = util.cfgRead(EleConfigFile, "", "")
        메세지 = util.STRT(메세지, vbCr & vbCr, vbCr)
        메세지 = util.STRT(메세지, "C:\_tmp", "")
        MsgBox(메세지, vbInformation, "환경설정 Init_로딩실패")
        Return False
    End Function


    ''' <summary>
    ''' Runs the same query as config전자계산서_서버정상 but returns the raw flag, or an empty string when
    ''' the host is not OK or the table is empty. It shows no message.
    ''' </summary>
    Public Function config전자계산서() As String
        If config.is호스트OK Then
            Dim dt As DataTable = UtilWebService.QryHome("select  LormeLiaENVR from Taxbill_USE_YN  WITH (nolock)", True)
            If dt.Rows.Count > 0 Then Return dt.Rows(0)(0)
        End If

        Return ""
    End Function


    ''' <summary>
    ''' Holds one invoice's state between Load and bt실행_Click; the caller fills the public fields
    ''' before calling either.
    ''' </summary>
    Public Class eTaxSTAT
        Public oDR As Dr_Web
        Public cReturn, DOC_NUMBER, c사업번호, TAX_BIGO As String
        Public is매입 As Boolean
        Public SEQ As Integer, autokeyVAT As Integer
        Public ErrorMsg As String = "", dt_DOC_NUMBER As DataTable

        Public Sub New()
            cReturn = ""
            DOC_NUMBER = ""
            c사업번호 = ""
            TAX_BIGO = ""
            ErrorMsg = ""
        End Sub

        Public Sub eTaxSTAT_Load()
            Dim 전표상태 As String = "" : Dim 계산서상태 As String = ""
            dt_DOC_NUMBER = P전자계산서SEQ레코드(SEQ, ErrorMsg, False)
            If dt_DOC_NUMBER.Rows.Count > 0 Then
                Dim dr As DataRowView = dt_DOC_NUMBER.DefaultView(0)
                계산서상태 = P전자계산서상태(util.NullToStr(dr("DOC_STATUS")), False)
                전표상태 = util.NullToStr(dr("DOC_NUMBER"))
                TAX_BIGO = util.NullToStr(dr("TAX_BIGO"))
                ' SEQ is overwritten with the stored value, which bt실행_Click then uses as
                ' CUST_DOC_ID.
                SEQ = util.NullToNum(dr("SEQ"))
            End If
        End Sub
        ''' <summary>
        ''' Returns the record's Dr_Sdan_NO, which bt실행_Click matches against its status lists.
        ''' </summary>
        Private Function 매출전표번호() As String
            Dim 전표상태 As String = "" : Dim 계산서상태 As String = ""
            dt_DOC_NUMBER = P전자계산서SEQ레코드(SEQ, 전표상태, False)
            If dt_DOC_NUMBER.Rows.Count > 0 Then
                Dim dr As DataRowView = dt_DOC_NUMBER.DefaultView(0)
                매출전표번호 = util.NullToStr(dr("Dr_Sdan_NO"))
            Else
                Return "매출전표번호_해당값조회안됨"
            End If

        End Function


        ''' <summary>
        ''' Picks one of two updates by status. For "전자입력_저장", "전자입력_수정중" or "취소_Time_Out", only
        ''' IS_IN_USE becomes 'Y'. For "전표취소" or "취소_전송실패", P전자계산서송신건수 must pass first, and then
        ''' both IS_IN_USE and Submitted become 'Y'. Any other status returns "전표상태에러".
        ''' </summary>
        Public Function bt실행_Click() As String
            Dim 전표상태 As String = 매출전표번호()
            Dim cmd As OleDb.OleDbCommand
            Dim conn As New OleDb.OleDbConnection(config.HostTaxNewConnStr)
            Dim strArray() As String = New String(2) {"전자입력_저장", "전자입력_수정중", "취소_Time_Out"}
            If util.StrASCAN(strArray, 전표상태) > -1 Then
                Try
                    conn.Open()
                    cmd = conn.CreateCommand
                    cmd.CommandText = "update decsoft.DOCUMENTS_Table set IS_IN_USE = 'Y'  where CUST_DOC_ID = " & SEQ
                    cmd.ExecuteNonQuery()
                    bt실행_Click = "OK"
                Catch ex As Exception
                    bt실행_Click = "실패입니다" & ex.Message
                Finally
                    conn.Close()
                End Try
                ' Exit Function keeps the first branch from falling into the second check, since
                ' its result is already set.
                Exit Function

            End If
            strArray = New String(1) {"전표취소", "취소_전송실패"}
            If util.StrASCAN(strArray, 전표상태) > -1 Then
                Dim cSendOK As String = ""
                ' Called with oDR and 1; an "에러입니다" reply is returned as is, and no update runs.
                cSendOK = P전자계산서송신건수(oDR, 1)
                If util.drLEFT(cSendOK, 5) = "에러입니다,총건수 = " Then Return cSendOK
                Try
                    conn.Open()
                    cmd = conn.CreateCommand
                    cmd.CommandText = "update decsoft.DOCUMENTS_Table set IS_IN_USE = 'Y' ,Submitted = 'Y'   where CUST_DOC_ID = " & SEQ
                    cmd.ExecuteNonQuery()
                    bt실행_Click = "OK"
                Catch ex As Exception
                    bt실행_Click = "실패2입니다" & ex.Message
                Finally
                    conn.Close()
                End Try

            Else
                Return "전표상태에러"
            End If

        End Function

    End Class

End Module
