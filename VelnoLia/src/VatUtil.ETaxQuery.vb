Imports System.Data.OleDb
Imports System.Net.Sockets
Imports VelnoLia.UTIL
Imports VelnoLia.SQL
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.Render


Partial Module VatUtil

    ''' <summary>
    ''' Looks up a rejection code in the table below by comparing drLEFT of each entry and of the
    ''' input at length 6. The first match in table order wins, and the whole entry is returned with
    ''' its code prefix and colon, as in "900115:인증서가 만료되었습니다". When nothing matches, the input
    ''' comes back unchanged.
    ''' </summary>
    Public Function eTax반려메시지(ByVal c에러코드 As String) As String
        Dim i As Integer

        Dim aa() As String = {"900000:전자서명 오류", _
    "900001:사업자등록상태 이상", _
    "900002:사업자등록상태 확인 실패", _
    "900003:공인인증서 사업자번호와 단위사업자번호가 상이", _
    "900004:공인인증서 사업자번호와 실사용자 사업자번호가 상이", _
    "900102:전송시간 이상", _
    "900103:해시문자열이 올바르지 않음", _
    "900105:전자서명 검증시스템 에러", _
    "900110:인증서가 폐지되었거나 사용이 제한되었습니다", _
    "900115:인증서가 만료되었습니다", _
    "745400000:전자세금계산서 데이터 형식 오류", _
    "745500000:전자세금계산서 데이터가 존재하지 않음", _
    "745200000:이미 전송이 완료된 전자세금계산서 데이터", _
    "755301001:이미 취소처리가 완료된 전자세금계산서 데이터", _
    "902000000:단위사업자번호검증실패"}

        For i = 0 To aa.Length - 1
            If drLEFT(aa(i), 6) = drLEFT(c에러코드, 6) Then Return aa(i)
        Next

        Return c에러코드
    End Function

    Public Function eTax에러메시지(ByVal c에러코드 As String) As String
        Dim i As Integer

        ' Same lookup as the rejection table, but matched on drLEFT at length 3. ESV appears
        ' twice, so the earlier "전자서명 확인 실패" entry is always the one returned for an ESV code.
        Dim aa() As String = {"CSE:암호화 에러", _
    "DEC:복호화 에러", _
    "ERV:전자문서양식 검증실패", _
    "ERM:에러메시지 output 생성 에러", _
    "ESE:전자서명 에러", _
    "ESV:전자서명 확인 실패", _
    "EMT:메일전송 에러 (공급자 이메일 주소 잘못 기입등)", _
    "DBE:DataBase Error", _
    "ESR:전자서명값 조회서버로부터 값 수신 에러", _
    "ESV:전자서명값 검증 에러", _
    "EEE:기타에러", _
    "EID:수신자 사업자번호 오류", _
    "MEM:메일전자송 에러", _
    "HTM:HTML 생성 오류", _
    "PDF:PDF 생성 에러", _
    "DAT:거래일자 오류", _
    "EMC:중복이메일 계산서번호 에러", _
    "EMS:중복 메시지 ID 에러", _
    "JSN:계산서데이터 파싱 에러", _
    "VAL:계산서데이터 유효성 검증 에러", _
    "XML:XML데이터 변환 에러"}

        For i = 0 To aa.Length - 1
            If drLEFT(aa(i), 3) = drLEFT(c에러코드, 3) Then Return aa(i)
        Next

        Return c에러코드
    End Function

    Public Function eTax메시지타입(ByVal c타입코드 As String) As String
        Dim i As Integer

        Dim aa() As String = {"INF:정보메시지", _
    "WAN:경고메시지", _
    "ERR:에러메시지"}

        For i = 0 To aa.Length - 1
            ' Unlike the two lookups above, this returns SUBS of the entry from position 5 rather
            ' than the whole entry.
            If drLEFT(aa(i), 3) = drLEFT(c타입코드, 3) Then Return SUBS(aa(i), 5, 10000000)
        Next

        Return c타입코드
    End Function
  
#Region "전자세금계산서-계산서조회Swap매입매출"
    ' ******************************************************************************************************************************************************************
    ' 함  수  명 : P계산서인쇄
    ' 작성  일자 : 2013년10월20일
    ' *************************************************************************************************************************************************************

    Public Sub P계산서인쇄(ByVal fps As FarPoint.Win.Spread.SheetView, _
                           ByVal f As fp유틸, ByVal is매입 As Boolean, Optional is개별환경적용 As Boolean = False, _
                           Optional is미리보기 As Boolean = True, Optional is공급자란인쇄 As Boolean = True, _
                           Optional is도장인쇄 As Boolean = True)

        If cfgFS_CD_MENU = 1 Then cfgFS_CD_MENU = 11

        If cfgFS_CD_MENU = 1 Then
            Dim frm As New frmSPR(fps)
            With frm
                .f = f
                .F인쇄()
                .Dispose()
            End With
        Else
            ' The flags and font are all assigned before F세금인쇄 runs. The form is disposed as soon
            ' as that call returns, so each form lives for one print only.
            Dim frm As New frmSPACE(fps)
            With frm
                .f = f
                .is매입 = is매입
                .is개별환경적용 = is개별환경적용
                .is미리보기 = is미리보기
                .is공급자란인쇄 = is공급자란인쇄
                .is도장인쇄 = is도장인쇄
                .F폰트(cfg세금인쇄.폰트)
                .F세금인쇄()
                .Dispose()
            End With
        End If
    End Sub

    ' ******************************************************************************************************************************************************************
    ' 함  수  명 : P계산서모든사업자
    ' 작성  일자 : 2013년10월20일
    ' *************************************************************************************************************************************************************
    Public Function P계산서모든사업자(ByVal MDAY1 As String, ByVal MDAY2 As String) As ArrayList
        Dim al사용사업자 As New ArrayList
        Dim ds계산서 As DataSet
    End Function

#End Region


    ' ******************************************************************************************************************************************************************
    ' 함  수  명 : F전자계산서조회
    ' 역      할 : 계산서를 조회한당
    ' 작성  일자 : 2012년10월18일
    ' *************************************************************************************************************************************************************
    Public Sub F전자계산서조회(ByVal is공급자 As Boolean, ByVal eTAX_SEQ As Integer, ByVal eTAX_WAY As Integer)
        Dim c계산서번호 As String
        Dim c사업자번호 As String

        c계산서번호 = ""

        ' A sequence of 0 never reaches the server lookup. The user gets the same message used for
        ' every case where the invoice cannot be shown.
        If eTAX_SEQ = 0 Then
            SIGN("계산서를 확인할수 없습니다", 2)
            Exit Sub
        End If

        Dim dt계산서 As New DataTable
        ' The record is always read through the sync connection when eTAX_WAY is 1, and through
        ' the old connection for any other value. An empty table, whether from no row or a failed
        ' query, ends the routine without a message.
        dt계산서 = P전자계산서SEQ레코드(eTAX_SEQ, eTAX_WAY, True)
        If dt계산서.Rows.Count <= 0 Then Exit Sub

        Dim dr계산서 As DataRowView = dt계산서.DefaultView(0)
        Dim c상태 As String
        Dim c삭제여부 As String

        c상태 = P전자계산서상태(NullToStr(dr계산서("eTAX_STA")), False)
        ' eTAX_DAT is used in two ways. The value "Y" blocks viewing, and any other value is sent
        ' on as the eTAX query value or the first path segment of the browser address.
        c삭제여부 = NullToStr(dr계산서("eTAX_DAT"))

        ' The viewer side decides both the type code and whose business number goes into the
        ' address. The supplier view sends "SU" with BUS_NO2, and the buyer view sends "BY" with
        ' BUS_NO1.
        If is공급자 Then
            c계산서번호 = "SU"
            c사업자번호 = NullToStr(dr계산서("BUS_NO2"))
        Else
            c계산서번호 = "BY"
            c사업자번호 = NullToStr(dr계산서("BUS_NO1"))
        End If

        ' A status of e준비 or e에러, as returned by P전자계산서상태, stops viewing. Any other status falls
        ' through to the eTAX_DAT check.
        Select Case c상태
            Case eTax상태.e준비
                SIGN("계산서를 확인할수 없습니다", 2)
                Exit Sub
            Case eTax상태.e에러
                SIGN("계산서를 확인할수 없습니다", 2)
                Exit Sub
        End Select

        If c삭제여부 = "Y" Then
            SIGN("계산서를 확인할수 없습니다", 2)
            Exit Sub
        End If

        ' eTAX_WAY 0 opens the in-application InterNet viewer with a query string. Every other
        ' value starts an external browser process with an address built from eTAX_DAT and the
        ' trimmed business number.
        If eTAX_WAY = 0 Then
            Dim Pt전자계산서조회 As New InterNet("http://203.0.113.101/bill/etaxview.asp?BUS_NO=" _
                                                & c사업자번호.Trim _
                                                & "&eTAX=" & c삭제여부 & "&TYPE=" & c계산서번호)
            Pt전자계산서조회.Show()
        Else
            System.Diagnostics.Process.Start("chrome.exe", "http://203.0.113.101/bill/etaxbill.asp?data=" _
                                             & c삭제여부 _
                                             & "/" & c사업자번호.Trim)

        End If

        dr계산서 = Nothing

    End Sub

    ' ******************************************************************************************************************************************************************
    ' 함  수  명 : P전자계산서SEQ레코드
    ' 역      할 : 계산서번호로 조회된 레코드
    ' 작성  일자 : 2012년10월18일
    ' *************************************************************************************************************************************************************
    Public Function P전자계산서SEQ레코드(ByVal eTAX_SEQ As Integer, ByVal eTAX_WAY As Integer, _
                                        Optional ByVal is싱크서버 As Boolean = True) As DataTable

        P전자계산서SEQ레코드 = New DataTable
        Dim c_sql As String = ""


        Dim da전자계산서 As OleDbDataAdapter
        Dim ConnServer As System.Data.OleDb.OleDbConnection

        ' Connection choice depends on eTAX_WAY. Way 1 uses the sync or the new tax host depending
        ' on is싱크서버, and every other way uses the old host.
        Select Case eTAX_WAY
            Case 1
                If is싱크서버 Then
                    ConnServer = New System.Data.OleDb.OleDbConnection(HostTax싱크ConnStr)

                Else

                    ConnServer = New System.Data.OleDb.OleDbConnection(HostTaxNewConnStr)
                End If

            Case Else
                ConnServer = New System.Data.OleDb.OleDbConnection(HostTaxOldConnStr)

        End Select


        ' A sequence of 0 returns the empty table created above, so callers can always test
        ' Rows.Count rather than checking for Nothing.
        If eTAX_SEQ = 0 Then Exit Function

        ' eTAX_SEQ is an Integer, so the concatenated text can only hold digits and an optional
        ' sign.
        c_sql = "SELECT * FROM NTS계산서  WHERE eTAX_SEQ=" & CStr(eTAX_SEQ)

        da전자계산서 = New OleDbDataAdapter(c_sql, ConnServer)

        Try
            ' Fill opens the closed connection and closes it again afterwards, so no explicit Open
            ' or Close is needed here.
            da전자계산서.Fill(P전자계산서SEQ레코드)

        Catch ex As Exception
            F에러리포트("P전자계산서조회중에러" & ex.Message, "P전자계산서SEQ레코드", False)
            ' After the error report, the function returns the table as it stood when the failure
            ' happened.
            Exit Function

        End Try

    End Function


    ' ******************************************************************************************************************************************************************
    ' 함  수  명 : P전자계산서SYNC
    ' 역      할 : 서버의 정보를 로컬DB로 업데이트
    ' 작성  일자 : 2012년10월18일
    ' *************************************************************************************************************************************************************
    Public Function P전자계산서SYNC(ByVal ParaConn As System.Data.OleDb.OleDbConnection, ByVal MDAY1 As String, _
                                    ByVal MDAY2 As String, ByVal al사용사업자 As ArrayList, _
                                    ByVal is전자신고예정포함 As Boolean) As Boolean

        ' Without a host or a network connection, nothing is queried and the result is False. An
        ' empty business list, just below, also returns False through Exit Function.
        If is호스트OK = False Then Return False
        If IsNetworkConnected() = False Then Return False

        Dim da계산서 As OleDbDataAdapter
        Dim c_sql As String = ""                'SQL문자열
        Dim c_MDAY As String = ""
        Dim i As Integer
        Dim c사업자 As String = ""
        Dim c조건 As String = ""
        Dim isSINGLE As Boolean
        Dim al파라미터 As New ArrayList

        '계산서리스트를 불러온다
        Dim dt As New DataTable

        If al사용사업자.Count = 0 Then Exit Function

        ' A single business is filtered with "=?", and c사업자 holds its bare number. Several
        ' businesses use an IN list instead. For businesses A and B, c사업자 becomes "'A','B'", the
        ' placeholders become "?,?" and the parameters become YEAR4(MDAY1), A, B.
        If al사용사업자.Count = 1 Then
            isSINGLE = True
            c사업자 = CStr(al사용사업자(0))
            c조건 = STRT(CStr(al사용사업자(0)), "", "")
            al파라미터.Add(YEAR4(MDAY1))
            al파라미터.Add(c사업자)
            ' XDB "O" reads table 계산서, filtering on SUP_PUB and SUP_BUS. Any other XDB value reads
            ' 세금계산서, filtering on the first eight characters of CREE_DAT and on BUS_NO1.
            If XDB = "O" Then
                c_sql = "SELECT eTAX_SEQ,SAL_TAX,SUP_VAT,BUS_NO2,PUB_DAT1 FROM 계산서 T1 " & _
                    "WHERE T1.SUP_PUB>=? AND " & _
                    "SUP_BUS=?"

            Else
                c_sql = "SELECT eTAX_SEQ,SAL_TAX,SUP_VAT,BUS_NO2,PUB_DAT1 FROM 세금계산서 T1 " & _
                    "WHERE LEFT(T1.CREE_DAT,8)>=? AND " & _
                    "BUS_NO1=?"
            End If
        Else
            isSINGLE = False
            Dim c자리표시 As String = ""
            al파라미터.Add(YEAR4(MDAY1))

            For i = 0 To al사용사업자.Count - 1
                If i = al사용사업자.Count - 1 Then
                    c사업자 = c사업자 & "'" & al사용사업자(i) & "'"
                    c조건 = c조건 & "'" & STRT(CStr(al사용사업자(i)), "", "") & "'"
                    c자리표시 = c자리표시 & "?"
                Else
                    c사업자 = c사업자 & "'" & al사용사업자(i) & "',"
                    c조건 = c조건 & "'" & STRT(CStr(al사용사업자(i)), "", "") & "',"
                    c자리표시 = c자리표시 & "?,"
                End If
                al파라미터.Add(CStr(al사용사업자(i)))

            Next

            If XDB = "O" Then
                c_sql = "SELECT eTAX_SEQ,SAL_TAX,SUP_VAT,BUS_NO2,PUB_DAT1 FROM 계산서 T1 " & _
                    "WHERE T1.SUP_PUB>=? AND " & _
                    "SUP_BUS IN (" & c자리표시 & ")"

            Else
                c_sql = "SELECT eTAX_SEQ,SAL_TAX,SUP_VAT,BUS_NO2,PUB_DAT1 FROM 세금계산서 T1 " & _
                    "WHERE LEFT(T1.CREE_DAT,8)>=? AND " & _
                    "BUS_NO1 IN (" & c자리표시 & ")"
            End If
        End If
     
        ' This clause is appended after the business filter, so its YEAR4(MDAY2) parameter must
        ' also be added last. OLE DB binds "?" placeholders by position, and the "@p" names are
        ' ignored.
        If is전자신고예정포함 = False Then
            c_sql = c_sql & " AND (PUB_DAT1 IS NULL OR PUB_DAT1<=?)"
            al파라미터.Add(YEAR4(MDAY2))
        End If

        '해당사업자에 대한 계산서를 모두 로드한다
        da계산서 = New OleDbDataAdapter(c_sql, ParaConn)
        For i = 0 To al파라미터.Count - 1
            da계산서.SelectCommand.Parameters.AddWithValue("@p" & CStr(i), al파라미터(i))
        Next

        Try
            da계산서.Fill(dt)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ddd")
            Exit Function
        End Try

        ' Only the first column of the first row, eTAX_SEQ, is examined. A zero there returns
        ' False, while a positive value hands the period, the single/multiple flag and both quoted
        ' business lists to aplt.
        If dt.Rows.Count = 0 OrElse dt.Rows(0)(0) = 0 Then
            Return False
        End If

        If dt.Rows(0)(0) > 0 Then
            Call aplt(ParaConn, MDAY1, MDAY2, isSINGLE, c사업자, c조건, is전자신고예정포함)
        End If

        ' A negative first eTAX_SEQ still reaches this line and returns True without calling aplt.
        Return True

    End Function

End Module
