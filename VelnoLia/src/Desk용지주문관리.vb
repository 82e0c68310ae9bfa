Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Order slip being invoiced; its customer code, deposit date, slip number and VAT key are read
    ''' here, and VAT is overwritten with the new invoice key after a successful insert.
    ''' </summary>
    Private ibd As COrderMsn
    ''' <summary>
    ''' Item names for the slip's rows; the count drives the totalling loop and only the first name
    ''' is printed on the invoice.
    ''' </summary>
    Private ibe As List(Of String)
    ''' <summary>
    ''' Indexed in step with ibe, so it must hold at least ibe.Count entries.
    ''' </summary>
    Private m_수량목록 As List(Of Integer) '수량
    ''' <summary>
    ''' Indexed in step with ibe, so it must hold at least ibe.Count entries.
    ''' </summary>
    Private m_단가목록 As List(Of Integer) '단가
    ''' <summary>
    ''' Supply amount total; zero means the totals have not been built yet.
    ''' </summary>
    Private m_공급가합계 As Decimal
    ''' <summary>
    ''' Tax total, kept in step with m_공급가합계.
    ''' </summary>
    Private m_세액합계 As Decimal
    ''' <summary>
    ''' Result or failure message for the caller, since the function itself returns only True or
    ''' False.
    ''' </summary>
    Private ibm As String

    ''' <summary>
    ''' Issues one invoice for ibd by checking it, refusing a slip that already has a VAT매출 row,
    ''' inserting the row on dbLocal and reading back its identity. Every early exit sets ibm and
    ''' returns False. True comes only after the insert succeeds and the log entry is written
    ''' through dbcon.
    ''' </summary>
    Private Function Do전자계산서발행(ByVal dbcon As System.Data.OleDb.OleDbConnection,
                               ByVal dbLocal As System.Data.OleDb.OleDbConnection) As Boolean
        Dim sSQL As String
        Dim dacVat As OleDbDataAdapter
        Dim oCmd As OleDbCommand
        Dim dt As DataTable
        Dim r As Integer
        Dim sVAT As String
        Dim vat거래처코드 As String

        ' An empty result stops the run at the validation chain below.
        vat거래처코드 = read거래처정보(enKTB1001)

        '================================================================
        '[단계 1]
        '================================================================
        If m_공급가합계 = 0 Then
            ' Rebuilds the totals from the line lists when none are stored. The block returns
            ' False only when the rebuilt total is still zero; otherwise the steps below run with
            ' the rebuilt totals.
            m_공급가합계 = 0
            m_세액합계 = 0

            For r = 0 To ibe.Count - 1  '한 전표에서 여러 row
                ' Example: quantity 3 at unit price 1000 adds 3000 to m_공급가합계 and 300 to m_세액합계.
                m_공급가합계 = m_공급가합계 + m_수량목록(r) * m_단가목록(r)
                ' With Option Strict Off, the Integer product times 0.1 is computed as Double and
                ' then converted to Decimal when added.
                m_세액합계 = m_세액합계 + m_수량목록(r) * m_단가목록(r) * 0.1
            Next

            If m_공급가합계 = 0 Then
                ' Set only when every row totalled to zero, for example all quantities 0.
                ibm = "발행 금액 0원,발행 제외처리"
                Return False
            End If
        End If

        ' Checks run in this order and only the first failure is reported.
        If ibd.V고객코드 = 0 Then
            ibm = "고객코드가 잘못 등록되었습니다."
            Return False
        ElseIf vat거래처코드 = "" Then
            ibm = "파일 세션 정보에서 거래처코드를 읽을 수 없습니다.    "
            Return False
        ElseIf (ibd.입금일자 = "") Then
            ibm = "거래일자 등록요망    "
            Return False
        ElseIf (ibd.dNo = 0) Then
            ibm = "전표번호가 등록되지 않았습니다.   "
            Return False
        End If

        '-----------------------------------------------------------------
        ' 이미 발행된거 보고 Exit  
        '-----------------------------------------------------------------
        sSQL = "SELECT * FROM VAT매출 WHERE VAT=" & ibd.VAT
        ' dbLocal holds VAT매출 and receives the insert below; dbcon is used only for the log.
        dacVat = New OleDbDataAdapter(sSQL, dbLocal)

        dt = New DataTable
        dacVat.Fill(dt)
        ' Any existing row for this VAT key stops the run. Its 상태 value, passed through P전자계산서상태,
        ' is shown in the message with the date and slip number.
        If dt.Rows.Count > 0 Then
            ibm = "다시호출 필요!!(" & ibd.입금일자4자리DOT & "-" & ibd.dNo & "-" & P전자계산서상태(dt.Rows(0)("상태").ToString(), False)
            Return False
        End If

        '================================================================
        ' [단계 2]
        '================================================================

        oCmd = dbLocal.CreateCommand
        ' Parameters are created before any values are assigned, so each later assignment by name
        ' finds an existing entry.
        oCmd.Parameters.Add("VAT거래처코드", OleDbType.VarChar, 255)
        oCmd.Parameters.Add("작성일자", OleDbType.VarChar, 10)
        oCmd.Parameters.Add("전표번호", OleDbType.Integer)
        oCmd.Parameters.Add("고객코드", OleDbType.Integer)
        oCmd.Parameters.Add("영수청구", OleDbType.VarChar, 5)
        oCmd.Parameters.Add("공급가액", OleDbType.Decimal)
        oCmd.Parameters.Add("세액", OleDbType.Decimal)
        oCmd.Parameters.Add("과세", OleDbType.VarChar, 5)
        oCmd.Parameters.Add("상호", OleDbType.VarChar, 70)
        oCmd.Parameters.Add("성명", OleDbType.VarChar, 20)
        oCmd.Parameters.Add("업태", OleDbType.VarChar, 40)
        oCmd.Parameters.Add("품목", OleDbType.VarChar, 40)
        oCmd.Parameters.Add("주소", OleDbType.VarChar, 150)
        oCmd.Parameters.Add("전자메일", OleDbType.VarChar, 40)
        oCmd.Parameters.Add("종전코드", OleDbType.Integer)
        oCmd.Parameters.Add("비고", OleDbType.VarChar, 255)
        oCmd.Parameters.Add("적요", OleDbType.VarChar, 255)
        oCmd.Parameters.Add("공란수", OleDbType.VarChar, 255)
        oCmd.Parameters.Add("사업자", OleDbType.VarChar, 255)
        oCmd.Parameters.Add("주민등록", OleDbType.VarChar, 255)
        oCmd.Parameters.Add("합계", OleDbType.VarChar, 255)
        oCmd.Parameters.Add("현금", OleDbType.VarChar, 255)
        oCmd.Parameters.Add("수표", OleDbType.VarChar, 255)
        oCmd.Parameters.Add("어음", OleDbType.VarChar, 255)
        oCmd.Parameters.Add("외상미수", OleDbType.VarChar, 255)
        oCmd.Parameters.Add("발행사업자번호", OleDbType.VarChar, 13)
        oCmd.Parameters.Add("월", OleDbType.VarChar, 255)
        ' Four line-item slots whose names are suffixed by PSTR(r), matching the numbered columns
        ' in the insert.
        For r = 1 To 4
            oCmd.Parameters.Add("품목" & PSTR(r), OleDbType.VarChar, 50)
            oCmd.Parameters.Add("규격" & PSTR(r), OleDbType.VarChar, 30)
            oCmd.Parameters.Add("수량" & PSTR(r), OleDbType.Decimal)
            oCmd.Parameters.Add("단가" & PSTR(r), OleDbType.Decimal)
            oCmd.Parameters.Add("공급가액" & PSTR(r), OleDbType.Decimal)
            oCmd.Parameters.Add("세액" & PSTR(r), OleDbType.Decimal)
            oCmd.Parameters.Add("비고" & PSTR(r), OleDbType.VarChar, 4)
        Next
        oCmd.Parameters.Add("발행상태", OleDbType.VarChar)
        oCmd.Parameters.Add("폐업신고일자", OleDbType.VarChar)
        oCmd.Parameters.Add("등록", OleDbType.Integer)
        oCmd.Parameters.Add("발행여부", OleDbType.VarChar)
        oCmd.Parameters.Add("백마진", OleDbType.VarChar)
        ' Entries below have no column in the insert and follow the bound ones, since the
        ' provider binds parameters by position.
        oCmd.Parameters.Add("VAT", OleDbType.Integer)
        oCmd.Parameters.Add("예비", OleDbType.VarChar, 255)
        For r = 1 To 4
            oCmd.Parameters.Add("월" & PSTR(r), OleDbType.VarChar, 10)
        Next
        oCmd.Parameters.Add("전산코드", OleDbType.VarChar, 255)

        ' Company number passed to sv공급자대체 for the three status fields below.
        sVAT = config.svCOMPNO

        oCmd.Parameters("VAT거래처코드").Value = vat거래처코드
        oCmd.Parameters("VAT").Value = ibd.VAT
        oCmd.Parameters("전산코드").Value = ""
        oCmd.Parameters("작성일자").Value = ibd.입금일자4자리DOT
        oCmd.Parameters("전표번호").Value = ibd.dNo
        oCmd.Parameters("월").Value = ibd.입금일자4자리DOT
        oCmd.Parameters("고객코드").Value = ibd.V고객코드
        ' The selector is the constant 3, so the first branch is always taken and 영수청구 is always
        ' 1.
        Select Case 3
            Case 1, 3, 22
                oCmd.Parameters("영수청구").Value = 1
            Case 2, 4, 23
                oCmd.Parameters("영수청구").Value = 2
        End Select
        oCmd.Parameters("공급가액").Value = m_공급가합계
        oCmd.Parameters("세액").Value = m_세액합계
        oCmd.Parameters("과세").Value = ""
        oCmd.Parameters("발행사업자번호").Value = ""
        oCmd.Parameters("예비").Value = ""
        oCmd.Parameters("등록").Value = 0
        oCmd.Parameters("상호").Value = read거래처정보(enS20)
        oCmd.Parameters("성명").Value = vat거래처코드 '관련 코드
        oCmd.Parameters("업태").Value = read거래처정보(enS90)
        oCmd.Parameters("품목").Value = read거래처정보(enS100)
        oCmd.Parameters("주소").Value = read거래처정보(enS75)
        oCmd.Parameters("전자메일").Value = read거래처정보(enS190)
        oCmd.Parameters("종전코드").Value = 1
        oCmd.Parameters("비고").Value = ""
        ' prtSUBS limits the text to a start position and length: 20 characters here and 40 for
        ' 공란수.
        oCmd.Parameters("적요").Value = prtSUBS(read거래처정보(enRKTP07), 1, 20)
        oCmd.Parameters("공란수").Value = prtSUBS(read거래처정보(enRKTP08), 1, 40)
        oCmd.Parameters("사업자").Value = ""
        oCmd.Parameters("주민등록").Value = ""
        oCmd.Parameters("합계").Value = ""
        oCmd.Parameters("현금").Value = ""
        oCmd.Parameters("발행상태").Value = sv공급자대체("", "", sVAT, False, 0)
        oCmd.Parameters("폐업신고일자").Value = sv공급자대체("", "", sVAT, False, 0)
        oCmd.Parameters("외상미수").Value = ""
        oCmd.Parameters("발행여부").Value = ""
        oCmd.Parameters("백마진").Value = ""


        '소계 라인  - 실제 건수는 4건이내 이므로 소계 Row및 공란 Row는 아무리해도 하나를 초과하지 못함 단 품명은 소계 라인에 들어갈 수 있게....
        '--------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------
        For r = 1 To 1

            ' Slot 1 carries the whole slip as one summary line, with the first item name tagged
            ' as representative, zero quantity and price, and the full totals.
            oCmd.Parameters("월" & PSTR(r)).Value = ibd.입금일자4자리DOT
            oCmd.Parameters("품목" & PSTR(r)).Value = ibe(0) & "(품명대표임)"
            oCmd.Parameters("규격" & PSTR(r)).Value = ""
            oCmd.Parameters("수량" & PSTR(r)).Value = 0
            oCmd.Parameters("단가" & PSTR(r)).Value = 0
            oCmd.Parameters("공급가액" & PSTR(r)).Value = m_공급가합계
            oCmd.Parameters("세액" & PSTR(r)).Value = m_세액합계
            oCmd.Parameters("비고" & PSTR(r)).Value = ""

        Next
        For r = 2 To 4
            ' Slots 2 to 4 are blanked with empty text and zero amounts so every column in the
            ' insert receives a value.
            oCmd.Parameters("월" & PSTR(r)).Value = ""
            oCmd.Parameters("품목" & PSTR(r)).Value = ""
            oCmd.Parameters("규격" & PSTR(r)).Value = ""
            oCmd.Parameters("수량" & PSTR(r)).Value = 0
            oCmd.Parameters("단가" & PSTR(r)).Value = 0
            oCmd.Parameters("공급가액" & PSTR(r)).Value = 0
            oCmd.Parameters("세액" & PSTR(r)).Value = 0
            oCmd.Parameters("비고" & PSTR(r)).Value = ""

        Next

        ' With the example above this is 3000 + 300 = 3300.
        oCmd.Parameters("합계").Value = m_공급가합계 + m_세액합계
        oCmd.Parameters("현금").Value = 0
        oCmd.Parameters("수표").Value = 0
        oCmd.Parameters("어음").Value = 0
        oCmd.Parameters("발행여부").Value = sv공급자대체("", "", sVAT, True, 0)

        ' [단계 2] 신규 입력
        '--------------------------------------------------------------------------------
        Try
            oCmd.CommandText = "insert into VAT매출 (VAT거래처코드,작성일자,전표번호,고객코드,영수청구,공급가액,세액,과세" &
                               ",상호,성명,업태,품목,주소,전자메일,종전코드" &
                               ",비고,적요,공란수,사업자,주민등록,합계,현금,수표,어음,외상미수" &
                               ",발행사업자번호,월,품목1,규격1,수량1,단가1,공급가액1,세액1,비고1" &
                               ",품목2,규격2,수량2,단가2,공급가액2,세액2,비고2" &
                               ",품목3,규격3,수량3,단가3,공급가액3,세액3,비고3" &
                               ",품목4,규격4,수량4,단가4,공급가액4,세액4,비고4" &
                               ",발행상태,폐업신고일자,등록,발행여부,백마진) values" &
                               "(@VAT거래처코드,@작성일자,@전표번호,@고객코드,@영수청구,@공급가액,@세액,@과세" &
                               ",@상호,@성명,@업태,@품목,@주소,@전자메일,@종전코드" &
                               ",@비고,@적요,@공란수,@사업자,@주민등록,@합계,@현금,@수표,@어음,@외상미수" &
                               ",@발행사업자번호,@월,@품목1,@규격1,@수량1,@단가1,@공급가액1,@세액1,@비고1" &
                               ",@품목2,@규격2,@수량2,@단가2,@공급가액2,@세액2,@비고2" &
                               ",@품목3,@규격3,@수량3,@단가3,@공급가액3,@세액3,@비고3" &
                               ",@품목4,@규격4,@수량4,@단가4,@공급가액4,@세액4,@비고4" &
                               ",@발행상태,@폐업신고일자,@등록,@발행여부,@백마진)"

            ' Runs the insert with the parameters built above.
            oCmd.ExecuteNonQuery()
            ' @@Identity gives the last identity value generated on this connection, which is the
            ' key of the row just inserted.
            oCmd.CommandText = "Select @@Identity"
            ' Storing the new key in ibd.VAT means a later call for the same slip finds this row
            ' in the duplicate check and stops there.
            ibd.VAT = CInt(oCmd.ExecuteScalar)
        Catch ex As Exception
            ' Any insert or identity failure ends here with the provider's message. ibd.VAT keeps
            ' its earlier value.
            ibm = "전자계산서 저장 오류: " & ex.Message
            Return False
        End Try

        ibm = "전자계산서 저장 성공- (" & read거래처정보(enS20) & ",VAT번호:" _
                      & ibd.입금일자4자리DOT & "-" & ibd.VAT


        ' The log is written only after a successful save, keyed by the new VAT number.
        Call prtLog(dbcon, "전자계산서발행", CStr(ibd.VAT), False)

        Return True
    End Function

End Class
