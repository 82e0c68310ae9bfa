Imports VB = Microsoft.VisualBasic
Partial Public Class clsSetInfo

    '환경설정---------------------------------------------------------------------------
    Public Property GuraeChange() As Boolean
        Get
            ' The getter turns the stored text into a Boolean by comparing it with one literal.
            ' Only an exact match yields True, and any other text yields False. IIf evaluates both
            ' branches, which costs nothing here because both are constants.
            Dim sValue As String = CStr(mSetIni.ReadString("", ""))
            Return CBool(IIf(sValue = "", True, False))
        End Get
        Set(ByVal value As Boolean)
            ' Writes one of two fixed literals depending on value. Reading the property back maps
            ' that text to a Boolean through the getter's comparison.
            mSetIni.WriteString("", "", CStr(IIf(value, "", "")))
        End Set
    End Property

    ''' <summary>
    ''' Numbered 0 and 1.
    ''' </summary>
    Public Enum eCardPayType As Byte
        수기입력형 = 0
        밴결재모듈형
    End Enum
    ''' <summary>
    ''' Numbered from 1, so the second member is 2 and no member is 0.
    ''' </summary>
    Public Enum ePanmeType As Byte
        직영형 = 1
        지점형
    End Enum
    Public ReadOnly Property Sawon_Sex() As String()
        Get
            ' Assigning to the property name sets the return value. Each call builds a new array,
            ' so a caller that edits it does not change what later calls return.
            Sawon_Sex = New String() {"남", "여"}
        End Get
    End Property
    Public ReadOnly Property Sawon_GubumArray() As String()
        Get
            Return New String() {"남", "여"}
        End Get
    End Property

    Public ReadOnly Property SearchKindSawonArray() As String()
        Get
            Return New String() {"사원번호", "입사일", "생년월일", "메모,전화,기타"}
        End Get
    End Property
    ''' <summary>
    ''' The four members, 0 to 3, match the number of captions in SearchKindSawonArray.
    ''' </summary>
    Public Enum eHowSearchSawon As Byte
        FindCode
        FindCode2
        FindNameNcode2
        FindTelNameETC
    End Enum
    '================================================================
    Public ReadOnly Property SearchKindItemArray() As String()
        Get
            Return New String() {"품목코드", "구분부호", "약칭", "품명", "전화,가격,기타"}
        End Get
    End Property
    ''' <summary>
    ''' Numbered 0 to 7. Only FindCode through FindFree (0 to 4) have a caption in the five-entry
    ''' SearchKindItemArray.
    ''' </summary>
    Public Enum eHowSearchItem As Byte
        FindCode
        FindCode2
        FindCode2Like
        FindName
        FindFree
        FindPartCode
        ConditionString
        FindNotOrgTag
    End Enum

    Public Enum eHowSearchPartCode As Integer
        FindPartCode
        FindPartName
    End Enum
    '================================================================
    ' 거래처관련
    '================================================================
    Public Enum eHowSearchGejong As Integer
        FinddNo
        FindGejong
        FindOnlyGurae
    End Enum
    Public ReadOnly Property SearchKindGuraeArray() As String()
        Get
            Return New String() {"거래처코드", "구분부호", "거래처명", "전화,팩스", "전화,팩스,핸드", "성명,전화,기타"}
        End Get
    End Property
    ''' <summary>
    ''' Numbered 0 to 6. FindNotOrgTag (6) has no caption in the six-entry SearchKindGuraeArray.
    ''' </summary>
    Public Enum eHowSearchGurae As Byte
        FindCode
        FindCode2
        FindCompanyName
        FindTel
        FindTel2
        FindNameTelNameETC
        FindNotOrgTag

    End Enum

    ''' <summary>
    ''' Numbered 1 to 11, the same count as Gurae_DangaArray. The numbering differs from eHowDanga.
    ''' For example, 출고E is 7 here but 6 there, and 소비가 is 6 here but 0 there. Converting between
    ''' the two must therefore go by member name, not by number.
    ''' </summary>
    Public Enum eGuraeDangaLevel As Byte
        입고가 = 1
        출고A
        출고B
        출고C
        출고D
        소비가
        출고E
        출고F
        출고G
        출고H
        출고I
    End Enum
    ''' <summary>
    ''' Numbered 0 to 14, the same count as the fifteen entries in HowDanga_Array. The last four
    ''' members choose a rule rather than a single price column.
    ''' </summary>
    Public Enum eHowDanga As Byte
        소비가
        입고가
        출고A
        출고B
        출고C
        출고D
        출고E
        출고F
        출고G
        출고H
        출고I
        거래처별단가등급
        거래처별단가등급과특별가적용
        최종매입매출가
        거래처공급율와지정단가의곱

    End Enum
    ''' <summary>
    ''' Numbered 0 to 3, matching the four captions in Gurae_VatArray.
    ''' </summary>
    Public Enum eGuraeVat As Byte
        부가세ON = 0
        부가세OFF
        부가세포함가1
        부가세포함가2
    End Enum

    '거래처관련
    '======================================================================================

    Public ReadOnly Property Gurae_DmArray() As String()
        Get
            Return New String() {"등급", "계약일시", "우편물수령인"}
        End Get
    End Property

    Public ReadOnly Property Gurae_DmJusoArray() As String()
        Get
            Return New String() {"우편번호", "주소"}
        End Get
    End Property
    Public ReadOnly Property Gurae_BaljuArray() As String()
        Get
            Return New String() {"기본", "추가확장"}
        End Get
    End Property
    Public ReadOnly Property Gurae_VatArray() As String()
        Get
            Return New String() {"불포함", "포함", "포함(매입적용)", "포함(매출적용)"}
        End Get
    End Property
    Public ReadOnly Property Gurae_DangaArray() As String()
        Get
            Return New String() {"", "", "", "", "", "", "", "", "", "", ""}
        End Get
    End Property
    Public ReadOnly Property Item_GubumArray() As String()
        Get
            Return New String() {"", "", "", "", "", ""}
        End Get
    End Property
    Public ReadOnly Property Item_VatArray() As String()
        Get
            Return New String() {"", "", "", ""}
        End Get
    End Property
    Public ReadOnly Property HowDanga_Array() As String()
        Get
            Return New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", ""}
        End Get
    End Property

    ''' <summary>
    ''' Numbered 0 to 4.
    ''' </summary>
    Public Enum eItemVat As Byte
        과세
        면세
        예비
        영세
        부가세수동입력
    End Enum
    ''' <summary>
    ''' The values are explicit and not contiguous (10, 12, 16, 33), so they cannot be used as
    ''' picklist indexes.
    ''' </summary>
    Public Enum eGaeJong As Byte  '결재종류 : 현금·은행용어로 입력한다.
        현금 = 10
        보통예금 = 12
        외상매출금 = 16
        받을카드 = 33
    End Enum
    ''' <summary>
    ''' Numbered from 1. Value 20 is skipped, 수주전표 restarts at 21, and 지점지급 ends the run at 31. The
    ''' special totals use 98 and 99, and 199 and 200 are also set. All of them fit in Byte.
    ''' </summary>
    Public Enum eKindOfJunpo As Byte
        현금매출 = 1
        현금매입
        외상매출
        외상매입
        현금입금
        현금출금
        현금경비
        대체경비
        경상손익
        재고손익
        대체입금
        대체전표
        발주전표
        견적전표
        본사제조
        협력제조
        본지이동
        지본이동
        지점판매
        수주전표 = 21
        지점외출
        지점외입
        AS입고
        AS출고
        지점이동
        지점재고
        지점수금
        대체차변
        대체대변
        지점지급


        '합계특수목적
        협력이동 = 98
        본사이동 = 99

        합계정보 = 199
        전표종류 = 200 '모든거래처전표종류
    End Enum
    ''' <summary>
    ''' Uses the same numbers as eKindOfJunpo for each kind, e.g. 수주 is 21 and 支급 is 31. It has no
    ''' members for 199 or 200.
    ''' </summary>
    Public Enum eKindOfJunpoShort As Byte
        현출 = 1
        현입
        외출
        외입
        입금
        출금
        현비
        대비
        경익
        재익
        대입
        대체
        발주
        견적
        본조
        협조
        본支
        支본
        支판
        수주 = 21
        支외
        支구
        AS입
        AS출
        支이
        支재
        支수
        차변
        대변
        支급

        '합계특수목적
        협이 = 98
        본이 = 99
    End Enum

    Public ReadOnly Property ConditionQryKind_IpGum() As String
        Get
            ' CInt makes ToString give the digits rather than the member name. Traced, the result
            ' is "1,1,5,11,12,19,28": a comma-separated list with no spaces. The leading "1," is a
            ' literal, separate from 현금매출's own value of 1.
            Return "1," & CInt(eKindOfJunpo.현금매출).ToString & "," & _
                    CInt(eKindOfJunpo.현금입금).ToString & "," & _
                    CInt(eKindOfJunpo.대체입금).ToString & "," & _
                    CInt(eKindOfJunpo.대체전표).ToString & "," & _
                    CInt(eKindOfJunpo.지점판매).ToString & "," & _
                    CInt(eKindOfJunpo.지점수금).ToString & ""
        End Get
    End Property


    Public ReadOnly Property ConditionQryKind_ChulGum() As String
        Get
            ' Traced, the result is "1,2,6,12,11,31". The values keep the order written, not
            ' numeric order.
            Return "1," & CInt(eKindOfJunpo.현금매입).ToString & "," & _
                    CInt(eKindOfJunpo.현금출금).ToString & "," & _
                    CInt(eKindOfJunpo.대체전표).ToString & "," & _
                    CInt(eKindOfJunpo.대체입금).ToString & "," & _
                    CInt(eKindOfJunpo.지점지급).ToString & ""
        End Get
    End Property
    Public ReadOnly Property ConditionQryKind_MaeChul() As String
        Get
            ' Traced, the result is "1,1,3,19,22".
            Return "1," & CInt(eKindOfJunpo.현금매출).ToString & "," & _
                    CInt(eKindOfJunpo.외상매출).ToString & "," & _
                    CInt(eKindOfJunpo.지점판매).ToString & "," & _
                    CInt(eKindOfJunpo.지점외출).ToString & ""
        End Get
    End Property
    Public ReadOnly Property ConditionQryKind_MaeIp() As String
        Get
            ' Traced, the result is "1,2,4,23".
            Return "1," & CInt(eKindOfJunpo.현금매입).ToString & "," & _
                    CInt(eKindOfJunpo.외상매입).ToString & "," & _
                    CInt(eKindOfJunpo.지점외입).ToString & ""
        End Get
    End Property

    ''' <summary>
    ''' Numbered 0 to 2.
    ''' </summary>
    Public Enum eScrResolution As Byte
        scr1024x768
        scr1280x1024
        scr1024x600
    End Enum
    ''' <summary>
    ''' scr고객OFF is 0, and the two sizes follow as 1 and 2.
    ''' </summary>
    Public Enum eScrResolution고객 As Byte
        scr고객OFF = 0
        scr1024x768고객
        scr1280x1024고객
    End Enum

End Class
