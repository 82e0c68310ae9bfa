-- Tables the main program reads that no code of any part creates, in their plainest working form: Access DDL, one statement a line, applied where the database is made.
CREATE TABLE SVcfg (xitem nvarchar(255) NOT NULL PRIMARY KEY,xcc nvarchar(50),xmemo memo)
CREATE TABLE MMYY (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,MOYY nvarchar(50),MMSELECT nvarchar(10),MMDATA nvarchar(255))
CREATE TABLE 기장처리계정명칭 (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,계정코드 nvarchar(22),계정명칭 nvarchar(30),계정인덱스 int)
CREATE TABLE 작업로그 (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,정보 nvarchar(255),항번 int,테이블 int,날자 nvarchar(8),포인터 int,DB int,길이 int,User nvarchar(255),당초금액 decimal(18,2),변경금액 decimal(18,2),당초수량 decimal(18,2),변경수량 decimal(18,2),다른룸번호 int,다른항목코드 int,다른금액 decimal(18,2),권한 nvarchar(255),IP int,비고2 memo,구분 int)
CREATE TABLE 회사설정자료 (구분명 nvarchar(50) NOT NULL PRIMARY KEY,비고 memo)
CREATE TABLE t_homebbs (bc_phone nvarchar(50))
CREATE TABLE t_staff (sf_delcase nvarchar(50),sf_id nvarchar(50),logdate nvarchar(50),sf_time nvarchar(50),sf_display int,bc_phone nvarchar(50))
