Partial Module ItemUT

    ''' <summary>
    ''' Shared table with 66 rows: column 0 holds an item field key and column 1 its display text,
    ''' which for some rows is a comma-separated option list. Rows are addressed by position, so
    ''' inserting a row shifts every later index.
    ''' </summary>
    Public jegocom배열(,) As String

    ''' <summary>
    ''' A Sub New in a module runs once, before any member of the module is first used, so the table
    ''' is filled before any caller reads it.
    ''' </summary>
    Sub New()

        ' VB upper bounds are inclusive, so (65, 1) gives rows 0 to 65 and columns 0 and 1; every
        ' row below is written, so no cell stays Nothing.
        ReDim jegocom배열(65, 1)
        jegocom배열(0, 0) = "PriceType"
        ' Rows 0 through 9 carry an empty second column; only rows 10 onward have label or option
        ' text.
        jegocom배열(0, 1) = ""

        jegocom배열(1, 0) = "Itemgroupcode"
        jegocom배열(1, 1) = ""

        jegocom배열(2, 0) = "Spec"
        jegocom배열(2, 1) = ""

        jegocom배열(3, 0) = "Maker"
        jegocom배열(3, 1) = ""

        jegocom배열(4, 0) = "Coverage"
        jegocom배열(4, 1) = ""

        jegocom배열(5, 0) = "DrugKind"
        jegocom배열(5, 1) = ""

        jegocom배열(6, 0) = "Specialtype"
        jegocom배열(6, 1) = ""

        jegocom배열(7, 0) = "Classification"
        jegocom배열(7, 1) = ""

        jegocom배열(8, 0) = "MaterialClassification"
        jegocom배열(8, 1) = ""

        jegocom배열(9, 0) = "TaxType"
        jegocom배열(9, 1) = ""

        jegocom배열(10, 0) = "ItemScope"
        ' Option lists are stored as one comma-joined string, e.g. "Store,Pharmacy,Lab,Midd"
        ' splits into four entries.
        jegocom배열(10, 1) = "Store,Pharmacy,Lab,Midd"

        jegocom배열(11, 0) = "PackUnit"
        jegocom배열(11, 1) = "BoxPackage"

        jegocom배열(12, 0) = "BundleType"
        jegocom배열(12, 1) = "BundlePackage"

        jegocom배열(13, 0) = "GeneralType"
        jegocom배열(13, 1) = "Middle,GenericStandard"

        jegocom배열(14, 0) = "Validation"
        jegocom배열(14, 1) = "PVE01,PVE02,PVE03"

        jegocom배열(15, 0) = "TransportUnit"
        jegocom배열(15, 1) = "Level,LevelforBalju"

        jegocom배열(16, 0) = "TransportType"
        jegocom배열(16, 1) = "1OrderAll,DiviOption"

        jegocom배열(17, 0) = "BarcodeUnit"
        jegocom배열(17, 1) = "1Days,7Days"

        jegocom배열(18, 0) = "CheckType"
        jegocom배열(18, 1) = "NON,NOT,INFPORM"

        jegocom배열(19, 0) = "PayType"
        jegocom배열(19, 1) = "Pay,UnPAy,NOonbal"

        jegocom배열(20, 0) = "AutoType"
        jegocom배열(20, 1) = "Automatic,OldLevel,ManualLevel"

        jegocom배열(21, 0) = "VatType"
        jegocom배열(21, 1) = "Sayong,NoSayong,CurSayong"

        jegocom배열(22, 0) = "ProductType"
        jegocom배열(22, 1) = "Special,Enterprise,Industrial"

        jegocom배열(23, 0) = "MargeGroup"
        jegocom배열(23, 1) = "None,Group,NoGroup,Yes,Yes65"


        jegocom배열(24, 0) = "ReturnType"
        jegocom배열(24, 1) = "Id,Sale,CashSale,ReturnPossi,ReturnImpo"

        jegocom배열(25, 0) = "Cabinet"
        jegocom배열(25, 1) = "ItemCa,NoCa"

        jegocom배열(26, 0) = "DrUseType"
        jegocom배열(26, 1) = "Yes,No"

        jegocom배열(27, 0) = "MortalScope"
        jegocom배열(27, 1) = "None,Store,Pharmacy,Lab,Midd"

        jegocom배열(28, 0) = "MouldsScope"
        jegocom배열(28, 1) = "None,1Gi,1Gh,1Gs,1Gb,1Gp,1Gl"

        jegocom배열(29, 0) = "DulParam"
        jegocom배열(29, 1) = "1No,2Name,3NameSpec,4Maker"

        jegocom배열(30, 0) = "enteId"
        jegocom배열(30, 1) = "100i"

        ' The key "denyFlag" appears again at row 62 with different text, so a search by key alone
        ' can reach either row.
        jegocom배열(31, 0) = "denyFlag"
        jegocom배열(31, 1) = "I_whxkr"

        jegocom배열(32, 0) = "outunit"
        jegocom배열(32, 1) = "BoxLevel"

        jegocom배열(33, 0) = "bulkykey"
        jegocom배열(33, 1) = "bulkyWhx"

        jegocom배열(34, 0) = "transtype"
        jegocom배열(34, 1) = "TransType"

        jegocom배열(35, 0) = "locationgroup"
        jegocom배열(35, 1) = "HNO"

        jegocom배열(36, 0) = "transumode"
        jegocom배열(36, 1) = "TransuMode"

        jegocom배열(37, 0) = "specbarcode"
        jegocom배열(37, 1) = "1NOBarcode"

        jegocom배열(38, 0) = "Stockunit"
        jegocom배열(38, 1) = "BoxLevel"

        jegocom배열(39, 0) = "itemusekind"
        jegocom배열(39, 1) = "ItemUseKind"

        jegocom배열(40, 0) = "itemusetype"
        jegocom배열(40, 1) = "ItemUseType"

        jegocom배열(41, 0) = "itemzungtype"
        jegocom배열(41, 1) = "ItemZungType"

        jegocom배열(42, 0) = "storebarcode"
        jegocom배열(42, 1) = "storebarcode"

        jegocom배열(43, 0) = "makerbarcode"
        jegocom배열(43, 1) = "makerbarcode"

        jegocom배열(44, 0) = "Pharbarcode"
        jegocom배열(44, 1) = "pharbarcode"

        jegocom배열(45, 0) = "Costunit"
        jegocom배열(45, 1) = "BoxLevel"

        jegocom배열(46, 0) = "itemvat"
        jegocom배열(46, 1) = "Vat라벨"

        jegocom배열(47, 0) = "itembudget"
        jegocom배열(47, 1) = "LormeliaIndex라벨"

        jegocom배열(48, 0) = "salerecipe"
        jegocom배열(48, 1) = "SaleItem라벨"

        jegocom배열(49, 0) = "itempromise"
        jegocom배열(49, 1) = "Promise라벨"

        jegocom배열(50, 0) = "paytype"
        jegocom배열(50, 1) = "Body라벨"

        jegocom배열(51, 0) = "buytype"
        jegocom배열(51, 1) = "Yes라벨"

        jegocom배열(52, 0) = "returntype"
        jegocom배열(52, 1) = "ReturnType라벨"

        jegocom배열(53, 0) = "checktype"
        jegocom배열(53, 1) = "CheckType라벨"

        jegocom배열(54, 0) = "maketype"
        jegocom배열(54, 1) = "Cream라벨"

        jegocom배열(55, 0) = "useType"
        jegocom배열(55, 1) = "ItemUseType"

        jegocom배열(56, 0) = "mailNum"
        jegocom배열(56, 1) = "MailNum"

        jegocom배열(57, 0) = "zung"
        jegocom배열(57, 1) = "DianNo"

        jegocom배열(58, 0) = "numjust"
        jegocom배열(58, 1) = "NumJust"


        jegocom배열(59, 0) = "공표지금가"
        jegocom배열(59, 1) = "DrUseType"

        jegocom배열(60, 0) = "Destroy"
        jegocom배열(60, 1) = "Destroy"

        jegocom배열(61, 0) = "PVCType"
        jegocom배열(61, 1) = "PvcType"

        jegocom배열(62, 0) = "denyFlag"
        jegocom배열(62, 1) = "FiDenyY"

        jegocom배열(63, 0) = "ItemType"
        jegocom배열(63, 1) = "ItemType"

        jegocom배열(64, 0) = "HighPriceType"
        jegocom배열(64, 1) = "HighType"

        jegocom배열(65, 0) = "FoodType"
        jegocom배열(65, 1) = "FoodType"
    End Sub

    ''' <summary>
    ''' Builds the head office price SELECT over 본사수가약가. The return variable first holds an extra
    ''' condition and is then overwritten by the full text, which places that condition after the
    ''' item code test and the alias after the from clause.
    ''' </summary>
    Public Function 본사양식(ByVal 전표구분 As String, ByVal EAorGUM As String, Optional ByVal 날짜기간 As String = "", Optional ByVal 별칭 As String = "") As String

        본사양식 = ""
        ' A non-empty range is turned into an and condition before any alias rule appends more
        ' conditions to it.
        If 날짜기간 <> "" Then 날짜기간 = " and " & 날짜기간

        ' Alias rules run only when an alias is given; otherwise only the b3정기사용 slip type can add
        ' a condition.
        If 별칭 <> "" Then
            별칭 = "" & 별칭
            ' Despite its name, this holds two characters: Substring(Length - 3, 2) skips the last
            ' character, so "T_EAx" (length 5) gives Substring(2, 2) = "EA". An alias shorter than
            ' three characters makes Substring throw ArgumentOutOfRangeException.
            Dim 마지막3문자 As String = ""
            마지막3문자 = 별칭.Substring(별칭.Length - 3, 2)

            ' "and 1 = 2" is never true, so for these alias codes the finished query returns no
            ' rows.
            If 마지막3문자 = "EA" Or 마지막3문자 = "DQ" Or 마지막3문자 = "RE" Then
                본사양식 = "and 1 = 2 "
            End If

            ' Appended to the range text as a further condition.
            If 마지막3문자 = "BU" Or 마지막3문자 = "PV" Then
                날짜기간 += " and 1=1 "
            End If

            ' EA&GUM is written into the text as a literal value, not taken from EAorGUM.
            If 마지막3문자 = "WI" Or 마지막3문자 = "JE" Then
                날짜기간 += "and b.약품타입 = 'EA&GUM' "
            End If

        ElseIf 전표구분 = "b3정기사용" Then
            본사양식 = "and 1 = 2 "
        End If

        본사양식 = "SELECT b.약품코드,b.수가코드,b.타수가구분,b.급여율,b.수가구분,b." & 전표구분 & "수가 " &
                        "from 본사수가약가 b " & 별칭 & " where b.약품코드 = " & EAorGUM & "'' " &
                        본사양식 & 날짜기간
    End Function

    ''' <summary>
    ''' Branch version of the head office builder, over 수가약가. It adds the customer or supplier code
    ''' and branch code, and applies the same alias and slip type rules.
    ''' </summary>
    Public Function 지점양식(ByVal 전표구분 As String, ByVal CUSTorDAECHE As String, ByVal 지점코드 As String, ByVal EAorGUM As String, Optional ByVal 날짜기간 As String = "", Optional ByVal 별칭 As String = "") As String

        지점양식 = ""
        ' Same and prefix as in the head office builder, taken from the optional range text.
        If 날짜기간 <> "" Then 날짜기간 = " and " & 날짜기간

        ' Same two-character alias test as in the head office builder; the same three-character
        ' minimum applies.
        If 별칭 <> "" Then
            별칭 = "" & 별칭
            Dim 마지막3문자 As String = ""
            마지막3문자 = 별칭.Substring(별칭.Length - 3, 2)

            ' Again a never-true condition, so these alias codes yield an empty result.
            If 마지막3문자 = "EA" Or 마지막3문자 = "DQ" Or 마지막3문자 = "RE" Then
                지점양식 = "and 1 = 2 "
            End If

            ' This adds the condition text with nothing after the equals sign; the value must come
            ' from text that follows in the finished query.
            If 마지막3문자 = "BU" Or 마지막3문자 = "PV" Then
                날짜기간 += "and b.제약사코드 = "
            End If

            ' Same literal type condition as in the head office builder.
            If 마지막3문자 = "WI" Or 마지막3문자 = "JE" Then
                날짜기간 += "and b.약품타입 = 'EA&GUM' "
            End If

        Else
            ' Reached only with no alias, so an alias always takes precedence over the b3정기사용
            ' rule.
            If 전표구분 = "b3정기사용" Then
                지점양식 = "and 1 = 2 "
            End If

        End If

        ' Pieces are kept in query order and joined once with String.Concat, so their position
        ' decides where each value lands in the text.
        Dim 기초양식ARRY() As String
        ' (13) gives 14 slots, 0 to 13, and each one is assigned before the concatenation.
        ReDim 기초양식ARRY(13)

        기초양식ARRY(0) = "Select b.약품코드, "
        기초양식ARRY(1) = 전표구분
        기초양식ARRY(2) = ",	b.수가Cd, b.수가타입Cd,  b.구분, b.수가 "
        기초양식ARRY(3) = " from 수가약가 b "
        기초양식ARRY(4) = 별칭
        기초양식ARRY(5) = " where b.수가구분Cd = "
        기초양식ARRY(6) = CUSTorDAECHE
        기초양식ARRY(7) = " And b.수가Cd = "
        기초양식ARRY(8) = 지점코드
        기초양식ARRY(9) = " And b.약품타입 = "
        기초양식ARRY(10) = EAorGUM
        기초양식ARRY(11) = "'' "
        기초양식ARRY(12) = 지점양식
        기초양식ARRY(13) = 날짜기간
        지점양식 = String.Concat(기초양식ARRY)
    End Function

End Module
