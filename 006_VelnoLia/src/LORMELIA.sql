-- Tables the main program reads that no code of any part creates, in their plainest working form: Access DDL, one statement a line, applied where the database is made.
CREATE TABLE SVcfg (xitem nvarchar(255) NOT NULL PRIMARY KEY,xcc nvarchar(50),xmemo memo)
CREATE TABLE MMYY (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,MOYY nvarchar(50),MMSELECT nvarchar(10),MMDATA nvarchar(255))
CREATE TABLE 기장처리계정명칭 (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,계정코드 nvarchar(22),계정명칭 nvarchar(30),계정인덱스 int)
CREATE TABLE 작업로그 (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,정보 nvarchar(255),항번 int,테이블 int,날자 nvarchar(8),포인터 int,DB int,길이 int,User nvarchar(255),당초금액 decimal(18,2),변경금액 decimal(18,2),당초수량 decimal(18,2),변경수량 decimal(18,2),다른룸번호 int,다른항목코드 int,다른금액 decimal(18,2),권한 nvarchar(255),IP int,비고2 memo,구분 int)
CREATE TABLE 회사설정자료 (구분명 nvarchar(50) NOT NULL PRIMARY KEY,비고 memo)
CREATE TABLE t_homebbs (bc_phone nvarchar(50))
CREATE TABLE t_staff (sf_delcase nvarchar(50),sf_id nvarchar(50),logdate nvarchar(50),sf_time nvarchar(50),sf_display int,bc_phone nvarchar(50))
-- 계산서대장: XVAT's invoice list (F읽기, DisplayRow, A전자계산서동기화읽기), columns from their SELECTs and the rowView.Item names DisplayRow shows; line items 1-4 by Util.PSTR.
CREATE TABLE 계산서대장 (계산서키 int IDENTITY(1,1) NOT NULL PRIMARY KEY,일자 int,작성일자 int,등록번호 nvarchar(20),사업자등록번호 nvarchar(20),사업자번호 nvarchar(20),사업자상호 nvarchar(50),성명 nvarchar(30),사업자주소 nvarchar(255),사업자주소2 nvarchar(255),사업자업태 nvarchar(50),사업자종목 nvarchar(50),거래처코드 int,거래처명2 nvarchar(50),거래처주소1 nvarchar(255),거래처전화1 nvarchar(30),거래처전화2 nvarchar(30),거래처FAX nvarchar(30),매출전표 int,매출처 int,전표구분 nvarchar(10),전표명 nvarchar(30),전표번호 int,전표일자 int,품목 nvarchar(255),규격 nvarchar(50),수량 decimal(18,2),단가 decimal(18,2),원단가 decimal(18,2),부가세제외가격 decimal(18,2) DEFAULT 0,공급가액 decimal(18,2),부가세 decimal(18,2),부가세액 decimal(18,2),면세금액 decimal(18,2),합계금액 decimal(18,2),부가세구분 nvarchar(10),분할결제 int,세금계산서상태 int,계산서상태 nvarchar(10),수정사유 nvarchar(10),전자신고구분 nvarchar(10),승인번호 nvarchar(50),승인번호2 nvarchar(50),처리일자 nvarchar(20),전송결과 nvarchar(50),결과종류 nvarchar(50),결과코드 nvarchar(10),업체번호 nvarchar(50),반려메시지 memo,심사결과내용 memo,심사결과상세 memo,Response데이터 memo,세금계산서등록일 nvarchar(20),세금계산서등록 nvarchar(50),메모 memo,공급가액2 nvarchar(50),세액 nvarchar(50),업태 nvarchar(50),업태2 nvarchar(50),업태3 nvarchar(50),금액 nvarchar(50),Update_History memo,거래일자1 nvarchar(10),거래일자2 nvarchar(10),거래일자3 nvarchar(10),거래일자4 nvarchar(10),품목1 nvarchar(255),품목2 nvarchar(255),품목3 nvarchar(255),품목4 nvarchar(255),수량1 decimal(18,2),수량2 decimal(18,2),수량3 decimal(18,2),수량4 decimal(18,2),현금1 decimal(18,2),현금2 decimal(18,2),현금3 decimal(18,2),현금4 decimal(18,2),수표1 decimal(18,2),수표2 decimal(18,2),수표3 decimal(18,2),수표4 decimal(18,2),어음1 decimal(18,2),어음2 decimal(18,2),어음3 decimal(18,2),어음4 decimal(18,2),외상미수금1 decimal(18,2),외상미수금2 decimal(18,2),외상미수금3 decimal(18,2),외상미수금4 decimal(18,2),비고내용1 nvarchar(255),비고내용2 nvarchar(255),비고내용3 nvarchar(255),비고내용4 nvarchar(255))
-- 도서출판사, 출판사코드: ITEMMOVE_Load's publisher list and new-code labels, columns from its two SELECTs and the .Item names it shows.
CREATE TABLE 도서출판사 (코드 int NOT NULL PRIMARY KEY,출판사명 nvarchar(50))
CREATE TABLE 출판사코드 (코드 int NOT NULL PRIMARY KEY,출판사명 nvarchar(50),사업자번호 nvarchar(20),필요아님 int)
-- 대분류: PartChange.F_대분류조회's category grid (Select 대분류코드,대분류명 From 대분류 Where 삭제일 is null).
CREATE TABLE 대분류 (대분류코드 int NOT NULL PRIMARY KEY,대분류명 nvarchar(50),삭제일 nvarchar(10))
-- XMEMO_접속: XMEMO.XMEMO_dt접속자set's list of connected users (its .Item names ID, newdate, existHEAD).
CREATE TABLE XMEMO_접속 (ID nvarchar(50),newdate nvarchar(50),existHEAD nvarchar(50))
-- WaterSaleCount: SOS2.isF회계계정확대's version check before GEIWOL_EDIT (select VersionRev from WaterSaleCount).
CREATE TABLE WaterSaleCount (VersionRev int)
-- JANGBU3, SOK3, B4120, B5120: frmMisu.ListBOX_SETTING's months already processed (SELECT MISUSTAT ... UNION), and 미수미지급's SELECT CTITLE/YYMM/C3 from B4120, B5120.
CREATE TABLE JANGBU3 (MISUSTAT nvarchar(10))
CREATE TABLE SOK3 (MISUSTAT nvarchar(10))
CREATE TABLE B4120 (MISUSTAT nvarchar(10),YYMM nvarchar(10),CTITLE nvarchar(50),C3 int)
CREATE TABLE B5120 (MISUSTAT nvarchar(10),YYMM nvarchar(10),CTITLE nvarchar(50))
-- 계정001: ILGEPYO's print (bt인쇄), columns from its SELECT SUM(차변)/SUM(대변) and SELECT 차변,대변,코드,적요,계정,코드1,직원번호,입금,출금,채좌 ... 발행일자.
CREATE TABLE 계정001 (발행일자 datetime,차변 decimal(18,2),대변 decimal(18,2),코드 int,적요 nvarchar(255),계정 int,코드1 nvarchar(50),직원번호 int,입금 decimal(18,2),출금 decimal(18,2),채좌 int)
-- 시스템환경: PAYROLL.SPREAD_SET_급여대장/_급여명세서's item labels (SELECT * FROM 시스템환경 WHERE 관리코드 ='1', rows 관리번호 &H205, &H206, their 내용).
CREATE TABLE 시스템환경 (관리코드 nvarchar(10),관리번호 int,내용 memo)
-- 회사기초: XORDER.tm온라인주문신청_Tick's online-order check (SELECT NO,회사코드,회사명 FROM 회사기초 WHERE 회사코드=... AND 처분일자>=? AND 처분일자<=?).
CREATE TABLE 회사기초 (NO int IDENTITY(1,1) NOT NULL PRIMARY KEY,회사코드 int,회사명 nvarchar(50),처분일자 nvarchar(10))
-- SR_Sawon: the POS staff lookup (clsDbDrSawon.FindSQL's SELECT * FROM SR_Sawon WHERE Code/Name/Gwon/JikWee, NewCode's INSERT INTO SR_SAWON(Code) with @@IDENTITY, clsSetInfo.PosName's Info("ToDrName")).
CREATE TABLE SR_Sawon (Code int IDENTITY(1,1) NOT NULL PRIMARY KEY,Name nvarchar(50),Gwon nvarchar(50),JikWee nvarchar(50),ToDrName nvarchar(50))
-- ValraTraDam: ValraTraDAM.DB불러오기's call log (SELECT * FROM ValraTraDam WHERE t_거래처코드=? ORDER BY t_pid DESC, the .Item names it shows).
CREATE TABLE ValraTraDam (t_pid int IDENTITY(1,1) NOT NULL PRIMARY KEY,t_거래처코드 nvarchar(50),t_거래일자 nvarchar(20),t_연번 nvarchar(20),t_접수번호 nvarchar(50),t_인입회선번호 nvarchar(50),t_인입전화고객명 nvarchar(50),t_대리처 nvarchar(50),t_통화내용 memo,t_MEMO내용 memo,t_특이사항 memo)
-- DRPART: fmQuickRegItem's part list (clsDbDrPartCode.kmm: SELECT TOP 2000 A.PARTCODE,A.PARTNAME FROM DRPART A WHERE ... ORDER BY PARTNAME).
CREATE TABLE DRPART (PARTCODE nvarchar(20) NOT NULL PRIMARY KEY,PARTNAME nvarchar(50))
-- 스마트캐쉬_직원테이블: GitaSuper.LoadID's list of IDs for per-ID settings (select 아이디 from 스마트캐쉬_직원테이블 group by 아이디).
CREATE TABLE 스마트캐쉬_직원테이블 (아이디 nvarchar(50))
-- ZHRM01: IWOLJEGO.Fk초기화's category grid (select code,name from ZHRM01) and F화면출력's join on it (A.inputcode = C.code, C.NAME).
CREATE TABLE ZHRM01 (code int NOT NULL PRIMARY KEY,name nvarchar(50))
-- 거래처: DeskTop.gvx's customer search (the two SELECTs of its columns, WHERE ISNULL(사용중지,0)=0 and the LIKE conditions).
CREATE TABLE 거래처 (글번호 int IDENTITY(1,1) NOT NULL PRIMARY KEY,출력순위 int,Bit_검사실 int,Bit_치과 int,Bit_영상 int,Bit_환자 int,거래처명 nvarchar(100),조회비고 nvarchar(255),거래처TEL nvarchar(50),거래처FAX nvarchar(50),거래처REG nvarchar(20),핸드폰 nvarchar(50),EMAIL nvarchar(100),ID nvarchar(50),직급 nvarchar(50),담당 nvarchar(50),홈페이지 nvarchar(100),주소 nvarchar(255),계산서주소 nvarchar(255),우편번호 nvarchar(10),계산서우편번호 nvarchar(10),계산서사업자명 nvarchar(100),거래처코드 nvarchar(20),사용중지 int)
