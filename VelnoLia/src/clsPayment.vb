Public Class clsPayment

    Enum ePrintMode As Byte
        영수증출력 = 0
        영수증없음 = 1
        거래명세서 = 2
        거래명세서세금계산서 = 3
        현금영수증 = 4
        OK캐쉬백 = 5
        OK캐쉬백현금영수증 = 6
        신용카드 = 7
    End Enum

    '외부변수 -----------------------------------
    Private mPrintMode As ePrintMode '영수증출력형태
    ''' <summary>
    ''' Total the split is measured against: change, the remaining balance and the card-fill amount
    ''' are all computed from it.
    ''' </summary>
    Private mTotGum As Decimal
    ''' <summary>
    ''' Alternative total used only for MoneyChangeJunJan and GetMisu, so those two can differ from
    ''' MoneyChange and MoneyRemain.
    ''' </summary>
    Private mTotGumWithJunJan As Decimal
    ''' <summary>
    ''' Change to hand back, kept at zero or above by the IIf clamps in the CalcMisuMoney routines.
    ''' </summary>
    Private mMoneyChange As Decimal
    Private mMoneyChangeJunJan As Decimal '영수증인쇄시 잔액
    Private mJunjan As Decimal
    Private mMoneyCash As Decimal
    Private mMoneyCard As Decimal
    Private mMoneyBank As Decimal
    Private mMoneyRemain As Decimal
    Private mMoneyMisu As Decimal
    ''' <summary>
    ''' Raw typed amounts; typed cash may exceed what is owed, while mMoneyCash keeps only the part
    ''' that stays after change is removed.
    ''' </summary>
    Private mMoneyKeyInCash As Decimal
    Private mMoneyKeyInCard As Decimal
    Private mMoneyKeyInBank As Decimal

    Private m가입사원 As String
    Private EndFlag As Boolean
    Private bScrollFlag As Boolean
    Private bJungmyuYN As Boolean

    ''' <summary>
    ''' One-shot flags: when True, the next read of the matching MoneyKeyIn property fills that
    ''' method with whatever the other two leave of the total, then clears the flag.
    ''' </summary>
    Private bMoneyKeyInCash As Boolean
    Private bMoneyKeyInCard As Boolean
    Private bMoneyKeyInBank As Boolean

    '내부변수
    Private m입금사원 As String
    Private mCardName As String
    Private m입금액 As String
    Private m거스름돈 As String
    Private mRec분납행사코드 As String
    Private sChodanGubun As String
    Private sTaxSN As String
    Private mJuminNo As String
    Private mTitle As String
    Private mCardName2 As String '카드명을 넘기는 변수.
    Private mSMS메세지 As String
    Private mAfterBsic As String
    Private sNoteNo As String

    ''' <summary>
    ''' These fields are copied into each new row by InsertJunpoGrid, so doCash, doCard and doBank
    ''' must set all of them before calling it.
    ''' </summary>
    Private mCardCode As Integer
    Private m내점구분 As Integer
    Private m수금사원 As Integer
    Private mBankCode As Integer
    Private mKindOfJunpo As clsSetInfo.eKindOfJunpo '입출금종류
    Private mBankName As String
    ''' <summary>
    ''' Receives one row per payment method; doBank, doCard and the 직영형 branch of doCash read 소속
    ''' from its first row, so it must already hold a row by then.
    ''' </summary>
    Private mDt As DataTable
    Private m입금Dr As DataRow
    Private mFocusSawonCode As Integer
    ''' <summary>
    ''' Refilled on every read of BankList or CardList; doBank and doCard index them by row position
    ''' (mBankCode2, mCardCode2), not by code.
    ''' </summary>
    Private mBank As DataTable
    Private mCard As DataTable

    ''' <summary>
    ''' pDt is the payment grid table that InsertJunpoGrid adds to, p결제금액 the total to be paid;
    ''' with no previous balance given, the total with balance is the same amount and nothing is
    ''' paid yet, so all of it remains.
    ''' </summary>
    Public Sub New(ByVal pDt As DataTable, ByVal p결제금액 As Decimal)
        mDt = pDt
        mTotGum = p결제금액
        mTotGumWithJunJan = p결제금액
        mMoneyRemain = p결제금액
        mMoneyMisu = p결제금액
    End Sub


    '은행수금 및 이체에 사용된다.
    ReadOnly Property Dt() As DataTable
        Get
            Return mDt
        End Get
    End Property
    Property PrintMode() As ePrintMode
        Get
            Return mPrintMode
        End Get
        Set(ByVal Value As ePrintMode)
            mPrintMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Formatted through NumStr, unlike MoneyRemain and MoneyMisu, which use a fixed pattern.
    ''' </summary>
    ReadOnly Property MoneyChange() As String
        Get
            Return NumStr(mMoneyChange)
        End Get
    End Property

    ReadOnly Property MoneyChangeJunJan() As String
        Get
            Return NumStr(mMoneyChangeJunJan)
        End Get
    End Property

    ReadOnly Property Junjan() As Decimal
        Get
            Return mJunjan
        End Get
    End Property

    ReadOnly Property TotGum() As Decimal
        Get
            Return mTotGum
        End Get
    End Property

    ReadOnly Property TotGumWithJunJan() As Decimal
        Get
            Return mTotGumWithJunJan
        End Get
    End Property

    ''' <summary>
    ''' With only # placeholders, a zero remaining balance formats as an empty string and fractions
    ''' are rounded away.
    ''' </summary>
    ReadOnly Property MoneyRemain() As String
        Get
            Return Format(mMoneyRemain, "##,###,###")
        End Get
    End Property

    ReadOnly Property MoneyMisu() As String
        Get
            Return Format(mMoneyMisu, "##,###,###")
        End Get
    End Property

    ''' <summary>
    ''' Unformatted Decimal text, so MoneyKeyInBank can convert it back to a number.
    ''' </summary>
    ReadOnly Property MoneyCash() As String
        Get
            Return mMoneyCash.ToString
        End Get
    End Property

    ReadOnly Property MoneyCard() As String
        Get
            Return mMoneyCard.ToString
        End Get
    End Property

    ReadOnly Property MoneyBank() As String
        Get
            Return mMoneyBank.ToString
        End Get
    End Property

    ''' <summary>
    ''' Cash here is the amount after change, so the sum never counts the change handed back.
    ''' </summary>
    ReadOnly Property MoneyTotIpgum() As String
        Get
            Return Format(mMoneyCash + mMoneyCard + mMoneyBank, "##,###,###")
        End Get
    End Property

    '입력시 설정되는 값. 입력시에만 발생된다.
    Public Property MoneyKeyInCash() As String
        Get
            Dim money As Decimal

            ' Example: TotGum 50,000, card 20,000, bank 0 with the flag set gives cash 30,000, and
            ' CalcMisuMoney then finds no change.
            If bMoneyKeyInCash = True Then
                money = TotGum - mMoneyBank - mMoneyCard
                mMoneyKeyInCash = money
                mMoneyCash = money
                bMoneyKeyInCash = False
            Else
                money = mMoneyCash
            End If
            CalcMisuMoney()


            Return money.ToString()
        End Get
        Set(ByVal Value As String)
            ' The string is implicitly converted to Decimal, so non-numeric input raises an
            ' InvalidCastException.
            mMoneyKeyInCash = Value
            CalcMisuMoney()
        End Set
    End Property

    Public Property MoneyKeyInCard() As String
        Get
            Dim money As Decimal

            If bMoneyKeyInCard = True Then
                money = mTotGum - mMoneyCash - mMoneyBank
                mMoneyKeyInCard = money
                mMoneyCard = money
                bMoneyKeyInCard = False
            Else
                money = mMoneyCard
            End If

            CalcMisuMoney2()
            Return money.ToString()
        End Get
        Set(ByVal Value As String)
            mMoneyKeyInCard = Value
            CalcMisuMoney2()
        End Set
    End Property


    Public Property MoneyKeyInBank() As String
        Get
            Dim money As Decimal

            If bMoneyKeyInBank = True Then
                ' Reads the string properties MoneyCash and MoneyCard, which convert back to
                ' Decimal, rather than the fields directly.
                money = mTotGum - MoneyCash - MoneyCard
                mMoneyKeyInBank = money
                mMoneyBank = money
                bMoneyKeyInBank = False
            Else
                money = mMoneyBank
            End If

            CalcMisuMoney3()
            Return money.ToString()
        End Get
        Set(ByVal Value As String)
            mMoneyKeyInBank = Value
            CalcMisuMoney3()
        End Set
    End Property

    ''' <summary>
    ''' Default indexed property: assigning obj(code) = name stores both the card name and the row
    ''' position that doCard later uses to look up mCard.
    ''' </summary>
    Default Public WriteOnly Property CardName(ByVal CardCode As Integer) As String
        Set(ByVal value As String)
            mCardName2 = value
            mCardCode2 = CardCode
        End Set
    End Property
    ''' <summary>
    ''' Example: total 50,000 and card 20,000 with 40,000 typed cash gives change 10,000 and
    ''' mMoneyCash 30,000, leaving remain 0; typing 20,000 clamps change to 0 and leaves remain
    ''' 10,000.
    ''' </summary>
    Private Sub CalcMisuMoney()

        mMoneyChange = mMoneyKeyInCash + mMoneyCard + mMoneyBank - mTotGum

        ' IIf returns an Object, which is converted back to Decimal on assignment.
        mMoneyChange = IIf(mMoneyChange > 0, mMoneyChange, 0)
        mMoneyChangeJunJan = mMoneyKeyInCash + MoneyCard + MoneyBank - mTotGumWithJunJan
        mMoneyChangeJunJan = IIf(mMoneyChangeJunJan > 0, mMoneyChangeJunJan, 0)

        mMoneyCash = mMoneyKeyInCash - mMoneyChange
        mMoneyRemain = GetRemain()
        mMoneyMisu = GetMisu()

    End Sub

    ''' <summary>
    ''' A card amount above the total is discarded entirely, not trimmed. Example: total 50,000 with
    ''' card 60,000 typed gives card 0, so any change comes from cash and bank only.
    ''' </summary>
    Private Sub CalcMisuMoney2()
        If TotGum < mMoneyKeyInCard Then
            mMoneyKeyInCard = 0
        End If
        mMoneyCard = mMoneyKeyInCard
        mMoneyChange = mMoneyKeyInCash + mMoneyBank + mMoneyCard - TotGum
        mMoneyChange = IIf(mMoneyChange > 0, mMoneyChange, 0)
        mMoneyChangeJunJan = mMoneyKeyInCash + mMoneyBank + mMoneyCard - mTotGumWithJunJan
        mMoneyChangeJunJan = IIf(mMoneyChangeJunJan > 0, mMoneyChangeJunJan, 0)

        mMoneyCard = mMoneyKeyInCard
        mMoneyCash = mMoneyKeyInCash - mMoneyChange
        mMoneyRemain = GetRemain()
        mMoneyMisu = GetMisu()

    End Sub

    ''' <summary>
    ''' Same rule as the card: a bank amount above the total is reset to 0 before change and
    ''' balances are recomputed.
    ''' </summary>
    Private Sub CalcMisuMoney3()
        If TotGum < mMoneyKeyInBank Then
            mMoneyKeyInBank = 0
        End If
        mMoneyBank = mMoneyKeyInBank
        mMoneyChange = mMoneyKeyInCash + mMoneyCard + MoneyBank - TotGum
        mMoneyChange = IIf(mMoneyChange > 0, mMoneyChange, 0)
        mMoneyChangeJunJan = mMoneyKeyInBank + mMoneyCard + mMoneyKeyInCash - mTotGumWithJunJan
        mMoneyChangeJunJan = IIf(mMoneyChangeJunJan > 0, mMoneyChangeJunJan, 0)

        mMoneyBank = mMoneyKeyInBank
        mMoneyCash = mMoneyKeyInCash - mMoneyChange

        mMoneyRemain = GetRemain()
        mMoneyMisu = GetMisu()

    End Sub
    ''' <summary>
    ''' Returns an Object holding a Decimal: the total minus the three stored amounts, floored at
    ''' zero, so overpayment shows as zero remaining.
    ''' </summary>
    Private Function GetRemain() ' 미수잔액
        Dim TEMP As Decimal = ((mTotGum) - mMoneyCash - mMoneyCard - mMoneyBank)

        If TEMP < 0 Then TEMP = 0


        Return TEMP
    End Function

    ''' <summary>
    ''' Same floor-at-zero rule, but measured against mTotGumWithJunJan.
    ''' </summary>
    Private Function GetMisu() '카드미수금
        Dim TEMP As Decimal = (mTotGumWithJunJan - mMoneyCash - MoneyCard - MoneyBank)

        If TEMP < 0 Then TEMP = 0

        Return TEMP
    End Function
    Friend Function doPayment() As Boolean
        ' When this check is positive, no rows are added at all.
        If util.drAT("현금영수증", config.xPosMode, False) > 0 Then Return True

        Dim bSuccess As Boolean = False

        bSuccess = True
        ' Rows are added in the order cash, card, bank, and only for nonzero amounts; negative
        ' amounts still add a row.
        If mMoneyCash <> 0 Then '수금, 입금모두 연결
            doCash()
            bSuccess = True
        End If

        If mMoneyCard <> 0 Then
            doCard()
            bSuccess = True
        End If


        If mMoneyBank <> 0 Then
            doBank()
            bSuccess = True
        End If

        Return bSuccess

    End Function
    ''' <summary>
    ''' The cash amount itself is converted to text and stored as the card name, and the title
    ''' records the typed amount and the change.
    ''' </summary>
    Private Sub doCash()

        m입금사원 = "수금"
        mCardName = mMoneyCash
        m입금액 = mMoneyKeyInCash
        m거스름돈 = mMoneyChange
        mRec분납행사코드 = ""
        sChodanGubun = ""
        sTaxSN = ""
        mJuminNo = ""
        With Me
            .mTitle = "신규수금, " & mMoneyKeyInCash & ", " & mMoneyChange & ""
        End With

        ' Only the 현금영수증 mode changes the cash title; every other print mode leaves it as built
        ' above.
        Select Case mPrintMode
            Case ePrintMode.현금영수증
                mTitle = mTitle + ", " + util.REPL("현금영수증", 10)
        End Select


        ' The 직영형 branch takes 소속 from the first row of mDt; the other branch uses the branch code
        ' and mFocusSawonCode instead.
        If SetInfo.PanmeType = clsSetInfo.ePanmeType.직영형 Then
            m내점구분 = 10
            mCardCode = 16
            m수금사원 = 0
            mBankCode = CInt(mDt.Rows(0)("소속"))
            mKindOfJunpo = clsSetInfo.eKindOfJunpo.현금입금
            InsertJunpoGrid(mMoneyCash)
        Else
            mKindOfJunpo = clsSetInfo.eKindOfJunpo.지점수금
            m내점구분 = 0
            mCardCode = 0
            mBankCode = SetInfo.JijomCode
            m수금사원 = mFocusSawonCode
            InsertJunpoGrid(mMoneyCash)
        End If

    End Sub

    Private Sub doBank()
        m입금사원 = "이체"
        mCardName = mBankName
        m입금액 = mMoneyBank
        m거스름돈 = ""
        mRec분납행사코드 = ""
        sChodanGubun = ""
        sTaxSN = ""
        mJuminNo = ""
        mTitle = ""
        m내점구분 = 12
        mCardCode = 16
        mKindOfJunpo = clsSetInfo.eKindOfJunpo.대체입금
        mBankCode = CInt(mDt.Rows(0)("소속"))
        ' mBankCode2 is a zero-based row position set through BankCode, so BankList must have been
        ' loaded first and the position must be in range or the lookup throws.
        m수금사원 = CInt(mBank.Rows(mBankCode2)("code"))
        InsertJunpoGrid(mMoneyBank)

    End Sub

    ''' <summary>
    ''' Row positions into mCard and mBank, set through CardName/CardCode and BankCode.
    ''' </summary>
    Private mCardCode2 As Integer
    Private mBankCode2 As Integer
    Public WriteOnly Property CardCode() As Integer
        Set(ByVal value As Integer)
            mCardCode2 = value
        End Set
    End Property

    Public WriteOnly Property BankCode() As Integer
        Set(ByVal value As Integer)
            mBankCode2 = value
        End Set
    End Property

    Private Sub doCard()
        m입금사원 = "카드"
        mCardName = mCardName2
        m입금액 = mMoneyCard
        m거스름돈 = ""
        mRec분납행사코드 = ""
        sChodanGubun = ""
        sTaxSN = ""
        mJuminNo = ""
        mTitle = ""

        ' The title starts empty, so the approval text ends up with a leading ", ".
        If mPrintMode = ePrintMode.신용카드 Then
            mTitle = mTitle + ", " + util.REPL("카드승인", 10)

        End If

        mKindOfJunpo = clsSetInfo.eKindOfJunpo.대체입금
        m내점구분 = 33
        mCardCode = 16
        mBankCode = CInt(mDt.Rows(0)("소속"))
        ' Uses the row at position mCardCode2, which matches the 순번 value LoadCardList assigns to
        ' that row.
        m수금사원 = CInt(mCard.Rows(mCardCode2)("code"))

        InsertJunpoGrid(mMoneyCard)

    End Sub

    ''' <summary>
    ''' Builds one row from whichever doCash, doCard or doBank values were set last; both 카드명 and
    ''' 은행명 receive mCardName.
    ''' </summary>
    Private Sub InsertJunpoGrid(ByVal amount As Decimal)

        Dim row As DataRow = mDt.NewRow

        row("입금사원") = m입금사원
        row("카드명") = mCardName
        row("총입금금액") = m입금액
        row("미수금금액") = m거스름돈
        ' Counted before the add: a table already holding one row gives the new row number 2.
        row("입금번호") = mDt.Rows.Count + 1
        row("주민번호") = mJuminNo


        row("소속") = mBankCode
        row("출력모드") = mKindOfJunpo
        row("위탁기관코드") = 0
        row("영수문구") = mTitle
        row("출력여부") = mCardCode
        row("내점구분") = m내점구분
        row("행사코드") = 0D
        row("입금액") = amount
        row("가입사원") = SetInfo.SawonCode
        row("은행명") = mCardName
        row("수금사원") = m수금사원
        row("카드사원") = 0D
        row("입금날짜") = util.TimeStamp()
        row("분납차수") = 0

        mDt.Rows.Add(row)
    End Sub

    Private Sub LoadBankList()
        Dim Cdb As New clsDbDrGurae
        Dim ssql As New System.Text.StringBuilder(200)

        ssql.Append("")
        ssql.Append("")

        Dim a As String = ""

        ' Filter fragments are appended to the query text; the employee filter applies only when
        ' x사원고정 is nonzero and cfg숫자 returns 0.
        If config.x지점고정 Then
            a = a & "And C.code = " & config.x지점고정 & ""
        End If

        ' And does not short-circuit, so cfg숫자 is called even when x사원고정 is zero.
        If config.x사원고정 <> 0 And util.cfg숫자("D", "", "") = 0 Then
            a = a & " And d.code  = " & config.x사원고정 & ""
        End If

        ssql.Append(a)
        ssql.Append("")

        ' mBank is replaced only when the query succeeds; on failure it keeps the previous table,
        ' or Nothing.
        If Cdb.SelectDataTable(ssql.ToString()) Then
            mBank = Cdb.DTselect()
        End If

    End Sub

    Private Sub LoadCardList()
        Dim Cdb As New clsDbDrGurae
        Dim ssql As New System.Text.StringBuilder(200)

        ssql.Append("")
        ssql.Append("")


        Dim a As String = ""

        If config.x지점고정 Then
            a = a & "And C.code = " & config.x지점고정 & ""
        End If

        If config.x사원고정 <> 0 And util.cfg숫자("D", "", "") = 0 Then
            a = a & " And d.code  = " & config.x사원고정 & ""
        End If

        ssql.Append(a)
        ssql.Append("")


        If Cdb.SelectDataTable(ssql.ToString()) Then
            mCard = Cdb.DTselect()
            ' 순번 holds each row's zero-based position, the same index doCard uses to read a card
            ' row.
            mCard.Columns.Add("순번")

            Dim i As Integer
            For i = 0 To mCard.Rows.Count - 1
                mCard.Rows(i)("순번") = i
            Next
        End If
    End Sub

    Public ReadOnly Property BankList() As DataTable
        Get
            ' Every read of this property runs a fresh database query.
            Call LoadBankList() '은행리스트 로드 
            Return mBank
        End Get
    End Property

    Public ReadOnly Property CardList() As DataTable
        Get
            ' Every read of this property reloads the table and renumbers 순번.
            Call LoadCardList() '카드리스트 로드
            Return mCard

        End Get
    End Property


End Class
