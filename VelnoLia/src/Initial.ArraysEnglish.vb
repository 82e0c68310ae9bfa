Option Explicit On 

Imports System.Data.OleDb
Imports System.IO
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Module Initial

    ''' <summary>
    ''' Fills the shared menu, sub-menu, tooltip and access-key caption arrays with English and
    ''' Korean labels, but only when config.x언어 is "영어"; otherwise every array keeps whatever
    ''' it held before the call. config.MAINWORK picks, per menu, either a short list paired with a
    ''' numbering array (MEMMENU2, JAJEMENU2, WONMENU2, EMMENU2, UTILMENU2) or a longer unnumbered
    ''' list. It also chooses the ILUTIL combo list and the shorter IT마켓 variants of several
    ''' sub-menus. Two settings then patch single entries: util.cfg숫자 for SUB회계장부 and
    ''' config.cfgFWORK for KARR, so config and those settings must be ready before this runs.
    ''' </summary>
    Public Sub PUBARRAY영어()
        If "영어" = config.x언어 Then
            config.MainMenuTop언어팩 = New String() {"File", "Part Info", "Client Info", "HW&SW", "Estimate", "Request", "Order", "U-TILS"}
            ' The icon keys reuse the work-area names that MAINWORK is compared with below, padded
            ' with empty strings to 18 slots; the tooltip array on the next line is also 18 long,
            ' with seven filled.
            config.MainMenuTop아이콘 = New String() {"IT마켓", "부품정보", "거래처관리", "경영정보", "견적관리", "주문관리", "의뢰관리", "종합관리", "", "", "", "", "", "", "", "", "", ""}
            config.MainMenuTop툴팁 = New String() {"SM Categorie Management: Job purpose according to SM categorie shows", "Client info management module. Management of input/change and client's information.", "Daily record of estimate. Daily record easy of client's usage and of delivered price. So, can run error-less check on price delivery.", "Can run of business transaction inquiry by prediction bill issued or not. Problem solve of illegal tax.", "Management the quantity of total receivement and total order. Common order or each order management and inquiry.", "Can be make out, print out, or erase in registered function the discriminating spare parts lot and non-lot.", "System environment management, contents distribution of U-TILS PLAZA operation, expedition management.", "", "", "", "", "", "", "", "", "", "", ""}

            ' F7 and F8 appear only as text in two captions; no key binding is made here.
            PANMENU = New String() {"Client Infomation", "New Client", "Client Data Analysis & Change(F7)", "History of Transaction(F8)", "Bill to Customer", "Customer Product List", "Weather forecast", "Business Map", "Client Statement", "Client Label"}

            ' For "IT마켓" each label pairs by position with MEMMENU2, so the third label "정보변경"
            ' gets 7. The Else branch never assigns MEMMENU2, so it keeps any earlier value.
            If config.MAINWORK = "IT마켓" Then
                MEMMENU = New String() {"회원가입", "등급", "정보변경", "유t-mail pop3설정", "SMS설정"}
                MEMMENU2 = New Integer() {1, 2, 7, 8, 9}
            Else
                MEMMENU = New String() {"Members registration", "Degree", "Information change", "Card member management", "Email setup", "Key management", "Employment management", "SMS setup", "Circulation inquiry", "Exit"}

            End If

            ' Pairing is positional: "계좌등록", the third label, gets 3, and "전체계좌", the fourth, gets
            ' 6.
            If config.MAINWORK = "경영정보" Then
                JAJEMENU = New String() {"자사정보", "인사정보", "계좌등록", "전체계좌"}
                JAJEMENU2 = New Integer() {1, 2, 3, 6}
            Else
                JAJEMENU = New String() {"Work category", "Common name", "Work classification", "Outlet Registration(Stay)", "Outlet Registration(Return)", "Outlet Registration(Service)", "Guide book FAQ", "Manual Registration", "DB Backup", "Exit"}
            End If

            ' Six labels and six numbers: "지시서" in second place carries 3, and the last label
            ' "작업일지" carries 8.
            If config.MAINWORK = "주문관리" Then
                WONMENU = New String() {"주문등록", "지시서", "주문서", "전담주문서", "입출내역서", "작업일지"}
                WONMENU2 = New Integer() {1, 3, 5, 6, 7, 8}
            Else
                WONMENU = New String() {"Order category", "Permission", "Manager permission", "Work category & distribution", "Work classification change", "Official duty assign", "Received Approval report certify", "Instructions", "Order Form", "Department Order Form"}
            End If
            If config.MAINWORK = "견적관리" Then
                EMMENU = New String() {"견적작성", "견적서출력", "거래내역서", "견적서발행상태", "세금계산서", "재고조사표"}
                EMMENU2 = New Integer() {1, 2, 3, 4, 5, 6}
            Else
                EMMENU = New String() {"Estimate work guide", "Estimate work", "Dealing Statement", "Revise dealing statement", "Transaction Estimate", "Tax Bill Center", "Monthly Stock Estimate", "Stock Inquiry", "Monthly Degrade"}
            End If
            ' Ten labels numbered 1 to 10 in order; the English list used otherwise also has ten
            ' entries, ending with "Exit".
            If config.MAINWORK = "종합관리" Then
                UTILMENU = New String() {"환경설정", "컴퓨터 관리", "공지사항", "블로 그인", "클라이언트", "사원관리", "Score 날리기", "생일자", "EXCEL_BACKUP", "쪽지왓나"}
                UTILMENU2 = New Integer() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10}
            Else
                UTILMENU = New String() {"System Setting", "Computer Management", "Notice Board", "Blog IN", "U-TILS PLAZA", "Employee Management", "Score Completion", "Congradulation Information", "Excel Backup", "Exit"}
            End If

            창MENU = New String() {"거래내역서 작성", "견적서 출력", "거래명세표 출력", "견적서 발행상태", "세금계산서 관리", "재고조사표", "", "", "", "", "", "", "", "", ""}
            ' 23 entries, the same length as aInWork and the default aComKind제품별콤보 list below.
            SUB거래명세표 = New String() {"Search Customer", "Search in All Regi Office", "Inquiry Dealings", "General Inquiry", "Sort selection", "Check", "Can execute all", "Print", "Efax to Customer", "Fold to Customer", "Print without Stamp", "This month Production", "Next month Production", "Calendar", "Outline view", "Modify View", "Research", "Addition Data", "Delete Data", "Save as ⓝ Notice ⓞ FagFile", "Save as ⓞ FagFile", "Move Page to Lately view page", "Exit"}
            ' Nine labels followed by fourteen empty strings give 23 slots.
            ILUTIL.aInWork = New String() {"Start", "Search Spare part[Ctrl+F7]", "Search Serial No", "Refresh", "Reserve", "Cancel the reserve", "FILM INPUT", "Calendar", "Exit", "", "", "", "", "", "", "", "", "", "", "", "", "", ""}
            ' Array.Clone yields a separate array holding the same strings, so replacing an
            ' element of aInWork later leaves aComKind원본 unchanged, and the reverse.
            ILUTIL.aComKind원본 = ILUTIL.aInWork.Clone

            ' The three branches are exclusive: "발주관리" gets 8 items, "영업관리" gets 20, and any other
            ' work area gets 16 labels plus 7 empty strings.
            If config.MAINWORK = "발주관리" Then
                ILUTIL.aComKind제품별콤보 = New String() {"택배 접수대장", "임시등록", "검색하기", "부품번호검색", "헤더정보", "확인", "삭제하기", "엑셀시트"}
            ElseIf config.MAINWORK = "영업관리" Then
                ILUTIL.aComKind제품별콤보 = New String() {"전국부품", "거래선 단가조회하기", "단가변경내역", "단가변경내역", "단가변경내력", "부품단가인쇄", "거래선단가인쇄", "거래선 미발행", "부품 미발행", "변경된 약어비교", "전체거래선검토", "고객님 현황화면", "약어관리", "삭제하기", "엑셀시트", "부품정보", "도로명 찾기", "급여명세표", "제조사직거래", "대판매거점"}
            Else
                ILUTIL.aComKind제품별콤보 = New String() {"전국부품", "거래선 단가조회하기", "부품단가변경하기", "단가변경내역", "일괄단가변경", "부품단가인쇄", "거래선단가인쇄", "추가하기", "수정", "삭제하기", "엑셀시트", "부품정보", "도로명 찾기", "급여명세표", "제조사직거래", "대판매거점", "", "", "", "", "", "", ""}
            End If

            ' The longer list takes its fifth label from xey (the VAT menu name) as it stands at this moment, so
            ' that value must be set before this routine runs.
            If config.MAINWORK = "IT마켓" Then
                SUB전표입력 = New String() {"전표입력"}
            Else
                SUB전표입력 = New String() {"일반전표입력", "계약전표입력", "전표수정하기", "월계표/분개장",
                                        xey}
            End If

            SUB세금계산서 = New String() {"재고조사서 작성", "입고내역서 작성", "재고조사내역서 출력", "입고내역서 출력", "판매현황 출력"}
            ' Element 5 is one caption made of five spaces and three parts separated by tab
            ' characters.
            SUB판매현황 = New String() {"견적서 월별 검색", "견적서 검색", "견적서 발행상태", "전추 업무안내", "Daily", Space(5) & "첨단" & vbTab & "근대" & vbTab & "개국", "5.8", "전표입력", "전표수정하기", ""}
            SUB순위표 = New String() {"전국매출현황", "충북매출현황", "판매순위표 관리", "", "", "", ""}
            SUB일보월보 = New String() {"요약서 입력하기", "일보관리하기", "요약서 발행상태", "", "", "", "", "", "", "", ""}

            ' IT마켓 gets a three-item ledger menu; other work areas get fourteen items, indexes 0
            ' to 13.
            If config.MAINWORK = "IT마켓" Then
                SUB회계장부 = New String() {"세금계산서 관리", "월별V.A.T신고", "지급계약전표"}
            Else
                SUB회계장부 = New String() {"거래원장", "매출장", "매입장", "미수장", "매입마감", "영업실적", "손익계산서 작성", "전표입력", "세금계산서", "텍스계산", "카드내역", "월계표", "V.A.T신고", "계약전표입력"}
                ' The patch stays inside the Else because only the fourteen-item list has indexes
                ' 9 and 12; on the three-item IT마켓 list these writes would raise
                ' IndexOutOfRangeException. It runs only when the 거래처등록 setting reads 0, and each
                ' entry is replaced by what STRT returns for that entry and the two tab-bearing
                ' strings.
                If util.cfg숫자("거래처등록", "", "") = 0 Then
                    SUB회계장부(9) = STRT(SUB회계장부(9), "텍스계산" & vbTab & vbTab, vbTab & "마감계산")
                    SUB회계장부(12) = STRT(SUB회계장부(12), "V.A.T" & vbTab, vbTab & "부가세자료")
                End If
            End If

            SUB영업실적 = New String() {"전국영업실적보기", "전국단위별영업실적", "영업실적보기", "영업실적 작성"}
            SUB영업원장 = New String() {"전국단위별영업원장", "영업원장보기", "품목별영업원장", ""}

            If config.MAINWORK = "IT마켓" Then
                SUB라벨 = New String() {"그룹별 라벨붙이기", "라벨만들기"}
            Else
                SUB라벨 = New String() {"그룹별 라벨붙이기", "라벨만들기", "선택된목록라벨출력"}
            End If
            ' IT마켓 keeps the first item plus an empty string, so the array still has two slots.
            If config.MAINWORK = "IT마켓" Then
                SUB재고보고서 = New String() {"가. 영업일보관리 속성수정", ""}
            Else
                SUB재고보고서 = New String() {"가. 영업일보관리 속성수정", "나. 직전월보 원본복사하기", "다. 월말 재계산후 재고보고서", "라. 직전월말 재고보고서", "마. 기타 행사 재고보고서"}
            End If


            SUB재고조사서 = New String() {"재고조사서", "조사잔량입력", "자료전송(서버로)", "발주내역출력", "조사서현황"}
            SUB소요량 = New String() {"소요량정리", "자동소요량수정"}
            SUB지점 = New String() {"지점약식등록", "재고조사내역전송"}
            SUB복수거래원장 = New String() {"복수거래 등록하기", "거래원장 및 매출처리", "수금, 입금 및 매입처리", "세금계산서 발행하기", "계산서 출력하기"}
            If config.MAINWORK = "IT마켓" Then
                SUB부가세원장 = New String() {"부가세원장 실행"}
            Else
                SUB부가세원장 = New String() {"작성중인 부가세원장", "세금계산서 자료입력", "전자 계산서 신고자료출력", "TEXT파일 만들어 웹하드로 발행", "부가세 잔액확정하기"}
            End If

            SUB발주관리 = New String() {"발주서 관리", "세금계산서 자료 전송"}
            SUB수주관리 = New String() {"공지 및 안내 사항", "매출처별 수주량통제"}
            ' Sixteen labels followed by seventeen empty strings make 33 slots; aCfgMenu on the
            ' next line is padded the same way to 16.
            aFileMenu = New String() {"Guide licence management", "Certificate management", "Sending an e-mail", "Ledger Management Office E-mail stamping", "E-tax certificate", "Financial telephone service", "Authorised certificate", "Call management", "Employee management", "Model check management", "Personal information", "Printer exchange", "User's room HTML.", "Call software designation", "Server access", "Initital and change password", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""}
            aCfgMenu = New String() {"S-management environment", "A-management environment", "A-work environment", "S-work environment", "Cleaning A-backdisk", "Cleaning PC", "program update", "Program update", "History of library update", "Change the user's computer", "*Change the Remote PC", "Change the sign to notice", "", "", "", ""}
            ' In Windows Forms menu text, an ampersand makes the next letter the access key, so
            ' "보기(&V)" is reached with Alt+V. The array has 31 entries, indexes 0 to 30, and the
            ' last three are empty.
            KARR = New String() {"보기(&V)", "수정(&E)", "삭제(&D)", "인쇄(&P)", "입력(&I)", "작성(&W)", "충북(&C)", "전국(&A)", "월말(&M)", "과거(&H)", "당월(&T)", "전월(&L)", "년월일(&Y)", "일자(&D)", "고객(&G)", "제품(&Z)", "서체(&F)", "속성(&C)", "행높이(&H)", "열너비(&W)", "셀크기(&S)", "총출력매수(&N)", "출력매수(&N)", "출력매수(&N)", "거래처(&D)", "전국(&A)", "전국(A-Server Only)", "지정(&T)", "", "", ""}
            ' When cfgFWORK is 31, indexes 24 and 25 ("거래처(&D)" and "전국(&A)" as built) become
            ' "월말(&M)" and "전월(&T)"; any other value keeps the defaults.
            If config.cfgFWORK = 31 Then
                KARR(24) = "월말(&M)"
                KARR(25) = "전월(&T)"
            End If

            ' Repeats the default KARR captions at indexes 25 and 27.
            SAARR = New String() {"전국(&A)", "지정(&T)"}
        End If

    End Sub

End Module
