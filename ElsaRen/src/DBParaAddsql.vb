Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.VisualBasic
''' <summary>
''' Module holding one stateless function that maps a key string to a fixed parameter list. The
''' module keeps no fields, so calls can come in any order, and each call touches only the
''' command passed to it.
''' </summary>
Module DBParaAddsql

    ''' <summary>
    ''' Runs the single Case block whose string equals cFILE and appends that block's parameters
    ''' to Cmd.Parameters. It never clears the collection, so anything already on Cmd stays in
    ''' front of the new entries. A key that matches no Case adds nothing and raises no error.
    ''' Every parameter is added without a Value, so the caller must assign each one before
    ''' executing. If Cmd is Nothing, a matched key fails on its first Add, while an unmatched
    ''' key never touches Cmd.
    ''' </summary>
    Function SQLParaAdd(ByVal cFILE As String, ByVal Cmd As SqlClient.SqlCommand) As String
        ' Keys are plain string literals with no Case Else. Under VB's default binary
        ' comparison, case matters, so "sqmember" would not select "sqMEMBER". A key listed
        ' twice in one Case, as "IL05", "SILSA" below, shares one parameter list.
        Select Case cFILE
            Case "COMMANDER"
                ' Each call uses the name-type-size overload, and the SqlParameter it returns
                ' is discarded. Later code must therefore find parameters through
                ' Cmd.Parameters by name or index to set values. For NVarChar the size counts
                ' characters, so @ID1 here takes up to 50; a longer string is cut to that
                ' length when sent.
                Cmd.Parameters.Add("@ID1", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@COMMANDER", SqlDbType.NVarChar, 100)
                ' 4000 is the largest fixed length NVarChar accepts. Text meant to be long,
                ' such as @MSGBOX here and @MEMO1, @REPL1 and @READ1 below, is held at that
                ' cap rather than unbounded.
                Cmd.Parameters.Add("@MSGBOX", SqlDbType.NVarChar, 4000)
            Case "MEMOS"
                ' Sizes belong to each key, not to the name. @dDATE is 50 characters here but
                ' 10 under ITEM, GURAE and SA, and 8 under BALJU, SUJU and IL05. A value that
                ' fits this key can therefore be truncated when written through another.
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@ID1", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CFG1", SqlDbType.NVarChar, 255)
                ' No size is given for the Binary parameters, so Size stays unset and the sent
                ' length follows the byte array later assigned to Value. @IMGS2, @INI_TEXT and
                ' the @IMGS of sqCFGSV are declared the same way.
                Cmd.Parameters.Add("@IMGS", SqlDbType.Binary)
                Cmd.Parameters.Add("@IMGS2", SqlDbType.Binary)
                Cmd.Parameters.Add("@MEMO1", SqlDbType.NVarChar, 4000)
                Cmd.Parameters.Add("@REPL1", SqlDbType.NVarChar, 4000)
                ' SqlParameterCollection.Add has no overload that takes precision and scale.
                ' With implicit conversion allowed, the trailing 0 fills the string
                ' sourceColumn argument, so @ROOT1 gets Size 7 and SourceColumn "0". Every
                ' two-number Decimal call below binds the same way; for example, 17, 4 gives
                ' Size 17 and SourceColumn "4". SourceColumn is read only when a
                ' SqlDataAdapter maps DataRow columns into parameters.
                Cmd.Parameters.Add("@ROOT1", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@READ1", SqlDbType.NVarChar, 4000)
                Cmd.Parameters.Add("@RTF1", SqlDbType.NVarChar, 4000)
                ''''''''''''''''''''''''''''''''
            Case "USERSINI"
                ' USERSINI gives @ID1 255 characters, while USERS, MEMOS and COMMANDER give it
                ' 50. A value written under this key may not fit when the same value is reused
                ' with those keys.
                Cmd.Parameters.Add("@ID1", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ID2", SqlDbType.NVarChar, 255)
                ' @INI_LEN is a separate Decimal beside the @INI_TEXT bytes. Nothing here
                ' links the two, so the caller fills both and keeps them consistent itself.
                Cmd.Parameters.Add("@INI_LEN", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@INI_TEXT", SqlDbType.Binary)
                Cmd.Parameters.Add("@BIGO", SqlDbType.NVarChar, 255)
                ''''''''''''''''''''''''''''''''
            Case "USERS"
                ' USERS holds five text parameters only. @PASSWORD1 is capped at 20 characters
                ' and @PASSWORD2 at 255, so the same text sent through @PASSWORD1 is cut after
                ' its twentieth character.
                Cmd.Parameters.Add("@ID1", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@PASSWORD1", SqlDbType.NVarChar, 20)
                Cmd.Parameters.Add("@PASSWORD2", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@PROFILE", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@PERMIT1", SqlDbType.NVarChar, 4000)
                ''''''''''''''''''''''''''''''''
            Case "ITEM"
                ' ITEM appends 41 parameters. @PARTCODE, @MIDCODE and @SMALLCODE share their
                ' names and shape, Decimal size 7, with the PARTCODE key, so the same numeric
                ' codes can be bound under either key.
                Cmd.Parameters.Add("@CODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@PARTCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@MIDCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@SMALLCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@ITEM", SqlDbType.NVarChar, 255)
                ' @INPR, @OUTA through @OUTI and @OUTPR all use size 17 with "4" as the fourth
                ' argument. @SILSA, @JEGO, @QJEGO and @ASJEGO, just below, use size 18, so the
                ' two groups are not declared identically even though both are Decimal.
                Cmd.Parameters.Add("@INPR", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@OUTA", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@OUTB", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@OUTC", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@OUTD", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@OUTE", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@OUTF", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@OUTG", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@OUTH", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@OUTI", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@OUTPR", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@SILSA", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@JEGO", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@QJEGO", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@ASJEGO", SqlDbType.Decimal, 18, 4)
                ' @BIGO and @BIGO2 stop at 255 characters, while @BIGO3 takes the full 4000.
                ' Swapping which field receives long text would truncate it at 255.
                Cmd.Parameters.Add("@BIGO", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@BIGO2", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@BIGO3", SqlDbType.NVarChar, 4000)
                Cmd.Parameters.Add("@SUBYES", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@VAT", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@CODE2", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@GYU", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@DANWI", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@CTN", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@BOX", SqlDbType.Decimal, 18, 4)
                ' @LOCK is a single character under ITEM and PART but 50 under GURAE, SA and
                ' sqMEMBER. Code sharing a lock value across these keys must stay within one
                ' character to be safe for all of them.
                Cmd.Parameters.Add("@LOCK", SqlDbType.NVarChar, 1)
                ' @dDATE is limited to 10 characters here, but @GENDATE, a few lines down,
                ' allows 50.
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@PHOTO", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@CODE3", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@CODE4", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@GENDATE", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@MAEIB_CUST", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@POINT", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@ITEMINFO", SqlDbType.NVarChar, 4000)
                Cmd.Parameters.Add("@COLOR", SqlDbType.NVarChar, 255) '2012-09-25
                Cmd.Parameters.Add("@BOXCODE", SqlDbType.Decimal, 7, 0) '2012-09-25
                ''''''''''''''''
            Case "PARTCODE"
                ' PARTCODE pairs each of three Decimal codes with a 40-character name.
                ' @PARTCODE, @MIDCODE and @SMALLCODE match ITEM's names exactly, and @PARTCODE
                ' also appears under HAL and PRICE with the same Decimal size 7 shape.
                Cmd.Parameters.Add("@PARTCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@PART", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@MIDCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@MIDPART", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@SMALLCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@SMALLPART", SqlDbType.NVarChar, 40)
            ' GURAE is the longest fixed list, with 78 parameters. Several names recur under
            ' SA with other sizes: @NAME is 70 here but 40 there, @JUMIN 100 against 14, and
            ' @JUSO 150 against 80.
            Case "GURAE"
                Cmd.Parameters.Add("@BALJU", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@VAT", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@GIHON", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@MOON", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@BIRTH_TEM", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@SP_PRICE", SqlDbType.Decimal, 7, 0)
                ' @CARD_PER uses size 10 with "4". @DANGA and @JIROEA, just below, are size 2
                ' Decimals, the smallest numeric declarations in this list.
                Cmd.Parameters.Add("@CARD_PER", SqlDbType.Decimal, 10, 4)
                Cmd.Parameters.Add("@DANGA", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@JIRO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@JIROEA", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@BEEP", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@NAME_ENG", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@DMJUSO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@BIRTH", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@JIRODATE", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@JIROGUM", SqlDbType.Decimal, 10, 0)
                ' @GONG_PER and @PAN_PER use size 6 with "3" here. SA declares @PAN_PER and
                ' @PAN_PER2 as size 2 with "0", so the same name has a different shape
                ' depending on the key.
                Cmd.Parameters.Add("@GONG_PER", SqlDbType.Decimal, 6, 3)
                Cmd.Parameters.Add("@PAN_PER", SqlDbType.Decimal, 6, 3)
                Cmd.Parameters.Add("@DM", SqlDbType.Decimal, 7, 0)
                ' @WOLMOK and @YEARMOK are size 15 here, but SA's @WOLMOK is size 7.
                Cmd.Parameters.Add("@WOLMOK", SqlDbType.Decimal, 15, 0)
                Cmd.Parameters.Add("@YEARMOK", SqlDbType.Decimal, 15, 0)
                Cmd.Parameters.Add("@FAX", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@CODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@NAME", SqlDbType.NVarChar, 70)
                Cmd.Parameters.Add("@KIND", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@JUMIN", SqlDbType.NVarChar, 100)
                Cmd.Parameters.Add("@SAUP", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@UP", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@JONG", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@ZIP", SqlDbType.NVarChar, 7)
                Cmd.Parameters.Add("@JUSO", SqlDbType.NVarChar, 150)
                Cmd.Parameters.Add("@ZIP2", SqlDbType.NVarChar, 7)
                Cmd.Parameters.Add("@JUSO2", SqlDbType.NVarChar, 150)
                Cmd.Parameters.Add("@TEL", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@TEL2", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@MAN", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@MAN2", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@CODE2", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@BANK", SqlDbType.NVarChar, 20)
                Cmd.Parameters.Add("@BANKNO", SqlDbType.NVarChar, 20)
                Cmd.Parameters.Add("@BANKMAN", SqlDbType.NVarChar, 20)
                Cmd.Parameters.Add("@SINHAN", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@SINHAN2", SqlDbType.Decimal, 7, 0)
                ' @BIGO1 through @BIGO3 are 255 characters and @BIGO4 is 4000. sqMEMBER uses
                ' the same four names with 60, 60, 60 and 4000, and VAT gives @BIGO1 to @BIGO4
                ' only 50 each.
                Cmd.Parameters.Add("@BIGO1", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@BIGO2", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@BIGO3", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@BIGO4", SqlDbType.NVarChar, 4000)
                Cmd.Parameters.Add("@JUN_JAN", SqlDbType.Decimal, 7, 0)
                ' @JAN is declared size 16 with "2" both here and under SA. WOL91 uses size 18
                ' with "2" for its own @JAN.
                Cmd.Parameters.Add("@JAN", SqlDbType.Decimal, 16, 2)
                Cmd.Parameters.Add("@PHOTO", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@LOCK", SqlDbType.NVarChar, 50)
                ' @ETAX1 through @ETAX15 are fifteen identical 255-character text parameters.
                ' Adding a sixteenth means adding another line here in the same pattern; no
                ' loop builds them, unlike the PART key.
                Cmd.Parameters.Add("@ETAX1", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX2", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX3", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX4", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX5", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX6", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX7", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX8", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX9", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX10", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX11", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX12", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX13", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX14", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@ETAX15", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@JONGSAUP", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@GENDATE", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@ORDER_ID", SqlDbType.NVarChar, 255) 'ORDER 발주
                Cmd.Parameters.Add("@ORDER_PWD", SqlDbType.NVarChar, 255) 'ORDER 발주
                Cmd.Parameters.Add("@BUSEO", SqlDbType.NVarChar, 255) 'ORDER 발주에 부서및 이메일 주소?
                Cmd.Parameters.Add("@CHAIN", SqlDbType.NVarChar, 4000) 'ORDER 발주에 부서및 이메일 주소?
                Cmd.Parameters.Add("@CHAIN2", SqlDbType.NVarChar, 4000) 'ORDER 발주에 부서및 이메일 주소?
                Cmd.Parameters.Add("@ORD_PTCODE", SqlDbType.Decimal, 7, 0) '발주업체코드
                ' @MAGAMDATE is a Decimal despite its name ending in DATE, so the caller
                ' assigns it a number, not text.
                Cmd.Parameters.Add("@MAGAMDATE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@POINT", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@COLOR", SqlDbType.NVarChar, 255) '2012-09-25
            ' SA appends 44 parameters. It has no @BIGO1 group and instead uses a single
            ' 4000-character @BIGO, unlike GURAE.
            Case "SA"
                Cmd.Parameters.Add("@SA_MAX", SqlDbType.Decimal, 10, 0)
                Cmd.Parameters.Add("@BIGO", SqlDbType.NVarChar, 4000)
                Cmd.Parameters.Add("@BIRTH", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@TEL2", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@BIBI", SqlDbType.NVarChar, 4000)
                Cmd.Parameters.Add("@BANK", SqlDbType.NVarChar, 20)
                Cmd.Parameters.Add("@BANKNO", SqlDbType.NVarChar, 20)
                Cmd.Parameters.Add("@PAN_PER", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@PAN_PER2", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@MG1", SqlDbType.NVarChar, 75)
                Cmd.Parameters.Add("@MG2", SqlDbType.NVarChar, 55)
                ' @BUSO is a 14-character field. @JUMIN, further down this list, also stops at
                ' 14 characters, while GURAE allows 100 for @JUMIN.
                Cmd.Parameters.Add("@BUSO", SqlDbType.NVarChar, 14)
                Cmd.Parameters.Add("@MAGAM", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@T80", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@SEDAEJU", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@HOJU", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@JUNGONG", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@HAKNAME", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@CODE2", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@JIGMU", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@JIGCHAEG", SqlDbType.NVarChar, 30)
                ' @GUBTAE is 10 characters while its neighbours are 30.
                Cmd.Parameters.Add("@GUBTAE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@INSASANG", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@CODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@NAME", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@KIND", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@JUMIN", SqlDbType.NVarChar, 14)
                Cmd.Parameters.Add("@ZIP", SqlDbType.NVarChar, 7)
                Cmd.Parameters.Add("@JUSO", SqlDbType.NVarChar, 80)
                Cmd.Parameters.Add("@TEL", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@WOLMOK", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@SUMOK", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@BIRTHMOON", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@PHOTO", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@SEX", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@NAI", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@NAI2", SqlDbType.Decimal, 7, 0)
                ' @GIHON is 11 characters under SA but 10 under GURAE and sqMEMBER.
                Cmd.Parameters.Add("@GIHON", SqlDbType.NVarChar, 11)
                Cmd.Parameters.Add("@JAN", SqlDbType.Decimal, 16, 2)
                Cmd.Parameters.Add("@SID", SqlDbType.NVarChar, 10) '사이버카드출석
                Cmd.Parameters.Add("@SPASS", SqlDbType.NVarChar, 10) '사이버카드출석
                ' @SLEVEL is numeric while @SID and @SPASS, just above, are 10-character text,
                ' so the three are not filled the same way.
                Cmd.Parameters.Add("@SLEVEL", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@LOCK", SqlDbType.NVarChar, 50)
            ' sqMEMBER appends 37 parameters. The mixed-case key must be passed exactly as
            ' written under binary comparison.
            Case "sqMEMBER"
                Cmd.Parameters.Add("@NAI", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@NAI2", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@GIHON", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@SEX", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@FAMILY", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@SON", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@SONNAI", SqlDbType.Decimal, 5, 2)
                Cmd.Parameters.Add("@MAGAZINE", SqlDbType.NVarChar, 20)
                Cmd.Parameters.Add("@CODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@CODE2", SqlDbType.NVarChar, 40)

                Cmd.Parameters.Add("@NAME", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@KIND", SqlDbType.Decimal, 7, 0)
                ' The date parameter is spelled @DDATE here, unlike @dDATE under every other
                ' key. Keep this spelling when editing, so code that names it for this key
                ' still finds it.
                Cmd.Parameters.Add("@DDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@ZIP", SqlDbType.NVarChar, 7)
                Cmd.Parameters.Add("@JUSO", SqlDbType.NVarChar, 80)
                Cmd.Parameters.Add("@ZIP2", SqlDbType.NVarChar, 7)
                Cmd.Parameters.Add("@JUSO2", SqlDbType.NVarChar, 80)
                Cmd.Parameters.Add("@TEL", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@TEL2", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@BEEP", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@FAX", SqlDbType.NVarChar, 16)
                Cmd.Parameters.Add("@JOB", SqlDbType.NVarChar, 40)
                ' @JIKCHAE and @JIKWE take only 8 characters and @BUSEO 19, much tighter than
                ' the 255 that GURAE gives @BUSEO.
                Cmd.Parameters.Add("@JIKCHAE", SqlDbType.NVarChar, 8)
                Cmd.Parameters.Add("@JIKWE", SqlDbType.NVarChar, 8)
                Cmd.Parameters.Add("@BUSEO", SqlDbType.NVarChar, 19)
                Cmd.Parameters.Add("@BIRTH", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@BIRTH2", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@BIRTHMOON", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@JUKYO", SqlDbType.NVarChar, 20)
                Cmd.Parameters.Add("@BIGO1", SqlDbType.NVarChar, 60)
                Cmd.Parameters.Add("@BIGO2", SqlDbType.NVarChar, 60)
                Cmd.Parameters.Add("@BIGO3", SqlDbType.NVarChar, 60)
                Cmd.Parameters.Add("@BIGO4", SqlDbType.NVarChar, 4000)
                Cmd.Parameters.Add("@MEMO1", SqlDbType.NVarChar, 4000)
                Cmd.Parameters.Add("@PHOTO", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@LOCK", SqlDbType.NVarChar, 50)
                ' @CHAIN_CUST is the last parameter and the only one of its name. Its Decimal
                ' size 7 matches the other numeric code parameters in this list.
                Cmd.Parameters.Add("@CHAIN_CUST", SqlDbType.Decimal, 7, 0)
                '''''''''''''''''''''
            Case "POST"
                ' POST has six parameters, five of them text with small caps of 7, 4, 13, 43
                ' and 17 characters. @SEQ is the only numeric one, size 5 with "0".
                Cmd.Parameters.Add("@ZIPCODE", SqlDbType.NVarChar, 7)
                Cmd.Parameters.Add("@SIDO", SqlDbType.NVarChar, 4)
                Cmd.Parameters.Add("@GUGUN", SqlDbType.NVarChar, 13)
                Cmd.Parameters.Add("@DONG", SqlDbType.NVarChar, 43)
                Cmd.Parameters.Add("@BUNJI", SqlDbType.NVarChar, 17)
                Cmd.Parameters.Add("@SEQ", SqlDbType.Decimal, 5, 0)
            Case "WOL91"
                ' WOL91 begins with one 10-character @dDATE, followed by 27 Decimal parameters
                ' declared size 18 with "2".
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@IWOL1", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@JAN", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@IWOL2", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@HEX", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@OEX", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@HIN", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@OIN", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@BAN", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@JIPAN", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@JIBAN", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@JIIN", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@JIEX", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@EX", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@dIN", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@INBAN", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@GIN", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@GOUT", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@BI", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@BI2", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@ER", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@ERJAEGO", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@IG", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@JIIG", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@DAEIN", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@DAEOUT", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@BONJO", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@HAJO", SqlDbType.Decimal, 18, 2)
            Case "HAL"
                ' HAL starts with seven size-7 codes, @PARTCODE and @COMBO1 to @COMBO6, plus
                ' @BLIND. Three size-5 parameters follow with fourth arguments "2", "2" and
                ' "1". Ten size-2 parameters, @A1 to @A10, close the list.
                Cmd.Parameters.Add("@PARTCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@COMBO1", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@COMBO2", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@COMBO3", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@COMBO4", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@COMBO5", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@COMBO6", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@BLIND", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@GIBONHEBE", SqlDbType.Decimal, 5, 2)
                Cmd.Parameters.Add("@VERTIJOG", SqlDbType.Decimal, 5, 2)
                Cmd.Parameters.Add("@GIBONSERO", SqlDbType.Decimal, 5, 1)
                Cmd.Parameters.Add("@A1", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@A2", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@A3", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@A4", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@A5", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@A6", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@A7", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@A8", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@A9", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@A10", SqlDbType.Decimal, 2, 0)
                '''''''''''''
            Case "GTIT"
                ' GTIT appends 23 parameters. Its @KIND is size 2, while GURAE, SA, sqMEMBER
                ' and ILHIS declare @KIND with size 7.
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@KIND", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@dNO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@CUST", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@GT1", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@GT2", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@GT3", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@GT4", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@GT5", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@GT6", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@GT7", SqlDbType.NVarChar, 255)
                ' @BALJUNO is 255 characters here but 30 under BALJU and SUJU.
                Cmd.Parameters.Add("@BALJUNO", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@VATNO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@BIGO", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@SA", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@STAT", SqlDbType.NVarChar, 255)

                ' The parameters after the blank line extend GTIT's list. Because they come
                ' last, any index-based access to the earlier GTIT parameters keeps the same
                ' positions.
                Cmd.Parameters.Add("@dDATE2", SqlDbType.NVarChar, 50) '2015-04-01 ADD
                Cmd.Parameters.Add("@dDATEINOUT", SqlDbType.NVarChar, 50) '2015-04-14 ADD
                Cmd.Parameters.Add("@ORDERCODE", SqlDbType.NVarChar, 50) '2015-01-14 ADD
                Cmd.Parameters.Add("@ORDERDELIV", SqlDbType.NVarChar, 255) '2015-01-14 ADD
                Cmd.Parameters.Add("@ORDERINFO", SqlDbType.NVarChar, 255) '2015-01-14 ADD
                Cmd.Parameters.Add("@INFOPAY01", SqlDbType.NVarChar, 255) '2015-06-25 ADD
                Cmd.Parameters.Add("@BOOK_INFO", SqlDbType.NVarChar, 255) '2018-08-02 ADD
                ''''''''''''''''''''
            Case "PRICE"
                ' PRICE holds three size-7 Decimal keys and two size-13 prices with "3".
                ' @PRICE2 appears again under VAT with size 17 and "4", so the name does not
                ' carry one fixed shape across keys.
                Cmd.Parameters.Add("@PARTCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@ITEMCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@CUST", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@PRICE", SqlDbType.Decimal, 13, 3)
                Cmd.Parameters.Add("@PRICE2", SqlDbType.Decimal, 13, 3)
                Cmd.Parameters.Add("@PRICEBIGO", SqlDbType.NVarChar, 255)
            Case "VAT"
                ' VAT is the largest block after GURAE, with 86 parameters. Its date fields
                ' @dDATE, @G_DATE and @DATE1 to @DATE4 are all 10 characters, and @PRDATETIME
                ' is 18.
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@CODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@dNO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@ISJUNPO", SqlDbType.NVarChar, 1)
                ' @PRDATETIME and the 13-character @SNO, below, are the only text fields of
                ' those lengths in this key.
                Cmd.Parameters.Add("@PRDATETIME", SqlDbType.NVarChar, 18)
                Cmd.Parameters.Add("@IO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@G_DATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@DATE1", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@DATE2", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@DATE3", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@DATE4", SqlDbType.NVarChar, 10)
                ' @SUMEX and @SUMVAT use size 18 with "2", the same declaration CARD uses for
                ' its @SUMEX and @SUMVAT.
                Cmd.Parameters.Add("@SUMEX", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@SUMVAT", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@AUTO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@BNO1", SqlDbType.NVarChar, 5)
                Cmd.Parameters.Add("@BNO2", SqlDbType.NVarChar, 5)
                Cmd.Parameters.Add("@SNO", SqlDbType.NVarChar, 13)
                Cmd.Parameters.Add("@YONGSU", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@NAME", SqlDbType.NVarChar, 70)
                Cmd.Parameters.Add("@CUSTSAUP", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@CUSTUP", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@CUSTJONG", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@CUSTJUSO", SqlDbType.NVarChar, 150)
                Cmd.Parameters.Add("@CUSTMAN", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@GASE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@FBIGO1", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@FBIGO2", SqlDbType.NVarChar, 255)
                ' The four groups that follow repeat @ITEM, @GYU, @EA, @PRICE, @GUM, @VAT and
                ' @BIGO with suffixes 1 through 4. The list holds exactly four such groups, so
                ' a fifth needs its own set of Add calls here. Within each group, @EA and
                ' @PRICE are size 17 while @GUM and @VAT are size 18.
                Cmd.Parameters.Add("@ITEM1", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@GYU1", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@EA1", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@PRICE1", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@GUM1", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@VAT1", SqlDbType.Decimal, 18, 2)
                ' @BIGO1 under VAT is only 50 characters. The 255 given to @BIGO1 under GURAE,
                ' VATITEM and CARD does not apply to this key.
                Cmd.Parameters.Add("@BIGO1", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@ITEM2", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@GYU2", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@EA2", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@PRICE2", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@GUM2", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@VAT2", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@BIGO2", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@ITEM3", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@GYU3", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@EA3", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@PRICE3", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@GUM3", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@VAT3", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@BIGO3", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@ITEM4", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@GYU4", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@EA4", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@PRICE4", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@GUM4", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@VAT4", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@BIGO4", SqlDbType.NVarChar, 50)
                ' @HYNGUM, @SUPYO, @EM and @MISU share the size-18 "2" declaration of the
                ' totals above. @PRMAKEDATE, two lines later, is a Decimal, not text.
                Cmd.Parameters.Add("@HYNGUM", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@SUPYO", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@EM", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@MISU", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@GIGAN", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@PRMAKEDATE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@MUL_SAUP", SqlDbType.NVarChar, 255)
                '''' ETAX '''
                Cmd.Parameters.Add("@eTAX_SEQ", SqlDbType.Decimal, 7, 0)
                ' The eTAX_ parameters continue the same VAT command. @eTAX_STAT and
                ' @eTAX_DSTAT are capped at 10 characters while the surrounding fields take
                ' 255, so longer status text is cut there.
                Cmd.Parameters.Add("@eTAX_CELL", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@eTAX_MAIL", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@eTAX_STAT", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@eTAX_DSTAT", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@eTAX_MTSID", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@eTAX_ERR_MSG", SqlDbType.NVarChar, 255) '2015-02-10
                Cmd.Parameters.Add("@eTAX_MSG_TYPE", SqlDbType.NVarChar, 10) '2015-02-10
                Cmd.Parameters.Add("@eTAX_AMDT_TYP", SqlDbType.NVarChar, 255) '2015-02-10
                Cmd.Parameters.Add("@eTAX_WAY", SqlDbType.NVarChar, 255) '2015-02-10
                Cmd.Parameters.Add("@CAN_REASON", SqlDbType.NVarChar, 255) '2015-02-10
                Cmd.Parameters.Add("@SUP_SO_ID", SqlDbType.NVarChar, 255) '2015-02-10
                Cmd.Parameters.Add("@SUP_EMPSECTOR", SqlDbType.NVarChar, 255) '2015-02-10
                Cmd.Parameters.Add("@SUP_EMPLOYEE", SqlDbType.NVarChar, 255) '2015-02-10
                Cmd.Parameters.Add("@SUP_EMPEMAIL", SqlDbType.NVarChar, 255) '2015-02-10
                Cmd.Parameters.Add("@SUP_EMPMOBILE", SqlDbType.NVarChar, 255) '2015-02-10
                Cmd.Parameters.Add("@BUY_SO_ID", SqlDbType.NVarChar, 255) '2015-02-10
                Cmd.Parameters.Add("@BUY_EMPSECTOR", SqlDbType.NVarChar, 255) '2015-02-10
                Cmd.Parameters.Add("@BUY_EMPLOYEE", SqlDbType.NVarChar, 255) '2015-02-10

                Cmd.Parameters.Add("@OrgIssueId", SqlDbType.NVarChar, 50) '2015-02-10
                ' @SBM_TM, @DLV_TM and @NLT_TM are each 14 characters, a fixed width shared
                ' only by these three in this key.
                Cmd.Parameters.Add("@SBM_TM", SqlDbType.NVarChar, 14) '2018-09-20
                Cmd.Parameters.Add("@DLV_TM", SqlDbType.NVarChar, 14) '2018-09-20
                Cmd.Parameters.Add("@NLT_TM", SqlDbType.NVarChar, 14) '2018-09-20
                Cmd.Parameters.Add("@TXISSUEID", SqlDbType.NVarChar, 255) '2021-04-23

                ''''''''''''''''''''
            Case "BALJU"
                ' BALJU and SUJU declare the same 14 parameters in the same order with the
                ' same sizes, so any change to one list usually has to be mirrored in the
                ' other. Both use 8-character date parameters.
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 8)
                ' @ITEMCODE uses the three-argument overload, so SourceColumn stays empty
                ' here. Every other Decimal in these two lists passes a fourth argument.
                Cmd.Parameters.Add("@ITEMCODE", SqlDbType.Decimal, 7)
                Cmd.Parameters.Add("@CUST", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@DATE2", SqlDbType.NVarChar, 8)
                Cmd.Parameters.Add("@PRICE", SqlDbType.Decimal, 16, 4)
                Cmd.Parameters.Add("@EA", SqlDbType.Decimal, 16, 4)
                Cmd.Parameters.Add("@EA2", SqlDbType.Decimal, 16, 4)
                Cmd.Parameters.Add("@JANEA", SqlDbType.Decimal, 16, 4)
                Cmd.Parameters.Add("@FOJANG", SqlDbType.NVarChar, 255) '2011-06-23
                Cmd.Parameters.Add("@BALJUNO", SqlDbType.NVarChar, 30)
                ' @PRINTED is one character of NVarChar. The trailing 0 again lands in
                ' SourceColumn, not in any length setting.
                Cmd.Parameters.Add("@PRINTED", SqlDbType.NVarChar, 1, 0)
                Cmd.Parameters.Add("@AUTOKEYJ", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@SA", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@NABDATE", SqlDbType.NVarChar, 8)
            ' This list matches BALJU entry for entry, including the 8-character @dDATE and
            ' @NABDATE.
            Case "SUJU"
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 8)
                Cmd.Parameters.Add("@ITEMCODE", SqlDbType.Decimal, 7)
                Cmd.Parameters.Add("@CUST", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@DATE2", SqlDbType.NVarChar, 8)
                Cmd.Parameters.Add("@PRICE", SqlDbType.Decimal, 16, 4)
                Cmd.Parameters.Add("@EA", SqlDbType.Decimal, 16, 4)
                Cmd.Parameters.Add("@EA2", SqlDbType.Decimal, 16, 4)
                Cmd.Parameters.Add("@JANEA", SqlDbType.Decimal, 16, 4)
                Cmd.Parameters.Add("@FOJANG", SqlDbType.NVarChar, 255) '2011-06-23
                Cmd.Parameters.Add("@BALJUNO", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@PRINTED", SqlDbType.NVarChar, 1, 0)
                Cmd.Parameters.Add("@AUTOKEYJ", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@SA", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@NABDATE", SqlDbType.NVarChar, 8) 'SUJU 납기예정일은 보류
            Case "FAX"
                ' FAX opens with nine header fields, then thirteen 76-character lines, @B1 to
                ' @B13, and a final 4000-character @B14.
                Cmd.Parameters.Add("@FAXNO", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@dTO", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@ATTN", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@CC", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@REFNO", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@dFROM", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@NAME", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@CODE", SqlDbType.Decimal, 7, 0)

                Cmd.Parameters.Add("@B1", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B2", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B3", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B4", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B5", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B6", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B7", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B8", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B9", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B10", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B11", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B12", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B13", SqlDbType.NVarChar, 76)
                Cmd.Parameters.Add("@B14", SqlDbType.NVarChar, 4000)
                Cmd.Parameters.Add("@PHOTO", SqlDbType.NVarChar, 255)
            Case "SERIAL"
                ' SERIAL declares @CUST and @CUST2 as 40-character text. Under PRICE, GTIT,
                ' BALJU, ILHIS and CARD, @CUST is a Decimal, so a caller reusing a value
                ' across keys must convert it.
                Cmd.Parameters.Add("@CODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@NAME", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@ITEM", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@PRICE", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@CUST", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@KIND", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@CUST2", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@BIGO", SqlDbType.NVarChar, 4000)
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@PHOTO", SqlDbType.NVarChar, 255) '2014-06-18
            Case "PART"
                ' PART starts with three fixed parameters, @CODE, @PART and a one-character
                ' @LOCK, before the generated ones.
                Cmd.Parameters.Add("@CODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@PART", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@LOCK", SqlDbType.NVarChar, 1)
                ' The loop runs i from 1 to 150 inclusive, adding 150 Decimal size-7
                ' parameters for a total of 153 under this key. Their names are "@P" joined to
                ' whatever PSTR returns for i, so the names depend entirely on that function.
                For i As Integer = 1 To 150
                    Cmd.Parameters.Add("@P" & PSTR(i), SqlDbType.Decimal, 7, 0)
                Next
                ''''''''''''''''''''
            Case "EM"
                ' EM declares @BANK as a Decimal size 7, while GURAE and SA use the same name
                ' for 20-character text. The text form here goes in @BANKNAME.
                Cmd.Parameters.Add("@MANDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@EMKIND", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@CHKIND", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@BIGO", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@BALMAN", SqlDbType.Decimal, 7, 0)
                ' @PRICE is size 12 with "0" under EM, while PRICE, SERIAL, ILHIS and IL05
                ' declare @PRICE as 13 or 17 with a nonzero fourth argument.
                Cmd.Parameters.Add("@PRICE", SqlDbType.Decimal, 12, 0)
                Cmd.Parameters.Add("@BANK", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@BALDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@EMNO", SqlDbType.NVarChar, 30)
                Cmd.Parameters.Add("@CHDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@BAEMAN", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@JUBDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@WRMAN", SqlDbType.NVarChar, 40)
                Cmd.Parameters.Add("@BANKNAME", SqlDbType.NVarChar, 20)
                Cmd.Parameters.Add("@PHOTO", SqlDbType.NVarChar, 255)
                ''''
            Case "ILHIS"
                ' ILHIS mirrors the IL05 and SILSA list from @dNO through @BIGO3, with
                ' @HISTORY in front and @OLDKEY at the end instead of @ORDERCODE and @POINT.
                ' It also uses a 10-character @dDATE and a size-7 @KIND, where IL05 uses 8 and
                ' 2.
                Cmd.Parameters.Add("@HISTORY", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@dNO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@EDITNO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@ITEMCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@CUST", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@KIND", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@BIGO", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@PRICE", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@EA", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@GUM", SqlDbType.Decimal, 18, 2)
                ' @VAT is size 17 with "2" while @GUM is size 18 with "2", the same pairing
                ' IL05 uses.
                Cmd.Parameters.Add("@VAT", SqlDbType.Decimal, 17, 2)
                Cmd.Parameters.Add("@SA", SqlDbType.Decimal, 7, 0) '26
                Cmd.Parameters.Add("@DAECHE", SqlDbType.Decimal, 7, 0) '27
                Cmd.Parameters.Add("@EA2", SqlDbType.Decimal, 17, 4) '28
                Cmd.Parameters.Add("@BIGO2", SqlDbType.NVarChar, 4000) '29
                Cmd.Parameters.Add("@JIJOM", SqlDbType.Decimal, 7, 0) '60
                Cmd.Parameters.Add("@BIGO3", SqlDbType.NVarChar, 255) '61
                Cmd.Parameters.Add("@OLDKEY", SqlDbType.Decimal, 7, 0) '62
            Case "JUNPO"
                ' JUNPO holds seven parameters: a 20-character @USERNAME, a 10-character
                ' @dDATE, four size-7 Decimals and a 255-character @BIGO.
                Cmd.Parameters.Add("@USERNAME", SqlDbType.NVarChar, 20)
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@JUNNO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@CUST", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@DAECHE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@SA", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@BIGO", SqlDbType.NVarChar, 255)
            Case "MISUSTAT"
                ' MISUSTAT has only two parameters. Its @JEGO is size 7 with "0", unlike
                ' ITEM's @JEGO, which is size 18 with "4".
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@JEGO", SqlDbType.Decimal, 7, 0)
            Case "USENET"
                ' USENET adds a single 255-character parameter with the same name as its key.
                Cmd.Parameters.Add("@USENET", SqlDbType.NVarChar, 255)
                ''''''''
            Case "PASS"
                ' PASS adds a one-letter 255-character text parameter plus a 10-character
                ' date.
                Cmd.Parameters.Add("@A", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 10)
            Case "JIMOK"
                ' JIMOK uses literal names @P1 to @P4, each a size-4 Decimal with "1". These
                ' differ in shape from the loop-built parameters under PART.
                Cmd.Parameters.Add("@CODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@NAME", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@CUST", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@ITEM", SqlDbType.NVarChar, 20)
                Cmd.Parameters.Add("@P1", SqlDbType.Decimal, 4, 1)
                Cmd.Parameters.Add("@P2", SqlDbType.Decimal, 4, 1)
                Cmd.Parameters.Add("@P3", SqlDbType.Decimal, 4, 1)
                Cmd.Parameters.Add("@P4", SqlDbType.Decimal, 4, 1)
                Cmd.Parameters.Add("@MOK", SqlDbType.Decimal, 18, 2)
            Case "sqGEJONG"
                ' sqGEJONG declares @CODE as 22-character text, while most other keys declare
                ' @CODE as a size-7 Decimal.
                Cmd.Parameters.Add("@dNO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@CODE", SqlDbType.NVarChar, 22)
                Cmd.Parameters.Add("@GEJONG", SqlDbType.NVarChar, 30)
            Case "sqCFGSV"
                ' sqCFGSV mixes two short text fields, two size-10 Decimals, a 4000-character
                ' @DATA and an unsized Binary @IMGS, so the caller sets both a text value and
                ' a byte array.
                Cmd.Parameters.Add("@FIELD", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@TYPE", SqlDbType.NVarChar, 10)
                Cmd.Parameters.Add("@LEN", SqlDbType.Decimal, 10, 0)
                Cmd.Parameters.Add("@SOSU", SqlDbType.Decimal, 10, 0)
                Cmd.Parameters.Add("@DATA", SqlDbType.NVarChar, 4000)
                Cmd.Parameters.Add("@IMGS", SqlDbType.Binary)
            Case "ITSUB"
                ' ITSUB has five parameters. @G uses size 10 with "7", the largest fourth
                ' argument in the module.
                Cmd.Parameters.Add("@ITEMCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@S", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@G", SqlDbType.Decimal, 10, 7)
                Cmd.Parameters.Add("@RNO", SqlDbType.NVarChar, 90) '25
                Cmd.Parameters.Add("@EDITNO", SqlDbType.Decimal, 10, 0) '63
            Case "ITSUB2"
                Cmd.Parameters.Add("@ITEMCODE", SqlDbType.Decimal, 7, 0)
                ' ITSUB2 pairs a size-7 item code with two size-14 Decimals that pass "3".
                Cmd.Parameters.Add("@GONG", SqlDbType.Decimal, 14, 3)
                Cmd.Parameters.Add("@WONGA", SqlDbType.Decimal, 14, 3)
            Case "SAPAY2"
                ' SAPAY2 appends 43 parameters. @YYYYMM is its only text value and is capped
                ' at six characters. Thirty-seven Decimals use size 13 with "2".
                Cmd.Parameters.Add("@SACODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@YYYYMM", SqlDbType.NVarChar, 6)
                Cmd.Parameters.Add("@JUMINSE", SqlDbType.Decimal, 13, 2) '주민세(월)
                Cmd.Parameters.Add("@BANGWI", SqlDbType.Decimal, 13, 2) '기관별방위세(월) 지방의회..
                Cmd.Parameters.Add("@GABGN", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@JAEHYUNG", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@YONGM", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@EBO", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GYUNGJO", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@SANGJO", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GABUL", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GONGJE10", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GONGJE11", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GONGJE12", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GONGJE13", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GONGJE14", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GONGJE15", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GONGJE16", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@PAY", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GONGJE", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@SUDANG", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@SANGYO", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@CHULSU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@WOLSU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@TGSU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@HUSU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@YASU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@YUNSU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@WESU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@SANGSU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@SIGSU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GAESU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GUNSU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GAJOKSU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@JASU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@JIGMUSU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@JIGSU", SqlDbType.Decimal, 13, 2)
                Cmd.Parameters.Add("@GIBON", SqlDbType.Decimal, 13, 2)
                ' The last five parameters, from @GUNGRO to @BAEWOO, are size-2 Decimals, so
                ' they use a much smaller declaration than the amount fields above.
                Cmd.Parameters.Add("@GUNGRO", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@JANGAE", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@BUMO20", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@BUMO60", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@BAEWOO", SqlDbType.Decimal, 2, 0)
            Case "ACC05"
                ' ACC05 appends 27 parameters: @CODE, @IWOL1, then C and D alternating for 01
                ' through 12, and @IWOL2 last. SA05 and MISU05 instead place @IWOL2 third, so
                ' index-based access differs between these keys.
                Cmd.Parameters.Add("@CODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@IWOL1", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@C01", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@D01", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@C02", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@D02", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@C03", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@D03", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@C04", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@D04", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@C05", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@D05", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@C06", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@D06", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@C07", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@D07", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@C08", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@D08", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@C09", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@D09", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@C10", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@D10", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@C11", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@D11", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@C12", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@D12", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@IWOL2", SqlDbType.Decimal, 18, 2)
            Case "SA05"
                ' SA05 and MISU05 declare the same 15 parameters in the same order: @CODE,
                ' @IWOL1, @IWOL2 and @M01 through @M12, each amount size 18 with "2".
                Cmd.Parameters.Add("@CODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@IWOL1", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@IWOL2", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M01", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M02", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M03", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M04", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M05", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M06", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M07", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M08", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M09", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M10", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M11", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M12", SqlDbType.Decimal, 18, 2)
            Case "MISU05"
                ' This list is identical to SA05's, so changes to either usually apply to
                ' both.
                Cmd.Parameters.Add("@CODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@IWOL1", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@IWOL2", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M01", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M02", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M03", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M04", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M05", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M06", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M07", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M08", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M09", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M10", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M11", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@M12", SqlDbType.Decimal, 18, 2)
            Case "IL05", "SILSA"
                ' IL05 and SILSA share these 19 parameters. Ending with @ORDERCODE and @POINT
                ' keeps the earlier positions unchanged for callers that index the collection.
                Cmd.Parameters.Add("@dNO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@EDITNO", SqlDbType.Decimal, 7, 0)
                ' The date is 8 characters under this key, matching BALJU and SUJU, not the 10
                ' used by ILHIS.
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 8)
                Cmd.Parameters.Add("@ITEMCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@CUST", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@KIND", SqlDbType.Decimal, 2, 0)
                Cmd.Parameters.Add("@BIGO", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@PRICE", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@EA", SqlDbType.Decimal, 17, 4)
                Cmd.Parameters.Add("@GUM", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@VAT", SqlDbType.Decimal, 17, 2)
                Cmd.Parameters.Add("@SA", SqlDbType.Decimal, 7, 0) '24
                Cmd.Parameters.Add("@DAECHE", SqlDbType.Decimal, 7, 0) '25
                Cmd.Parameters.Add("@EA2", SqlDbType.Decimal, 17, 4) '26
                Cmd.Parameters.Add("@BIGO2", SqlDbType.NVarChar, 4000) '27
                Cmd.Parameters.Add("@JIJOM", SqlDbType.Decimal, 7, 0) '58
                Cmd.Parameters.Add("@BIGO3", SqlDbType.NVarChar, 255) '59
                Cmd.Parameters.Add("@ORDERCODE", SqlDbType.NVarChar, 50) '2014-12-29
                Cmd.Parameters.Add("@POINT", SqlDbType.Decimal, 7, 0) '2018-10-12
                ''''''''''''''''''''
            Case "IT05"
                ' IT05 appends 16 parameters. Its amounts use size 18 with "4", except
                ' @IWOLPRICE at size 17.
                Cmd.Parameters.Add("@ITEMCODE", SqlDbType.Decimal, 7, 0) '0
                Cmd.Parameters.Add("@IWOL1", SqlDbType.Decimal, 18, 4) '1
                Cmd.Parameters.Add("@IWOL2", SqlDbType.Decimal, 18, 4) '2

                Cmd.Parameters.Add("@IWOLPRICE", SqlDbType.Decimal, 17, 4) '3

                Cmd.Parameters.Add("@M01", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M02", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M03", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M04", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M05", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M06", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M07", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M08", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M09", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M10", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M11", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M12", SqlDbType.Decimal, 18, 4)
            Case "IT05001"
                ' IT05001 matches IT05 except that @IWOLPRICE is replaced by @SILSA and
                ' @QJEGO. That gives 17 parameters and moves @M01 to @M12 one position later.
                Cmd.Parameters.Add("@ITEMCODE", SqlDbType.Decimal, 7, 0) '0
                Cmd.Parameters.Add("@IWOL1", SqlDbType.Decimal, 18, 4) '1
                Cmd.Parameters.Add("@IWOL2", SqlDbType.Decimal, 18, 4) '2
                '''
                Cmd.Parameters.Add("@SILSA", SqlDbType.Decimal, 18, 4) '3
                Cmd.Parameters.Add("@QJEGO", SqlDbType.Decimal, 18, 4) '4

                Cmd.Parameters.Add("@M01", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M02", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M03", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M04", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M05", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M06", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M07", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M08", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M09", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M10", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M11", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@M12", SqlDbType.Decimal, 18, 4)
            Case "ITN05"
                ' ITN05 starts with four T-prefixed keys, three Decimal and one 255-character
                ' @TLOT. These are followed by five size-18 Decimals with "4", including the
                ' @SILSA and @QJEGO that IT05001 also declares.
                Cmd.Parameters.Add("@TKIND", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@TCUST", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@TLOT", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@TITEMCODE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@IWOL1", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@IWOL2", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@IWOLPRICE", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@SILSA", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@QJEGO", SqlDbType.Decimal, 18, 4)
            Case "CID"
                ' CID has six parameters: 50-character text for the date, both phone fields
                ' and the name, with a numeric @CUST.
                Cmd.Parameters.Add("@BIGO", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@SEND_P", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@RECV_P", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CUSTNAME", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CUST", SqlDbType.Decimal, 7, 0)
            Case "SCHEDULE"
                ' SCHEDULE stores its dates and @ALARM as 50-character text, while @DONE,
                ' @OPEN1 and @REP are size-7 Decimals.
                Cmd.Parameters.Add("@ID1", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@BIGO", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@dDATE2", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@ALARM", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@DONE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@OPEN1", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@REP", SqlDbType.Decimal, 7, 0)
            Case "VATITEM" 'VAT만들기 후 갱신
                ' VATITEM reuses VAT's first-group names but with wider shapes: @ITEM1 and
                ' @GYU1 are 255 characters against VAT's 50 and 30, and @EA1 and @PRICE1 are
                ' size 18 against 17.
                Cmd.Parameters.Add("@MAMA", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@DATE1", SqlDbType.NVarChar, 10) '일자
                Cmd.Parameters.Add("@ITEM1", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@GYU1", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@EA1", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@PRICE1", SqlDbType.Decimal, 18, 4)
                Cmd.Parameters.Add("@GUM1", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@VAT1", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@BIGO1", SqlDbType.NVarChar, 255)
            Case "CARD"
                '대금환입예치금(보증금)-----------------------------------------------------------------------------------
                Cmd.Parameters.Add("@dDATE", SqlDbType.NVarChar, 50)
                ' CARD keeps a 50-character @dDATE, like MEMOS and CID. Its customer text
                ' fields are 50 characters, and @CUSTJUSO is 80, while VAT allows 150 for the
                ' same name.
                Cmd.Parameters.Add("@dNO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@IO", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@CARD_KIND", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@CARD_NO", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CARD_VALID", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CARD_OK_NO", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CARD_OK_TM", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CARD_CN_TM", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CARD_STAT", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CARD_TERMI", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CARD_COMP", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CARD_HALBU", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@GASE", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@CUST", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@CUSTNAME", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CUSTSAUP", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CUSTUP", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CUSTJONG", SqlDbType.NVarChar, 50)
                Cmd.Parameters.Add("@CUSTJUSO", SqlDbType.NVarChar, 80)
                Cmd.Parameters.Add("@CUSTMAN", SqlDbType.NVarChar, 50)

                ' @SUMEX and @SUMVAT match VAT's declarations. @SUMFREE, @SUMBONGSA and
                ' @SUMGUM add three more size-18 amounts with "2".
                Cmd.Parameters.Add("@SUMEX", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@SUMVAT", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@SUMFREE", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@SUMBONGSA", SqlDbType.Decimal, 18, 2)

                Cmd.Parameters.Add("@SUMGUM", SqlDbType.Decimal, 18, 2)
                Cmd.Parameters.Add("@BIGO1", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@BIGO2", SqlDbType.NVarChar, 255)

                Cmd.Parameters.Add("@CARD_YES", SqlDbType.NVarChar, 50)

                ' @MUL_SAUP is the last CARD parameter and has the same 255-character
                ' declaration as under VAT.
                Cmd.Parameters.Add("@MUL_SAUP", SqlDbType.NVarChar, 255)
            Case "BANK" '---------은행거래내역조회에서 등록하긔
                '' USERS_INI_LOAD에 의해 생성못함....'''' 
                Cmd.Parameters.Add("@ID1", SqlDbType.NVarChar, 255) '0
                ' BANK begins with a 255-character @ID1 and two size-7 keys, then three
                ' 255-character notes before the lower-case fields.
                Cmd.Parameters.Add("@AUTOKEY2", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@AUTOKEY3", SqlDbType.Decimal, 7, 0)
                Cmd.Parameters.Add("@BIGO1", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@BIGO2", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@BIGO3", SqlDbType.NVarChar, 255)
                '---------은행거래내역조회 (2020-01-28 IBK신규생성)
                Cmd.Parameters.Add("@acno", SqlDbType.NVarChar, 255)
                ' The lower-case parameters are spelled exactly as shown, so lookups by name
                ' use these forms. The three amounts, @mrv_amt, @drwot_amt and @bal, are
                ' size-18 Decimals with "0"; every other field is 255-character text.
                Cmd.Parameters.Add("@tran_ymd", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@tran_ttm", SqlDbType.NVarChar, 255)
                Cmd.Parameters.Add("@mrv_amt", SqlDbType.Decimal, 18, 0)
                Cmd.Parameters.Add("@drwot_amt", SqlDbType.Decimal, 18, 0)
                Cmd.Parameters.Add("@bal", SqlDbType.Decimal, 18, 0)
                Cmd.Parameters.Add("@rqstr", SqlDbType.NVarChar, 255) '적요
                Cmd.Parameters.Add("@drwot_acno_bigo", SqlDbType.NVarChar, 255) '내용
                Cmd.Parameters.Add("@trd_code", SqlDbType.NVarChar, 255) '거래점명
            Case "ITSUB3"
                ' ITSUB3 has seven parameters. @OSPRICE and @OSPOINT share the size-7 Decimal
                ' declaration with "0".
                Cmd.Parameters.Add("@ITEMCODE", SqlDbType.Decimal, 7, 0) 'D0	품목코드
                Cmd.Parameters.Add("@GRADE", SqlDbType.Decimal, 7, 0) 'D1	세금계산서 공급단가의 소수점자리
                Cmd.Parameters.Add("@ONAME", SqlDbType.NVarChar, 255) 'D2	사이트명
                Cmd.Parameters.Add("@OITEMCODE", SqlDbType.Decimal, 7, 0) 'D3	사이트품목코드
                Cmd.Parameters.Add("@OPHOTO", SqlDbType.NVarChar, 255) 'D4	사이트사진
                Cmd.Parameters.Add("@OSPRICE", SqlDbType.Decimal, 7, 0) 'D5	사이트공급단가

                Cmd.Parameters.Add("@OSPOINT", SqlDbType.Decimal, 7, 0) 'D5	사이트공급단가 소수점자리?
        End Select
        ' The function result is set by assigning to its own name and is always this same
        ' empty string, for every key and for no match. Callers therefore rely only on the
        ' parameters appended to Cmd.
        SQLParaAdd = ""
    End Function

End Module
