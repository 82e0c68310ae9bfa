Option Strict Off
Option Explicit On 
Imports System.Web
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports VelnoLia.xreport
Imports VelnoLia.slip

Partial Module Initial
	''' <summary>
	''' Fills the global caption arrays for the main menus, the submenus and the product combo, and
	''' always returns True. The captions depend on the installation code MAINWORK, the language in
	''' x언어 and several numeric settings. It first picks xey and resizes BIARR, then hands Chinese
	''' and English installations to PUBARRAY중국어 or PUBARRAY영어 and returns before any Korean caption
	''' is set. For the rest, each array gets a default list, or a shorter list plus a numeric array
	''' for one named installation. Later setting checks overwrite single entries by fixed index, so
	''' those indices depend on the list lengths chosen earlier.
	''' </summary>
	Function PUBARRAY() As Boolean

		'주의
		'셋팅에서 MAINWORK 를 식별해서 셋팅

        Dim cKwan = util.cfg숫자("", "", "")

		If cKwan = 12 Then
			xey = ""
		ElseIf cKwan = 11 Then
			xey = ""
		ElseIf cKwan = 6 Then
			xey = ""
		Else
            If util.cfg숫자("", "", "") = 1 Then
                xey = ""
            Else
                xey = ""
            End If
        End If

        If MAINWORK = "" Then
            ' ReDim Preserve keeps the entries already in BIARR and makes x경비계정최대인덱스 its highest
            ' valid index, so the array holds one more element than that value.
            ReDim Preserve BIARR(x경비계정최대인덱스)
        Else
            ReDim Preserve BIARR(x경비계정최대인덱스)
        End If

        ' These returns come before cfgFSaName and every menu array are assigned, so for Chinese
        ' and English installations those values are left entirely to their own routines.
        If "중국어" = x언어 Then	'config.x언어
            Call PUBARRAY중국어()
            Return True
        ElseIf "영어" = x언어 Then	'config.x언어
			Call PUBARRAY영어()
            Return True
        End If

        cfgFSaName = util.cfgRead("", "", "")

		If (MAINWORK = "translog") Then
			PANMENU = {"파일", "관리", "리포트", "유틸"}
			' Numeric arrays such as PANMENU2 are assigned only in the branch for the named
			' installation; in the default branch they keep whatever they held before this call.
			PANMENU2 = {1, 2, 8, 9}
		Else
			PANMENU = {"파일", "관리", "리포트", "조회", "마감", "세금", "Sale", "Menu", "유틸", "창"}
        End If

		If (MAINWORK = "eastinaiji") Then
			MEMMENU = {"거래처등록", "품목정보", "단가관리", "창고관리", "계좌등록"}
			MEMMENU2 = {1, 2, 7, 8, 9}
		Else
			MEMMENU = {"거래처등록", "품목정보", "담당자" & SaName("명") & "", "창고" & SaName("") & "", "부서" & SaName("") & "", "지점" & SaName("") & "", "계정과목설정", "단가관리", "계좌등록", ""}
        End If

		If (MAINWORK = "wins") Then
			JAJEMENU = {"전표입력", "일계표", "Sales", "Payment"}
			JAJEMENU2 = {1, 2, 3, 6}
		Else
			JAJEMENU = {"전표입력", "일/월/구간별현황", "일계표", "Sales", "Payment", "시재", "예금", "지점", "계정과목설정", ""}
        End If

		If (MAINWORK = "linda") Then
			WONMENU = {"수입", "일보월보", "잔액하위일보", "전표일보", "합계잔액시산표", "일계표"}
			WONMENU2 = {1, 3, 5, 6, 7, 8}
		Else
			WONMENU = {"수입", "일보월보", "계정원장", "거래처원장", "부서원장", "전표일보", "합계잔액시산표", "일계표", "잔액History", ""}
        End If

		If (MAINWORK = "HAND") Then
			EMMENU = {"수금/입금처리", "미수금", "입금내역관리", "지급/출금처리", "미지급금", "출금내역관리"}
			EMMENU2 = {1, 2, 3, 4, 5, 6}
		Else
			EMMENU = {"수금/입금처리", "일보월보", "미수금", "입금현황", "출납장", "지급/출금처리", "일보월보", "미지급금", "출금현황"}
        End If

		If (MAINWORK = "SHIN270") Then
			UTILMENU = {"환경설정", "영구메모 입력/내용확인", "급여", "비밀번호설정/로그인", "직원대화", "Auto주문서 작성TXT 보내주기", "거래처상세내역변경", "단가관리변경", "회계장부변경", "제조현품변경"}
			UTILMENU2 = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10}
		Else
			UTILMENU = {"환경설정", "영구메모 입력/내용확인", "급여", "비밀번호설정/로그인", "직원대화", "보수교육", "문서만들기", "거래처상세내역변경", "단가관리변경", "회계장부변경"}
        End If

        창MENU = {"화면캡쳐", "확인", "취소", "저장", "보세구역", "사설보세구역", "수정", "삭제", "추가", "건조기출고", "부분수금처리", "부분지급처리", "연도변경", "연", "우편번호"}
        SUB거래명세표 = {"영업거래명세표", "구매거래명세표", "Sales */", "순위거래명세표", "사은품", "*PPT거래명세표", "영업거래명세표전", "Sample거래명세표", "무대거래영수증", "사은품2", "사은품3", "무대거래명세표", "수금/입금표", "물류거래명세표", "소비자검색현황", "제약무대거래명세표", "대구Guhoon거래명세표", "---------------------", "--------------------", "KHS거래명세표", "", "", ""}

		If (MAINWORK = "HAND") Then
            ILUTIL.aComKind제품별콤보 = {"관리 품번", "제품명", "바코드", "효능", "재질", "메모", "성분/중량", "비고"}
		ElseIf (MAINWORK = "") Then
            ILUTIL.aComKind제품별콤보 = {"관리 품번", "제품명", "바코드", "효능", "재질", "메모", "성분/중량", "비고", "관리 품번 조합", "제품명 조합", "미지급층", "A", "B", "C", "D", "E", "F", "G", "순위1등게시", "순위2등게시"}
		Else
			' Arrays are reference types, so this shares the aComKind원본 array rather than copying
			' it, and any index writes below also change aComKind원본.
			ILUTIL.aComKind제품별콤보 = ILUTIL.aComKind원본
        End If

        ' HAND is excluded because its eight-entry list has no index 15 or 16. When MAINWORK is
        ' "", those indices hold "E" and "F". For any other code, the shared original list must
        ' have at least 17 entries, or these writes throw IndexOutOfRangeException.
        If MAINWORK <> "HAND" AndAlso cfg숫자("사은품출력", "", "") = 1 Then
            ILUTIL.aComKind제품별콤보(15) = ""
            ILUTIL.aComKind제품별콤보(16) = ""
        End If

        If MAINWORK = "HAND" Then
            SUB전표입력 = {"영수증"}
        Else
            ' xey, chosen at the top of the function, becomes the fifth entry of this submenu;
            ' HAND installations never show it.
            SUB전표입력 = {"전표입력", "영수증", "송장작성", "담요주문서", xey}
        End If

        SUB세금계산서 = {"계산서양식", "시험 계산서양식", "전자계산서양식", "거래명세표양식", "영업거래명세표양식"}

        SUB판매현황 = {"영업거래명세표", "구매거래명세표", "Sales *", "" & config.SaName("") & "", "" & config.SaName("") & "", "", "", "", "" & config.SaName("") & "", ""}

		SUB순위표 = {"순위표", "전산순위표", "운송장", "진행순서", "전산순위간지", "등급표", "순위업체정리"}

        SUB일보월보 = {"영업지점Sales", "구매원장", "일계표", "매출계정원장", "매출원장", "매입계정원장", "매입원장", "선수금원장", "선급금원장", "영업거래처원장", "구매거래처원장"}

        If MAINWORK = "HAND" Then
            SUB회계장부 = {"총괄일계표", "전표입력/영수증 출력", "영업일보"}
        Else
            SUB회계장부 = {"총괄일계표", "전표입력/영수증 출력", "영업지점별원장", "영업거래처원장", "부가세원장", "거래처별장부", "영업일보", "*총괄일계표", "*전표일보", "*영업지점별원장", "*영업거래처원장", "", "", ""}
            ' Only the non-HAND list has indices 10 and 11. When the ndayAmount setting is 0,
            ' entry 10 ("*영업거래처원장") and entry 11 are passed through util.STRT with the 총괄일계표_사용
            ' key.
            If cfg숫자("총괄일계표_출력", "ndayAmount", "") = 0 Then
                SUB회계장부(10) = util.STRT(SUB회계장부(10), "총괄일계표_사용", "1")
                SUB회계장부(11) = util.STRT(SUB회계장부(11), "총괄일계표_사용", "1")
            End If
        End If

        SUB영업실적 = {"*원장(전)", "*원장(후)", "영업거래처원장(후)", "영업거래처원장(전)"}

		SUB영업원장 = {"" & config.SaName("매출") & "원장", "" & config.SaName("구매") & "원장", "입금내역", "출금내역"}

		If (MAINWORK = "HAND") Then
            SUB라벨 = {"Gift상품 셀!라벨", "Pack/Coin상품 셀!라벨"}
		Else
			SUB라벨 = {"Gift상품 셀!라벨", "Pack/Coin상품 셀!라벨", "" & config.SaName("구매") & "바코드"}
        End If

        If (MAINWORK = "도씨") Then
            SUB재고보고서 = {"제품입출고내역", "여분현품재고보고서"}
		Else
			SUB재고보고서 = {"제품입출고내역", "제품별수불보고서집계", "예정원가중량집계", "예정원가리스트", "제품별입출고보기"}
        End If

        SUB재고조사서 = {"제품명순", "용도순", "출력제품명순", "바코드순", "출력제품명(순)"}

        SUB소요량 = {"소요량활용", "소요량계산"}


        SUB지점 = {"지점명수정", "직원목표관리"}


        SUB복수거래원장 = {"선택거래처원장", "선택거래처원장(바코드옆)", "거래처/품목별계산서", "선택거래처Sales", "거래처별수입등록"}

        If MAINWORK = "HAND" Then
            SUB부가세원장 = {"부가세계산서 출력"}
		Else
			SUB부가세원장 = {"매출부가세계산서", "매입부가세계산서", "매출자료발급분", "매입수증자료발행분", "부가세계산서수정"}
        End If

        SUB발주관리 = {"주식회사N주문서", "공영주문서"}

        SUB수주관리 = {"자동판매", "진도표"}

        aFileMenu = {"파일", "인쇄", "열기", "화면캡쳐", "사업자등록증", "환경설정", "프린트환경설정", "주소변환환경설정", "최신파일열기", "DB백업", "문자기본설정", "메세지설정기본문구", "신용카드결제사인SIGNPad연동", "그리드 60*50 행수조절", "그리드 60*50 행수조절2", "엑셀파일 가져오기", "시계", "사장님전용", "직원모드", "초기화", "종료", "", "", "", "", "", "", "", "", "", "", "", ""}

        aCfgMenu = {"포맷", "게시판", "브로드", "제품", "제품2" & config.SaName("") & "", "공급처", "공급처2", "거래처", "거래처2", "일지", "빨리찾기", "전표관리", "종이영수증", "초기환경설정", "", ""}

        KARR = {"판매자기록", "일지작성", "자동전화설정", "여분현품재고", "계정별거래내역", "단가현황", "관리번호조합", "제품조합", "견적/주문서 출력", "견적주문/수주/유통/다음/소비자", "다음매출처", "슈다이트", "공유엑셀문서", "공유사진폴더", "수취권보관", "수취권마감현재잔고", "전화내역", "화면", "동영상작성", "엮음판매량", "프로모션수금함", "Sales관리", "패드라벨인식", "창조직원용서재", "구매현황", "카드결제환경설정", "", "", "", "", "", ""}

        ' KARR has 32 entries, and indices 26 to 31 are empty, so index 25 is the last one that
        ' has a caption by default.
        If cfgFWORK = 31 Then
            KARR(24) = "침구판매자기록"
            KARR(25) = "본사별실적요약"
        End If

        ' This check runs after the cfgFWORK one and wins on index 24. For example, with cfgFWORK
        ' 31 and this setting at 1, index 23 becomes 여분현품재고보고서, index 24 becomes *****제품출고통계(손익),
        ' and index 25 stays 본사별실적요약.
        If cfg숫자("여분현품재고보고서_보이기", "", "") = 1 Then
            KARR(23) = "여분현품재고보고서"
            KARR(24) = "*****제품출고통계(손익)"
        End If

        SAARR = {"소형", "중형"}


		' Every path in this function returns True, so callers cannot use the result to detect a
		' failed setup.
		Return True

	End Function
	
End Module
