Imports dNet


Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Module FreeFormUtil

    ''' <summary>
    ''' Builds formula text and a fixed layout table for free-form reports. The two VAT functions
    ''' read config.svFPANVAT on every call and return expression text over the fields V1, L3 and
    ''' L6, which is evaluated elsewhere. They keep no state, so they can be called in any order.
    ''' </summary>
    Public Function FPANVAT매출판매() As String
        ' Only a setting of exactly 2 zeroes the listed codes. For example, V1 = '0403' yields 0
        ' while V1 = '0501' yields L3+L6, and any other setting always yields the plain sum.
        If config.svFPANVAT = 2 Then
            Return "IIF(V1 IN ('0403','0404','0406','0413','0414','0415','0417','0418','0222','0427','0428','0241','0450'), 0,L3+L6)"
        Else
            Return "L3+L6"
        End If

    End Function

    Public Function FPANVAT매입구매() As String
        ' Same switch as the sales function, with its own code list; codes must match V1 as exact
        ' quoted text inside the IN list.
        If config.svFPANVAT = 2 Then
            Return "IIF(V1 IN ('0303','0304','0306','0307','0308','0311','0312','0313','0314','0315','0316','0319','0321','0322','0323','0324','0328','0129','0&3&#'), 0,L3+L6)"
        Else
            Return "L3+L6"
        End If
    End Function

    Public Function F003_명함등록현황() As Object

        ' Bounds 33 and 4 are upper indexes, giving 34 rows of 5 cells, and the initializer must
        ' match them exactly. Row 0 holds only the heading text, and the last three rows have
        ' empty labels.
        Dim FP1 As Object(,) = New Object(33, 4) { _
            {"항목", Nothing, Nothing, Nothing, Nothing}, _
            {Nothing, "명함관리", "N", 5, ""}, _
            {Nothing, "엑셀에서 자료혐조", "N", 8, ""}, _
            {Nothing, "1.상호", "N", 20, ""}, _
            {Nothing, "2.대표자명", "N", 10, ""}, _
            {Nothing, "3.사업자번호", "N", 8, ""}, _
            {Nothing, "4.주민번호", "N", 10, ""}, _
            {Nothing, "5.사업장우편번호", "N", 20, ""}, _
            {Nothing, "6.사업장주소", "N", 8, ""}, _
            {Nothing, "7.사업장주소2", "N", 8, ""}, _
            {Nothing, "8.업태", "N", 10, ""}, _
            {Nothing, "9.업종", "N", 7, ""}, _
            {Nothing, "10.전화", "N", 50, ""}, _
            {Nothing, "11.팩스", "N", 7, ""}, _
            {Nothing, "12.메일", "N", 50, ""}, _
            {Nothing, "13.주거래처명", "N", 13, ""}, _
            {Nothing, "14.주거래처 대표자", "N", 13, ""}, _
            {Nothing, "15.주거래처 사업자번호", "N", 13, ""}, _
            {Nothing, "16.주거래처 우편번호", "N", 20, ""}, _
            {Nothing, "17.주거래처 주소", "N", 60, ""}, _
            {Nothing, "18.주거래처 주소2", "N", 60, ""}, _
            {Nothing, "19.주거래처 업태", "N", 60, ""}, _
            {Nothing, "20.주거래처 업종", "N", 60, ""}, _
            {Nothing, "21.주거래처 전화", "N", 4, ""}, _
            {Nothing, "22.주거래처 팩스", "N", 8, "Y"}, _
            {Nothing, "23.주거래처 대표 이메일", "N", 4, ""}, _
            {Nothing, "24.사원코드", "N", 8, ""}, _
            {Nothing, "25.사원명", "N", 6, ""}, _
            {Nothing, "26.주거래처코드", "N", 10, ""}, _
            {Nothing, "27.동남쪽명함번호", "N", 6, "Y"}, _
            {Nothing, "28.동남등록여부", "N", 6, ""}, _
            {Nothing, "", "", 8, ""}, _
            {Nothing, "", "", 20, ""}, _
            {Nothing, "", "", 13, ""}}

        ' The declared return type is Object, so callers must cast back to Object(,) to index it.
        Return FP1
    End Function


End Module
