Imports System.Data.OleDb
Imports FarPoint.Win
Imports VelnoLia.util
Imports VelnoLia.MainUt
Imports VelnoLia.ItemUT
Imports VelnoLia.FreeFormUtil

Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

    Private Sub aset()
        Dim sql As String = ""
        Dim sub조인조건 As String = ""
        Dim sql원장 As String
        Dim sql거래처, sql내역 As String
        Dim i As Integer
        dt거래처 = New DataTable
        dt사원 = New DataTable
        dt품목 = New DataTable
        is거래처전체 = False
        is사원전체 = False
        is품목전체 = False
        asdc = False
        asdd = False
        s거래처범위 = "" : s사원범위 = "" : s품목범위 = ""
        If tb거래처시작범위.Text = "" And tb거래처끝범위.Text = "" Then
            is거래처전체 = True
        End If
        If tb사원시작범위.Text = "" And tb사원끝범위.Text = "" Then
            is사원전체 = True
        End If
        If tb품목시작범위.Text = "" And tb품목끝범위.Text = "" Then
            is품목전체 = True
        End If

        sql거래처 = "K.인터넷발신처 = " & i선택거래처코드 & " AND K.인터넷수신처 = " & i선택거래처코드
        If config.cfgFWORK = 8 Then
            If ck발신처검색.Checked And ck수신처검색.Checked Then
                sql거래처 = "K.인터넷발신처 = " & i선택거래처코드 & " OR K.인터넷수신처 = " & i선택거래처코드 & " OR K.거래처 = " & i선택거래처코드
            ElseIf ck수신처검색.Checked Then
                sql거래처 = "K.인터넷수신처 = " & i선택거래처코드 & " AND K.인터넷발신처 <> " & i선택거래처코드 & " OR K.거래처 = " & i선택거래처코드
            ElseIf ck발신처검색.Checked Then
                sql거래처 = "K.인터넷발신처 = " & i선택거래처코드 & " AND K.인터넷수신처 <> " & i선택거래처코드
            Else
                sql거래처 = "(K.거래처 = " & i선택거래처코드 & " OR K.인터넷발신처 = " & i선택거래처코드 & ")"
            End If
        End If
        '사원 동시입력에서 키는 거래처다 (사원코드 아님다)
        '통계조건이 Insert 와 다르다 : ck전체계정.checked 를 체크해제 & 통계조건을 살벌히 지킨다
        '즉, 검색하는 데이터가 Insert 와 같고, 반영하는 대상이 미수잔액에 더해진다
        s선택조건 = ""
        '조건 거래처 사원 품목
        If is거래처전체 And is사원전체 And is품목전체 Then '기본
            s선택조건 = ""
        ElseIf i선택거래처코드 > 0 And is사원전체 And is품목전체 Then '거래처 조건
            s선택조건 = " AND ( " & sql거래처 & ")"
        ElseIf i선택사원코드 > 0 And is거래처전체 And is품목전체 Then '사원조건
            s선택조건 = " AND K.사원 = " & i선택사원코드
        ElseIf i선택품목코드 > 0 And is거래처전체 And is사원전체 Then '품목조건
            s선택조건 = " AND F.품목 = " & i선택품목코드
        ElseIf i선택거래처코드 > 0 And i선택사원코드 > 0 And i선택품목코드 > 0 Then
            s선택조건 = " AND ( " & sql거래처 & ") AND K.사원 = " & i선택사원코드 & " AND F.품목 = " & i선택품목코드 & " "
        ElseIf i선택거래처코드 > 0 And i선택사원코드 > 0 And is품목전체 Then
            s선택조건 = " AND ( " & sql거래처 & ") AND K.사원 = " & i선택사원코드 & " "
        ElseIf i선택거래처코드 > 0 And i선택품목코드 > 0 And is사원전체 Then
            s선택조건 = " AND ( " & sql거래처 & ") AND F.품목 = " & i선택품목코드 & " "
        ElseIf i선택사원코드 > 0 And i선택품목코드 > 0 And is거래처전체 Then
            s선택조건 = " AND K.사원 = " & i선택사원코드 & " AND F.품목 = " & i선택품목코드 & " "
        End If

        cn조회 = New OleDbConnection(config.ConnStr)
        cn조회.Open()

        F마스터조건범위코드읽기()

        If ck전체계정.Checked Then
            If ck이력제.Checked AndAlso cb이력제.SelectedIndex > 0 Then
                If cb이력제.SelectedIndex = 5 Then
                    sub조인조건 = "AND ( K.계정내역=1 OR K.계정내역=3 OR K.계정내역=4 )"
                ElseIf cb이력제.SelectedIndex = 7 Then
                    sub조인조건 = "AND ( K.계정내역=18 )"
                Else
                    If ck지점거래포함.Checked Then
                        sub조인조건 = "AND ( K.계정내역=16 OR K.계정내역=18 )"
                    Else
                        sub조인조건 = "AND ( K.계정내역=1 OR K.계정내역=16 OR K.계정내역=18 )"
                    End If
                End If
            ElseIf is브라인드 Then
                sub조인조건 = "AND K.계정내역>=0 AND K.계정<>0 "
            Else
                If config.MAINWORK = "PPL" Or config.MAINWORK = "GEBIA" Then
                    sub조인조건 = "AND K.계정내역>=0 "
                Else
                    sub조인조건 = "AND K.계정내역=16 OR K.계정내역=18 "
                End If
                If ck견적수발주표시.Checked Then
                    sub조인조건 = STRT(sub조인조건, "AND K.계정내역=16 OR K.계정내역=18 ", "")
                End If
            End If
        Else
            '<<TOP 007 sql코드 정렬순서 마스터 조건 범위>>
            Dim s계정전표 As String
            If i장부구분 = -4 Or ck현금대체합산.Checked Then
                s계정전표 = "K.계정=8 OR K.계정=15"
            ElseIf i장부구분 = 7 Then
                s계정전표 = "K.계정=7"
            Else
                s계정전표 = "K.계정=0"
            End If
            i관리비계정 = CInt(drRIGHT(cb관리비.Text, 3))
            If rd관리비선택.Checked AndAlso Not ck현금대체합산.Checked Then
                s계정전표 = s계정전표 & " OR K.계정=" & i관리비계정 & " OR K.상대계정=" & i관리비계정
            Else
                s계정전표 = s계정전표 + " OR K.계정=254 OR K.상대계정=254"
            End If
            Select Case i장부구분
                Case 0
                    F작업중설정(False)
                    SIGN("최상위 계정을 연속조회 대상 계정에서 제외합니다", 2, "연속조회", True, False, True)
                    Cursor = Cursors.Arrow
                    Exit Sub
                Case -1
                    If ck지점거래포함.Checked Then
                        sub조인조건 = "AND ( K.계정내역=1 OR K.계정내역=16 )"
                    Else
                        sub조인조건 = "AND ( K.계정내역=16 )"
                    End If
                Case -2
                    If ck지점거래포함.Checked Then
                        sub조인조건 = "AND ( K.계정내역=16 OR K.계정내역=18 )"
                    Else
                        sub조인조건 = "AND ( K.계정내역=18 )"
                    End If
                Case -3
                    sub조인조건 = "AND ( "
                    For i = 0 To a선택계정.Length - 1
                        i계정 = CInt(Val(drLEFT(lst계정.Items(a선택계정(i)), 2)))
                        If Not sub조인조건 = "AND ( " Then
                            sub조인조건 = sub조인조건 & " OR "
                        End If
                        sub조인조건 &= "K.계정 = " & i계정
                        If ck제조전표부품표시.Checked And i계정 = 15 Then
                            asdc = True
                        End If
                        If ck제조전표부품표시.Checked And (i계정 = 16 Or i계정 = 20) Then
                            asdd = True
                        End If
                    Next
                    If ck제조전표부품표시.Checked Then
                        If asdc Then sub조인조건 &= " OR K.계정 = 98"
                        If asdd Then sub조인조건 &= " OR K.계정 = 99"
                    End If
                    sub조인조건 &= ")"
                Case -4, 7, 8 ' -4 는 현금 + 대체
                    sub조인조건 = s계정전표
                    If ck현금대체합산.Checked Then i장부구분 = -4
                Case 33
                    sub조인조건 = "AND K.계정 = 1 OR K.계정 = 25"
                Case 34
                    sub조인조건 = "AND K.계정 = 18 OR K.계정 = 26"
                Case Else
                    If ck제조전표부품표시.Checked And (i장부구분 = 15 Or i장부구분 = 16 Or i장부구분 = 20) Then
                        If i장부구분 = 15 Then
                            sub조인조건 = "AND ( K.계정 = " & i장부구분 & " OR K.계정 = 98 ) "
                            asdc = True
                        Else
                            sub조인조건 = "AND ( K.계정 = " & i장부구분 & " OR K.계정 = 99 ) "
                            asdd = True
                        End If
                    Else
                        sub조인조건 = "AND K.계정 = " & i장부구분 & " "
                    End If
            End Select
        End If
        '<<STOP 007 sql코드 정렬순서 마스터 조건 범위>>
        sql내역 = "SELECT DISTINCT 내역 FROM 원장2005 K WHERE K.일자 BETWEEN '" & YEAR4(asak) & "' AND '" & YEAR4(asal) & "' "
        asdf = New OleDbDataAdapter(sql내역, cn조회)
        asch = New DataTable
        asdf.Fill(asch)
        Dim sql컬럼합 As String

        sql컬럼합 = ""
        If ck전체.Checked Then
            s합계조건 = ""
        Else
            If ck단가.Checked Then
                sql컬럼합 = sql컬럼합 & "+sum(K.단가)=" & drVAL(tb단가.Text, True)
                s합계조건 = "SUM(K.단가) = " & TRA(Val(tb단가.Text), "", "", -1, -1)
            End If
            If ck수량.Checked Then
                sql컬럼합 = sql컬럼합 & "+sum(K.수량)=" & drVAL(tb수량.Text, True)
                s합계조건 = "SUM(K.수량) = " & TRA(Val(tb수량.Text), "", "", -1, -1)
            End If
            If ck금액.Checked Then
                sql컬럼합 = sql컬럼합 & "+sum(K.금액)=" & drVAL(tb금액.Text, True)
                s합계조건 = "SUM(K.금액) = " & TRG(Val(tb금액.Text), "", "")
            End If
            If ckVAT.Checked Then
                sql컬럼합 = sql컬럼합 & "+sum(K.부가세)=" & drVAL(tb부가세.Text, True)
                s합계조건 = "SUM(K.부가세) = " & TRA(drVAL(tb부가세.Text, True), "", "", -1, -1)
            End If
            If ck적요.Checked And tb적요.Text.Trim.Length > 0 Then
                sql컬럼합 = sql컬럼합 & " AND '*'+K.적요 like '%*" & tb적요.Text.Trim.Replace("'", "''") & "%'"
                s합계조건 = "CHKS(F.적요)=" & tb적요.Text.Trim
                Dim sample As String = tb적요.Text.Trim
                Dim sql적요 As String = ""
                asch.DefaultView.RowFilter = Nothing
                If asch.DefaultView.Count > 0 Then
                    For i = 0 To asch.DefaultView.Count - 1
                        Dim rowV As System.Data.DataRowView = asch.DefaultView.Item(i)
                        If drAT(sample, NullToStr(rowV("내역")), False) > 0 OrElse drAT(sample, NullToStr(rowV("내역")), False) > 0 Then
                            sql적요 &= ":" & SUBS(rowV("내역"), 3, 10000000) & "-" & rowV("date") & "/"
                        End If
                        rowV = Nothing
                    Next
                End If
                If sql적요 = "" Then
                    sql컬럼합 &= ""
                Else
                    sql적요 = "   AND ( K.적요 = '" & drLEFT(sql적요, sql적요.Length - 2).Replace("'", "''") & "' )"
                    sql컬럼합 &= sql적요
                End If
            End If
            If ck단가0.Checked Then
                sql컬럼합 &= " AND K.단가=0"
                s합계조건 = "K.단가 = 0"
            End If
            If ck부가0아님.Checked Then
                sql컬럼합 &= " AND K.부가세<>0"
                s합계조건 = "K.부가세 <> 0"
            End If
            If ck로트.Checked And tb로트.Text.Trim.Length > 0 Then
                sql컬럼합 &= " AND K.로트='" & tb로트.Text.Trim.Replace("'", "''") & "' "
                s합계조건 = "K.로트 = " & tb로트.Text.Trim
            End If
            If ck수량마이너스.Checked Then
                sql컬럼합 &= " AND K.수량<0"
                s합계조건 = "K.수량 < 0"
            End If
            If ck수량플러스.Checked Then
                sql컬럼합 &= " AND K.수량>0"
                s합계조건 = "K.수량 > 0"
            End If

            If sql컬럼합 = "" Then
                F작업중설정(False)
                Cursor = Cursors.Arrow
                SIGN("조건이 아무 것도 없습니다", 2, "연속조회", True, False, True)
                Exit Sub
            End If
            '앞에 계속 and 붙일것
            sql컬럼합 = " AND ( 0<1 " & SUBS(sql컬럼합, 6, 10000000) & " ) "

            If rdOR.Checked Then
                sql컬럼합 = STRT(sql컬럼합, "AND ( 0<1", "AND")
            End If

            sql컬럼합 = " AND ( 0<1 " + sql컬럼합
        End If

        If sqlCONDI외부 <> "" Then
            sql컬럼합 = " AND ( 0<1 " & sqlCONDI외부
        End If
        'sql컬럼합과 같이 소비가기준을 가져옴다
        If ck소비가기준체크.Checked Then
            If rd소비가기준체크_동일.Checked Then
                sql컬럼합 = " AND K.소비가 = F.소비가"
            ElseIf rd소비가기준체크_미만.Checked Then
                sql컬럼합 = " AND K.소비가 < F.소비가"
            ElseIf rd소비가기준체크_초과.Checked Then
                sql컬럼합 = " AND K.소비가 > F.소비가"
            End If
        End If

        If ascg.is지점고정 Then
            ascg.F사원_거래처검색(cn조회, New Integer() {config.x지점고정}, False)
        ElseIf arws >= 2 Then
            ascg.F사원_거래처검색(cn조회, arwt, True)
        End If

        ascw = New DataTable

        Dim sql동일품명표시 As String = ""
        If ck동일품명합산_brinoVia.Checked And Not config.MAINWORK = "CJA" And cb출고대장_동일품명규격화.SelectedIndex = 4 Then sql동일품명표시 = ",SUM(F.공급대가),SUM(F.부가세)" '<<TOP 2010 04 07>>

        '기본 쿼리
        If config.XDB = "SQL" OrElse ck소비가기준체크.Checked = False Then '불일치 파일과 같이
            For i = asam To asan
                sql원장 = "원장" & cYY(i) & " K LEFT OUTER JOIN 품목 F ON K.품목 = F.품목 LEFT OUTER JOIN 거래처 A ON K.거래처A = A.코드 LEFT OUTER JOIN 거래처 B ON K.거래처B = B.코드 LEFT OUTER JOIN 거래처 C ON K.거래처C = C.코드 LEFT OUTER JOIN 사원 S ON K.사원 = S.코드"
                sql원장 = "SELECT K.일자,K.전표,K.순번,K.내역,O.계정,O.상대계정,K.계정 AS K계정" & sql동일품명표시 & ",K.거래처A,K.거래처B,K.거래처C,K.사원,K.품목,K.로트,K.수량,K.단가,K.금액,K.부가세,K.단가창,K.규격,K.적요,K.비고," & _
                    "K.출고인원,K.출고경과시간,K.출고일시,K.출고지점,K.소비가,K.포장,K.순서,K.수발주,K.제조일,K.D,K.E,K.F,K.경과시간2,K.일시,K.인원,K.완료일시," & _
                    "F.품명,F.규격 AS 규격1,F.중량,F.색상,F.분류1,F.분류2,F.분류3,F.분류4,F.품목분류,F.품목속성,F.품목부가세," & _
                    "A.거래처,A.업태,A.주소,A.담당,A.거래처분류,A.거래처분류2,A.거래처구분,A.재고구분,A.약칭,A.건강1,A.건강2,A.사업자번호,A.주민번호,A.연락전화,A.인터넷ID,A.E_MAIL," & _
                    "A.최소발주잔량,A.단위발주단위,A.재고량,A.출고관리1,A.출고관리2,A.출고관리3,A.출고관리4,A.출고관리5,A.출고관리6,A.출고관리7," & _
                    "B.거래처건강3,B.거래처건강4,B.거래처건강5,B.거래처건강6,B.거래처건강7,B.거래처건강8,C.코드 AS [6]," & _
                    "S.번호,S.비밀번호,S.결재자번호,S.소속,S.사원명,S.사원사번 FROM " & sql원장
                sql = sql원장 & " LEFT OUTER JOIN 원장" & cYY(i) & " O ON K.전표 = O.전표 AND K.순번 = O.순번 WHERE K.일자 BETWEEN '" & asak & "' AND '" & asal & "' " & sub조인조건 & sql컬럼합 & s선택조건 & " ORDER BY K.일자 " & sql정렬외부

                asdf = New OleDbDataAdapter(sql, cn조회)
                Try
                    asdf.Fill(ascw)
                Catch ex As Exception
                    cn조회.Close()
                    F작업중설정(False)
                    Cursor = Cursors.Arrow
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            Next
        Else 'SAMPLE PROGRAM 쿼리
            Dim sql불일치 As String
            sql불일치 = "K.일자,K.전표,K.순번,K.내역,K.계정,K.상대계정,K.계정 AS K계정,K.거래처A,K.거래처B,K.거래처C,K.사원,K.품목,K.로트,K.수량,K.단가,K.금액,K.부가세,K.단가창,K.규격,K.적요,K.비고," & _
                "K.출고인원,K.출고경과시간,K.출고일시,K.출고지점,K.소비가,K.포장,K.순서,K.수발주,K.제조일,K.D,K.E,K.F,K.경과시간2,K.일시,K.인원,K.완료일시"
            sql = "SELECT U.* FROM (SELECT " & sql불일치 & " FROM (" & UNION_ALL_전표(asam, asan, "K", 1) & _
                ") AS K WHERE ( K.일자 BETWEEN '" & asak & "' AND '" & asal & "' " & STRT(sub조인조건, "K.", "") & _
                ") ) AS U LEFT OUTER JOIN 품목 F ON U.품목 = F.품목 LEFT OUTER JOIN 거래처 A ON U.거래처A = A.코드 LEFT OUTER JOIN 거래처 B ON U.거래처B = B.코드 LEFT OUTER JOIN 거래처 C ON U.거래처C = C.코드 LEFT OUTER JOIN 사원 S ON U.사원 = S.코드 WHERE ( 0<1 " & _
                sql컬럼합 & s선택조건 & " ) ORDER BY U.일자 " & sql정렬외부
            asdf = New OleDbDataAdapter(sql, cn조회)
            Try
                asdf.Fill(ascw)
            Catch ex As Exception
                cn조회.Close()
                F작업중설정(False)
                Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End If

        If rd매출장.Checked AndAlso ck동일품명합산_brinoVia.Checked Then '<<TOP 2010 04 07>>
            If Not config.MAINWORK = "CJA" And cb출고대장_동일품명규격화.SelectedIndex = 0 Then
                cn조회.Close()
                asgl()
                Cursor = Cursors.Arrow
                Exit Sub
            ElseIf MainUt.VIPnew유료(False) And cb출고대장_동일품명규격화.SelectedIndex = 1 Then
                cn조회.Close()
                asgm()
                Cursor = Cursors.Arrow
                Exit Sub
            ElseIf Not config.MAINWORK = "GEBIA" And cb출고대장_동일품명규격화.SelectedIndex = 2 Then
                cn조회.Close()
                F처방명세서인쇄()
                Cursor = Cursors.Arrow
                Exit Sub
            ElseIf Not config.MAINWORK = "RINN" And cb출고대장_동일품명규격화.SelectedIndex = 3 Then
                cn조회.Close()
                asgh()
                Cursor = Cursors.Arrow
                Exit Sub
            ElseIf Not config.MAINWORK = "RINN" And cb출고대장_동일품명규격화.SelectedIndex = 4 Then
                cn조회.Close()
                asgj()
                Cursor = Cursors.Arrow
                Exit Sub
            End If
        End If

        dv원장 = New DataView(ascw)
        dv원장.RowStateFilter = DataViewRowState.CurrentRows

        asdb = New DataView(ascw)
        asdb.RowStateFilter = DataViewRowState.CurrentRows

        arwu = New ArrayList
        arxe = New ArrayList
        arxf = New ArrayList
        aryv = New ArrayList
        arxm = New ArrayList
        arxn = New ArrayList
        arxo = New ArrayList
        arxp = New ArrayList
        aryw = New ArrayList
        aryx = New ArrayList
        aryy = New ArrayList
        aryz = New ArrayList
        arza = New ArrayList
        arzb = New ArrayList
        arzc = New ArrayList
        arzp = New ArrayList
        arzd = New ArrayList
        arze = New ArrayList
        arzf = New ArrayList
        arzg = New ArrayList
        arzh = New ArrayList
        arzi = New ArrayList
        arzj = New ArrayList
        arzk = New ArrayList
        arzk = New ArrayList
        arzn = New ArrayList
        arzo = New ArrayList
        arzq = New ArrayList
        arzr = New ArrayList
        arzs = New ArrayList
        arzt = New ArrayList
        arzu = New ArrayList
        arzl = New ArrayList
        arzm = New ArrayList
        arzv = New ArrayList

        arwv = New ArrayList
        arww = New ArrayList
        arwx = New ArrayList
        arxx = New ArrayList
        arxy = New ArrayList
        arxz = New ArrayList
        arya = New ArrayList
        aryb = New ArrayList
        aryc = New ArrayList
        aryd = New ArrayList
        arye = New ArrayList
        aryf = New ArrayList
        aryg = New ArrayList
        aryh = New ArrayList
        aryi = New ArrayList
        aryj = New ArrayList
        aryk = New ArrayList
        aryl = New ArrayList
        arym = New ArrayList
        aryn = New ArrayList
        aryo = New ArrayList
        aryp = New ArrayList
        aryq = New ArrayList
        aryr = New ArrayList

        arxq = New ArrayList
        arxr = New ArrayList
        arxs = New ArrayList
        arxt = New ArrayList
        arxu = New ArrayList
        arxv = New ArrayList

        asad = New ArrayList
        asae = New ArrayList
        arys = New ArrayList
        asaf = New ArrayList
        aryt = New ArrayList
        aryu = New ArrayList

        arzw = New ArrayList
        arzx = New ArrayList
        arzy = New ArrayList
        arzz = New ArrayList
        asaa = New ArrayList
        asab = New ArrayList
        asac = New ArrayList

        arxw = New ArrayList

        arxg = New ArrayList
        arwy = New ArrayList
        arwz = New ArrayList
        arxa = New ArrayList
        arxc = New ArrayList
        arxb = New ArrayList
        arxd = New ArrayList
        arxh = New ArrayList
        arxi = New ArrayList
        arxj = New ArrayList
        arxk = New ArrayList
        arxl = New ArrayList

        Dim cntCOUNT As Integer

        Dim ir, jr As Integer
        Dim tf As Boolean
        Dim st순번 As String
        Dim row As DataRowView
        cntCOUNT = ascw.Rows.Count * 2

        PBar1.Maximum = cntCOUNT
        i진행수 = 0

        Cursor = Cursors.Arrow '우선 이거라도
        For ir = 0 To dv원장.Count - 1
            i진행수 += 1
            row = dv원장.Item(ir)
            s전표 = row.Item("전표")
            i순번 = row.Item("순번")
            arwk = row.Item("D")
            i계정 = row.Item("K계정")
            i거래처A = row.Item("거래처A")
            i품목 = row.Item("품목")
            i거래처B = row.Item("거래처B")
            i사원 = row.Item("사원")
            s적요 = row.Item("로트")
            d행수량 = row.Item("수량")
            d행단가 = row.Item("단가")
            arwi = row.Item("금액")
            i거래처C = row.Item("거래처C")
            row = Nothing

            tf = True
            If ascg.is지점고정 Or arws = 2 Then
                If ascg.al거래처코드.IndexOf(i거래처A) > -1 Or ascg.al거래처코드.IndexOf(i거래처B) > -1 Or ascg.al사원코드.IndexOf(i사원) > -1 Then
                Else
                    tf = False
                End If
            Else
                If arws = 1 Then
                    If ASCAN(New Integer() {19, 20, 22, 23, 26, 27, 28, 31, 98}, i계정) > -1 Then
                        tf = False
                    End If
                End If
                If arws = 3 Then
                    If ASCAN(New Integer() {19, 20, 22, 23, 26, 27, 28, 31, 98}, i계정) <> -1 Then
                        If ascg.al거래처코드.IndexOf(i거래처A) > -1 Or ascg.al거래처코드.IndexOf(i거래처B) > -1 Or ascg.al사원코드.IndexOf(i사원) > -1 Then
                        Else
                            tf = False
                        End If
                    End If
                End If
            End If
            If tf AndAlso config.x사원고정 > 0 Then
                If cfg숫자("사원", "전표", "") = 0 Then
                    If i사원 <> config.x사원고정 Then
                        tf = False
                    End If
                End If
            End If

            If tf Then
                If ck로트.Checked Then
                End If
            End If

            If tf Then
                If i거래처A = 0 And i거래처B = 0 AndAlso is거래처전체 = False Then
                    tf = False
                End If
            End If

            If tf Then
                If i품목 = 0 AndAlso is품목전체 = False Then
                    tf = False
                End If
            End If

            If tf Then
                If i사원 = 0 AndAlso is사원전체 = False Then
                    tf = False
                End If
            End If

            st순번 = NullToStr(dv원장.Item(ir).Item("순번"))

            If tf AndAlso ck이력제.Checked AndAlso cb이력제.SelectedIndex = 1 Then
                If drLEFT(st순번, 6).Trim.Length < 5 OrElse drLEFT(st순번, 2) <> "19" Then
                    tf = False
                End If
            End If
            If tf AndAlso ck이력제.Checked AndAlso cb이력제.SelectedIndex = 2 Then
                If drLEFT(st순번, 6).Trim.Length < 6 OrElse drLEFT(st순번, 4) <> "1901" Then
                    tf = False
                End If
            End If
            If tf AndAlso ck이력제.Checked AndAlso cb이력제.SelectedIndex = 5 Then
                If tf AndAlso ck이력제.Checked AndAlso cb이력제.SelectedIndex >= 3 AndAlso cb이력제.SelectedIndex <= 5 AndAlso drLEFT(st순번, 6).Trim.Length < 6 Then
                    tf = False
                End If
            ElseIf tf AndAlso ck이력제.Checked AndAlso cb이력제.SelectedIndex >= 3 AndAlso cb이력제.SelectedIndex <= 5 Then
                If drLEFT(st순번, 6).Trim.Length >= 6 AndAlso drLEFT(st순번, 4) <> "1901" AndAlso drLEFT(st순번, 2) = "19" Then
                Else
                    tf = False
                End If
            End If
            If tf AndAlso ck이력제.Checked AndAlso (cb이력제.SelectedIndex = 6 Or cb이력제.SelectedIndex = 7) Then
                If drLEFT(st순번, 6).Trim.Length < 5 OrElse drLEFT(st순번, 2) <> "19" Then
                    tf = False
                End If
            End If

            If asdc And i계정 = 99 Then
                Dim tf계산 As Boolean
                tf계산 = False
                asdb.RowFilter = "전표 = '" & s전표 & "' AND 순번 = " & i순번 & ""
                For jr = 0 To asdb.Count - 1
                    Dim intBYNO As Integer = asdb.Item(jr).Item("K계정")
                    If drAT("제조" & intBYNO & ",", s적요, False) > 0 Then
                        tf계산 = True
                        Exit For
                    End If
                Next
                If tf계산 = False Then
                    tf = False
                End If
            End If
            If asdd And i계정 = 98 Then
                Dim tf계산 As Boolean
                tf계산 = False
                asdb.RowFilter = "전표 = '" & s전표 & "' AND 순번 = " & i순번 & ""
                For jr = 0 To asdb.Count - 1
                    Dim intBYNO As Integer = asdb.Item(jr).Item("K계정")
                    If drAT("제조" & intBYNO & ",", s적요, False) > 0 Then
                        tf계산 = True
                        Exit For
                    End If
                Next
                If tf계산 = False Then
                    tf = False
                End If
            End If

            If i장부구분 = -4 Then '장부금액 + 관리비 일때 - 쿼리로 조회되는 것은 항목만 정리되는 것이다 계정별 정리와 관련해서는 아래에서 다시한다
                If ASCAN(New Integer() {11, 12, 29, 30}, i계정) > -1 Then
                    If rd관리비선택.Checked Then
                        If d행수량 = ILUTIL.BI계정변환(i관리비계정, False) Or d행단가 = ILUTIL.BI계정변환(i관리비계정, False) Then
                        ElseIf ILUTIL.BI계정변환(i관리비계정, False) = 253 And (i계정 = 11 Or i계정 = 12) And arwi <> 0 Then
                        Else
                            tf = False
                        End If
                    Else
                        If ILUTIL.is경비계정(CInt(d행수량)) Or ILUTIL.is경비계정(CInt(d행단가)) Then
                        ElseIf (i계정 = 11 Or i계정 = 12) And arwi <> 0 Then
                        Else
                            tf = False
                        End If
                    End If
                End If
                If ASCAN(New Integer() {7, 8}, i계정) > -1 AndAlso rd관리비선택.Checked Then
                    If d행수량 = i관리비계정 Then
                    Else
                        tf = False
                    End If
                End If
            End If

            Dim idxF거래처, idxA거래처, idxB거래처코드, idxF사원, idxF품목, idxS품목 As Integer
            idxF거래처 = -1 : idxF품목 = -1 : idxS품목 = -1 : idxA거래처 = -1 : idxB거래처코드 = -1 : idxF사원 = -1
            If tf AndAlso (i거래처A > 0 Or i거래처B > 0) Then
                If i계정 = 99 Then
                ElseIf i계정 = 98 Then
                    idxF거래처 = dt거래처.DefaultView.Find(i거래처A)
                Else
                    idxF거래처 = dt거래처.DefaultView.Find(i거래처A)
                    idxA거래처 = dt거래처.DefaultView.Find(i거래처B)
                    idxB거래처코드 = dt거래처.DefaultView.Find(i거래처C)
                End If
                If is거래처전체 = False AndAlso idxF거래처 = -1 AndAlso idxA거래처 = -1 AndAlso idxB거래처코드 = -1 Then
                    tf = False
                End If
            End If

            If tf AndAlso i사원 > 0 Then
                idxF사원 = dt사원.DefaultView.Find(i사원) '<<PBM 2010 09 06>>
                If is사원전체 = False AndAlso idxF사원 = -1 Then
                    tf = False
                End If
            End If

            If tf AndAlso i품목 > 0 Then
                idxF품목 = dt품목.DefaultView.Find(i품목)
                If idxF품목 > -1 Then
                    Dim rofm As DataRowView
                    rofm = dv원장.Item(ir)
                    arwj = rofm.Item("품목분류")
                    If Not PART_FOUND(i품목, arwj) Then tf = False
                    tf = tf AndAlso (ck상품.Checked AndAlso (rofm.Item("품목속성") <= 0 OrElse rofm.Item("품목속성") > 5) OrElse
                        ck제품.Checked AndAlso rofm.Item("품목속성") = 1 OrElse
                        ck원재료.Checked AndAlso rofm.Item("품목속성") = 2 OrElse
                        ck부재료.Checked AndAlso rofm.Item("품목속성") = 3 OrElse
                        ck재공품.Checked AndAlso rofm.Item("품목속성") = 4 OrElse
                        ck반제품.Checked AndAlso rofm.Item("품목속성") = 5)
                    tf = tf AndAlso (ck과세.Checked AndAlso (rofm.Item("품목부가세") <= 0 OrElse rofm.Item("품목부가세") > 3) OrElse
                        ck면세.Checked AndAlso rofm.Item("품목부가세") = 1 OrElse
                        ck예비.Checked AndAlso rofm.Item("품목부가세") = 2 OrElse
                        ck영세.Checked AndAlso rofm.Item("품목부가세") = 3)
                    rofm = Nothing
                End If
                If i계정 = 98 Or i계정 = 99 Then
                    idxS품목 = dt품목.DefaultView.Find(i거래처B)
                    If is품목전체 = False AndAlso idxF품목 = -1 AndAlso idxS품목 = -1 Then tf = False
                ElseIf is품목전체 = False AndAlso idxF품목 = -1 Then
                    tf = False
                End If
            End If

            If tf Then
                Dim ro As DataRowView = dv원장.Item(ir)
                arwu.Add(ro.Item("내역")) : arwy.Add(ro.Item("계정")) : arwz.Add(ro.Item("상대계정")) : arxa.Add(ro.Item("K계정")) : arxh.Add(ro.Item("출고인원")) : arxi.Add(ro.Item("출고경과시간"))
                arxj.Add(ro.Item("출고일시")) : arxk.Add(ro.Item("출고지점")) : arxl.Add(ro.Item("소비가"))
                arwv.Add(ro.Item("포장")) : arww.Add(ro.Item("순서")) : arwx.Add(NullToStr(ro.Item("수발주")))
                arxe.Add(ro.Item("로트")) : arxc.Add(ro.Item("규격"))
                arxf.Add(ro.Item("단가창")) : arzv.Add(NullToStr(ro.Item("단가창")))
                arxg.Add(NullToNum(ro.Item("비고")))
                aryv.Add(NullToStr(ro.Item("적요")))

                arxx.Add(NullToStr(ro.Item("제조일")))
                arxy.Add(NullToNum(ro.Item("D")))
                arxz.Add(NullToStr(ro.Item("E")))
                arya.Add(NullToStr(ro.Item("F")))
                arye.Add(NullToStr(ro.Item("경과시간2")))
                aryf.Add(NullToStr(ro.Item("일시")))
                aryg.Add(NullToStr(ro.Item("인원")))
                aryh.Add(NullToStr(ro.Item("완료일시")))

                aryi.Add(NullToStr(ro.Item("품명")))
                aryl.Add(NullToStr(ro.Item("규격1")))
                aryj.Add(NullToStr(ro.Item("중량")))
                aryk.Add(NullToStr(ro.Item("색상")))
                aryo.Add(NullToStr(ro.Item("분류1")))
                aryp.Add(NullToStr(ro.Item("분류2")))
                aryq.Add(NullToStr(ro.Item("분류3")))
                aryr.Add(NullToStr(ro.Item("분류4")))
                aryt.Add(NullToStr(ro.Item("거래처")))
                aryb.Add(NullToStr(ro.Item("업태")))
                arym.Add(NullToStr(ro.Item("주소")))
                aryn.Add(NullToStr(ro.Item("담당")))
                aryc.Add(NullToStr(ro.Item("거래처분류")))
                aryd.Add(NullToStr(ro.Item("거래처분류2")))
                If idxF품목 > -1 Then
                    arxb.Add(ro.Item("거래처"))
                    arxm.Add(ro.Item("거래처구분"))
                    arxn.Add(ro.Item("재고구분"))
                    arxo.Add(NullToStr(dt품목.DefaultView.Item(idxF품목).Item("약칭")))
                    arxp.Add(ro.Item("건강1"))
                    arxq.Add(ro.Item("건강2"))
                    arxr.Add(NullToStr(ro.Item("사업자번호")))
                    arxs.Add(NullToStr(ro.Item("주민번호")))
                    arxt.Add(NullToStr(ro.Item("연락전화")))
                    arxu.Add(NullToStr(ro.Item("인터넷ID")))
                    arxv.Add(NullToStr(ro.Item("E_MAIL")))
                    arys.Add(NullToStr(ro.Item("비고")))

                    asad.Add(ro.Item("최소발주잔량"))
                    asae.Add(ro.Item("단위발주단위"))
                    asaf.Add(ro.Item("재고량"))

                    arzw.Add(ro.Item("출고관리1"))
                    arzx.Add(ro.Item("출고관리2"))
                    arzy.Add(ro.Item("출고관리3"))
                    arzz.Add(ro.Item("출고관리4"))
                    asaa.Add(ro.Item("출고관리5"))
                    asab.Add(ro.Item("출고관리6"))
                    asac.Add(ro.Item("출고관리7"))
                Else
                    arxb.Add(0) : arxm.Add("") : arxn.Add("") : arxo.Add("") : arxp.Add("") : arxq.Add("") : arxr.Add("")
                    arxs.Add("") : arxt.Add("") : arxu.Add("") : arxv.Add("") : arys.Add("")
                    asad.Add(0) : asae.Add(0) : asaf.Add(0)
                    arzw.Add(0) : arzx.Add(0) : arzy.Add(0) : arzz.Add(0) : asaa.Add(0) : asab.Add(0) : asac.Add(0)
                End If
                If idxA거래처 > -1 Then
                    arxd.Add(i거래처B)
                    arzc.Add(NullToStr(ro.Item("약칭")))
                    arzd.Add(NullToStr(ro.Item("E_MAIL")))
                    arzp.Add(NullToNum(ro.Item("재고량")))
                    arze.Add(NullToStr(ro.Item("비고")))
                    arzh.Add(NullToStr(ro.Item("건강1")))
                    arzf.Add(NullToStr(ro.Item("사업자번호")))
                    arzg.Add(NullToStr(ro.Item("주민번호")))
                    aryu.Add(NullToStr(ro.Item("인터넷ID")))
                    arzi.Add(NullToStr(ro.Item("출고관리1")))
                    arzj.Add(NullToStr(ro.Item("출고관리2")))
                    arzk.Add(NullToStr(ro.Item("출고관리3")))

                    arzn.Add(NullToStr(ro.Item("출고관리6")))
                    arzo.Add(NullToStr(ro.Item("출고관리7")))
                    arzr.Add(NullToStr(ro.Item("거래처건강3")))
                    arzs.Add(NullToStr(ro.Item("거래처건강4")))

                    arzt.Add(NullToStr(ro.Item("거래처건강5")))
                    arzu.Add(NullToStr(ro.Item("거래처건강6")))
                    arzl.Add(NullToStr(ro.Item("거래처건강7")))
                    arzm.Add(NullToStr(ro.Item("거래처건강8")))

                    arxw.Add("")

                ElseIf idxS품목 > -1 Then
                    arxd.Add(0)
                    arzc.Add("") : arzd.Add("") : arzp.Add("") : arze.Add("") : arzh.Add("") : arzf.Add("") : arzg.Add("") : aryu.Add("")
                    arzi.Add("") : arzj.Add("") : arzk.Add("") : arzn.Add("")
                    arzo.Add("") : arzr.Add("") : arzs.Add("") : arzt.Add("")
                    arzu.Add("") : arzl.Add("") : arzm.Add("")
                    arxw.Add(ro.Item("품명") + "/" + ro.Item("규격"))

                ElseIf i거래처B > 0 Then '090810 - excel 23,일력에서...
                    arxd.Add(i거래처B)
                    arzc.Add(DBUtil.GuraeRead("약칭", i거래처B, False, False))
                    arzd.Add(DBUtil.GuraeRead("E_MAIL", i거래처B, False, False))
                    arzp.Add(DBUtil.GuraeRead("재고량", i거래처B, False, False))
                    arze.Add(NullToStr(DBUtil.GuraeRead("비고", i거래처B, False, False)))
                    arzh.Add(NullToStr(DBUtil.GuraeRead("건강1", i거래처B, False, False)))
                    arzf.Add(NullToStr(DBUtil.GuraeRead("사업자번호", i거래처B, False, False)))
                    arzg.Add(NullToStr(DBUtil.GuraeRead("주민번호", i거래처B, False, False)))
                    aryu.Add(NullToStr(DBUtil.GuraeRead("인터넷ID", i거래처B, False, False)))
                    arzi.Add(NullToStr(DBUtil.GuraeRead("출고관리1", i거래처B, False, False)))
                    arzj.Add(NullToStr(DBUtil.GuraeRead("출고관리2", i거래처B, False, False)))
                    arzk.Add(NullToStr(DBUtil.GuraeRead("출고관리3", i거래처B, False, False)))
                    arzn.Add(NullToStr(DBUtil.GuraeRead("출고관리6", i거래처B, False, False)))
                    arzo.Add(NullToStr(DBUtil.GuraeRead("출고관리7", i거래처B, False, False)))
                    arzr.Add(NullToStr(DBUtil.GuraeRead("거래처건강3", i거래처B, False, False)))
                    arzs.Add(NullToStr(DBUtil.GuraeRead("거래처건강4", i거래처B, False, False)))
                    arzt.Add(NullToStr(DBUtil.GuraeRead("거래처건강5", i거래처B, False, False)))
                    arzu.Add(NullToStr(DBUtil.GuraeRead("거래처건강6", i거래처B, False, False)))
                    arzl.Add(NullToStr(DBUtil.GuraeRead("거래처건강7", i거래처B, False, False)))
                    arzm.Add(NullToStr(DBUtil.GuraeRead("거래처건강8", i거래처B, False, False)))

                    arxw.Add("")
                Else
                    arxd.Add(0)
                    arzc.Add("") : arzd.Add("") : arzp.Add("") : arze.Add("") : arzh.Add("") : arzf.Add("") : arzg.Add("") : aryu.Add("")
                    arzi.Add("") : arzj.Add("") : arzk.Add("") : arzn.Add("")
                    arzo.Add("") : arzr.Add("") : arzs.Add("") : arzt.Add("")
                    arzu.Add("") : arzl.Add("") : arzm.Add("")
                    arxw.Add("")
                End If
                If idxF사원 > -1 Then
                    aryw.Add(ro.Item("번호"))
                    aryx.Add(ro.Item("비밀번호"))
                    aryy.Add(ro.Item("결재자번호"))
                    aryz.Add(ro.Item("소속"))
                    arza.Add(ro.Item("사원명"))
                    arzb.Add(ro.Item("사원사번"))
                Else
                    aryw.Add("") : aryx.Add("") : aryy.Add("") : aryz.Add("") : arza.Add("") : arzb.Add("")
                End If
                If idxB거래처코드 > -1 Then
                    arzq.Add(ro.Item("6"))
                Else
                    arzq.Add("")
                End If
                ro = Nothing
            End If
        Next

        If arwu.Count = 0 Then
            cn조회.Close()
            F작업중설정(False)
            If sqlCONDI외부 <> "" Then
                MsgBox("전표작성수식에 맞는 전표조건을 조합할 수 없습니다." & vbCrLf & "① 다시 작성 요망", MsgBoxStyle.Information, "고급수식조건 오류")
            Else
                MsgBox("당기에 자료 또는 조건에 맞는 항목이 하나도 없습니다", MsgBoxStyle.Information, "연속조회 결과")
            End If
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        If ck이력제.Checked AndAlso cb이력제.SelectedIndex = 2 Then
            asew(cn조회)
            F작업중설정(False)
            Cursor = Cursors.Arrow
            Exit Sub
        ElseIf ck이력제.Checked AndAlso (cb이력제.SelectedIndex = 1 Or cb이력제.SelectedIndex = 6 Or cb이력제.SelectedIndex = 7) Then

        ElseIf ck이력제.Checked AndAlso cb이력제.SelectedIndex = 5 Then
            asev(cn조회)
            F작업중설정(False)
            Cursor = Cursors.Arrow
            Exit Sub
        ElseIf ck이력제.Checked AndAlso cb이력제.SelectedIndex >= 3 AndAlso cb이력제.SelectedIndex <= 5 Then
            asex(cn조회)
            F작업중설정(False)
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        Dim ar품목fm As Array
        ar품목fm = F012_기타원장품목관련()
        Dim arNO(ar품목fm.GetUpperBound(0), 5) As Object '순번 양식번호 컬럼 값 컬럼번호
        Dim 칼럼수 As Integer
        Dim BY양식 As Integer
        Dim cc As Integer
        Dim 양식 As String
        Dim 양식base환경, 양식번호환경 As String
        If i장부구분 = 13 Then
            양식 = cfgRead("보낼환경", "", "")
            양식번호환경 = "보낼양식번호"
            양식base환경 = "보낼환경"
        ElseIf i장부구분 = 21 Then
            양식 = cfgRead("되돌릴환경", "", "")
            양식번호환경 = "되돌릴양식번호"
            양식base환경 = "되돌릴환경"
        ElseIf i장부구분 = -1 Then
            양식 = cfgRead("최상위환경", "", "")
            양식번호환경 = "최상위양식번호"
            양식base환경 = "최상위환경"
        ElseIf i장부구분 = -2 Then
            양식 = cfgRead("상위환경", "", "")
            양식번호환경 = "상위양식번호"
            양식base환경 = "상위환경"
        ElseIf i장부구분 = 7 Or i장부구분 = 8 Or i장부구분 = -4 Then
            양식 = cfgRead("관리비환경", "", "")
            양식번호환경 = "관리비양식번호"
            양식base환경 = "관리비환경"
        Else
            Select Case cb양식.SelectedIndex
                Case 0
                    BY양식 = 42 '"기본"
                Case 1
                    BY양식 = 53 '"길건너"
                Case 2
                    BY양식 = 54
            End Select
            양식 = cfgRead("연속환경" & STRZERO(BY양식, 3), "", "")
            양식번호환경 = "연속양식번호" & STRZERO(BY양식, 3)
            양식base환경 = "연속환경" & STRZERO(BY양식, 2)
        End If

        If cfgRead(양식base환경, "", "") <> "" And config.MAINWORK <> "TEK" Then
            frm출력.Text = util.TRIM(cfgRead(양식base환경, "", ""))
        Else
            frm출력.Text = STRT(Text, "연속조회-", "")
        End If

        양식 = cfgRead(양식번호환경, "", "")
        frm출력.c환경폭디폴트 = "5"
        If Val(SUBS(양식, 1, 2)) = 0 Or config.MAINWORK = "TEK" Then
            '기본양식일 때 거래원장 항목증가분을 쩜찍는다... 외부양식은 그 양식에 맞게 구성해서 제공
            Dim s감초거래처 As String = "NS" & drSTR(util.LEN(config.xxPICEA), 2) & "0" & drSTR(util.LEN(config.xxPICPR), 2)
            양식 = "NS00" & s감초거래처 & "0034505"
            cfg(양식번호환경, 양식)
        End If
        If ck외부파일작성용.Checked Then
            양식 = "00" & "34505"
        ElseIf ck이력제.Checked AndAlso (cb이력제.SelectedIndex = 1 Or cb이력제.SelectedIndex = 6 Or cb이력제.SelectedIndex = 7) Then
            양식 = "00000000000"
            frm출력.c환경폭디폴트 = "5"
            rd건별처리.Checked = False
        ElseIf ck이력제.Checked AndAlso cb이력제.SelectedIndex = 2 Then
            양식 = "00034502002"
            frm출력.c환경폭디폴트 = "5"
            rd건별처리.Checked = False
        End If

        칼럼수 = CInt(drVAL(SUBS(양식, 1, 2), True))

        If FreeFormUtil.CHK_FORM(칼럼수, ar품목fm.GetUpperBound(0), 양식, "") = False Then
            cn조회.Close()
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        양식 = FreeFormUtil.NewFreeForm(칼럼수, 양식)
        For i = 1 To 칼럼수
            cc = CInt(Val(SUBS(양식, (i - 1) * 3 + 4, 3)))
            arNO(i, 0) = cc - 1
            arNO(i, 1) = ar품목fm(cc, 1)
            arNO(i, 2) = ar품목fm(cc, 2)
            arNO(i, 4) = ar품목fm(cc, 4) '자료
            arNO(i, 5) = ar품목fm(cc, 5) '형식
        Next
        frm출력.spFIELD = New String(칼럼수, 4) {}
        frm출력.spFIELD(0, 0) = "순번"
        frm출력.spFIELD(0, 1) = ""
        frm출력.spFIELD(0, 2) = ""
        For i = 1 To 칼럼수
            frm출력.spFIELD(i, 0) = STRT(arNO(i, 1), "연속조회", "")
            If i = 1 Then
                frm출력.spFIELD(i, 1) = ""
            Else
                frm출력.spFIELD(i, 1) = arNO(i, 4)
            End If
            frm출력.spFIELD(i, 2) = arNO(i, 5)

            frm출력.spFIELD(i, 4) = arNO(i, 0) '양식 칼럼수 index
        Next i
        frm출력.F항목변경값불러오기(양식번호환경, 1)
        frm출력.spEXTEND = New String(,) {{"", ""}, {"", ""}, {"", ""}}
        frm출력.fp정의(True, True)
        If cfgRead(양식base환경, "", "") <> "" And config.MAINWORK <> "TEK" Then
            frm출력.Text = util.TRIM(cfgRead(양식base환경, "", ""))
        Else
            frm출력.Text = STRT(Text, "연속조회-", "")
        End If
        If p외부제목 <> "" Then frm출력.Text = p외부제목
        If is브라인드 Then frm출력.fpS.Columns(0).Visible = False
        frm출력.Title = frm출력.Text
        frm출력.c환경폰트디폴트 = "9"

        frm출력.is복수공급자로표시 = True
        If ck개별거래처.Checked And i선택거래처코드 > 0 Then
            frm출력.p이메일거래처 = i선택거래처코드
            frm출력.p상호 = CStr(DBUtil.GuraeRead("상호", i선택거래처코드, False, False))
            frm출력.p휴대폰 = CStr(DBUtil.GuraeRead("휴대폰", i선택거래처코드, False, False))
            frm출력.c팩스번호 = CStr(DBUtil.GuraeRead("팩스번호", i선택거래처코드, False, False))
        End If

        Dim str지점 As String = ""
        If ascg.is지점고정 AndAlso config.x지점고정 > 0 Then
            str지점 = "지점 = " & DBUtil.GuraeRead("지점명", ascg.F지점고정거래처코드(config.x지점고정), False, False) & " "
        ElseIf arws > 1 Then
            str지점 = JIG_NAME_PR(arws, arwt) & " = 지점"
        End If
        If p외부제목SubTitle = "" Then
            frm출력.SubTitle = New String() {
                YEAR4(asak) & " ~ " & YEAR4(asal),
                str지점 & " " & StrIF(i장부구분 = 7 Or i장부구분 = 8 Or i장부구분 = -4, " " & StrIF(rd관리비선택.Checked, BISTR(i관리비계정, 1, 0, ""), " "), "") & " " & s합계조건,
                s거래처범위 & " ~ " & s사원범위 & " " & s품목범위}
        Else
            frm출력.SubTitle = New String() {p외부제목SubTitle}
        End If
        i현재행 = 0

        '미수잔고: FORM의 마감보정 & 미수잔고증가
        frm출력.fpS.RowCount = 0

        If util.HSCAN(frm출력.spFIELD, "미수잔고증가") > -1 Or util.HSCAN(frm출력.spFIELD, "미수잔고") > -1 Or util.HSCAN(frm출력.spFIELD, "자기지점미수누적") > -1 Then
            ascf = New CDatePrice(cn조회, asak, asal)
        End If

        If frm출력.pos체크("거래처전용", False) > -1 Then
            '버그 WHERE ( F.거래처 IN ( 1, 2, 3 ) ) AND ( F.거래처 IN ( 1, 9, 5 ) ) 으로 인해
            '같은 거래처로 조회됨다 이 스크립트 조건의 유일한 거래처지정임다
            asdf = New OleDbDataAdapter("SELECT 코드, 지점 FROM 거래처", cn조회)
            dt거래처 = New DataTable
            asdf.Fill(dt거래처)
            dt거래처.DefaultView.Sort = "코드"
        End If
        Dim lgr As New ArrayList
        asbv = "필살"
        '전표순번 중복자료제거

        While i현재행 <= arwu.Count - 1
            i진행수 += 1
            F현재행읽기(i현재행)

            lgr.Add(s전표 & drSTR(i순번, 6))

            frm출력.fpS.RowCount += 1
            i = frm출력.fpS.RowCount - 1

            F원장행채우기(cn조회, i)

            i현재행 += 1
        End While
        cn조회.Close()

        If ck이력제.Checked AndAlso (cb이력제.SelectedIndex = 1 Or cb이력제.SelectedIndex = 6) Then
            If config.svFJEJO = 2 Then
                frm출력.fpS.ColumnCount = 14
            End If
        ElseIf ck이력제.Checked AndAlso cb이력제.SelectedIndex = 7 Then
            frm출력.fpS.ColumnCount = 7

        ElseIf ck이력제.Checked AndAlso cb이력제.SelectedIndex = 2 Then

        Else
            If ck구분선표시.Checked And lgr.Count > 1 Then
                asbv = lgr.Item(0)
                For i = 1 To frm출력.fpS.RowCount - 1
                    If asbv <> lgr.Item(i) Then
                        frm출력.fpS.Cells(i - 1, 0, i - 1, frm출력.fpS.ColumnCount - 1).Border = New LineBorder(System.Drawing.Color.Black, 1, False, False, False, True)
                        asbv = lgr.Item(i)
                    End If
                Next
            End If
            If config.XDB = "SQL" And ck소비가기준체크.Checked Then
                Dim strB As String = ""
                For i = 0 To frm출력.fpS.RowCount - 1
                    If frm출력.fpS.Rows(i).Visible Then
                        strB = frm출력.fpS.Cells(i, frm출력.pos("전표", True)).Text & frm출력.fpS.Cells(i, frm출력.pos("순번", True)).Text & frm출력.fpS.Cells(i, frm출력.pos("계정", True)).Text & frm출력.fpS.Cells(i, frm출력.pos("내역", True)).Text
                        For j As Integer = frm출력.fpS.RowCount - 1 To i + 1 Step -1
                            If strB = frm출력.fpS.Cells(j, frm출력.pos("전표", True)).Text & frm출력.fpS.Cells(j, frm출력.pos("순번", True)).Text & frm출력.fpS.Cells(j, frm출력.pos("계정", True)).Text & frm출력.fpS.Cells(j, frm출력.pos("내역", True)).Text Then
                                frm출력.fpS.Rows(j).Visible = False
                            End If
                        Next
                    End If
                    If i >= frm출력.fpS.RowCount - 1 Then Exit For
                Next
            End If
            If asak = asal Then
                frm출력.P일계월계(frm출력.fpS, ck건계출력.Checked, False, False, 0, ck한건소계표시.Checked, True)
            ElseIf drLEFT(asak, 5) = drLEFT(asal, 5) Then
                frm출력.P일계월계(frm출력.fpS, ck건계출력.Checked, ck일계출력.Checked, False, 0, ck한건소계표시.Checked, True)
            Else
                frm출력.P일계월계(frm출력.fpS, ck건계출력.Checked, ck일계출력.Checked, ck월계출력.Checked, 0, ck한건소계표시.Checked, True)
            End If

            If util.HSCAN(frm출력.spFIELD, "수량") > -1 And util.HSCAN(frm출력.spFIELD, "단가") > -1 And util.HSCAN(frm출력.spFIELD, "금액") > -1 Then
                For i = 0 To frm출력.fpS.RowCount - 1
                    If drLEFT(frm출력.fpS.Cells(i, 0).Text, 2) = "11" Or drLEFT(frm출력.fpS.Cells(i, 0).Text, 2) = "12" Or drLEFT(frm출력.fpS.Cells(i, 0).Text, 2) = "29" Or drLEFT(frm출력.fpS.Cells(i, 0).Text, 2) = "30" Then
                        Dim dbl수량 As Decimal = drVAL(frm출력.fpS.Cells(i, frm출력.pos("수량", True)).Text, True)
                        Dim dbl단가 As Decimal = drVAL(frm출력.fpS.Cells(i, frm출력.pos("금액", True)).Text, True)
                        If dbl수량 <> 0 Then
                            frm출력.fpS.Cells(i, frm출력.pos("단가", True)).Text = TRA((dbl단가 / ABS(dbl수량)) * 100, "", "", -1, -1)
                        Else
                            frm출력.fpS.Cells(i, frm출력.pos("단가", True)).Text = TRA(0, "", "", -1, -1)
                        End If
                    End If
                Next
            End If
        End If

        is출력완료 = True

    End Sub

End Class
