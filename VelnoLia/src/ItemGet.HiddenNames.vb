' The hidden-string runtime (stubs/HiddenStrings) under the names this class uses for it. Nothing here decodes anything.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Class ItemGet
    ''' <summary>
    ''' Each read-only field is filled once per ItemGet instance by HiddenRuntime.eaFkVdCf4, keyed
    ''' by the field's own name. The form then uses the result as a settings key or as query text.
    ''' </summary>
    Private ReadOnly cf_siz1 As String = HiddenRuntime.eaFkVdCf4("cf_siz1")
    Private ReadOnly cf_siz3 As String = HiddenRuntime.eaFkVdCf4("cf_siz3")
    Private ReadOnly cf_siz4 As String = HiddenRuntime.eaFkVdCf4("cf_siz4")
    Private ReadOnly cf_siz5 As String = HiddenRuntime.eaFkVdCf4("cf_siz5")
    Private ReadOnly cf_siz6 As String = HiddenRuntime.eaFkVdCf4("cf_siz6")
    ''' <summary>
    ''' Passed as the first argument of the cfg숫자 reads in Load, paired with keys such as C확장기능사용,
    ''' c평균매출일사용 and C필수입력.
    ''' </summary>
    Private ReadOnly cfgCurrentUserID As String = HiddenRuntime.eaFkVdCf4("cfgCurrentUserID")
    Private ReadOnly C확장기능사용 As String = HiddenRuntime.eaFkVdCf4("C확장기능사용")
    Private ReadOnly c평균매출일사용 As String = HiddenRuntime.eaFkVdCf4("c평균매출일사용")
    Private ReadOnly ĈOMBO1 As String = HiddenRuntime.eaFkVdCf4("ĈOMBO1")
    Private ReadOnly dr20 As String = HiddenRuntime.eaFkVdCf4("dr20")
    ''' <summary>
    ''' Load compares config.XDB with this value to choose between the quoted-text count query and
    ''' the numeric one.
    ''' </summary>
    Private ReadOnly 디비_엑셀 As String = HiddenRuntime.eaFkVdCf4("디비_엑셀")
    Private ReadOnly C출고A가사용 As String = HiddenRuntime.eaFkVdCf4("C출고A가사용")
    Private ReadOnly C원 As String = HiddenRuntime.eaFkVdCf4("C원")
    Private ReadOnly cfgVersion As String = HiddenRuntime.eaFkVdCf4("cfgVersion")
    Private ReadOnly C최근검색어 As String = HiddenRuntime.eaFkVdCf4("C최근검색어")
    Private ReadOnly 제품이미지파일경로 As String = HiddenRuntime.eaFkVdCf4("제품이미지파일경로")
    Private ReadOnly C거래선시작 As String = HiddenRuntime.eaFkVdCf4("C거래선시작")
    Private ReadOnly C최근조회방식 As String = HiddenRuntime.eaFkVdCf4("C최근조회방식")
    Private ReadOnly c온라인주문수량제한 As String = HiddenRuntime.eaFkVdCf4("c온라인주문수량제한")
    Private ReadOnly CEN_시제품 As String = HiddenRuntime.eaFkVdCf4("CEN_시제품")
    Private ReadOnly CEN_분주 As String = HiddenRuntime.eaFkVdCf4("CEN_분주")
    Private ReadOnly C필수입력 As String = HiddenRuntime.eaFkVdCf4("C필수입력")
    Private ReadOnly C필수입력품명 As String = HiddenRuntime.eaFkVdCf4("C필수입력품명")
    Private ReadOnly C필수입력규격 As String = HiddenRuntime.eaFkVdCf4("C필수입력규격")
    Private ReadOnly C필수입력관리코드 As String = HiddenRuntime.eaFkVdCf4("C필수입력관리코드")
    Private ReadOnly C필수입력단위 As String = HiddenRuntime.eaFkVdCf4("C필수입력단위")
    Private ReadOnly c자동계산사용 As String = HiddenRuntime.eaFkVdCf4("c자동계산사용")
    Private ReadOnly C자동계산식 As String = HiddenRuntime.eaFkVdCf4("C자동계산식")
    Private ReadOnly C대분류갯수 As String = HiddenRuntime.eaFkVdCf4("C대분류갯수")
    Private ReadOnly C차수선택 As String = HiddenRuntime.eaFkVdCf4("C차수선택")
    ''' <summary>
    ''' When config.xJIGWON matches neither E_SHOPX名 nor E_11ST2, Load disables bt세부정보쇼핑몰.
    ''' </summary>
    Private ReadOnly E_SHOPX名 As String = HiddenRuntime.eaFkVdCf4("E_SHOPX名")
    Private ReadOnly E_11ST2 As String = HiddenRuntime.eaFkVdCf4("E_11ST2")
    ''' <summary>
    ''' These fields are Shared, so they are read once for the class rather than once per form, and
    ''' their keys carry the benv. prefix.
    ''' </summary>
    Private NotInheritable Class benv
        Public Shared ReadOnly XF품목_r대분류 As String = HiddenRuntime.eaFkVdCf4("benv.XF품목_r대분류")
        Public Shared ReadOnly XF품목_r이미지URL As String = HiddenRuntime.eaFkVdCf4("benv.XF품목_r이미지URL")
        Public Shared ReadOnly XF품목_r이미지URL_자동매칭 As String = HiddenRuntime.eaFkVdCf4("benv.XF품목_r이미지URL_자동매칭")
        Public Shared ReadOnly XF품목_r이미지_PATH As String = HiddenRuntime.eaFkVdCf4("benv.XF품목_r이미지_PATH")
        Public Shared ReadOnly XF품목_r엑셀입력경로 As String = HiddenRuntime.eaFkVdCf4("benv.XF품목_r엑셀입력경로")
    End Class
    ''' <summary>
    ''' GetBarCode and GetBox_BarCode read their prefixes under _바코드 and _박스바코드. Both read the
    ''' length number under _바코드 with _숫자, and 바코드 is the caption of their length warning.
    ''' </summary>
    Private ReadOnly _바코드 As String = HiddenRuntime.eaFkVdCf4("_바코드")
    Private ReadOnly _숫자 As String = HiddenRuntime.eaFkVdCf4("_숫자")
    Private ReadOnly _박스바코드 As String = HiddenRuntime.eaFkVdCf4("_박스바코드")
    Private ReadOnly 바코드 As String = HiddenRuntime.eaFkVdCf4("바코드")
    ' The duplicate-name query of GetDup (SQL.PROD_FIND_DUP_DATA(관리코드, 품명, 규격)). Its text is
    ' hidden, so the three values cannot be placed in it here; the runtime gives the marker.
    Private NotInheritable Class SQL
        ''' <summary>
        ''' GetDup runs whatever this returns as a scalar query and treats a result above 0 as a
        ''' duplicate.
        ''' </summary>
        Public Shared Function PROD_FIND_DUP_DATA(ByVal 관리코드 As Object, ByVal 품명 As String, ByVal 규격 As String) As String
            Return HiddenRuntime.eaFkVdCf4("SQL.PROD_FIND_DUP_DATA")
        End Function
    End Class
End Class
