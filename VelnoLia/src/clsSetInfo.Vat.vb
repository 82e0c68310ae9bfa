Option Strict Off
Option Explicit On
Partial Public Class clsSetInfo

    ''' <summary>
    ''' If the key is missing or blank, the getter returns the built-in default name. The setter
    ''' writes whatever it is given, so writing "" makes the default come back on the next read.
    ''' </summary>
    Public Property ItemNameVat() As String
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00, "기본품목Vat")

            If asTmp = "" Then
                ItemNameVat = "(메인)염색"
                Exit Property
            End If

            ItemNameVat = asTmp
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString(PuKbn00, "기본품목Vat", Value)
        End Set
    End Property

    ''' <summary>
    ''' Lives in the PuKbn00_J section, not PuKbn00. The getter returns True only for the text
    ''' "True", which is what the setter writes. A missing key or any other text reads as False.
    ''' </summary>
    Public Property EmailPrint() As Boolean
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00_J, "자동메일")

            EmailPrint = IIf(asTmp = "True", True, False)
        End Get
        Set(ByVal Value As Boolean)
            mSetIni.WriteString(PuKbn00_J, "자동메일", IIf(Value, "True", "False"))
        End Set
    End Property

    Public Property ItemNameNoVat() As String
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00, "기본품목NoVat")

            If asTmp = "" Then
                ItemNameNoVat = "(메인)세탁"
                Exit Property
            End If

            ItemNameNoVat = asTmp
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString(PuKbn00, "기본품목NoVat", Value)
        End Set
    End Property

    ''' <summary>
    ''' Reads a Single kept between 0 (inclusive) and 3 (exclusive). A blank key gives 0.5, a
    ''' non-numeric key gives 0, and a numeric value outside the range gives 2.
    ''' </summary>
    Public Property VatYongSu() As Single
        Get
            Dim asTmp As String

                asTmp = mSetIni.ReadString(PuKbn00, "Vat용수")
                ' The blank default is applied before the numeric test, so an empty key reaches
                ' the range check as 0.5 and is returned.
                If asTmp.Trim.Length = 0 Then asTmp = "0.5"
                ' Leaves right away with 0, so this value never goes through the range check
                ' below.
                If Not IsNumeric(asTmp) Then Return 0
                VatYongSu = CSng(asTmp)
                ' For example, "1.5" is returned as stored, while "3" or "-1" falls through and
                ' becomes 2.
                If VatYongSu < 3 And VatYongSu >= 0 Then
                    Exit Property
                End If

                VatYongSu = 2
        End Get
        Set(ByVal Value As Single)
                ' Uses the same range as the getter, so an out-of-range value is saved as 2 and
                ' reads back as 2. With Option Strict Off, the Single is turned into text
                ' implicitly for WriteString.
                If Value < 3 And Value >= 0 Then
                Else
                    Value = 2
                End If
                mSetIni.WriteString(PuKbn00, "Vat용수", Value)
        End Set
    End Property

    Public Property VatBigo() As String
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00, "Vat비고")

            VatBigo = asTmp
        End Get
        Set(ByVal Value As String)
            ' Blank or whitespace-only values are never written, so the note already stored stays
            ' in place. This setter cannot clear it.
            If Not Value.Trim.Length = 0 Then mSetIni.WriteString(PuKbn00, "Vat비고", Value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rule as EmailPrint: only the stored text "True" reads as True.
    ''' </summary>
    Public Property CallVatItemNameForm() As Boolean
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00, "VAT접수창여부")

            CallVatItemNameForm = IIf(asTmp = "True", True, False)
        End Get
        Set(ByVal Value As Boolean)
            mSetIni.WriteString(PuKbn00, "VAT접수창여부", IIf(Value, "True", "False"))
        End Set
    End Property

    ''' <summary>
    ''' The point rule text is stored and returned unchanged, with no default and no check on its
    ''' content. A missing key yields whatever ReadString returns for it.
    ''' </summary>
    Public Property 포인트_카드() As String
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00, "포인트_카드")
            포인트_카드 = asTmp
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString(PuKbn00, "포인트_카드", Value)
        End Set
    End Property

    Public Property 포인트_현금비카드() As String
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00, "포인트_현금비카드")
            포인트_현금비카드 = asTmp
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString(PuKbn00, "포인트_현금비카드", Value)
        End Set
    End Property


    ''' <summary>
    ''' The enum is stored as its byte number. A blank key means 수기입력형. Otherwise the text is
    ''' converted with CByte and assigned to the enum implicitly, which Option Strict Off allows.
    ''' </summary>
    Public Property CardPayType() As eCardPayType
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00, "CardPayType")
            If asTmp = "" Then
                CardPayType = eCardPayType.수기입력형
            Else
                CardPayType = CByte(asTmp)
            End If
        End Get
        Set(ByVal Value As eCardPayType)
            ' Writes the numeric form, so the getter's CByte can read it back.
            mSetIni.WriteString(PuKbn00, "CardPayType", CByte(Value).ToString)
        End Set
    End Property

    ''' <summary>
    ''' Uses the same byte-number scheme as CardPayType, with scr1024x768 as the default when the
    ''' key is blank.
    ''' </summary>
    Public Property ScrResolution() As eScrResolution
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00, "ScrResolution")
            If asTmp = "" Then
                ScrResolution = eScrResolution.scr1024x768
            Else
                ScrResolution = CByte(asTmp)
            End If
        End Get
        Set(ByVal Value As eScrResolution)
            mSetIni.WriteString(PuKbn00, "ScrResolution", CByte(Value).ToString)
        End Set
    End Property

    ''' <summary>
    ''' Kept under its own key with the same default as ScrResolution, so the two settings can hold
    ''' different values.
    ''' </summary>
    Public Property ScrResolution고객() As eScrResolution
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00, "ScrResolution고객")
            If asTmp = "" Then
                ScrResolution고객 = eScrResolution.scr1024x768
            Else
                ScrResolution고객 = CByte(asTmp)
            End If
        End Get
        Set(ByVal Value As eScrResolution)
            mSetIni.WriteString(PuKbn00, "ScrResolution고객", CByte(Value).ToString)
        End Set
    End Property



    ''' <summary>
    ''' A missing key, or any text other than "True", means False.
    ''' </summary>
    Public Property AllowIpgum() As Boolean
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00, "입금허용")
            If asTmp = "" Then
                AllowIpgum = False
            Else
                AllowIpgum = IIf(asTmp = "True", True, False)
            End If
        End Get
        Set(ByVal Value As Boolean)
            mSetIni.WriteString(PuKbn00, "입금허용", IIf(Value, "True", "False"))
        End Set
    End Property

    ''' <summary>
    ''' This is the class's default property, so it can be indexed by a date directly. It builds the
    ''' yearly table name from the last two digits of the year: a year written as 20xy gives "ILxy".
    ''' </summary>
    Default Public ReadOnly Property ILtableName(ByVal dDate As Date) As String
        Get
            ILtableName = "IL" & dDate.Year.ToString.Substring(2, 2)
        End Get
    End Property

    Public Property Today() As Date
        Get
            ' The flag is read from modCommon.SetInfo on every call. While it is on, the stored
            ' date is ignored and the current clock time is returned instead.
            If modCommon.SetInfo.ck전표저장실시간체크 Then
                Today = Now()
            Else
                Today = mToday ' 전표저장실시간체크항목 false이면 설정된 날자를 가져온다.
            End If
        End Get
        Set(ByVal Value As Date)
            ' The setter stores the value no matter how the flag is set, so it takes effect as
            ' soon as the flag is turned off.
            mToday = Value
        End Set
    End Property

    Public ReadOnly Property ThisYear() As String
        Get
            ' Reads the stored field directly and ignores the real-time flag. If Today was never
            ' assigned, this is the year of the default Date value.
            ThisYear = mToday.Year.ToString
        End Get
    End Property

    Public Property SujuName() As String
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00_J, "Suju")

            ' A blank key falls back to the label "접수". Any stored text is returned as it is.
            SujuName = IIf(asTmp = "", "접수", asTmp)
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString(PuKbn00_J, "Suju", Value)
        End Set
    End Property

    ''' <summary>
    ''' A missing key reads as False. Any stored text other than "True" also reads as False.
    ''' </summary>
    Public Property SujuPrint() As Boolean
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00_J, "SujuPrint")

            If asTmp = "" Then
                SujuPrint = False
            Else
                SujuPrint = IIf(asTmp = "True", True, False)
            End If
        End Get
        Set(ByVal Value As Boolean)
            mSetIni.WriteString(PuKbn00_J, "SujuPrint", IIf(Value, "True", "False"))
        End Set
    End Property

    ''' <summary>
    ''' Follows the same True/False rule as SujuPrint, under its own key.
    ''' </summary>
    Public Property SujuPrintKeep() As Boolean
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00_J, "SujuPrintKeep")

            If asTmp = "" Then
                SujuPrintKeep = False
            Else
                SujuPrintKeep = IIf(asTmp = "True", True, False)
            End If
        End Get
        Set(ByVal Value As Boolean)
            mSetIni.WriteString(PuKbn00_J, "SujuPrintKeep", IIf(Value, "True", "False"))
        End Set
    End Property

    ''' <summary>
    ''' The printer name is returned raw, so an unset key comes back as whatever ReadString gives
    ''' for a missing entry.
    ''' </summary>
    Public Property PrtNameGurae() As String
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00_J, "PrtNameGurae")
            PrtNameGurae = asTmp
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString(PuKbn00_J, "PrtNameGurae", Value)
        End Set
    End Property

    Public Property TopMarginGurae() As Single
        Get
            ' IIf evaluates both branches, so the key is read twice. A blank value is replaced by
            ' 0, which becomes "0" when assigned to the String.
            Dim asTmp As String = IIf(mSetIni.ReadString(PuKbn00_J, "TopMarginGurae") = "", 0, mSetIni.ReadString(PuKbn00_J, "TopMarginGurae"))
            ' A stored "2.5" gives 2.5, and a blank key gives 0 through the step above.
            TopMarginGurae = IIf(IsNumeric(asTmp), CSng(asTmp), 0)
        End Get
        Set(ByVal Value As Single)
            mSetIni.WriteString(PuKbn00_J, "TopMarginGurae", Value.ToString)
        End Set
    End Property

    Public Property LeftMarginGurae() As Single
        Get
            ' Same read pattern as TopMarginGurae: a blank key gives 0.
            Dim asTmp As String = IIf(mSetIni.ReadString(PuKbn00_J, "LeftMarginGurae") = "", 0, mSetIni.ReadString(PuKbn00_J, "LeftMarginGurae"))
            LeftMarginGurae = IIf(IsNumeric(asTmp), CSng(asTmp), 0)
        End Get
        Set(ByVal Value As Single)
            mSetIni.WriteString(PuKbn00_J, "LeftMarginGurae", Value.ToString)
        End Set
    End Property

    Public Property CenterMarginGurae() As Single
        Get
            ' Same read pattern again: a blank key gives 0, and the setter writes Value.ToString.
            Dim asTmp As String = IIf(mSetIni.ReadString(PuKbn00_J, "CenterMarginGurae") = "", 0, mSetIni.ReadString(PuKbn00_J, "CenterMarginGurae"))
            CenterMarginGurae = IIf(IsNumeric(asTmp), CSng(asTmp), 0)
        End Get
        Set(ByVal Value As Single)
            mSetIni.WriteString(PuKbn00_J, "CenterMarginGurae", Value.ToString)
        End Set
    End Property


    Public Property PrtNameVAT() As String
        Get
            Dim asTmp As String
            asTmp = mSetIni.ReadString(PuKbn00_J, "PrtNameVat")
            PrtNameVAT = asTmp
        End Get
        Set(ByVal Value As String)
            mSetIni.WriteString(PuKbn00_J, "PrtNameVat", Value)
        End Set
    End Property

    Public Property TopMarginVAT() As Single
        Get
            ' Unlike the Gurae margins, a blank key here defaults to "22", so an unset VAT top
            ' margin reads as 22 rather than 0.
            Dim asTmp As String = IIf(mSetIni.ReadString(PuKbn00_J, "TopMarginVAT") = "", "22", mSetIni.ReadString(PuKbn00_J, "TopMarginVAT"))
            TopMarginVAT = IIf(IsNumeric(asTmp), CSng(asTmp), 22)
        End Get
        Set(ByVal Value As Single)
            mSetIni.WriteString(PuKbn00_J, "TopMarginVAT", Value.ToString)
        End Set
    End Property

End Class
