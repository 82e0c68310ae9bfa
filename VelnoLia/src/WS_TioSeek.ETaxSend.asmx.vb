Imports System.Web.Services
Imports System.Data.OleDb

Partial Public Class WS_TioSeek
    Inherits System.Web.Services.WebService

    ''' <summary>
    ''' Reads a tab-separated key whose fixed positions carry the log key, issue date, serial
    ''' number, customer, supplier and account codes, issue mode, type flags, item name,
    ''' multi-supplier id, supplier choice and receiver address; it builds a one-row invoice in
    ''' vbGrdB from the item rows in vbGrdA, checks it, records it and then sends it or changes
    ''' its status. Each failure returns a message string at once, and the other results come
    ''' back as plain messages too.
    ''' </summary>
    <WebMethod()> Public Function ETAX_Send(ByVal key As String) As String
        ' Fields are read by fixed index 0 to 12, so the caller must keep this tab order. The
        ' issue date, serial number, codes and flags are stored in class fields that the
        ' helper routines called later share.
        Dim k As String() = drSPLIT(key, vbTab, 20, 1000)
        Dim log_key As String = k(0)
        s발행일자 = k(1)
        일련번호 = CInt(drVAL(k(2), True))
        i거래처번호 = CInt(drVAL(k(3), True))
        i공급자번호 = CInt(drVAL(k(4), True))
        i계정과목 = CInt(drVAL(k(5), True))
        s역발행부분 = k(6)
        i작성일자 = CInt(drVAL(k(7), True))
        s발행구분 = k(8)
        s물품명 = k(9)
        ' Only the first line of field 10 is kept, and it is later matched against column 1 of
        ' each multi-supplier entry.
        Dim 복수공급자번호 As Object = drSPLIT(k(10), vbLf, 2, 1000)(0)
        s공급자선택 = k(11)
        s공급받는자주소 = k(12)

        Select Case s역발행부분
            Case "정"
                sv정발행 = True
            Case "역"
                sv역발행 = True
        End Select

        sv물품명 = s물품명

        ' The first character of s발행구분 picks the mode: "D" sets bv해제 and anything else sets
        ' bv변경.
        If SUBS(s발행구분, 1, 1) = "D" Then
            bv해제 = True
        Else
            bv변경 = True
        End If

        ' The second character picks the tax class: "J" sets bv면세구분, "Y" sets bv영세구분, and any
        ' other value sets bv과세구분.
        Select Case SUBS(s발행구분, 2, 1)
            Case "J"
                bv면세구분 = True
            Case "Y"
                bv영세구분 = True
            Case Else
                bv과세구분 = True
        End Select

        Dim _Myds따옴표 As String = ""
        Dim s공급자번호 As String = ""
        Dim s접속ID As String = ""
        Dim ErrMsg As String = ""
        Dim s암호 As String = ""
        '로그인정보입력
        Dim MyWebService_ConnInfo As New WS_EOrder
        ' Resolves the log key into a connection string, login ID and password. These fill
        ' wsEnv, which every later database call goes through.
        _Myds따옴표 = MyWebService_ConnInfo.UserKeyConStr_With_Log(log_key, s공급자번호, s접속ID, s암호, "WS_Cfps.vb - ETAX_Send")
        wsEnv.ConnStr = _Myds따옴표
        wsEnv.xID = s접속ID
        wsEnv.xPASSWORD = s암호
        wsEnv.ini = New Dr_ini_Web
        wsEnv.Conn = New OleDbConnection(wsEnv.ConnStr)
        wsEnv.ParamConn = wsEnv.Conn
        ' The connection is opened here, so the reads below and the recording and sending
        ' calls all use this one open connection.
        wsEnv.Conn.Open()
        Try

        wsEnv.GEJONG_READ(wsEnv.Conn)
        ErrMsg = wsEnv.ini.F공통처리초기화읽기(wsEnv)
        ' A non-empty message from the common initialisation stops the call before any
        ' configuration or grid work.
        If ErrMsg <> "" Then Return ErrMsg

        wsEnv.LoadCfg(False)

        ' Supplier entry 0 is the default. It is replaced only when an entry's column 1 equals
        ' the id taken from field 10.
        wsEnv.복수공급자 = 0
        F복수공급자배열작성(wsEnv)
        For xi = 0 To wsEnv.xl복수공급자.Count - 1
            If 복수공급자번호 = wsEnv.xl복수공급자(xi)(1) Then
                wsEnv.복수공급자 = xi
                Exit For
            End If
        Next

        Dim nf2 As Int32 = i거래처번호
        ' For account codes 22, 23, 28 and 31 with a positive supplier number, the
        ' counterparty is the supplier rather than the customer. Every later GuraeReadFast
        ' lookup uses nf2.
        If i공급자번호 > 0 And (i계정과목 = 22 Or i계정과목 = 23 Or i계정과목 = 28 Or i계정과목 = 31) Then   '//매출 매입
            nf2 = i공급자번호
        End If

        Dim s담당자메일주소 As String = ""
        ' The trade name and work date of the nf2 record feed the presence checks below.
        Dim s거래처상호 As String = CStr(GuraeReadFast(wsEnv.Conn, "상호1", nf2, False, False))
        Dim i거래처_작업일자 As String = CStr(GuraeReadFast(wsEnv.Conn, "작업일자", nf2, False, False))
        Dim ErrRowCol As String = s공급자선택
        Dim arr() As String = drSPLIT(ErrRowCol, vbTab, 10, 1000)

        '//거래처메일주소는 사이즈제한을 빼야한다.
        s담당자메일주소 = arr(3)

        ' Stops unless the main supplier's business number is at least 12 characters after
        ' trimming and the counterparty trade name is non-empty.
        If sv공급자대체(wsEnv, "사업자번호", "", "", False, 0).Trim.Length < 12 Or s거래처상호.Trim.Length = 0 Then
            Return "공급자주소가 없습니다. " & vbCrLf
        End If

        ' Both the supplier's trade name and the counterparty's work date must be non-empty.
        If sv공급자대체(wsEnv, "상호", "", "", False, 0).Trim.Length = 0 Or i거래처_작업일자.Trim.Length = 0 Then
            Return "거래처주소가 없습니다. " & vbCrLf
        End If

        ' Both the supplier's mail address and the contact address from field 3 of the
        ' supplier choice must pass EmailAddressCheck.
        If EmailAddressCheck(sv공급자대체(wsEnv, "메일주소", "", "", False, 0), False) = False Or EmailAddressCheck(s담당자메일주소, False) = False Then
            Return "전송 메일주소에 문제가 있습니다."
        End If

        sv발행메모초기화("", 0, -1, "")

        ' The condition reduces to bv변경 or sv정발행. In those cases sv공급자입력 must succeed, or the
        ' call ends with a message.
        If bv변경 Or (Not bv변경 And sv정발행) Then
            If sv공급자입력() = False Then
                Return "역발행할 수 없는 공급자 입니다."
            End If
        End If
        ' Account codes 1 and 2 force the zero-rate flag, which later sets 과세구분 to "03".
        If i계정과목 = 1 Or i계정과목 = 2 Then
            bv영세구분 = True
        End If

        sv거래처전체금액 = 0 : sv거래처전체금액_세액 = 0
        ' Only grid rows with a positive 순번 count toward the totals. The other rows are
        ' skipped both here and in the loops below.
        For xi = 0 To vbGrdA.RowCount - 1
            If CDbl(vbGrdA.Cells(xi, vbGrdA.Pos("순번")).Value) > 0 Then
                sv거래처전체금액 += drVAL(vbGrdA.Cells(xi, vbGrdA.Pos("금액")).Text, True)
                sv거래처전체금액_세액 += drVAL(vbGrdA.Cells(xi, vbGrdA.Pos("세액")).Text, True)
            End If
        Next

        ' A non-zero tax total always selects sv생성방법. With zero tax, the eighth character of
        ' s발행구분 chooses between the zero-rate, exempt and default methods.
        If sv거래처전체금액_세액 <> 0 Then
            sv생성방법 = True
        Else
            Select Case SUBS(s발행구분, 8, 1)
                Case "Y"
                    sv영세율 = True
                Case "J"
                    sv면세 = True
                Case Else
                    sv생성방법 = True
            End Select
        End If

        Dim i과세유형 As Int32 = -1
        Dim 물품명 As String = ""
        '//그리드 구성
        vbGrdB.RowCount = 0
        ' Each counted row becomes one 10-field entry (date, name, unit, quantity, price,
        ' amount, tax, spec, tax class). Every row is kept here, not only four, and the list
        ' is passed to recording and sending.
        Dim items As New ArrayList  '//상단 그리드의 값입니다.  정확히 그 값을 확정짓는 것입니다.

        Dim 순번 As Int32 = 0
        Dim br As Int32 = 0
        Dim 금액 As Decimal
        Dim 세액 As Decimal

        ' Forward issues that are not zero-rate, and every bv변경 call, get per-item columns 1
        ' to 4. Otherwise a single summary line is written with 금액D and 세액D.
        If (sv정발행 AndAlso Not sv영세율) OrElse bv변경 Then
            '//최대4줄
            Dim 품목수 As Int32 = 0
            Dim 나머지금액 As Decimal = 0
            Dim 나머지세액 As Decimal = 0
            Dim 외품목명 As String = ""
            Dim 품목명 As String = ""
            Dim 규격 As String = ""
            Dim 분류코드 As String = ""

            For xi = 0 To vbGrdA.RowCount - 1
                순번 = CInt(vbGrdA.Cells(xi, vbGrdA.Pos("순번")).Value)
                If 순번 > 0 Then
                    품목수 += 1
                    ' With the item-code setting equal to 1, an item whose classification code
                    ' is non-empty gets the name "품명 code spec" and a blank spec. Otherwise
                    ' the grid's name and spec are used.
                    If wsEnv.cfg숫자("전자계산서", "품목코드", "") = 1 Then
                        분류코드 = drLEFT(CStr(ItemReadFast(wsEnv.Conn, "분류코드", 순번, False, False)), 2)
                        If 분류코드.Trim.Length > 0 Then
                            품목명 = ItemReadFast(wsEnv.Conn, "품명", 순번, False, False) & " " & 분류코드 & " " & vbGrdA.Cells(xi, vbGrdA.Pos("규격")).Value
                            규격 = " "
                        Else
                            품목명 = vbGrdA.Cells(xi, vbGrdA.Pos("물품명")).Value
                            규격 = vbGrdA.Cells(xi, vbGrdA.Pos("규격")).Value
                        End If
                    Else
                        품목명 = vbGrdA.Cells(xi, vbGrdA.Pos("물품명")).Value
                        규격 = vbGrdA.Cells(xi, vbGrdA.Pos("규격")).Value
                    End If

                    items.Add(New Object() {0, YEAR4(s발행일자), 품목명, vbGrdA.Cells(xi, vbGrdA.Pos("단위")).Value,
                                            drVAL(vbGrdA.Cells(xi, vbGrdA.Pos("수량")).Value, True),
                                            drVAL(vbGrdA.Cells(xi, vbGrdA.Pos("단가")).Value, True),
                                            drVAL(vbGrdA.Cells(xi, vbGrdA.Pos("금액")).Value, True),
                                            drVAL(vbGrdA.Cells(xi, vbGrdA.Pos("세액")).Value, True),
                                            규격, ItemReadFast(wsEnv.Conn, "과세구분", 순번, False, False)})

                    ' From the fourth counted row on, amounts and tax go into the remainder,
                    ' and the fourth row's name becomes the overflow label.
                    If 품목수 >= 4 Then
                        나머지금액 += drVAL(vbGrdA.Cells(xi, vbGrdA.Pos("금액")).Value, True)
                        나머지세액 += drVAL(vbGrdA.Cells(xi, vbGrdA.Pos("세액")).Value, True)
                        ' The overflow label is taken from the fourth counted row only.
                        If 품목수 = 4 Then
                            외품목명 = vbGrdA.Cells(xi, vbGrdA.Pos("물품명")).Value
                        End If
                    ElseIf vbGrdB.RowCount = 0 Then
                        품목수 = 1
                        ' The first counted row creates the single output row at br 0. The tax
                        ' type is taken from that first item only.
                        vbGrdB.RowCount += 1
                        br = vbGrdB.RowCount - 1
                        If i과세유형 = -1 Then
                            i과세유형 = CInt(ItemReadFast(wsEnv.Conn, "과세구분", 순번, False, False))
                        End If
                    End If

                    ' Rows 1 to 4 fill slot N of the same output row. An empty quantity or
                    ' price is shown for zero values.
                    If 품목수 <= 4 Then
                        vbGrdB.Cells(br, vbGrdB.Pos("일자" & PSTR(품목수))).Value = YEAR4(s발행일자)
                        vbGrdB.Cells(br, vbGrdB.Pos("품목" & PSTR(품목수))).Value = vbGrdA.Cells(xi, vbGrdA.Pos("물품명")).Value
                        vbGrdB.Cells(br, vbGrdB.Pos("규격" & PSTR(품목수))).Value = vbGrdA.Cells(xi, vbGrdA.Pos("규격")).Value
                        If drVAL(vbGrdA.Cells(xi, vbGrdA.Pos("수량")).Value, True) = 0 Then
                            vbGrdB.Cells(br, vbGrdB.Pos("수량" & PSTR(품목수))).Value = ""
                        Else
                            vbGrdB.Cells(br, vbGrdB.Pos("수량" & PSTR(품목수))).Value = vbGrdA.Cells(xi, vbGrdA.Pos("수량")).Value
                        End If
                        If drVAL(vbGrdA.Cells(xi, vbGrdA.Pos("단가")).Value, True) = 0 Then
                            vbGrdB.Cells(br, vbGrdB.Pos("단가" & PSTR(품목수))).Value = ""
                        Else
                            vbGrdB.Cells(br, vbGrdB.Pos("단가" & PSTR(품목수))).Value = vbGrdA.Cells(xi, vbGrdA.Pos("단가")).Value
                        End If
                        vbGrdB.Cells(br, vbGrdB.Pos("금액" & PSTR(품목수))).Value = vbGrdA.Cells(xi, vbGrdA.Pos("금액")).Value
                        vbGrdB.Cells(br, vbGrdB.Pos("세액" & PSTR(품목수))).Value = vbGrdA.Cells(xi, vbGrdA.Pos("세액")).Value
                        ' With the item-code setting equal to 1, the composed name and spec
                        ' replace the grid values that were just written.
                        If wsEnv.cfg숫자("전자계산서", "품목코드", "") = 1 Then
                            vbGrdB.Cells(br, vbGrdB.Pos("품목" & PSTR(품목수))).Value = 품목명
                            vbGrdB.Cells(br, vbGrdB.Pos("규격" & PSTR(품목수))).Value = 규격
                        End If
                    End If
                End If
            Next

            ' With more than four rows, slot 4 is replaced by a summary. Example: six rows
            ' give "name4 외 2건", with amount and tax equal to the sums of rows 4 to 6.
            If 품목수 > 4 Then
                vbGrdB.Cells(br, vbGrdB.Pos("품목4")).Value = 외품목명 & " 외 " & (품목수 - 4) & "건"
                vbGrdB.Cells(br, vbGrdB.Pos("규격4")).Value = ""
                vbGrdB.Cells(br, vbGrdB.Pos("수량4")).Value = ""
                vbGrdB.Cells(br, vbGrdB.Pos("단가4")).Value = ""
                vbGrdB.Cells(br, vbGrdB.Pos("금액4")).Value = wsEnv.TRG(나머지금액, wsEnv.xxPICGUM)
                vbGrdB.Cells(br, vbGrdB.Pos("세액4")).Value = wsEnv.TRG(나머지세액, wsEnv.xxPICGUM)
            End If
        Else
            ' The summary path always uses exactly one output row and rebuilds the totals from
            ' scratch.
            vbGrdB.RowCount = 1 : br = 0
            sv거래처전체금액 = 0 : sv거래처전체금액_세액 = 0
            For xi = 0 To vbGrdA.RowCount - 1
                순번 = CInt(vbGrdA.Cells(xi, vbGrdA.Pos("순번")).Value)
                If 순번 > 0 Then
                    ' The item name is taken from the 규격any column of the first counted row
                    ' only.
                    If 물품명 = "" Then 물품명 = vbGrdA.Cells(xi, vbGrdA.Pos("규격any")).Value   '//첫번째것으로 간주한다.

                    금액 = drVAL(vbGrdA.Cells(xi, vbGrdA.Pos("금액")).Value, True)
                    세액 = drVAL(vbGrdA.Cells(xi, vbGrdA.Pos("세액")).Value, True)
                    sv거래처전체금액 += 금액
                    sv거래처전체금액_세액 += 세액

                    If i과세유형 = -1 Then
                        i과세유형 = CInt(ItemReadFast(wsEnv.Conn, "과세구분", 순번, False, False))
                    End If
                End If
            Next

            '//1행을 채운다
            vbGrdB.Cells(br, vbGrdB.Pos("결과")).Value = YEAR4(s발행일자)
            If sv물품명 <> wsEnv.cfgRead("작성자변경", "", "") Then
                wsEnv.cfg("작성자변경", sv물품명)
            End If

            ' A blank item name in the key falls back to the first item's name followed by
            ' "외".
            If sv물품명.Trim = "" Then
                vbGrdB.Cells(br, vbGrdB.Pos("물품명")).Value = 물품명 & "외"
            Else
                vbGrdB.Cells(br, vbGrdB.Pos("물품명")).Value = sv물품명
            End If

            ' For zero-rate, the gross total is split into supply amount and tax. Example:
            ' 110000 gives 100000 and 10000.
            If sv영세율 = True Then
                If sv거래처전체금액 > 0 Then
                    Dim 정_금액 As Decimal = ROUND(sv거래처전체금액 / 1.1, 0)
                    Dim 부_세액 As Decimal = sv거래처전체금액 - 정_금액
                    vbGrdB.Cells(br, vbGrdB.Pos("금액D")).Value = wsEnv.TRG(정_금액, wsEnv.xxPICGUM)
                    vbGrdB.Cells(br, vbGrdB.Pos("세액D")).Value = wsEnv.TRG(부_세액, wsEnv.xxPICGUM)
                Else
                    ' A negative total is split on its absolute value and the sign is put
                    ' back. Example: -110000 gives -100000 and -10000.
                    Dim 정_금액 As Decimal = ROUND(ABS(sv거래처전체금액) / 1.1, 0) * -1
                    Dim 부_세액 As Decimal = sv거래처전체금액 - 정_금액
                    vbGrdB.Cells(br, vbGrdB.Pos("금액D")).Value = wsEnv.TRG(정_금액, wsEnv.xxPICGUM)
                    vbGrdB.Cells(br, vbGrdB.Pos("세액D")).Value = wsEnv.TRG(부_세액, wsEnv.xxPICGUM)
                End If
            Else
                ' Other cases show the summed amount and tax directly.
                vbGrdB.Cells(br, vbGrdB.Pos("금액D")).Value = wsEnv.TRG(sv거래처전체금액, wsEnv.xxPICGUM)
                vbGrdB.Cells(br, vbGrdB.Pos("세액D")).Value = wsEnv.TRG(sv거래처전체금액_세액, wsEnv.xxPICGUM)
            End If
        End If

        Dim s사업자번호 As String = ""
        Dim s공급자선택2 As String = wsEnv.cfgRead("작성자변경", "", "")
        Dim s종사업장번호 As String = ""

        '//본표 자료 입력"
        br = 0

        ' This is reached only when no vbGrdA row had a positive 순번 in the per-item path, so
        ' no output row was created.
        If vbGrdB.RowCount = 0 Then
            Return "대상건이 없습니다."
        End If

        vbGrdB.Cells(br, vbGrdB.Pos("계산서종류")).Value = True    '//사용
        vbGrdB.Cells(br, vbGrdB.Pos("부가세구분")).Text = s공급자선택2

        Dim i공급받는자번호 As Int32 = 0
        ' The counterparty's multi-supplier index picks which business number is written as
        ' the receiver's. Index 0 is used when nf2 is not positive.
        If nf2 > 0 Then
            i공급받는자번호 = CInt(GuraeReadFast(wsEnv.Conn, "복수공급자", nf2, False, False))
        End If
        vbGrdB.Cells(br, vbGrdB.Pos("공급받는자사업자번호")).Text = sv공급자대체(wsEnv, "사업자번호", "", "", False, i공급받는자번호)
        vbGrdB.Cells(br, vbGrdB.Pos("공급자사업자번호")).Text = sv공급자대체(wsEnv, "사업자번호", "", "", False, 0)        '//본사업자번호
        vbGrdB.Cells(br, vbGrdB.Pos("공급업체")).Text = sv공급자대체(wsEnv, "상호", "", "", False, 0)
        vbGrdB.Cells(br, vbGrdB.Pos("공급자부서")).Text = wsEnv.SV부서
        vbGrdB.Cells(br, vbGrdB.Pos("공급자담당자")).Text = wsEnv.SV담당

        '//거래처 상호
        Dim s공급받는자상호 As String = CStr(GuraeReadFast(wsEnv.Conn, "상호1", nf2, False, False))
        ' The trade name is split at the first space. The first part is shown as the name, and
        ' the second part is read as a number that picks the department branch below.
        Dim varray() As String = drSPLIT(s공급받는자상호, " ", 2, 1000)
        s공급받는자상호 = varray(0)
        Dim s상호_공백 As Int32 = drVAL(varray(1), True)
        ' When the first part is blank, the full stored trade name is used instead.
        If s공급받는자상호.Trim.Length = 0 Then
            vbGrdB.Cells(br, vbGrdB.Pos("공급받는자상호")).Text = CStr(GuraeReadFast(wsEnv.Conn, "상호1", nf2, False, False))
        Else
            vbGrdB.Cells(br, vbGrdB.Pos("공급받는자상호")).Text = s공급받는자상호
        End If

        '//거래처 작성일자
        vbGrdB.Cells(br, vbGrdB.Pos("작성일자")).Text = YEAR4(s발행일자)
        '//거래처 순번
        vbGrdB.Cells(br, vbGrdB.Pos("순번")).Text = CStr(일련번호)

        '//거래처 공급받는자번호
        vbGrdB.Cells(br, vbGrdB.Pos("공급받는자번호")).Text = CStr(nf2)
        '//거래처 대표자
        If GuraeReadFast(wsEnv.Conn, "대표자", nf2, False, False) = "" Then
            vbGrdB.Cells(br, vbGrdB.Pos("공급받는자대표자성명")).Text = CStr(GuraeReadFast(wsEnv.Conn, "대표자", nf2, False, False))
        Else
            vbGrdB.Cells(br, vbGrdB.Pos("공급받는자대표자성명")).Text = CStr(GuraeReadFast(wsEnv.Conn, "대표자", nf2, False, False))
        End If

        '///////////////////////////////////////////////////
        '////공급받는자주소기록//////////////////////////////
        '///////////////////////////////////////////////////
        If sup_addr = "" Then
            ' The receiver address from the key is written only when sup_addr is empty.
            vbGrdB.Cells(br, vbGrdB.Pos("공급받는자주소")).Text = s공급받는자주소
            vbGrdB.Cells(br, vbGrdB.Pos("작성일자")).Text = YEAR4(s발행일자)
        End If

        If s상호_공백 = 0 Then
            vbGrdB.Cells(br, vbGrdB.Pos("공급받는자담당부서명")).Text = CStr(GuraeReadFast(wsEnv.Conn, "담당부서명", nf2, False, False))
        Else
            vbGrdB.Cells(br, vbGrdB.Pos("공급받는자담당부서명")).Text = CStr(GuraeReadFast(wsEnv.Conn, "담당부서명", nf2, False, False))
        End If
        vbGrdB.Cells(br, vbGrdB.Pos("공급받는자담당자성명")).Text = CStr(GuraeReadFast(wsEnv.Conn, "담당자명", nf2, False, False))
        vbGrdB.Cells(br, vbGrdB.Pos("공급받는자E_MAIL주소")).Text = CStr(GuraeReadFast(wsEnv.Conn, "메일주소", nf2, False, False))
        vbGrdB.Cells(br, vbGrdB.Pos("공급받는사업자전화번호")).Text = CStr(GuraeReadFast(wsEnv.Conn, "전화1", nf2, False, False))

        ' ReDim Preserve makes indexes 0 to 5 exist even when the supplier choice has fewer
        ' tab fields. Index 2 is not used.
        Dim array2 As String() = Split(s공급자선택, vbTab)
        ReDim Preserve array2(5)
        ' The address and item name written here replace the values set earlier in the same
        ' row.
        vbGrdB.Cells(br, vbGrdB.Pos("공급받는자주소")).Text = array2(0)
        vbGrdB.Cells(br, vbGrdB.Pos("주소")).Text = array2(1)
        vbGrdB.Cells(br, vbGrdB.Pos("공급받는자업종")).Text = array2(3)
        vbGrdB.Cells(br, vbGrdB.Pos("공급받는자업태")).Text = array2(4)
        vbGrdB.Cells(br, vbGrdB.Pos("물품명")).Text = array2(5)
        vbGrdB.Cells(br, vbGrdB.Pos("공급받는자담당자메일주소")).Text = ""

        ' Zero-rate takes precedence over exempt. Neither flag leaves the tax class blank.
        If bv영세구분 Then
            vbGrdB.Cells(br, vbGrdB.Pos("과세구분")).Text = "03"
        ElseIf bv면세구분 Then
            vbGrdB.Cells(br, vbGrdB.Pos("과세구분")).Text = "02"
        Else
            vbGrdB.Cells(br, vbGrdB.Pos("과세구분")).Text = ""
        End If

        ' The totals are rebuilt from slot columns 금액1 to 금액4 and 세액1 to 세액4 of the output
        ' row, plus the summary columns 금액D and 세액D. Example: 100000 and 10000 give 최종금액 110000.
        sv거래처전체금액 = 0 : sv거래처전체금액_세액 = 0
        For xi = 1 To 4
            금액 = drVAL(vbGrdB.Cells(br, vbGrdB.Pos("금액" & PSTR(xi))).Text, True)
            세액 = drVAL(vbGrdB.Cells(br, vbGrdB.Pos("세액" & PSTR(xi))).Text, True)
            sv거래처전체금액 += 금액
            sv거래처전체금액_세액 += 세액
        Next
        sv거래처전체금액 += drVAL(vbGrdB.Cells(br, vbGrdB.Pos("금액D")).Text, True)
        sv거래처전체금액_세액 += drVAL(vbGrdB.Cells(br, vbGrdB.Pos("세액D")).Text, True)
        vbGrdB.Cells(br, vbGrdB.Pos("금액")).Text = wsEnv.TRG(sv거래처전체금액, wsEnv.xxPICGUM)
        vbGrdB.Cells(br, vbGrdB.Pos("세액")).Text = wsEnv.TRG(sv거래처전체금액_세액, wsEnv.xxPICGUM)
        vbGrdB.Cells(br, vbGrdB.Pos("최종금액")).Text = wsEnv.TRG(sv거래처전체금액 + sv거래처전체금액_세액, wsEnv.xxPICGUM)

        ' Zero tax with the exempt method, or with item tax type 3, gives "03", and also "01"
        ' for the method when no receiver address was given. All other cases give "01".
        If sv거래처전체금액_세액 = 0 Then
            If sv면세 OrElse i과세유형 = 3 Then
                vbGrdB.Cells(br, vbGrdB.Pos("영수청구구분")).Text = "03"
                If s공급받는자주소.Trim = "" Then
                    vbGrdB.Cells(br, vbGrdB.Pos("영수청구방법")).Text = "01"
                End If
            Else
                vbGrdB.Cells(br, vbGrdB.Pos("영수청구구분")).Text = "01"
            End If
        Else
            vbGrdB.Cells(br, vbGrdB.Pos("영수청구구분")).Text = "01"
        End If

        Dim 즉시전송여부 As Boolean = True
        Dim ls취소메세지 As String = ""
        Dim s거래처_저장순번 As DataTable = New DataTable
        Dim igErrMsg As String = ""
        Dim i저장순번 As Int32 = 0
        Dim i공급순번 As Int32 = 0
        Dim i발행번호 As Int32 = 0

        ' Looks up any earlier issue of this date, counterparty and serial. The later steps
        ' read the save number, issue number and status message after this call, and an
        ' "ERROR" prefix stops processing.
        igErrMsg = F계산서재발행(wsEnv.Conn, s발행일자, nf2, 일련번호, True, i저장순번, i공급순번, i발행번호, ls취소메세지, s거래처_저장순번)
        If drLEFT(igErrMsg, 5) = "ERROR" Then
            Return igErrMsg
        End If

        ' With no status the found issue number is kept. The listed statuses reset it to 0 so
        ' the invoice is recorded as a new issue, and any other status skips recording.
        Select Case ls취소메세지
            Case ""
            Case "발행취소", "수정발행", "반려", "거부", "승인거부", "전송실패", "미전송"
                i발행번호 = 0
            Case Else
                즉시전송여부 = False
        End Select

        ' The checks below run only when bv생성번호 is set, and they read the filled output row 0.
        If bv생성번호 Then
            s사업자번호 = vbGrdB.Cells(0, vbGrdB.Pos("사업자번호")).Text.Trim
            Dim s공급사업자번호 As String = vbGrdB.Cells(0, vbGrdB.Pos("공급자사업자번호")).Text.Trim
            Dim s공급받는종사업장번호 As String = vbGrdB.Cells(0, vbGrdB.Pos("공급받는자종사업장번호")).Text.Trim
            s종사업장번호 = vbGrdB.Cells(0, vbGrdB.Pos("공급자종사업장번호")).Text.Trim

            ' Both business numbers must be at least 12 characters and must differ.
            If s사업자번호.Trim.Length < 12 Or s공급사업자번호.Trim.Length < 12 Then
                Return "사업자번호가 제대로 산출되지않았습니다."
            End If

            If s사업자번호 = s공급사업자번호 Then
                Return "공급자와 공급받는자의 사업자번호가 같습니다."
            End If

            ' A branch number, when present, must be exactly four characters, all digits.
            If s공급받는종사업장번호.Length > 0 Then
                If s공급받는종사업장번호.Length <> 4 Or Not is진짜숫자로만(s공급받는종사업장번호) Then
                    Return "공급받는자 종사업장번호가 잘못되었습니다. " & s공급받는종사업장번호
                End If
            End If

            If s종사업장번호.Length > 0 Then
                If s종사업장번호.Length <> 4 Or Not is진짜숫자로만(s종사업장번호) Then
                    Return "공급자 종사업장번호가 잘못되었습니다. " & s종사업장번호
                End If
            End If

            ' Stops when the final amount is blank or zero, or when the tax class is "01" and
            ' the tax is zero.
            If vbGrdB.Cells(0, vbGrdB.Pos("최종금액")).Text.Trim.Length = 0 _
                OrElse drVAL(vbGrdB.Cells(0, vbGrdB.Pos("최종금액")).Text, True) = 0 _
                OrElse (vbGrdB.Cells(0, vbGrdB.Pos("과세구분")).Text = "01" AndAlso drVAL(vbGrdB.Cells(0, vbGrdB.Pos("세액")).Text, True) = 0) Then
                Return "금액 또는 세액이 없습니다."
            End If

            ' The issue number is looked up with a bound parameter. A number not found in
            ' 전자계산서 is reset to 0.
            Dim cmd As New OleDbCommand("SELECT * FROM 전자계산서 WHERE 발행번호 = ?", wsEnv.Conn)
            cmd.Parameters.AddWithValue("@발행번호", i발행번호)
            Dim ev As New OleDbDataAdapter(cmd)
            Dim fp As New DataTable
            ev.Fill(fp)
            If fp.Rows.Count = 0 Then
                i발행번호 = 0
            End If
        End If

        If 즉시전송여부 Then
            ' Records the output row and all item entries. An "ERROR" prefix stops the call
            ' before any sending.
            igErrMsg = F계산서발행기록(wsEnv, i계정과목, vbGrdB, br, i발행번호, items)
            If drLEFT(igErrMsg, 5) = "ERROR" Then
                Return igErrMsg
            End If
        End If

        Dim i원발행번호 As Int32 = i발행번호
        vbGrdB.Cells(br, vbGrdB.Pos("발행번호")).Value = CStr(i발행번호)
        vbGrdB.Cells(br, vbGrdB.Pos("순번")).Value = CStr(i저장순번)

        Dim bt등기우편발송여부 As Boolean = False
        ' Account codes 1, 3 and 22 give false for registered-mail dispatch, and every other
        ' code gives true.
        If i계정과목 = 1 Or i계정과목 = 3 Or i계정과목 = 22 Then
            bt등기우편발송여부 = False
        Else
            bt등기우편발송여부 = True
        End If

        ' An empty status or one of the listed statuses sends the invoice. Any other status is
        ' treated as a cancel request, which only reverse issues may make.
        If bv생성번호 Then
            br = 0
            Select Case ls취소메세지
                Case "", "발행취소", "수정발행", "반려", "거부", "승인거부", "전송실패", "미전송"
                    Dim s발송결과 As String
                    If bv해제 And Not sv정발행 Then
                        ' Sends the recorded row with the original issue number. An "ERROR"
                        ' prefix becomes a failure message, and success writes an issue entry
                        ' to the work log.
                        s발송결과 = P전자계산서발송(wsEnv, vbGrdB, bt등기우편발송여부, br, i저장순번, sv정발행, i원발행번호, items)
                    Else
                        s발송결과 = P전자계산서발송(wsEnv, vbGrdB, bt등기우편발송여부, br, i저장순번, sv정발행, i원발행번호, items)
                    End If
                    If drLEFT(s발송결과, 5) = "ERROR" Then
                        Return "전송실패 : " & s발송결과
                    End If
                    MainUt.F작업로그기록WEB(wsEnv.Conn, wsEnv.xID, "계산서[ " & s발행일자 & "-" & 일련번호, "발행", False)
                    Return "발행이 완료되었습니다."
                Case Else
                    If Not sv역발행 Then
                        Return "취소할 수 없는 계산서입니다."
                    End If
                    i발행번호 = CInt(vbGrdB.Cells(br, vbGrdB.Pos("발행번호")).Value)
                    igErrMsg = P전자계산서상태변경메뉴(wsEnv, vbGrdB, bt등기우편발송여부, br, i발행번호)
                    If drLEFT(igErrMsg, 5) = "ERROR" Then
                        Return "취소실패 : " & igErrMsg
                    End If
                    MainUt.F작업로그기록WEB(wsEnv.Conn, wsEnv.xID, "계산서[ " & s발행일자 & "-" & 일련번호, "발행취소", False)
                    Return "발행취소가 완료되었습니다."
            End Select
        End If

        Finally
            wsEnv.Conn.Close()
        End Try
    End Function
End Class
