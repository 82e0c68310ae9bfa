' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class DeskTop
    ''' <summary>
    ''' GetStr passes its integer straight to HiddenRuntime.eaFkVdCf4 and returns the result
    ''' unchanged; the fields below pass their own names as text instead, and GetStr runs the lookup
    ''' again on every call.
    ''' </summary>
    Private Shared Function GetStr(ByVal n As Integer) As String
        Return HiddenRuntime.eaFkVdCf4(n)
    End Function
    ''' <summary>
    ''' DupCheck forwards n to HiddenRuntime.e6EgGHlmH and returns that Boolean as is, adding no
    ''' logic of its own.
    ''' </summary>
    Private Shared Function DupCheck(ByVal n As Integer) As Boolean
        Return HiddenRuntime.e6EgGHlmH(n)
    End Function
    ''' <summary>
    ''' Each Shared ReadOnly field is filled once, by DeskTop's shared initializer, before the class
    ''' is first used, and keeps that value for the life of the program. The key is the field's own
    ''' name, so renaming a field without also changing its key string reads a different entry. If a
    ''' lookup throws here, the error surfaces as a TypeInitializationException on DeskTop's first
    ''' use.
    ''' </summary>
    Private Shared ReadOnly GL_pgDeskTopName As String = HiddenRuntime.eaFkVdCf4("GL_pgDeskTopName")
    Private Shared ReadOnly GL_runTitle As String = HiddenRuntime.eaFkVdCf4("GL_runTitle")
    Private Shared ReadOnly GL_전표읽기중1 As String = HiddenRuntime.eaFkVdCf4("GL_전표읽기중1")
    Private Shared ReadOnly GL_전표읽기중2 As String = HiddenRuntime.eaFkVdCf4("GL_전표읽기중2")
    Private Shared ReadOnly GL_전표읽기중3 As String = HiddenRuntime.eaFkVdCf4("GL_전표읽기중3")
    Private Shared ReadOnly GL_전표읽기중3_통화기록제외 As String = HiddenRuntime.eaFkVdCf4("GL_전표읽기중3_통화기록제외")
    Private Shared ReadOnly GL_최근거래읽기전 As String = HiddenRuntime.eaFkVdCf4("GL_최근거래읽기전")
    Private Shared ReadOnly GL_최근거래읽기중 As String = HiddenRuntime.eaFkVdCf4("GL_최근거래읽기중")
    Private Shared ReadOnly GL_최근거래읽기중_고정제외 As String = HiddenRuntime.eaFkVdCf4("GL_최근거래읽기중_고정제외")
    Private Shared ReadOnly INOUTTAX1 As String = HiddenRuntime.eaFkVdCf4("INOUTTAX1")
    Private Shared ReadOnly INOUTVAT1 As String = HiddenRuntime.eaFkVdCf4("INOUTVAT1")
    Private Shared ReadOnly SFP_날짜 As String = HiddenRuntime.eaFkVdCf4("SFP_날짜")
    Private Shared ReadOnly SHP_G레벨 As String = HiddenRuntime.eaFkVdCf4("SHP_G레벨")
    Private Shared ReadOnly SHP_G받을금 As String = HiddenRuntime.eaFkVdCf4("SHP_G받을금")
    Private Shared ReadOnly SHP_G수금 As String = HiddenRuntime.eaFkVdCf4("SHP_G수금")
    Private Shared ReadOnly SHP_거래처 As String = HiddenRuntime.eaFkVdCf4("SHP_거래처")
    Private Shared ReadOnly SHP_금액 As String = HiddenRuntime.eaFkVdCf4("SHP_금액")
    Private Shared ReadOnly SHP_담당자 As String = HiddenRuntime.eaFkVdCf4("SHP_담당자")
    Private Shared ReadOnly SHP_분류 As String = HiddenRuntime.eaFkVdCf4("SHP_분류")
    Private Shared ReadOnly SHP_분류코드 As String = HiddenRuntime.eaFkVdCf4("SHP_분류코드")
    Private Shared ReadOnly SHP_비고 As String = HiddenRuntime.eaFkVdCf4("SHP_비고")
    Private Shared ReadOnly SHP_순번 As String = HiddenRuntime.eaFkVdCf4("SHP_순번")
    Private Shared ReadOnly SHP_약칭 As String = HiddenRuntime.eaFkVdCf4("SHP_약칭")
    Private Shared ReadOnly SHP_출고지 As String = HiddenRuntime.eaFkVdCf4("SHP_출고지")
    Private Shared ReadOnly SHP_품목 As String = HiddenRuntime.eaFkVdCf4("SHP_품목")
    Private Shared ReadOnly cSFP_전표NO As String = HiddenRuntime.eaFkVdCf4("cSFP_전표NO")
    Private Shared ReadOnly 거래처S보증금 As String = HiddenRuntime.eaFkVdCf4("거래처S보증금")
    Private Shared ReadOnly 거래처S키 As String = HiddenRuntime.eaFkVdCf4("거래처S키")
    Private Shared ReadOnly 기능_공통과제연계 As String = HiddenRuntime.eaFkVdCf4("기능_공통과제연계")
    Private Shared ReadOnly 기능_공통업무 As String = HiddenRuntime.eaFkVdCf4("기능_공통업무")
    Private Shared ReadOnly 섹션_알림설정 As String = HiddenRuntime.eaFkVdCf4("섹션_알림설정")
    Private Shared ReadOnly 파일_로그인동작 As String = HiddenRuntime.eaFkVdCf4("파일_로그인동작")
    ''' <summary>
    ''' A nested class has its own shared initializer, so its lookups run only when one of its
    ''' members is first read, not when DeskTop starts. Its keys carry the class name and a dot
    ''' before the field name, as in "E전표.D날짜", which keeps them apart from same-named top-level
    ''' keys.
    ''' </summary>
    Private NotInheritable Class E전표
        Public Shared ReadOnly D날짜 As String = HiddenRuntime.eaFkVdCf4("E전표.D날짜")
        Public Shared ReadOnly F단가 As String = HiddenRuntime.eaFkVdCf4("E전표.F단가")
        Public Shared ReadOnly F레벨 As String = HiddenRuntime.eaFkVdCf4("E전표.F레벨")
        Public Shared ReadOnly F세액 As String = HiddenRuntime.eaFkVdCf4("E전표.F세액")
        Public Shared ReadOnly F수량 As String = HiddenRuntime.eaFkVdCf4("E전표.F수량")
        Public Shared ReadOnly I내역 As String = HiddenRuntime.eaFkVdCf4("E전표.I내역")
        Public Shared ReadOnly I분류종류 As String = HiddenRuntime.eaFkVdCf4("E전표.I분류종류")
        Public Shared ReadOnly I순번 As String = HiddenRuntime.eaFkVdCf4("E전표.I순번")
        Public Shared ReadOnly I품목 As String = HiddenRuntime.eaFkVdCf4("E전표.I품목")
        Public Shared ReadOnly S거래처 As String = HiddenRuntime.eaFkVdCf4("E전표.S거래처")
        Public Shared ReadOnly S담당자 As String = HiddenRuntime.eaFkVdCf4("E전표.S담당자")
        Public Shared ReadOnly S수금일자 As String = HiddenRuntime.eaFkVdCf4("E전표.S수금일자")
        Public Shared ReadOnly S약 As String = HiddenRuntime.eaFkVdCf4("E전표.S약")
        Public Shared ReadOnly S전표NO As String = HiddenRuntime.eaFkVdCf4("E전표.S전표NO")
        Public Shared ReadOnly S출고지 As String = HiddenRuntime.eaFkVdCf4("E전표.S출고지")
        Public Shared ReadOnly S출고지확인 As String = HiddenRuntime.eaFkVdCf4("E전표.S출고지확인")
        Public Shared ReadOnly S품목 As String = HiddenRuntime.eaFkVdCf4("E전표.S품목")
    End Class
    ''' <summary>
    ''' Same prefixed-key pattern: each key is "용어영단어." followed by the field name, so the prefix
    ''' must change if the class is renamed.
    ''' </summary>
    Private NotInheritable Class 용어영단어
        Public Shared ReadOnly 상품코드 As String = HiddenRuntime.eaFkVdCf4("용어영단어.상품코드")
        Public Shared ReadOnly 장부명 As String = HiddenRuntime.eaFkVdCf4("용어영단어.장부명")
        Public Shared ReadOnly 장부번호 As String = HiddenRuntime.eaFkVdCf4("용어영단어.장부번호")
    End Class
    ''' <summary>
    ''' EiInter follows the same pattern; its two lookups run together the first time either field
    ''' is read.
    ''' </summary>
    Private NotInheritable Class EiInter
        Public Shared ReadOnly 사무소 As String = HiddenRuntime.eaFkVdCf4("EiInter.사무소")
        Public Shared ReadOnly 접수번호 As String = HiddenRuntime.eaFkVdCf4("EiInter.접수번호")
    End Class
    ''' <summary>
    ''' gux sits in the outer class, so it is read with the top-level fields above and does not wait
    ''' for any nested class to be touched.
    ''' </summary>
    Private Shared ReadOnly gux As String = HiddenRuntime.eaFkVdCf4("gux")
    ' The event query and the item-name column J희망품목 reads by (DBCv.DBEVT, Conn.CS).
    Private NotInheritable Class DBCv
        ''' <summary>
        ''' The key keeps the "DBCv." prefix form, so this value loads only when DBEVT is first
        ''' read.
        ''' </summary>
        Public Shared ReadOnly DBEVT As String = HiddenRuntime.eaFkVdCf4("DBCv.DBEVT")
    End Class
    Private NotInheritable Class Conn
        ''' <summary>
        ''' CS is read through Conn, so its key is looked up the first time Conn.CS is used,
        ''' separately from DBCv.DBEVT even when both are read together.
        ''' </summary>
        Public Shared ReadOnly CS As String = HiddenRuntime.eaFkVdCf4("Conn.CS")
    End Class
End Class
