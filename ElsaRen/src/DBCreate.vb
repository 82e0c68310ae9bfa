Module DBCreate
    Dim sql As String = ""
    ''' <summary>
    ''' Returns the CREATE TABLE text for the table named by cFILE, matched exactly against the
    ''' cases below. The text is only returned and never run here, so the caller runs it and handles
    ''' a table that already exists. In Visual Basic a Nothing string compares equal to an empty
    ''' string, so Nothing matches no case and reaches the empty return at the end.
    ''' </summary>
    Public Function DBCreate1(ByVal cFILE As String) As String
        ' String cases compare under the project's Option Compare setting. Under the default
        ' Binary mode case matters, so "sqmember" would miss "sqMEMBER" and return an empty
        ' string. No statement declares a DEFAULT or a REFERENCES clause, so every NOT NULL column
        ' must be given on insert, and the tables can be created in any order.
        Select Case cFILE
            Case "COMMANDER"
                ' There is no primary key, so this statement lets identical rows coexist. ID1 and
                ' COMMANDER are required, while MSGBOX may be null. The engine that runs these
                ' statements must accept memo and image as column types.
                Return "CREATE TABLE COMMANDER (ID1 nvarchar(50) NOT NULL,COMMANDER nvarchar(100) NOT NULL,MSGBOX memo)"

            Case "MEMOS"
                ' IDENTITY(1,1) starts AUTOKEY at 1 and adds 1 per insert, giving 1, 2, 3, so
                ' inserts leave it out. MEMO1 is required, while REPL1, RTF1 and READ1 may be
                ' null. dDATE is text, so the engine compares and sorts it as characters, not as a
                ' date.
                Return "CREATE TABLE MEMOS (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,dDATE nvarchar(50) NOT NULL,ID1 nvarchar(50) NOT NULL,CFG1 nvarchar(255) NOT NULL,IMGS image,IMGS2 image,MEMO1 memo NOT NULL,REPL1 memo,RTF1 memo,ROOT1 int,READ1 memo)"

            Case "USERSINI"
                ' ID1 and ID2 are required but are not a key, so the same pair can be stored
                ' twice. INI_LEN must be given even when INI_TEXT is null.
                Return "CREATE TABLE USERSINI (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,ID1 nvarchar(255) NOT NULL,ID2 nvarchar(255) NOT NULL,INI_LEN int NOT NULL,INI_TEXT image,BIGO nvarchar(255))"

            Case "USERS"
                ' The caller supplies ID1 as the key; it is not generated, and a second row with
                ' the same ID1 fails. PASSWORD1 holds at most 20 characters, and PERMIT1 is
                ' required on every insert.
                Return "CREATE TABLE USERS (ID1 nvarchar(50) NOT NULL PRIMARY KEY,PASSWORD1 nvarchar(20) NOT NULL,PASSWORD2 nvarchar(255),PROFILE nvarchar(255),PERMIT1 memo NOT NULL)"

            Case "ITEM"
                ' Every column from CODE2 through OUTPR, plus VAT, is NOT NULL, so an insert must
                ' name each of them. BOX through ASJEGO use decimal(18,4), which leaves 14 digits
                ' before the point. INPR, OUTA to OUTI and OUTPR use decimal(17,4), which leaves
                ' 13, so 12345678901234.5 fits the first group but not the second.
                Return "CREATE TABLE ITEM (CODE int IDENTITY(1,1) NOT NULL PRIMARY KEY,CODE2 nvarchar(40) NOT NULL,PARTCODE int NOT NULL,MIDCODE int NOT NULL,SMALLCODE int NOT NULL,ITEM nvarchar(255) NOT NULL,GYU nvarchar(255) NOT NULL,SUBYES int NOT NULL,DANWI nvarchar(20) NOT NULL,CTN int NOT NULL,BOX decimal(18,4) NOT NULL,JEGO decimal(18,4) NOT NULL,QJEGO decimal(18,4) NOT NULL,SILSA decimal(18,4) NOT NULL,ASJEGO decimal(18,4) NOT NULL,INPR decimal(17,4) NOT NULL,OUTA decimal(17,4) NOT NULL,OUTB decimal(17,4) NOT NULL,OUTC decimal(17,4) NOT NULL,OUTD decimal(17,4) NOT NULL,OUTE decimal(17,4) NOT NULL,OUTF decimal(17,4) NOT NULL,OUTG decimal(17,4) NOT NULL,OUTH decimal(17,4) NOT NULL,OUTI decimal(17,4) NOT NULL,OUTPR decimal(17,4) NOT NULL,BIGO nvarchar(255),BIGO2 nvarchar(255),BIGO3 memo,VAT int NOT NULL,LOCK nvarchar(1),dDATE nvarchar(10),PHOTO nvarchar(255),CODE3 nvarchar(255),CODE4 nvarchar(255),GENDATE nvarchar(50),MAEIB_CUST int,POINT int,ITEMINFO memo,COLOR nvarchar(255),BOXCODE int)"

            Case "PARTCODE"
                ' Only PARTCODE is generated. MIDCODE and SMALLCODE are required ints that the
                ' caller sets, and nothing makes the PART, MIDPART or SMALLPART texts unique.
                Return "CREATE TABLE PARTCODE (PARTCODE int IDENTITY(1,1) NOT NULL PRIMARY KEY,PART nvarchar(40) NOT NULL,MIDCODE int NOT NULL,MIDPART nvarchar(40) NOT NULL,SMALLCODE int NOT NULL,SMALLPART nvarchar(40) NOT NULL)"

            Case "GURAE"
                ' Only CODE, CODE2, NAME and KIND are required. CARD_PER decimal(10,4) holds up to
                ' 999999.9999, and GONG_PER and PAN_PER decimal(7,3) hold up to 9999.999. WOLMOK
                ' and YEARMOK decimal(15,0) keep whole numbers only. ETAX1 to ETAX15 are fifteen
                ' same-shaped columns of 255 characters.
                Return "CREATE TABLE GURAE (CODE int IDENTITY(1,1) NOT NULL PRIMARY KEY,CODE2 nvarchar(40) NOT NULL,NAME nvarchar(70) NOT NULL,KIND int NOT NULL,JUMIN nvarchar(100),SAUP nvarchar(30),UP nvarchar(40),JONG nvarchar(40),ZIP nvarchar(7),JUSO nvarchar(150),ZIP2 nvarchar(7),JUSO2 nvarchar(150),TEL nvarchar(30),TEL2 nvarchar(30),FAX nvarchar(30),MAN nvarchar(40),MAN2 nvarchar(40),dDATE nvarchar(10),BANK nvarchar(20),BANKNO nvarchar(20),BANKMAN nvarchar(20),SINHAN int,SINHAN2 int,PHOTO nvarchar(255),BIGO1 nvarchar(255),BIGO2 nvarchar(255),BIGO3 nvarchar(255),BIGO4 memo,BALJU int,VAT int,GIHON nvarchar(10),MOON int,BIRTH_TEM nvarchar(10),SP_PRICE int,CARD_PER decimal(10,4),DANGA int,JIRO int,JIROEA int,BEEP nvarchar(30),NAME_ENG nvarchar(50),DMJUSO int,BIRTH nvarchar(10),JIRODATE nvarchar(50),JIROGUM int,GONG_PER decimal(7,3),PAN_PER decimal(7,3),DM int,JUN_JAN int,JAN decimal(18,2),WOLMOK decimal(15,0),YEARMOK decimal(15,0),LOCK nvarchar(50),ETAX1 nvarchar(255),ETAX2 nvarchar(255),ETAX3 nvarchar(255),ETAX4 nvarchar(255),ETAX5 nvarchar(255),ETAX6 nvarchar(255),ETAX7 nvarchar(255),ETAX8 nvarchar(255),ETAX9 nvarchar(255),ETAX10 nvarchar(255),ETAX11 nvarchar(255),ETAX12 nvarchar(255),ETAX13 nvarchar(255),ETAX14 nvarchar(255),ETAX15 nvarchar(255),JONGSAUP nvarchar(255),GENDATE nvarchar(50),ORDER_ID nvarchar(255),ORDER_PWD nvarchar(255),BUSEO nvarchar(255),CHAIN memo,CHAIN2 memo,ORD_PTCODE int,MAGAMDATE int,POINT int,COLOR nvarchar(255))"

            Case "SA"
                ' Only CODE, CODE2 and NAME are required. JUMIN allows 14 characters here against
                ' 100 in GURAE, so a value copied from there can exceed this width. PAN_PER and
                ' PAN_PER2 are int here rather than decimal.
                Return "CREATE TABLE SA (CODE int IDENTITY(1,1) NOT NULL PRIMARY KEY,CODE2 nvarchar(30) NOT NULL,NAME nvarchar(40) NOT NULL,KIND int,JAN decimal(18,2),JUMIN nvarchar(14),ZIP nvarchar(7),JUSO nvarchar(80),TEL nvarchar(30),dDATE nvarchar(10),SA_MAX int,BIGO memo,BIRTH nvarchar(10),TEL2 nvarchar(30),BIBI memo,BANK nvarchar(20),BANKNO nvarchar(20),PAN_PER int,PAN_PER2 int,MG1 nvarchar(75),MG2 nvarchar(55),BUSO nvarchar(20),MAGAM int,T80 int,SEDAEJU nvarchar(30),HOJU nvarchar(30),JUNGONG nvarchar(30),HAKNAME nvarchar(30),JIGMU nvarchar(30),JIGCHAEG nvarchar(30),GUBTAE nvarchar(10),INSASANG nvarchar(30),WOLMOK int,SUMOK int,BIRTHMOON nvarchar(10),PHOTO nvarchar(255),SEX int,NAI int,NAI2 int,GIHON nvarchar(11),SID nvarchar(10),SPASS nvarchar(10),SLEVEL int,LOCK nvarchar(50))"

            Case "sqMEMBER"
                ' Under a case-sensitive comparison this mixed-case name must be passed exactly as
                ' written. SONNAI decimal(5,2) holds up to 999.99. FAX is capped at 16 characters
                ' and BUSEO at 19, narrower than the same-named columns elsewhere.
                Return "CREATE TABLE sqMEMBER (CODE int IDENTITY(1,1) NOT NULL PRIMARY KEY,CODE2 nvarchar(40) NOT NULL,NAME nvarchar(40) NOT NULL,KIND int,dDATE nvarchar(10),ZIP nvarchar(7),JUSO nvarchar(80),ZIP2 nvarchar(7),JUSO2 nvarchar(80),TEL nvarchar(30),TEL2 nvarchar(30),BEEP nvarchar(30),FAX nvarchar(16),NAI int,NAI2 int,GIHON nvarchar(10),SEX int,FAMILY int,SON int,SONNAI decimal(5,2),MAGAZINE nvarchar(20),JOB nvarchar(40),JIKCHAE nvarchar(8),JIKWE nvarchar(8),BUSEO nvarchar(19),BIRTH nvarchar(10),BIRTH2 nvarchar(10),BIRTHMOON nvarchar(10),JUKYO nvarchar(20),PHOTO nvarchar(255),BIGO1 nvarchar(60),BIGO2 nvarchar(60),BIGO3 nvarchar(60),BIGO4 memo,MEMO1 memo,LOCK nvarchar(50),CHAIN_CUST int)"

            Case "POST"
                ' Every column is nullable and there is no key, so the statement itself rejects no
                ' row. ZIPCODE holds at most 7 characters, the same width as ZIP in the other
                ' tables.
                Return "CREATE TABLE POST (ZIPCODE nvarchar(7),SIDO nvarchar(4),GUGUN nvarchar(13),DONG nvarchar(43),BUNJI nvarchar(17),SEQ int)"

            Case "WOL91"
                ' dDATE is the key, so the table keeps one row per distinct dDATE text, and a
                ' repeat insert fails. All other columns are nullable decimal(18,2), with up to 16
                ' digits before the point.
                Return "CREATE TABLE WOL91 (dDATE nvarchar(10) NOT NULL PRIMARY KEY,IWOL1 decimal(18,2),JAN decimal(18,2),IWOL2 decimal(18,2),HEX decimal(18,2),OEX decimal(18,2),HIN decimal(18,2),OIN decimal(18,2),BAN decimal(18,2),JIPAN decimal(18,2),JIBAN decimal(18,2),JIIN decimal(18,2),JIEX decimal(18,2),EX decimal(18,2),dIN decimal(18,2),INBAN decimal(18,2),GIN decimal(18,2),GOUT decimal(18,2),BI decimal(18,2),BI2 decimal(18,2),ER decimal(18,2),ERJAEGO decimal(18,2),IG decimal(18,2),JIIG decimal(18,2),DAEIN decimal(18,2),DAEOUT decimal(18,2),BONJO decimal(18,2),HAJO decimal(18,2))"

            Case "HAL"
                ' PARTCODE is the key but not an identity, so the caller supplies it. GIBONHEBE
                ' and VERTIJOG hold up to 999.99, and GIBONSERO holds up to 9999.9.
                Return "CREATE TABLE HAL (PARTCODE int NOT NULL PRIMARY KEY,COMBO1 int,COMBO2 int,COMBO3 int,COMBO4 int,COMBO5 int,COMBO6 int,BLIND int,GIBONHEBE decimal(5,2),VERTIJOG decimal(5,2),GIBONSERO decimal(5,1),A1 int,A2 int,A3 int,A4 int,A5 int,A6 int,A7 int,A8 int,A9 int,A10 int)"

            Case "GTIT"
                ' dDATE, KIND, dNO and CUST are required. dDATE is capped at 10 characters, while
                ' dDATE2 and dDATEINOUT allow 50.
                Return "CREATE TABLE GTIT (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,dDATE nvarchar(10) NOT NULL,KIND int NOT NULL,dNO int NOT NULL,CUST int NOT NULL,GT1 nvarchar(255),GT2 nvarchar(255),GT3 nvarchar(255),GT4 nvarchar(255),GT5 nvarchar(255),GT6 nvarchar(255),GT7 nvarchar(255),BALJUNO nvarchar(255),VATNO int,BIGO nvarchar(255),SA int,STAT nvarchar(255),dDATE2 nvarchar(50),dDATEINOUT nvarchar(50),ORDERCODE nvarchar(50),ORDERDELIV nvarchar(255),ORDERINFO nvarchar(255),INFOPAY01 nvarchar(255),BOOK_INFO nvarchar(255))"

            Case "PRICE"
                ' Every column but PRICEBIGO is required. decimal(13,3) keeps three decimals and
                ' ten digits before the point, so 9999999999.999 is the largest value. Nothing
                ' makes the PARTCODE, ITEMCODE and CUST combination unique.
                Return "CREATE TABLE PRICE (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,PARTCODE int NOT NULL,ITEMCODE int NOT NULL,CUST int NOT NULL,PRICE decimal(13,3) NOT NULL,PRICE2 decimal(13,3) NOT NULL,PRICEBIGO nvarchar(255))"

            Case "VAT"
                ' Apart from AUTOKEY, every column is nullable. Four line groups repeat the same
                ' seven fields with suffixes 1 to 4, so a fifth group would need all seven added.
                ' In each group EA and PRICE are decimal(17,4) and GUM and VAT are decimal(18,2).
                ' BNO1 and BNO2 hold 5 characters and SNO holds 13.
                Return "CREATE TABLE VAT (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,dDATE nvarchar(10),CODE int,dNO int,ISJUNPO nvarchar(1),PRDATETIME nvarchar(18),IO int,G_DATE nvarchar(10),SUMEX decimal(18,2),SUMVAT decimal(18,2),HYNGUM decimal(18,2),SUPYO decimal(18,2),EM decimal(18,2),MISU decimal(18,2),AUTO int,BNO1 nvarchar(5),BNO2 nvarchar(5),SNO nvarchar(13),YONGSU int,NAME nvarchar(70),CUSTSAUP nvarchar(20),CUSTUP nvarchar(40),CUSTJONG nvarchar(40),CUSTJUSO nvarchar(150),CUSTMAN nvarchar(40),GASE int,FBIGO1 nvarchar(255),FBIGO2 nvarchar(255),DATE1 nvarchar(10),DATE2 nvarchar(10),DATE3 nvarchar(10),DATE4 nvarchar(10),ITEM1 nvarchar(50),GYU1 nvarchar(30),EA1 decimal(17,4),PRICE1 decimal(17,4),GUM1 decimal(18,2),VAT1 decimal(18,2),BIGO1 nvarchar(50),ITEM2 nvarchar(50),GYU2 nvarchar(30),EA2 decimal(17,4),PRICE2 decimal(17,4),GUM2 decimal(18,2),VAT2 decimal(18,2),BIGO2 nvarchar(50),ITEM3 nvarchar(50),GYU3 nvarchar(30),EA3 decimal(17,4),PRICE3 decimal(17,4),GUM3 decimal(18,2),VAT3 decimal(18,2),BIGO3 nvarchar(50),ITEM4 nvarchar(50),GYU4 nvarchar(30),EA4 decimal(17,4),PRICE4 decimal(17,4),GUM4 decimal(18,2),VAT4 decimal(18,2),BIGO4 nvarchar(50),GIGAN nvarchar(255),PRMAKEDATE int,MUL_SAUP nvarchar(255),eTAX_SEQ int,eTAX_CELL nvarchar(255),eTAX_MAIL nvarchar(255),eTAX_STAT nvarchar(10),eTAX_DSTAT nvarchar(10),eTAX_MTSID nvarchar(255),eTAX_ERR_MSG nvarchar(255),eTAX_MSG_TYPE nvarchar(10),eTAX_AMDT_TYP nvarchar(255),eTAX_WAY nvarchar(255),CAN_REASON nvarchar(255),SUP_SO_ID nvarchar(255),SUP_EMPSECTOR nvarchar(255),SUP_EMPLOYEE nvarchar(255),SUP_EMPEMAIL nvarchar(255),SUP_EMPMOBILE nvarchar(255),BUY_SO_ID nvarchar(255),BUY_EMPSECTOR nvarchar(255),BUY_EMPLOYEE nvarchar(255),OrgIssueId nvarchar(50),SBM_TM nvarchar(14),DLV_TM nvarchar(14),NLT_TM nvarchar(14),TXISSUEID nvarchar(255))"

            Case "BALJU"
                ' The text dates here allow 8 characters, fewer than the 10 most tables use, so
                ' stored values must fit that width. The column list is identical to SUJU, so
                ' editing only one makes the two differ.
                Return "CREATE TABLE BALJU (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,dDATE nvarchar(8),ITEMCODE int,CUST int,DATE2 nvarchar(8),PRICE decimal(16,4),EA decimal(16,4),EA2 decimal(16,4),JANEA decimal(16,4),FOJANG nvarchar(255),BALJUNO nvarchar(30),PRINTED nvarchar(1),AUTOKEYJ int,SA int,NABDATE nvarchar(8))"

            Case "SUJU"
                ' Same columns and widths as BALJU. decimal(16,4) on PRICE, EA, EA2 and JANEA
                ' leaves 12 digits before the point.
                Return "CREATE TABLE SUJU (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,dDATE nvarchar(8),ITEMCODE int,CUST int,DATE2 nvarchar(8),PRICE decimal(16,4),EA decimal(16,4),EA2 decimal(16,4),JANEA decimal(16,4),FOJANG nvarchar(255),BALJUNO nvarchar(30),PRINTED nvarchar(1),AUTOKEYJ int,SA int,NABDATE nvarchar(8))"

            Case "FAX"
                ' CODE sits in the middle of the column list but is still the generated primary
                ' key, because column order does not affect the key. B1 to B13 hold at most 76
                ' characters each, and B14 is memo.
                Return "CREATE TABLE FAX (FAXNO nvarchar(30),dTO nvarchar(40),ATTN nvarchar(40),CC nvarchar(40),REFNO nvarchar(40),dDATE nvarchar(10),dFROM nvarchar(40),NAME nvarchar(255),CODE int IDENTITY(1,1) NOT NULL PRIMARY KEY,PHOTO nvarchar(255),B1 nvarchar(76),B2 nvarchar(76),B3 nvarchar(76),B4 nvarchar(76),B5 nvarchar(76),B6 nvarchar(76),B7 nvarchar(76),B8 nvarchar(76),B9 nvarchar(76),B10 nvarchar(76),B11 nvarchar(76),B12 nvarchar(76),B13 nvarchar(76),B14 memo)"

            Case "SERIAL"
                ' CUST and CUST2 are text of up to 40 characters here, whereas CUST is int in the
                ' other statements. Values compared across tables therefore differ in type.
                Return "CREATE TABLE SERIAL (CODE int IDENTITY(1,1) NOT NULL PRIMARY KEY,NAME nvarchar(40),ITEM nvarchar(40),PRICE decimal(17,4),CUST nvarchar(40),KIND int,CUST2 nvarchar(40),BIGO memo,PHOTO nvarchar(255),dDATE nvarchar(10))"

            Case "PART"
                ' P1 to P150 are 150 nullable ints. With CODE, PART, LOCK and WEBLOCK that makes
                ' 154 columns. LOCK and WEBLOCK hold one character each.
                Return "CREATE TABLE PART (CODE int IDENTITY(1,1) NOT NULL PRIMARY KEY,PART nvarchar(40),LOCK nvarchar(1),WEBLOCK nvarchar(1),P1 int,P2 int,P3 int,P4 int,P5 int,P6 int,P7 int,P8 int,P9 int,P10 int,P11 int,P12 int,P13 int,P14 int,P15 int,P16 int,P17 int,P18 int,P19 int,P20 int,P21 int,P22 int,P23 int,P24 int,P25 int,P26 int,P27 int,P28 int,P29 int,P30 int,P31 int,P32 int,P33 int,P34 int,P35 int,P36 int,P37 int,P38 int,P39 int,P40 int,P41 int,P42 int,P43 int,P44 int,P45 int,P46 int,P47 int,P48 int,P49 int,P50 int,P51 int,P52 int,P53 int,P54 int,P55 int,P56 int,P57 int,P58 int,P59 int,P60 int,P61 int,P62 int,P63 int,P64 int,P65 int,P66 int,P67 int,P68 int,P69 int,P70 int,P71 int,P72 int,P73 int,P74 int,P75 int,P76 int,P77 int,P78 int,P79 int,P80 int,P81 int,P82 int,P83 int,P84 int,P85 int,P86 int,P87 int,P88 int,P89 int,P90 int,P91 int,P92 int,P93 int,P94 int,P95 int,P96 int,P97 int,P98 int,P99 int,P100 int,P101 int,P102 int,P103 int,P104 int,P105 int,P106 int,P107 int,P108 int,P109 int,P110 int,P111 int,P112 int,P113 int,P114 int,P115 int,P116 int,P117 int,P118 int,P119 int,P120 int,P121 int,P122 int,P123 int,P124 int,P125 int,P126 int,P127 int,P128 int,P129 int,P130 int,P131 int,P132 int,P133 int,P134 int,P135 int,P136 int,P137 int,P138 int,P139 int,P140 int,P141 int,P142 int,P143 int,P144 int,P145 int,P146 int,P147 int,P148 int,P149 int,P150 int)"

            Case "EM"
                ' MANDATE, EMKIND, CHKIND and PRICE are required, and PRICE keeps two decimals.
                ' BANK is an int, while BANKNAME is separate text of up to 20 characters.
                Return "CREATE TABLE EM (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,MANDATE nvarchar(10) NOT NULL,EMKIND int NOT NULL,CHKIND int NOT NULL,BIGO nvarchar(255),BALMAN int,PRICE decimal(18,2) NOT NULL,BANK int,BALDATE nvarchar(10),EMNO nvarchar(30),CHDATE nvarchar(10),BAEMAN nvarchar(40),JUBDATE nvarchar(10),PHOTO nvarchar(255),WRMAN nvarchar(40),BANKNAME nvarchar(20))"

            Case "ILHIS"
                ' Carries the IL05 columns plus HISTORY and OLDKEY, with most made nullable. EA2
                ' and BIGO2 stay NOT NULL, so every insert must still give both.
                Return "CREATE TABLE ILHIS (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,HISTORY nvarchar(255),dNO int,EDITNO int,dDATE nvarchar(10),ITEMCODE int,CUST int,KIND int,BIGO nvarchar(255),PRICE decimal(17,4),EA decimal(17,4),GUM decimal(18,2),VAT decimal(17,2),SA int,DAECHE int,EA2 decimal(17,4) NOT NULL,BIGO2 memo NOT NULL,JIJOM int,BIGO3 nvarchar(255),OLDKEY int)"

            Case "JUNPO"
                ' There is no key and every column is nullable, so duplicate and empty rows are
                ' accepted.
                Return "CREATE TABLE JUNPO (USERNAME nvarchar(20),dDATE nvarchar(10),JUNNO int,CUST int,DAECHE int,SA int,BIGO nvarchar(255))"

            Case "MISUSTAT"
                ' dDATE is the key, so there is one row per date text, each holding a single
                ' nullable JEGO.
                Return "CREATE TABLE MISUSTAT (dDATE nvarchar(10) NOT NULL PRIMARY KEY,JEGO int)"

            Case "USENET"
                Return "CREATE TABLE USENET (USENET nvarchar(255))"

            Case "PASS"
                Return "CREATE TABLE PASS (A nvarchar(255),dDATE nvarchar(10))"

            Case "JIMOK"
                ' P1 to P4 are decimal(4,1), so 999.9 is the largest value and 1000 does not fit.
                ' MOK keeps two decimals.
                Return "CREATE TABLE JIMOK (CODE int IDENTITY(1,1) NOT NULL PRIMARY KEY,NAME nvarchar(10),CUST int,ITEM nvarchar(20),P1 decimal(4,1),P2 decimal(4,1),P3 decimal(4,1),P4 decimal(4,1),MOK decimal(18,2))"

            Case "sqGEJONG"
                ' dNO is the key and is not generated, so the caller numbers the rows.
                Return "CREATE TABLE sqGEJONG (dNO int NOT NULL PRIMARY KEY,CODE nvarchar(22),GEJONG nvarchar(30))"

            Case "sqCFGSV"
                ' FIELD is a text key of up to 255 characters, giving one row per name. The other
                ' five columns are all nullable.
                Return "CREATE TABLE sqCFGSV (FIELD nvarchar(255) NOT NULL PRIMARY KEY,TYPE nvarchar(10),LEN int,SOSU int,DATA memo,IMGS image)"

            Case "ITSUB"
                ' G is decimal(20,7), with 13 digits before the point and a smallest step of
                ' 0.0000001. RNO is required text, while EDITNO may be null.
                Return "CREATE TABLE ITSUB (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,ITEMCODE int NOT NULL,S int NOT NULL,G decimal(20,7) NOT NULL,RNO nvarchar(255) NOT NULL,EDITNO int)"

            Case "ITSUB2"
                ' There is one row per ITEMCODE, which the caller supplies, and GONG and WONGA are
                ' both required.
                Return "CREATE TABLE ITSUB2 (ITEMCODE int NOT NULL PRIMARY KEY,GONG decimal(17,4) NOT NULL,WONGA decimal(17,4) NOT NULL)"

            Case "SAPAY2"
                ' SACODE is required and YYYYMM holds six characters. The amount columns are
                ' decimal(13,2), so 99999999999.99 is the largest value, while GUNGRO through
                ' BAEWOO are ints. Nothing stops two rows with the same SACODE and YYYYMM.
                Return "CREATE TABLE SAPAY2 (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,SACODE int NOT NULL,YYYYMM nvarchar(6),JUMINSE decimal(13,2),BANGWI decimal(13,2),GABGN decimal(13,2),JAEHYUNG decimal(13,2),YONGM decimal(13,2),EBO decimal(13,2),GYUNGJO decimal(13,2),SANGJO decimal(13,2),GABUL decimal(13,2),GONGJE10 decimal(13,2),GONGJE11 decimal(13,2),GONGJE12 decimal(13,2),GONGJE13 decimal(13,2),GONGJE14 decimal(13,2),GONGJE15 decimal(13,2),GONGJE16 decimal(13,2),PAY decimal(13,2),GONGJE decimal(13,2),SUDANG decimal(13,2),SANGYO decimal(13,2),CHULSU decimal(13,2),WOLSU decimal(13,2),TGSU decimal(13,2),HUSU decimal(13,2),YASU decimal(13,2),YUNSU decimal(13,2),WESU decimal(13,2),SANGSU decimal(13,2),SIGSU decimal(13,2),GAESU decimal(13,2),GUNSU decimal(13,2),GAJOKSU decimal(13,2),JASU decimal(13,2),JIGMUSU decimal(13,2),JIGSU decimal(13,2),GIBON decimal(13,2),GUNGRO int,JANGAE int,BUMO20 int,BUMO60 int,BAEWOO int)"

            Case "ACC05"
                ' CODE is a caller-supplied key. After IWOL1 and IWOL2 come twelve C and D pairs,
                ' C01 and D01 through C12 and D12, all required.
                Return "CREATE TABLE ACC05 (CODE int NOT NULL PRIMARY KEY,IWOL1 decimal(18,2) NOT NULL,IWOL2 decimal(18,2) NOT NULL,C01 decimal(18,2) NOT NULL,D01 decimal(18,2) NOT NULL,C02 decimal(18,2) NOT NULL,D02 decimal(18,2) NOT NULL,C03 decimal(18,2) NOT NULL,D03 decimal(18,2) NOT NULL,C04 decimal(18,2) NOT NULL,D04 decimal(18,2) NOT NULL,C05 decimal(18,2) NOT NULL,D05 decimal(18,2) NOT NULL,C06 decimal(18,2) NOT NULL,D06 decimal(18,2) NOT NULL,C07 decimal(18,2) NOT NULL,D07 decimal(18,2) NOT NULL,C08 decimal(18,2) NOT NULL,D08 decimal(18,2) NOT NULL,C09 decimal(18,2) NOT NULL,D09 decimal(18,2) NOT NULL,C10 decimal(18,2) NOT NULL,D10 decimal(18,2) NOT NULL,C11 decimal(18,2) NOT NULL,D11 decimal(18,2) NOT NULL,C12 decimal(18,2) NOT NULL,D12 decimal(18,2) NOT NULL)"

            Case "SA05"
                ' Twelve numbered columns M01 to M12 follow IWOL1 and IWOL2, all required, so an
                ' insert gives fifteen values including CODE.
                Return "CREATE TABLE SA05 (CODE int NOT NULL PRIMARY KEY,IWOL1 decimal(18,2) NOT NULL,IWOL2 decimal(18,2) NOT NULL,M01 decimal(18,2) NOT NULL,M02 decimal(18,2) NOT NULL,M03 decimal(18,2) NOT NULL,M04 decimal(18,2) NOT NULL,M05 decimal(18,2) NOT NULL,M06 decimal(18,2) NOT NULL,M07 decimal(18,2) NOT NULL,M08 decimal(18,2) NOT NULL,M09 decimal(18,2) NOT NULL,M10 decimal(18,2) NOT NULL,M11 decimal(18,2) NOT NULL,M12 decimal(18,2) NOT NULL)"

            Case "MISU05"
                ' Identical in shape to SA05, so changing only one makes them differ.
                Return "CREATE TABLE MISU05 (CODE int NOT NULL PRIMARY KEY,IWOL1 decimal(18,2) NOT NULL,IWOL2 decimal(18,2) NOT NULL,M01 decimal(18,2) NOT NULL,M02 decimal(18,2) NOT NULL,M03 decimal(18,2) NOT NULL,M04 decimal(18,2) NOT NULL,M05 decimal(18,2) NOT NULL,M06 decimal(18,2) NOT NULL,M07 decimal(18,2) NOT NULL,M08 decimal(18,2) NOT NULL,M09 decimal(18,2) NOT NULL,M10 decimal(18,2) NOT NULL,M11 decimal(18,2) NOT NULL,M12 decimal(18,2) NOT NULL)"

            Case "IL05"
                ' Every column through JIJOM is NOT NULL, including the text BIGO and the memo
                ' BIGO2, so inserts must give text even when empty. Only BIGO3, ORDERCODE and
                ' POINT may be null. dDATE allows 8 characters.
                Return "CREATE TABLE IL05 (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,dNO int NOT NULL,EDITNO int NOT NULL,dDATE nvarchar(8) NOT NULL,ITEMCODE int NOT NULL,CUST int NOT NULL,KIND int NOT NULL,BIGO nvarchar(255) NOT NULL,PRICE decimal(17,4) NOT NULL,EA decimal(17,4) NOT NULL,GUM decimal(18,2) NOT NULL,VAT decimal(17,2) NOT NULL,SA int NOT NULL,DAECHE int NOT NULL,EA2 decimal(17,4) NOT NULL,BIGO2 memo NOT NULL,JIJOM int NOT NULL,BIGO3 nvarchar(255),ORDERCODE nvarchar(50),POINT int)"

            Case "SILSA"
                ' The columns, types and NOT NULL rules are identical to IL05.
                Return "CREATE TABLE SILSA (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,dNO int NOT NULL,EDITNO int NOT NULL,dDATE nvarchar(8) NOT NULL,ITEMCODE int NOT NULL,CUST int NOT NULL,KIND int NOT NULL,BIGO nvarchar(255) NOT NULL,PRICE decimal(17,4) NOT NULL,EA decimal(17,4) NOT NULL,GUM decimal(18,2) NOT NULL,VAT decimal(17,2) NOT NULL,SA int NOT NULL,DAECHE int NOT NULL,EA2 decimal(17,4) NOT NULL,BIGO2 memo NOT NULL,JIJOM int NOT NULL,BIGO3 nvarchar(255),ORDERCODE nvarchar(50),POINT int)"

            Case "IT05"
                ' ITEMCODE is caller-supplied, so there is one row per item code. IWOLPRICE is
                ' decimal(17,4), while every other value column is decimal(18,4).
                Return "CREATE TABLE IT05 (ITEMCODE int NOT NULL PRIMARY KEY,IWOL1 decimal(18,4) NOT NULL,IWOL2 decimal(18,4) NOT NULL,IWOLPRICE decimal(17,4) NOT NULL,M01 decimal(18,4) NOT NULL,M02 decimal(18,4) NOT NULL,M03 decimal(18,4) NOT NULL,M04 decimal(18,4) NOT NULL,M05 decimal(18,4) NOT NULL,M06 decimal(18,4) NOT NULL,M07 decimal(18,4) NOT NULL,M08 decimal(18,4) NOT NULL,M09 decimal(18,4) NOT NULL,M10 decimal(18,4) NOT NULL,M11 decimal(18,4) NOT NULL,M12 decimal(18,4) NOT NULL)"

            Case "IT05001"
                ' Like IT05 but with QJEGO and SILSA in place of IWOLPRICE, giving seventeen
                ' required columns.
                Return "CREATE TABLE IT05001 (ITEMCODE int NOT NULL PRIMARY KEY,IWOL1 decimal(18,4) NOT NULL,IWOL2 decimal(18,4) NOT NULL,QJEGO decimal(18,4) NOT NULL,SILSA decimal(18,4) NOT NULL,M01 decimal(18,4) NOT NULL,M02 decimal(18,4) NOT NULL,M03 decimal(18,4) NOT NULL,M04 decimal(18,4) NOT NULL,M05 decimal(18,4) NOT NULL,M06 decimal(18,4) NOT NULL,M07 decimal(18,4) NOT NULL,M08 decimal(18,4) NOT NULL,M09 decimal(18,4) NOT NULL,M10 decimal(18,4) NOT NULL,M11 decimal(18,4) NOT NULL,M12 decimal(18,4) NOT NULL)"

            Case "ITN05"
                ' TKIND, TCUST, TITEMCODE and IWOL1 are required. Only the generated AUTOKEY is
                ' unique, so the same TKIND, TCUST, TLOT and TITEMCODE can repeat.
                Return "CREATE TABLE ITN05 (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,TKIND int NOT NULL,TCUST int NOT NULL,TLOT nvarchar(255),TITEMCODE int NOT NULL ,IWOL1 decimal(18,4) NOT NULL,IWOL2 decimal(18,4),IWOLPRICE decimal(17,4),SILSA decimal(18,4),QJEGO decimal(18,4))"
            Case "CID"
                ' There is no key. DDATE, SEND_P and RECV_P are required text of up to 50
                ' characters.
                Return "CREATE TABLE CID (BIGO nvarchar(255),DDATE nvarchar(50) NOT NULL,SEND_P nvarchar(50) NOT NULL,RECV_P nvarchar(50) NOT NULL,CUSTNAME nvarchar(50),CUST int)"

            Case "SCHEDULE"
                ' Every column is NOT NULL, so DONE, OPEN1 and REP must be given even for a new
                ' entry.
                Return "CREATE TABLE SCHEDULE (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,ID1 nvarchar(255) NOT NULL,BIGO nvarchar(255) NOT NULL,DDATE nvarchar(50) NOT NULL,DDATE2 nvarchar(50) NOT NULL,ALARM nvarchar(50) NOT NULL,DONE int NOT NULL,OPEN1 int NOT NULL,REP int NOT NULL)"

            Case "VATITEM"
                ' MAMA is required. The other seven columns reuse the VAT group names with suffix
                ' 1, but ITEM1 and GYU1 allow 255 characters against 50 and 30 in VAT, and EA1 and
                ' PRICE1 are decimal(18,4).
                Return "CREATE TABLE VATITEM (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,MAMA int NOT NULL,DATE1 nvarchar(10),ITEM1 nvarchar(255),GYU1 nvarchar(255),EA1 decimal(18,4),PRICE1 decimal(18,4),GUM1 decimal(18,2),VAT1 decimal(18,2),BIGO1 nvarchar(255))"

            Case "CARD"
                ' dDATE is required and allows 50 characters. IO is required, while dNO may be
                ' null.
                Return "CREATE TABLE CARD (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,dDATE nvarchar(50) NOT NULL,dNO int,IO int NOT NULL,CARD_KIND int,CARD_NO nvarchar(50),CARD_VALID nvarchar(50),CARD_OK_NO nvarchar(50),CARD_OK_TM nvarchar(50),CARD_CN_TM nvarchar(50),CARD_STAT nvarchar(50),CARD_TERMI nvarchar(50),CARD_COMP nvarchar(50),CARD_HALBU int,GASE int,CUST int,CUSTNAME nvarchar(50),CUSTSAUP nvarchar(50),CUSTUP nvarchar(50),CUSTJONG nvarchar(50),CUSTJUSO nvarchar(80),CUSTMAN nvarchar(50),SUMEX decimal(18,2),SUMVAT decimal(18,2),SUMFREE decimal(18,2),SUMBONGSA decimal(18,2),SUMGUM decimal(18,2),BIGO1 nvarchar(255),BIGO2 nvarchar(255),CARD_YES nvarchar(50),MUL_SAUP nvarchar(255))"

            Case "BANK"
                ' ID1 is a caller-supplied text key. mrv_amt, drwot_amt and bal are decimal(18,0),
                ' so they store no fractional digits.
                Return "CREATE TABLE BANK (ID1 nvarchar(50) NOT NULL PRIMARY KEY,AUTOKEY2 int,AUTOKEY3 int,BIGO1 nvarchar(255),BIGO2 nvarchar(255),BIGO3 nvarchar(255),acno nvarchar(255),tran_ymd nvarchar(255),tran_ttm nvarchar(255),mrv_amt decimal(18,0),drwot_amt decimal(18,0),bal decimal(18,0),rqstr nvarchar(255),drwot_acno_bigo nvarchar(255),trd_code nvarchar(255))"

            Case "ITSUB3"

                ' Only AUTOKEY is required; every other column here may be null.
                Return "CREATE TABLE ITSUB3 (AUTOKEY int IDENTITY(1,1) NOT NULL PRIMARY KEY,ITEMCODE int ,GRADE int,ONAME nvarchar(255),OITEMCODE int ,OPHOTO nvarchar(255),OSPRICE int ,OSPOINT int)"

        End Select

        ' Reached for any unlisted name and for Nothing, so callers detect an unknown name by this
        ' empty result.
        Return ""
    End Function

End Module
