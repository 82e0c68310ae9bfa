#Region " < sTioSheet > "
''' <summary>
''' Serializable lets the whole slip state pass through .NET serialization, and Friend keeps the
''' type inside this assembly. As a structure it is copied on assignment, so editing a copy
''' leaves the original unchanged.
''' </summary>
<Serializable()> _
Friend Structure sTioSheet
    Dim Work As String
    Dim mCustKey As String
    Dim mJunNo As Integer
    Dim InWorkKind As Integer
    Dim InWork As String
    Dim mCust As Integer
    Dim mCustName As String
    Dim mJiPan As Integer
    Dim mJiPanName As String
    Dim mSa As Integer
    Dim mSaName As String
    Dim lb전화 As String
    Dim cb입력구분 As String
    Dim guraeVAT As Integer
    Dim guraeCU_VAT As Integer
    Dim guraeDA_VAT As Integer
    Dim JIROEA As Integer
    Dim mDate As String
    Dim NowWork As String
    Dim p첫줄품명 As String
    Dim SelCheckWork As String
    Dim autokey발주 As Integer
    Dim lb출고액값 As String
    ''' <summary>
    ''' Money fields are Decimal, which avoids binary floating-point rounding in currency sums.
    ''' </summary>
    Dim m결재예정, m할인금액, m할인부가세, mCust_JUNJAN As Decimal
    Dim mCust2_JUNJAN As Decimal
    Dim mCust2 As Integer
    Dim autokey입출금 As Integer
    Dim mCust2Name As String
    Dim email As String
End Structure

#End Region

#Region " < sCardResult > "
''' <summary>
''' The values are Byte-backed and implicit: 승인 is 0, 승인취소 is 1 and 환불 is 2. Reordering the
''' members changes any stored or compared numbers.
''' </summary>
Public Enum eCARD_WORK As Byte : 승인 : 승인취소 : 환불 : End Enum
''' <summary>
''' 카드 is 0 and 현금영수증 is 1.
''' </summary>
Public Enum eCARD_KIND As Byte : 카드 : 현금영수증 : End Enum

''' <summary>
''' Unset fields default to 0, False or Nothing, so a freshly declared sCardInfo is a 승인 request
''' of kind 카드.
''' </summary>
Public Structure sCardInfo
    Dim CARD_WORK As eCARD_WORK
    Dim CARD_KIND As eCARD_KIND

    Dim CARD_OK_TM6 As String
    Dim CARD_OK_NO As String
    Dim GUM, VAT As Decimal
    Dim BONGSA As Decimal
    Dim 과세금액, 면세금액 As Decimal
    Dim CARD_HALBU As Integer
    Dim 국세청자진발급 As Boolean
    Dim 사업자번호숫자만 As String

    Dim is포인트누적표시 As Boolean
End Structure

''' <summary>
''' Every field except nResult is a String, so amounts such as 금액, 봉사료 and VAT must be parsed
''' before arithmetic. Unset fields are Nothing, not empty strings.
''' </summary>
Public Structure sCardResult
    Dim nResult As Integer
    Dim GONGJI As String
    Dim CARD_NO As String
    Dim CARD_OK_TM As String
    Dim CARD_OK_NO As String
    Dim CARD_COMP As String
    Dim CARD_MCOMP As String
    Dim CARD_GAMANG As String
    Dim CARD_TERMI As String
    Dim CARD_SN As String
    Dim 전문코드 As String
    Dim 응답코드 As String
    Dim TID As String
    Dim WCC As String
    Dim 할부현금권종 As String
    Dim 금액 As String
    Dim 봉사료 As String
    Dim VAT As String
    Dim 발급사코드 As String
    Dim 매입사코드 As String
    Dim POS거래번호 As String
    Dim DSC구분 As String
    Dim 전자서명 As String
    Dim 거래종류 As String
End Structure
#End Region
