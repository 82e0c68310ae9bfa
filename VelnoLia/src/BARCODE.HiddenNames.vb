' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class BARCODE
    ''' <summary>
    ''' Forwards an integer to HiddenRuntime.eaFkVdCf4 and returns its string unchanged, so calling
    ''' gl(n) and calling eaFkVdCf4 directly with the same n go through the same code.
    ''' </summary>
    Private Shared Function gl(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    ''' <summary>
    ''' Uses the same pass-through pattern as gl, but calls HiddenRuntime.e6EgGHlmH and returns its
    ''' Boolean as is.
    ''' </summary>
    Private Shared Function ifP(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    ''' <summary>
    ''' Callers reach its member as Functions.잠금처리. It is NotInheritable and has only Shared
    ''' members, so it holds no state of its own.
    ''' </summary>
    Private NotInheritable Class Functions
        ''' <summary>
        ''' ifP and 잠금처리 both pass n unchanged to HiddenRuntime.e6EgGHlmH and differ only in where a
        ''' caller reaches them, so a change to one leaves the other untouched.
        ''' </summary>
        Public Shared Function 잠금처리(ByVal n As Integer) As Boolean
            Return HiddenRuntime.e6EgGHlmH(n)
        End Function
    End Class
    ''' <summary>
    ''' Each Shared ReadOnly field below is filled once, during BARCODE's shared initialization and
    ''' in declaration order, by a lookup keyed on text that repeats the field's own name. Renaming
    ''' a field does not change its key string, so the two stay alike only if both are edited.
    ''' </summary>
    Private Shared ReadOnly CN_거래구분 As String = HiddenRuntime.eaFkVdCf4("CN_거래구분")
    Private Shared ReadOnly CN_거래일자 As String = HiddenRuntime.eaFkVdCf4("CN_거래일자")
    Private Shared ReadOnly CN_거래처명 As String = HiddenRuntime.eaFkVdCf4("CN_거래처명")
    Private Shared ReadOnly CN_거래처코드 As String = HiddenRuntime.eaFkVdCf4("CN_거래처코드")
    Private Shared ReadOnly CN_규격 As String = HiddenRuntime.eaFkVdCf4("CN_규격")
    Private Shared ReadOnly CN_금액2 As String = HiddenRuntime.eaFkVdCf4("CN_금액2")
    Private Shared ReadOnly CN_변경일자 As String = HiddenRuntime.eaFkVdCf4("CN_변경일자")
    Private Shared ReadOnly CN_사원여부 As String = HiddenRuntime.eaFkVdCf4("CN_사원여부")
    Private Shared ReadOnly CN_순번 As String = HiddenRuntime.eaFkVdCf4("CN_순번")
    Private Shared ReadOnly CN_직영 As String = HiddenRuntime.eaFkVdCf4("CN_직영")
    ''' <summary>
    ''' The key is exactly the quoted literal, for example "CS_거래처명" for CS_거래처명. The outer class's
    ''' fields add no prefix to their keys.
    ''' </summary>
    Private Shared ReadOnly CS_거래처명 As String = HiddenRuntime.eaFkVdCf4("CS_거래처명")
    Private Shared ReadOnly CS_거래처순번 As String = HiddenRuntime.eaFkVdCf4("CS_거래처순번")
    Private Shared ReadOnly CS_발주수량 As String = HiddenRuntime.eaFkVdCf4("CS_발주수량")
    Private Shared ReadOnly CS_선택 As String = HiddenRuntime.eaFkVdCf4("CS_선택")
    Private Shared ReadOnly CS_순번인쇄 As String = HiddenRuntime.eaFkVdCf4("CS_순번인쇄")
    ''' <summary>
    ''' If any of these lookups throws, the failure surfaces as a TypeInitializationException the
    ''' first time BARCODE's shared members are touched. The class then stays unusable for the rest
    ''' of the application domain.
    ''' </summary>
    Private Shared ReadOnly FLD_BARCODE3 As String = HiddenRuntime.eaFkVdCf4("FLD_BARCODE3")
    Private Shared ReadOnly FLD_BARCODE3_1D As String = HiddenRuntime.eaFkVdCf4("FLD_BARCODE3_1D")
    Private Shared ReadOnly FLD_BARCODE3_1DD As String = HiddenRuntime.eaFkVdCf4("FLD_BARCODE3_1DD")
    Private Shared ReadOnly FLD_QTY As String = HiddenRuntime.eaFkVdCf4("FLD_QTY")
    Private Shared ReadOnly FLD_QTY_CNT As String = HiddenRuntime.eaFkVdCf4("FLD_QTY_CNT")
    Private Shared ReadOnly FLD_lotB As String = HiddenRuntime.eaFkVdCf4("FLD_lotB")
    Private Shared ReadOnly FLD_물푸k As String = HiddenRuntime.eaFkVdCf4("FLD_물푸k")
    Private Shared ReadOnly F_F출력테이블 As String = HiddenRuntime.eaFkVdCf4("F_F출력테이블")
    Private Shared ReadOnly F_a As String = HiddenRuntime.eaFkVdCf4("F_a")
    Private Shared ReadOnly F_fp비고2 As String = HiddenRuntime.eaFkVdCf4("F_fp비고2")
    Private Shared ReadOnly F_fp세금계산서상호 As String = HiddenRuntime.eaFkVdCf4("F_fp세금계산서상호")
    Private Shared ReadOnly F_거래처단가2 As String = HiddenRuntime.eaFkVdCf4("F_거래처단가2")
    Private Shared ReadOnly F_거래처범위비고 As String = HiddenRuntime.eaFkVdCf4("F_거래처범위비고")
    Private Shared ReadOnly F_과세여부 As String = HiddenRuntime.eaFkVdCf4("F_과세여부")
    Private Shared ReadOnly F_과세카운터 As String = HiddenRuntime.eaFkVdCf4("F_과세카운터")
    Private Shared ReadOnly F_금액명 As String = HiddenRuntime.eaFkVdCf4("F_금액명")
    Private Shared ReadOnly F_금액상금 As String = HiddenRuntime.eaFkVdCf4("F_금액상금")
    Private Shared ReadOnly F_금액손금 As String = HiddenRuntime.eaFkVdCf4("F_금액손금")
    Private Shared ReadOnly F_꼬리명기 As String = HiddenRuntime.eaFkVdCf4("F_꼬리명기")
    Private Shared ReadOnly F_꼬리판매 As String = HiddenRuntime.eaFkVdCf4("F_꼬리판매")
    Private Shared ReadOnly F_납품처 As String = HiddenRuntime.eaFkVdCf4("F_납품처")
    Private Shared ReadOnly F_단위 As String = HiddenRuntime.eaFkVdCf4("F_단위")
    Private Shared ReadOnly F_대분류명 As String = HiddenRuntime.eaFkVdCf4("F_대분류명")
    Private Shared ReadOnly F_로고이미지번호 As String = HiddenRuntime.eaFkVdCf4("F_로고이미지번호")
    Private Shared ReadOnly F_매출단가 As String = HiddenRuntime.eaFkVdCf4("F_매출단가")
    Private Shared ReadOnly F_발행 As String = HiddenRuntime.eaFkVdCf4("F_발행")
    Private Shared ReadOnly F_보험내 As String = HiddenRuntime.eaFkVdCf4("F_보험내")
    Private Shared ReadOnly F_보험외 As String = HiddenRuntime.eaFkVdCf4("F_보험외")
    Private Shared ReadOnly F_봉급생 As String = HiddenRuntime.eaFkVdCf4("F_봉급생")
    Private Shared ReadOnly F_비고 As String = HiddenRuntime.eaFkVdCf4("F_비고")
    Private Shared ReadOnly F_사업장양식 As String = HiddenRuntime.eaFkVdCf4("F_사업장양식")
    Private Shared ReadOnly F_상품명 As String = HiddenRuntime.eaFkVdCf4("F_상품명")
    Private Shared ReadOnly F_선택 As String = HiddenRuntime.eaFkVdCf4("F_선택")
    Private Shared ReadOnly F_아이템명 As String = HiddenRuntime.eaFkVdCf4("F_아이템명")
    Private Shared ReadOnly F_원가 As String = HiddenRuntime.eaFkVdCf4("F_원가")
    Private Shared ReadOnly F_원가단가 As String = HiddenRuntime.eaFkVdCf4("F_원가단가")
    Private Shared ReadOnly F_입수 As String = HiddenRuntime.eaFkVdCf4("F_입수")
    Private Shared ReadOnly F_재고단가 As String = HiddenRuntime.eaFkVdCf4("F_재고단가")
    Private Shared ReadOnly F_재고단가2 As String = HiddenRuntime.eaFkVdCf4("F_재고단가2")
    Private Shared ReadOnly F_재고명기 As String = HiddenRuntime.eaFkVdCf4("F_재고명기")
    Private Shared ReadOnly F_재직증명 As String = HiddenRuntime.eaFkVdCf4("F_재직증명")
    Private Shared ReadOnly F_재직증빙 As String = HiddenRuntime.eaFkVdCf4("F_재직증빙")
    Private Shared ReadOnly F_전자바코드 As String = HiddenRuntime.eaFkVdCf4("F_전자바코드")
    Private Shared ReadOnly F_전자바코드2 As String = HiddenRuntime.eaFkVdCf4("F_전자바코드2")
    Private Shared ReadOnly F_전자바코드3 As String = HiddenRuntime.eaFkVdCf4("F_전자바코드3")
    Private Shared ReadOnly F_전표직위유형 As String = HiddenRuntime.eaFkVdCf4("F_전표직위유형")
    Private Shared ReadOnly F_출력제목옵션 As String = HiddenRuntime.eaFkVdCf4("F_출력제목옵션")
    Private Shared ReadOnly F_판매 As String = HiddenRuntime.eaFkVdCf4("F_판매")
    Private Shared ReadOnly F_판매단가 As String = HiddenRuntime.eaFkVdCf4("F_판매단가")
    Private Shared ReadOnly F_품목 As String = HiddenRuntime.eaFkVdCf4("F_품목")
    Private Shared ReadOnly F_행수 As String = HiddenRuntime.eaFkVdCf4("F_행수")
    ''' <summary>
    ''' Because these fields are Shared, each lookup runs once per application domain rather than
    ''' once per opened form. Every BARCODE instance sees the same strings.
    ''' </summary>
    Private Shared ReadOnly REG_FORM_SET As String = HiddenRuntime.eaFkVdCf4("REG_FORM_SET")
    Private Shared ReadOnly sCFGSQL1_BARCODE1 As String = HiddenRuntime.eaFkVdCf4("sCFGSQL1_BARCODE1")
    Private Shared ReadOnly SECU0_XX5C0X As String = HiddenRuntime.eaFkVdCf4("SECU0_XX5C0X")
    Private Shared ReadOnly NumStep001 As String = HiddenRuntime.eaFkVdCf4("NumStep001")
    Private Shared ReadOnly xxZeroe As String = HiddenRuntime.eaFkVdCf4("xxZeroe")
    Private Shared ReadOnly Symbol1 As String = HiddenRuntime.eaFkVdCf4("Symbol1")
    Private Shared ReadOnly FORM_NAME As String = HiddenRuntime.eaFkVdCf4("FORM_NAME")
    Private Shared ReadOnly CTRL_NAME As String = HiddenRuntime.eaFkVdCf4("CTRL_NAME")
    ''' <summary>
    ''' Keys in this nested class carry the prefix "ITEM.", so ITEM.바코드 is looked up as "ITEM.바코드".
    ''' A nested class has its own type initialization, so these lookups run apart from the outer
    ''' class's fields.
    ''' </summary>
    Private NotInheritable Class ITEM
        Public Shared ReadOnly 거래처 As String = HiddenRuntime.eaFkVdCf4("ITEM.거래처")
        Public Shared ReadOnly 구매처 As String = HiddenRuntime.eaFkVdCf4("ITEM.구매처")
        Public Shared ReadOnly 납품처코드 As String = HiddenRuntime.eaFkVdCf4("ITEM.납품처코드")
        Public Shared ReadOnly 대분류코드 As String = HiddenRuntime.eaFkVdCf4("ITEM.대분류코드")
        Public Shared ReadOnly 매출 As String = HiddenRuntime.eaFkVdCf4("ITEM.매출")
        Public Shared ReadOnly 바코드 As String = HiddenRuntime.eaFkVdCf4("ITEM.바코드")
        Public Shared ReadOnly 보험가 As String = HiddenRuntime.eaFkVdCf4("ITEM.보험가")
        Public Shared ReadOnly 보험원가 As String = HiddenRuntime.eaFkVdCf4("ITEM.보험원가")
        Public Shared ReadOnly 원가 As String = HiddenRuntime.eaFkVdCf4("ITEM.원가")
        Public Shared ReadOnly 재고 As String = HiddenRuntime.eaFkVdCf4("ITEM.재고")
        Public Shared ReadOnly 카운터 As String = HiddenRuntime.eaFkVdCf4("ITEM.카운터")
        Public Shared ReadOnly 품명 As String = HiddenRuntime.eaFkVdCf4("ITEM.품명")
    End Class

    ''' <summary>
    ''' Follows the same rule with the prefix "ItemLOT.", which keeps the key for ItemLOT.FLD_LOT번호
    ''' apart from any unprefixed FLD_ key in the outer class.
    ''' </summary>
    Private NotInheritable Class ItemLOT
        Public Shared ReadOnly FLD_LOT번호 As String = HiddenRuntime.eaFkVdCf4("ItemLOT.FLD_LOT번호")
        Public Shared ReadOnly FLD_포장k As String = HiddenRuntime.eaFkVdCf4("ItemLOT.FLD_포장k")
    End Class

    ''' <summary>
    ''' The "constCFG." prefix applies here. Barcode1_폰트1 through Barcode1_폰트5 become five separate
    ''' keys that differ only in their final digit.
    ''' </summary>
    Private NotInheritable Class constCFG
        Public Shared ReadOnly Barcode1_Font As String = HiddenRuntime.eaFkVdCf4("constCFG.Barcode1_Font")
        Public Shared ReadOnly Barcode1_폰트1 As String = HiddenRuntime.eaFkVdCf4("constCFG.Barcode1_폰트1")
        Public Shared ReadOnly Barcode1_폰트2 As String = HiddenRuntime.eaFkVdCf4("constCFG.Barcode1_폰트2")
        Public Shared ReadOnly Barcode1_폰트3 As String = HiddenRuntime.eaFkVdCf4("constCFG.Barcode1_폰트3")
        Public Shared ReadOnly Barcode1_폰트4 As String = HiddenRuntime.eaFkVdCf4("constCFG.Barcode1_폰트4")
        Public Shared ReadOnly Barcode1_폰트5 As String = HiddenRuntime.eaFkVdCf4("constCFG.Barcode1_폰트5")
        Public Shared ReadOnly Barcode2기본프린터 As String = HiddenRuntime.eaFkVdCf4("constCFG.Barcode2기본프린터")
        Public Shared ReadOnly Barcode_TSC_전용1 As String = HiddenRuntime.eaFkVdCf4("constCFG.Barcode_TSC_전용1")
        Public Shared ReadOnly Barcode전송2 As String = HiddenRuntime.eaFkVdCf4("constCFG.Barcode전송2")
    End Class

    ''' <summary>
    ''' These keys are unprefixed again, and the fields are initialized in the same pass as CN_거래구분
    ''' and the other outer fields.
    ''' </summary>
    Private Shared ReadOnly 주폭설정 As String = HiddenRuntime.eaFkVdCf4("주폭설정")
    Private Shared ReadOnly 주폭키 As String = HiddenRuntime.eaFkVdCf4("주폭키")
    Private Shared ReadOnly 거래폭설정 As String = HiddenRuntime.eaFkVdCf4("거래폭설정")
    Private Shared ReadOnly 거래폭키 As String = HiddenRuntime.eaFkVdCf4("거래폭키")
    Private Shared ReadOnly s바코드1기본값 As String = HiddenRuntime.eaFkVdCf4("s바코드1기본값")
    Private Shared ReadOnly s전체여백기본폭줄 As String = HiddenRuntime.eaFkVdCf4("s전체여백기본폭줄")
    Private Shared ReadOnly s바코드2기본폭줄 As String = HiddenRuntime.eaFkVdCf4("s바코드2기본폭줄")
    Private Shared ReadOnly s바코드1기본폭줄 As String = HiddenRuntime.eaFkVdCf4("s바코드1기본폭줄")
    Private Shared ReadOnly s전체여백크기 As String = HiddenRuntime.eaFkVdCf4("s전체여백크기")
    Private Shared ReadOnly s바코드1크기 As String = HiddenRuntime.eaFkVdCf4("s바코드1크기")
    ' Key/default lists indexed by the barcode format (the five 양식코드 of cb바코드1_양식/cb바코드2_양식).
    Private Shared Function edKeys(ByVal name As String) As String()
        ' Dim a(4) sets the upper bound to 4, which gives five slots, 0 through 4. That matches
        ' the loop and the five formats.
        Dim a(4) As String
        For i As Integer = 0 To 4
            ' Builds each key from the base name plus the index in parentheses; & turns i into its
            ' decimal text. For example, edKeys("a바코드1폭줄") asks for "a바코드1폭줄(0)" through
            ' "a바코드1폭줄(4)".
            a(i) = HiddenRuntime.eaFkVdCf4(name & "(" & i & ")")
        Next
        ' Each call returns a new array, so every field below owns its own array. ReadOnly fixes
        ' only the reference, so a write to an element would be seen by every instance.
        Return a
    End Function
    ''' <summary>
    ''' These initializers can call edKeys because it is a Shared method that needs no instance. The
    ''' calls run in declaration order along with the other shared initializers.
    ''' </summary>
    Private Shared ReadOnly a바코드1설정키 As String() = edKeys("a바코드1설정키")
    Private Shared ReadOnly a전체여백폭줄 As String() = edKeys("a전체여백폭줄")
    Private Shared ReadOnly a바코드1폭줄 As String() = edKeys("a바코드1폭줄")
    Private Shared ReadOnly a바코드2폭줄 As String() = edKeys("a바코드2폭줄")
    Private Shared ReadOnly a바코드2크기 As String() = edKeys("a바코드2크기")
    ''' <summary>
    ''' Element i holds the lookup for the key with index i. For example, 여백폭번호(2) comes from the
    ''' key "여백폭번호(2)".
    ''' </summary>
    Private Shared ReadOnly 여백폭번호 As String() = edKeys("여백폭번호")
    Private Shared ReadOnly 양식설정키 As String() = edKeys("양식설정키")
    Private Shared ReadOnly 바코드1폭번호 As String() = edKeys("바코드1폭번호")
    ''' <summary>
    ''' Unlike the edKeys arrays, this array has a single element, fetched with the bare key
    ''' "바코드항목목록" and no index suffix. Its Length is therefore 1, and only index 0 is valid.
    ''' </summary>
    Private Shared ReadOnly 바코드항목목록 As String() = {HiddenRuntime.eaFkVdCf4("바코드항목목록")}
End Class
