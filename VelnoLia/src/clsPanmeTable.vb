''' <summary>
''' Keeps two caller-owned DataTables in step: mDT holds the slip rows and IpgumDt the payment rows.
''' Every editing path puts a price into NormalEa and a quantity into dblTempEa, then calls F단가수량변경.
''' That method writes the row amounts and ends in CalcDatas, which rebuilds dctotal and the
''' discount-row markers that the quantity and price editors check. DtRow판매거래처 must be set before
''' items are added, because row building and recalculation both read the customer row Ptr.
''' </summary>
Public Class clsPanmeTable

    ''' <summary>
    ''' These are the caller's own table objects. The constructor adds their columns, and every
    ''' method adds or edits rows in place, so the caller sees each change at once.
    ''' </summary>
    Dim mDT, IpgumDt As DataTable
    ''' <summary>
    ''' Customer row, set only through DtRow판매거래처. Its BCode, pIpsu and PanmeType1 columns feed the
    ''' price lookup, the per-row stamping and the choice of VAT mode.
    ''' </summary>
    Dim Ptr As DataRow

    ''' <summary>
    ''' NormalEa and dblTempEa carry the pending unit price and quantity into F단가수량변경. Every caller
    ''' sets both before that call, because the method takes its amounts from nothing else.
    ''' </summary>
    Dim NormalEa, dblTempEa, c타사Vatea As Decimal
    ''' <summary>
    ''' True after a CalcDatas pass that found a row whose itemCode equals SetInfo.DcCode.
    ''' </summary>
    Dim isAlreadyDc As Boolean
    ''' <summary>
    ''' Bcode of the discount row, or -1 when there is none. It is rebuilt on each CalcDatas pass.
    ''' Quantity edits on this row are refused, and F단가변경 makes its price negative.
    ''' </summary>
    Dim dcTargetRowNo As Integer
    ''' <summary>
    ''' Keyed totals that CalcDatas clears and refills on every pass. Discount reads 총정상금액 from
    ''' here.
    ''' </summary>
    Dim dctotal As Collection
    ''' <summary>
    ''' mModifiedRowkey is the Bcode of the row a merge touched in F판매전표_품목추가, or -1 after a new row
    ''' was appended. TempRowkey is set only by the default property.
    ''' </summary>
    Dim mModifiedRowkey, TempRowkey As Integer

    ''' <summary>
    ''' Columns must exist before CalcDatas, because that pass reads them by name. Columns.Add
    ''' throws DuplicateNameException if a table already has one of these names. CalcDatas reads Ptr
    ''' for every row, and Ptr is still Nothing here, so the slip table is expected to be empty at
    ''' construction. That yields all-zero totals, so Total has its keys from the start.
    ''' </summary>
    Public Sub New(ByVal Dt As DataTable, ByVal DtIpgum As DataTable)
        isAlreadyDc = False
        dctotal = New Collection
        mModifiedRowkey = 0
        ' The starting quantity is 1, so a price set before any quantity edit produces a one-unit
        ' row.
        dblTempEa = 1
        mDT = Dt
        IpgumDt = DtIpgum

        c타사Vatea = dblTempEa

        CreatePanmeTable()
        CreateIpgumTable()

        CalcDatas()
    End Sub

    ''' <summary>
    ''' Also updates xPos판매처, which BindWait2PanmeDt reads. The recalculation restamps Ccode and
    ''' gagyejunip on every existing row from the new customer, so lines already on the slip move to
    ''' that customer.
    ''' </summary>
    Friend WriteOnly Property DtRow판매거래처() As DataRow
        Set(ByVal Value As DataRow)
            Ptr = Value
            xPos판매처 = Value
            CalcDatas()
        End Set
    End Property

    ''' <summary>
    ''' Default property, used as obj(RowKey) = quantity. A zero quantity and the discount row are
    ''' both refused with the same 할인수량변경불가 message. Otherwise the new quantity goes into dblTempEa,
    ''' and F단가수량변경 recomputes that row and the totals.
    ''' </summary>
    Default Friend WriteOnly Property F수량변경(ByVal RowKey As Integer) As Decimal

        Set(ByVal Value As Decimal)
            If RowKey <> dcTargetRowNo And Value <> 0 Then
                dblTempEa = Value
                NormalEa = mDT.Rows.Find(RowKey)("Naeyuk")
                TempRowkey = RowKey

                F단가수량변경(RowKey)
                InfoMessage(NumStr(dblTempEa), True) = eMsg.수량변경
            Else
                ErrorMessage = eMsg.할인수량변경불가
            End If
        End Set
    End Property

    ''' <summary>
    ''' Replaces the row's price and keeps its current quantity. For example, with qty 3 and a new
    ''' value of 2,000, the row is recomputed for 3 units at 2,000 before the VAT split.
    ''' </summary>
    Friend WriteOnly Property F단가변경(ByVal RowKey) As Decimal
        Set(ByVal value As Decimal)
            ' A discount row always ends up with a negative price, so entering 3,000 for it gives
            ' -3,000. Zero or negative entries pass unchanged, and other rows keep whatever sign
            ' is entered.
            If RowKey = dcTargetRowNo And value > 0 Then
                value = value * (-1)
            End If

            NormalEa = value  '- 판매거래처에 대한 정상가액의 변화를 감지하기 위해

            ' The quantity is read back from the row, so only the price changes in the
            ' recomputation.
            dblTempEa = mDT.Rows.Find(RowKey)("qty")

            F단가수량변경(RowKey)
            InfoMessage(NumStr(value), True) = eMsg.단가변경
        End Set
    End Property

    ''' <summary>
    ''' With EA강제증가 &gt; 0 the row grows by that amount through the default property, so qty 2 with
    ''' 5 becomes 7. Otherwise it grows by one. The discount row is refused.
    ''' </summary>
    Friend Sub IncEa(ByVal RowKey As Integer, Optional ByVal EA강제증가 As Integer = 0)
        If PRX(5060) Then Exit Sub
        If RowKey <> dcTargetRowNo Then
            If EA강제증가 > 0 Then
                Me.F수량변경(RowKey) = mDT.Rows.Find(RowKey)("qty") + EA강제증가
            Else
                dblTempEa = mDT.Rows.Find(RowKey)("qty") + 1
                ' Stepping up from -1 lands on 0, which becomes 1. A one-unit return line
                ' therefore turns straight into a one-unit sale, and a row never holds zero.
                If dblTempEa = 0 Then dblTempEa = 1
                Me.F수량변경(RowKey) = dblTempEa
            End If
            InfoMessage(NumStr(dblTempEa), False) = eMsg.수량변경
        Else
            ErrorMessage = eMsg.할인수량변경불가
        End If
    End Sub

    Friend Sub DecEa(ByVal RowKey As Integer)
        If RowKey <> dcTargetRowNo Then
            dblTempEa = mDT.Rows.Find(RowKey)("qty") - 1
            ' Mirrors IncEa: qty 1 steps to 0, which becomes -1, so the row flips straight to a
            ' one-unit return.
            If dblTempEa = 0 Then dblTempEa = -1
            F수량변경(RowKey) = dblTempEa
            InfoMessage(NumStr(dblTempEa), False) = eMsg.수량변경
        Else
            ErrorMessage = eMsg.할인수량변경불가
        End If

    End Sub

    ''' <summary>
    ''' Rows.Find uses the Bcode primary key and returns Nothing for an unknown key, in which case
    ''' Delete throws. The count check only covers an empty table. The recalculation renumbers
    ''' Senumber for the remaining rows.
    ''' </summary>
    Friend Sub DelRow(ByVal Rowkey As Integer)
        If mDT.Rows.Count > 0 Then
            mDT.Rows.Find(Rowkey).Delete()
            CalcDatas()
            InfoMessage("", True) = eMsg.행삭제
        End If
    End Sub

    ''' <summary>
    ''' Returns the live collection rather than a snapshot, so its values change with the next
    ''' CalcDatas.
    ''' </summary>
    Friend ReadOnly Property Total() As Collection
        Get
            Return dctotal
        End Get
    End Property

    Friend ReadOnly Property AlreadyDc() As Boolean
        Get
            Return isAlreadyDc
        End Get
    End Property

    ''' <summary>
    ''' Prices the last row of mDT, so the caller appends the discount row first and this call sets
    ''' its amount with quantity 1. When IsGumDc is True, value is a fixed amount (2,000 gives a
    ''' price of -2,000). Otherwise value is a percentage of 총정상금액.
    ''' </summary>
    Friend Sub Discount(ByVal value As Decimal, ByVal IsGumDc As Boolean)
        If PRX(5064) Then Exit Sub
        If IsGumDc = True Then
            NormalEa = -1 * value
            dblTempEa = 1
            InfoMessage(NumStr(value) & " 할인적용됨", True) = eMsg.할인성공
        Else
            If value <= 100 Then
                ' Example: 총정상금액 50,000 and value 10 give NormalEa -5,000. 총정상금액 comes from the
                ' previous CalcDatas and counts only rows that are neither negative-gongeup nor
                ' the discount row.
                NormalEa = -1 * (dctotal("총정상금액") * value / 100)
                If SetInfo.매출할인버림자릿수 > 0 Then
                    ' The positive magnitude goes through ROUND버림 with the negated digit count,
                    ' and the minus sign is put back afterwards, so the rounding acts on the
                    ' positive amount.
                    NormalEa = -1 * ROUND버림(ABS(NormalEa), SetInfo.매출할인버림자릿수 * -1)
                End If
                dblTempEa = 1
                InfoMessage(value.ToString & "% 할인적용됨", True) = eMsg.할인성공
            Else
                ErrorMessage = eMsg.할인율입력에러
                Exit Sub
            End If
        End If
        F단가수량변경(mDT.Rows(mDT.Rows.Count - 1)("BCode"))
    End Sub

    ''' <summary>
    ''' The merge path and the PRX(5068) path always return True. A new row returns whatever F단가수량변경
    ''' returns, which is False when the user excludes a negative row. Modifiedrowkey tells the
    ''' caller which row changed.
    ''' </summary>
    Friend Function F판매전표_품목추가(ByVal Itemrow As DataRow, ByVal Ea As Decimal, Optional ByVal EaHap As Boolean = False, Optional ByVal 단가 As String = "") As Boolean
        ' When PRX(5068) holds, no row is created. Ea is added to the row whose key Modifiedrowkey
        ' holds at that moment.
        If PRX(5068) Then
            IncEa(Me.Modifiedrowkey, Ea)
            Return True
        End If
        dblTempEa = Ea
        If EaHap Then '같은 상품이 있으면 수량 합산한다.
            ' Compares the slip's itName with the item's itemName, doubling single quotes so a
            ' name containing an apostrophe stays a valid Select filter. Only the first match is
            ' merged.
            Dim foundrow() As DataRow = mDT.Select("itName='" & Itemrow("itemName").ToString.Replace("'", "''") & "'")
            If foundrow.GetLength(0) > 0 Then
                mModifiedRowkey = foundrow(0)("Bcode")
                ' A negative Ea always steps down by exactly one, whatever its size. Ea > 1 adds
                ' the full Ea. Any Ea from 0 to 1 adds one.
                If Ea < 0 Then
                    DecEa(Me.Modifiedrowkey)
                Else
                    If Ea > 1 Then
                        IncEa(Me.Modifiedrowkey, Ea)
                    Else
                        IncEa(Me.Modifiedrowkey, 0)
                    End If
                End If
                Return True
            End If
        End If

        mModifiedRowkey = -1  '-행을 추가하면 음수를 던진다.. 
        ' A non-empty 단가 string overrides the customer price lookup. Otherwise the price comes
        ' from the customer's BCode and the item's Bcode.
        If 단가 <> "" Then
            NormalEa = CDec(drVAL(단가, True))
        Else
            NormalEa = F단가판독_기본_생산처기준(Ptr("BCode"), Itemrow("Bcode"))
        End If

        Return Me.F행추가(Itemrow, False)
    End Function
    Friend ReadOnly Property Modifiedrowkey() As Integer
        Get
            Return mModifiedRowkey
        End Get
    End Property

    ''' <summary>
    ''' Appends a row with qty 1 and Gum set to the given amount. It skips F단가수량변경, so gongeup and
    ''' Vat are not written. Bcode comes from the auto-increment key, and only CalcDatas runs
    ''' afterwards.
    ''' </summary>
    Public Function F판매전표_부가세추가Table(ByVal 부가세 As Decimal) As Boolean '박스나 부가세가 하나라도 사용될때 사용하는 부가세 추가 모듈
        Dim Tempr As DataRow
        If PRX(5072) Then Return True
        Tempr = mDT.NewRow
        With Tempr
            .Item("itemCode") = ""
            .Item("itemName") = "부가세"
            .Item("QTY") = "1"

            .Item("purchasePrice") = ""

            ' Only one of Unit or Box is filled, following the same SetInfo.단위대신박스입수 rule as item
            ' rows.
            If Not SetInfo.단위대신박스입수 Then
                .Item("Unit") = ""
            Else
                .Item("Box") = ""
            End If

            .Item("byulmingi") = ""
            .Item("Vatsauceip") = clsSetInfo.eItemVat.부가세수동입력
            .Item("itemRate") = 96
            .Item("itIpsuRate") = Ptr("pIpsu")
            .Item(SetInfo.SawonTitleName) = SetInfo.PosName
            ' Same KindOfJunpo rule as F행추가 and BindWait2PanmeDt: 직영형 stores get 외상매출, and every
            ' other store type gets 지점외출.
            If SetInfo.PanmeType = clsSetInfo.ePanmeType.직영형 Then
                .Item("KindOfJunpo") = clsSetInfo.eKindOfJunpo.외상매출
            Else
                .Item("KindOfJunpo") = clsSetInfo.eKindOfJunpo.지점외출
            End If
            .Item("customercode") = 0
        End With

        '--------------------------------------------------------------
        Tempr.Item("metag") = 0

        Tempr.Item("gagyejunip") = Ptr("pIpsu")

        Tempr.Item("janGo") = ""
        Tempr.Item("jackyo") = SetInfo.SawonCode
        Tempr.Item("tagachulgo") = 0D
        Tempr.Item("protime") = TimeStamp()
        Tempr.Item("곡") = ""
        Tempr.Item("brand") = ""


        '----이하 필드는 수금체크되지 않은 필드(field)이다.--------------
        Tempr.Item("nabpum") = 0
        Tempr.Item("Gum") = 부가세
        Tempr.Item("jungsan") = 0   '판매전표(출고)번호
        Tempr.Item("senumber") = 1
        Tempr.Item("TaxReady") = 0

        mDT.Rows.Add(Tempr)
        CalcDatas()
        Return True
    End Function

    ''' <summary>
    ''' Expects the caller to have set NormalEa and dblTempEa. The row is added first with
    ''' descriptive columns only, because F단가수량변경 finds its row by key. Pricing then fills the
    ''' amounts using the auto-assigned Bcode of the last row.
    ''' </summary>
    Private Function F행추가(ByVal drItem As DataRow, Optional ByVal EaHap As Boolean = False) As Boolean
        If PRX(5076) Then Return True
        Dim Tempr As DataRow
        Tempr = mDT.NewRow
        With Tempr
            ' itName is built from the item's itemCode, with Juk appended on a new line when it is
            ' not empty. The itemCode column below receives the item's itemName.
            .Item("itName") = drItem("itemCode") & IIf(drItem("Juk") <> "", vbCrLf & drItem("Juk"), "")

            .Item("Svc") = drItem("Svc")
            .Item("purchasePrice") = drItem("bisanggargyuk")
            If SetInfo.단위대신박스입수 Then
                .Item("Box") = TRA(drItem("BoxEa"), "0.#", "", -1, -1)
            Else
                .Item("Unit") = drItem("Unit")
            End If
            .Item("byulmingi") = drItem("byulmingi")
            .Item("brand") = drItem("brand")
            .Item("itemCode") = drItem("itemName")
            .Item("itIpsuRate") = Ptr("pIpsu")
            .Item(SetInfo.SawonTitleName) = SetInfo.PosName
            If SetInfo.PanmeType = clsSetInfo.ePanmeType.직영형 Then
                .Item("KindOfJunpo") = clsSetInfo.eKindOfJunpo.외상매출
            Else
                .Item("KindOfJunpo") = clsSetInfo.eKindOfJunpo.지점외출
            End If
        End With

        Tempr.Item("customercode") = 0
        Tempr.Item("metag") = 0

        Tempr.Item("gagyejunip") = Ptr("pIpsu")

        Tempr.Item("janGo") = ""
        Tempr.Item("jackyo") = SetInfo.SawonCode
        Tempr.Item("tagachulgo") = 0D
        Tempr.Item("protime") = TimeStamp()
        Tempr.Item("Vatsauceip") = drItem("Vatsauceip")
        Tempr.Item("itemRate") = drItem("sawonapgo")

        mDT.Rows.Add(Tempr)
        ' False here means either that the user chose exclusion in the dialog, which already
        ' deleted this new row, or that PRX(5080) held.
        Return F단가수량변경(mDT.Rows(mDT.Rows.Count - 1)("BCode"))

    End Function

    ''' <summary>
    ''' Writes gongeup, Vat and Gum from clsDbDrCalcGongGaVat, plus qty from dblTempEa and Naeyuk
    ''' from NormalEa, then recalculates. For 과세 items, PanmeType1 2 or 3 uses 부가세포함가2, and 0 uses
    ''' 부가세포함가2 when SetInfo.DoVat is set, otherwise 부가세ON. Every other type, and every non-과세 item,
    ''' uses 부가세OFF.
    ''' </summary>
    Private Function F단가수량변경(ByVal BCode As Integer) As Boolean
        Dim drTemp As DataRow
        Dim Po As clsDbDrCalcGongGaVat
        ' When PRX(5080) holds, nothing is written and False returns.
        If PRX(5080) Then Return False
        drTemp = mDT.Rows.Find(BCode)

        With drTemp
            Dim vatKind As clsSetInfo.eItemVat = CType(drTemp("Vatsauceip"), clsSetInfo.eItemVat)
            If vatKind = clsSetInfo.eItemVat.과세 Then
                Select Case CByte(Ptr("PanmeType1"))
                    Case 2, 3
                        Po = New clsDbDrCalcGongGaVat(NormalEa, dblTempEa, SetInfo.VatRatio, True, clsSetInfo.eGuraeVat.부가세포함가2)
                    Case 0
                        Po = New clsDbDrCalcGongGaVat(NormalEa, dblTempEa, SetInfo.VatRatio, True, IIf(SetInfo.DoVat, clsSetInfo.eGuraeVat.부가세포함가2, clsSetInfo.eGuraeVat.부가세ON))
                    Case Else
                        Po = New clsDbDrCalcGongGaVat(NormalEa, dblTempEa, SetInfo.VatRatio, True, clsSetInfo.eGuraeVat.부가세OFF)
                End Select
            Else
                Po = New clsDbDrCalcGongGaVat(NormalEa, dblTempEa, SetInfo.VatRatio, True, clsSetInfo.eGuraeVat.부가세OFF)
            End If
            drTemp.Item("gongeup") = Po.GongGa
            drTemp.Item("Vat") = Po.Vat
            drTemp.Item("Gum") = Po.Gum
            drTemp.Item("qty") = dblTempEa
            ' Naeyuk keeps the unit price apart from the quantity written just above it.
            drTemp.Item("Naeyuk") = Me.NormalEa

            ' The dialog appears only for a negative supply value on a row whose trimmed itName
            ' ends in "가". Other negative rows stay without a prompt and are counted under the 타사
            ' totals in CalcDatas.
            If .Item("gongeup") < 0 Then
                If is_Has_부가세(drTemp) Then
                    Using frmAsk As New fmAskSaveVat
                    With frmAsk
                        .Text = "부가세 확인"
                        .pnInfo.TitleText = "부가세 확인대상"

                        .Label1.Text = drTemp("itName") _
                            & vbCrLf _
                            & drTemp("Gum") _
                            & "원" _
                            & vbCrLf _
                            & vbCrLf _
                            & "공급가액이 음수인 품목입니다." _
                            & vbCrLf _
                            & "부가세" _
                            & " 로 집계하시겠습니까?" _
                            & vbCrLf _
                            & "(제외하면 품목이 삭제됩니다.)"


                        .btOk.CaptionText = "부가세 로 집계"
                        .btCancel.CaptionText = "부가세 제외"
                        .ShowDialog()

                        If .DialogResult = DialogResult.OK Then
                            ' Keeping the row removes its trailing "가", so is_Has_부가세 is False for
                            ' it afterwards and the dialog does not return on later price or
                            ' quantity edits.
                            MunjaEul제거(drTemp)
                        Else
                            ' Excluding deletes the row and DelRow recalculates, so the early
                            ' return skips the CalcDatas below.
                            DelRow(BCode)
                            Return False
                        End If
                    End With
                    End Using
                End If
            End If

        End With
        CalcDatas()
        Return True
    End Function
    ''' <summary>
    ''' Drops the first and last characters, so "[ab]" becomes "ab". An itName shorter than two
    ''' characters makes Substring throw ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub MunjaEul제거_지점(ByVal dr As DataRow)
        dr("itName") = dr("itName").ToString.Substring(1, dr("itName").ToString.Length - 2)
    End Sub
    ''' <summary>
    ''' Drops only the last character, so "커피가" becomes "커피". An empty itName makes Substring throw.
    ''' </summary>
    Private Sub MunjaEul제거(ByVal dr As DataRow)
        dr("itName") = dr("itName").ToString.Substring(0, dr("itName").ToString.Length - 1)
    End Sub

    ''' <summary>
    ''' Same test as is_Has_부가세 but for "을". The length check makes an empty or blank itName return
    ''' False instead of throwing.
    ''' </summary>
    Private Function is_Has_Vat(ByVal dr As DataRow) As Boolean
        Dim tempER As String = "을"
        Dim vatNa As String = dr("itName").ToString.Trim
        If vatNa.Length > 0 Then
            If vatNa.Substring(vatNa.Length - 1, 1) = tempER Then Return True
        End If
        Return False
    End Function
    Private Function is_Has_부가세(ByVal dr As DataRow) As Boolean
        Dim tempER As String = "가"
        Dim vatNa As String = dr("itName").ToString.Trim
        If vatNa.Length > 0 Then
            If vatNa.Substring(vatNa.Length - 1, 1) = tempER Then Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Makes one pass over mDT and puts each row in one bucket. A negative gongeup row is 타사:
    ''' gongeup + Vat goes to 타사매출금액 and Gum to 타사입점판매금액. A row whose itemCode equals SetInfo.DcCode
    ''' is the discount row, and every other row is a normal sale. When is금액재계산only is True, row
    ''' stamping is skipped and only the totals are rebuilt.
    ''' </summary>
    Public Sub CalcDatas(Optional ByVal is금액재계산only As Boolean = False)
        Dim ix As Integer
        Dim 본지판매금액 As Decimal
        Dim 타사판매금액 As Decimal
        Dim 할인금액 As Decimal
        Dim 타사매출금액 As Decimal
        Dim 타사입점판매금액 As Decimal '소비자 판매금액
        Dim 매출총이익 As Decimal
        Dim 부가세else아닌것 As Decimal
        Dim s문서 As String = ""

        If PRX(5084) Then Exit Sub

        ' Reset before the scan, so a discount row deleted since the last pass no longer blocks
        ' quantity edits.
        isAlreadyDc = False
        dcTargetRowNo = -1

        ' With no rows the loop body never runs, and every total comes out zero.
        For ix = 0 To mDT.Rows.Count - 1
            '---------- 행에 판매코드를 일대일로 반영한다 ----------
            If Not is금액재계산only Then
                ' Restamps from Ptr on every pass, so the customer row must be set. Senumber = ix
                ' + 1 renumbers rows 1, 2, 3 in table order and closes gaps left by deletions.
                mDT.Rows(ix)("Ccode") = Ptr("Bcode")
                mDT.Rows(ix)("gagyejunip") = Ptr("pIpsu")
                mDT.Rows(ix)("metag") = 0
                mDT.Rows(ix)("Senumber") = ix + 1 '행번호를 설정한다.
            End If
            '-----------------------------------------------------
            If mDT.Rows(ix)("gongeup") < 0 Then  '타사 매출전표
                타사매출금액 += mDT.Rows(ix)("gongeup") + mDT.Rows(ix)("Vat")
                '타사 판매전표의 경우는 부가세 표기하지 않는다.
                타사입점판매금액 += mDT.Rows(ix)("Gum")


            ElseIf mDT.Rows(ix)("itemCode") = SetInfo.DcCode Then
                ' Only one discount row is tracked. If there are several, the last one scanned
                ' sets dcTargetRowNo, and 할인금액 is assigned rather than summed.
                isAlreadyDc = True
                dcTargetRowNo = mDT.Rows(ix)("Bcode")
                할인금액 = mDT.Rows(ix)("gongeup") + mDT.Rows(ix)("Vat")

            Else  '정상판매전표
                본지판매금액 += mDT.Rows(ix)("gongeup") + mDT.Rows(ix)("Vat")
                타사판매금액 += mDT.Rows(ix)("Gum")


            End If
            ' jackyo holds SetInfo.SawonCode for rows built by this class and is read back here as
            ' text.
            s문서 = mDT.Rows(ix)("jackyo")

            ' Rows whose jackyo text ends in "현" are left out of 총부가세except현.
            If drRIGHT(s문서.Trim, 1) <> "현" Then
                부가세else아닌것 += mDT.Rows(ix)("Vat")
            End If

        Next

        ' Each amount is stored as a Decimal at full precision.
        dctotal.Clear()
        dctotal.Add(CDec(본지판매금액), "총정상금액")
        dctotal.Add(CDec(매출총이익), "총점포매출액")
        dctotal.Add(CDec(부가세else아닌것), "총부가세except현")
        dctotal.Add(CDec(타사판매금액), "총타사매출수금액")
        ' 타사 amounts accumulate as negatives and are flipped here so the totals read positive. For
        ' example, one row with gongeup -9,091 and Vat -909 gives 총타사매출금액 10,000.
        dctotal.Add(CDec(타사매출금액 * (-1)), "총타사매출금액")
        dctotal.Add(CDec(타사입점판매금액 * (-1)), "총타사입점수금액")
        ' Adds normal sales to the still-negative 타사 and discount amounts: 50,000 + (-10,000) +
        ' (-5,000) = 35,000.
        dctotal.Add(CDec(본지판매금액 + 타사매출금액 + 할인금액), "") ' 본지전표구분별합계-본지매출총액
        dctotal.Add(CDec(타사판매금액 + 타사입점판매금액), "총타사매출입금")
        ' The negative discount amount is flipped, so a -5,000 discount row reports 5,000.
        dctotal.Add(CDec(할인금액 * (-1)), "총인센티브금액")
    End Sub

    ''' <summary>
    ''' Passes today's date through DTOC, together with the item's Bcode, the customer's BCode and
    ''' SetInfo.SawonCode, to POSutil.POS단가처리 and returns its result as the unit price.
    ''' </summary>
    Private Function F단가판독_기본_생산처기준(ByVal pjackyo As Integer, ByVal pitemjackyo As Integer) As Decimal

        Return POSutil.POS단가처리(DTOC(Today, False, 0), 3, pitemjackyo, pjackyo, SetInfo.SawonCode)

    End Function
    ''' <summary>
    ''' Loads an earlier slip. Source rows of kind 외상매출 or 지점외출, and of kind 본지이동 or 지본이동, become
    ''' slip rows. When is입금정보존재 is set, payment kinds become IpgumDt rows. With is반품 every quantity
    ''' and amount sign is flipped: Qty 2, gongeup 9,091 and Vat 909 give qty -2 and Naeyuk -10,000.
    ''' Unlike the other methods, this one proceeds only when PRX(5088) is True.
    ''' </summary>
    Public Sub BindILPanme2PanmeDt(ByVal ILPanmedt As DataTable, Optional ByVal is입금정보존재 As Boolean = False, Optional ByVal is반품 As Boolean = False)
        Dim Tr입금 As DataRow
        Dim Tempr As DataRow
        Dim TempPanmer As DataRow
        If Not PRX(5088) Then Exit Sub
        ' Source BCode values are copied into the unique Bcode key, so loading a row whose BCode
        ' already exists in mDT throws ConstraintException.
        For Each TempPanmer In ILPanmedt.Rows

            Tempr = mDT.NewRow
            ' A payment row is created for every source row but added only when one of the payment
            ' branches below matches.
            Tr입금 = IpgumDt.NewRow

            '-단본이동, 직영매출전표로의 입력
            If TempPanmer("KindOfJunpo") = clsSetInfo.eKindOfJunpo.외상매출 Or TempPanmer("KindOfJunpo") = clsSetInfo.eKindOfJunpo.지점외출 Then
                With Tempr
                    .Item("BCode") = TempPanmer("BCode")
                    ' Appending "" turns a DBNull Juk into an empty string before the comparison.
                    .Item("itName") = TempPanmer("itemCode") & IIf(TempPanmer("Juk") & "" <> "", vbCrLf & TempPanmer("Juk"), "")

                    .Item("Svc") = TempPanmer("Svc")

                    .Item("purchasePrice") = TempPanmer("Gagyeguib")

                    If SetInfo.단위대신박스입수 Then
                        .Item("Box") = TRA(TempPanmer("BoxEa"), "0.#", "", -1, -1)
                    Else
                        .Item("Unit") = TempPanmer("Unit")
                    End If

                    .Item("byulmingi") = TempPanmer("byulmingi")
                    .Item("brand") = TempPanmer("brand")
                    .Item("itemCode") = TempPanmer("itemName")

                    ' Both branches copy the same fields. Only KindOfJunpo differs, and it is set
                    ' from the store type rather than copied from the source.
                    If SetInfo.PanmeType = clsSetInfo.ePanmeType.직영형 Then
                        .Item("Vatsauceip") = TempPanmer("Vatsauceip")
                        .Item("itemRate") = TempPanmer("sawonapgo")
                        .Item("KindOfJunpo") = clsSetInfo.eKindOfJunpo.외상매출
                        .Item("customercode") = TempPanmer("customercode")
                        .Item("gagyejunip") = TempPanmer("gagyejunip")
                    Else
                        .Item("Vatsauceip") = TempPanmer("Vatsauceip")
                        .Item("itemRate") = TempPanmer("sawonapgo")
                        .Item("KindOfJunpo") = clsSetInfo.eKindOfJunpo.지점외출
                        .Item("customercode") = TempPanmer("customercode")
                        .Item("gagyejunip") = TempPanmer("gagyejunip")
                    End If

                End With
                '--------------------------------------------------------------
                Tempr.Item("janGo") = ""
                Tempr.Item("jackyo") = SetInfo.SawonCode
                ' tagachulgo keeps the source Senumber, because the final CalcDatas overwrites
                ' Senumber with the row position.
                Tempr.Item("tagachulgo") = TempPanmer("Senumber")
                Tempr.Item("protime") = TempPanmer("protime")

                '----이하 필드는 수금체크되지 않은 필드(field)이다.--------------
                Tempr.Item("senumber") = TempPanmer("Qty") * IIf(is반품, -1, 1)

                ' For DoCode 98 or 99, the return sign goes on Box and qty keeps its stored sign.
                ' Other DoCode values flip qty and also carry TaxReady.
                If TempPanmer("DoCode") = 98 Or TempPanmer("DoCode") = 99 Then
                    Tempr.Item("qty") = TempPanmer("Qty")
                    Tempr.Item("Box") = TempPanmer("Box") * IIf(is반품, -1, 1)
                Else
                    Tempr.Item("qty") = TempPanmer("Qty") * IIf(is반품, -1, 1)
                    Tempr.Item("TaxReady") = TempPanmer("TaxReady")
                End If
                ' Replaces the Gagyeguib value written above, so purchasePrice ends up as the
                ' source purchasePrice with the return sign.
                Tempr.Item("purchasePrice") = TempPanmer("purchasePrice") * IIf(is반품, -1, 1) '입고단가(환출단가)

                ' Here Naeyuk holds the line total gongeup + Vat, not a unit price as F단가수량변경
                ' writes it.
                Tempr.Item("Naeyuk") = (TempPanmer("gongeup") + TempPanmer("Vat")) * IIf(is반품, -1, 1)
                Tempr.Item("Gum") = NullToNum(TempPanmer("Gum")) * IIf(is반품, -1, 1)

                mDT.Rows.Add(Tempr)
            ElseIf TempPanmer("KindOfJunpo") = clsSetInfo.eKindOfJunpo.본지이동 Or TempPanmer("KindOfJunpo") = clsSetInfo.eKindOfJunpo.지본이동 Then '본지이동과 지본이동의 경우 영수증에 표기할 필요는 없으나 합산은 하여야 한다.
                With Tempr
                    .Item("BCode") = TempPanmer("BCode")
                    .Item("itName") = TempPanmer("itemCode") & IIf(TempPanmer("Juk") & "" <> "", vbCrLf & TempPanmer("Juk"), "")

                    .Item("Svc") = TempPanmer("Svc")

                    .Item("purchasePrice") = TempPanmer("Gagyeguib")

                    If SetInfo.단위대신박스입수 Then
                        .Item("Box") = TRA(TempPanmer("BoxEa"), "0.#", "", -1, -1)
                    Else
                        .Item("Unit") = TempPanmer("Unit")
                    End If

                    .Item("byulmingi") = TempPanmer("byulmingi")
                    .Item("brand") = TempPanmer("brand")
                    .Item("itemCode") = TempPanmer("itemName")
                    .Item("Vatsauceip") = TempPanmer("Vatsauceip")
                    .Item("itemRate") = TempPanmer("sawonapgo")
                    .Item("KindOfJunpo") = TempPanmer("KindOfJunpo")
                    .Item("customercode") = TempPanmer("customercode")
                    .Item("gagyejunip") = TempPanmer("gagyejunip")

                End With
                '--------------------------------------------------------------
                Tempr.Item("janGo") = ""
                Tempr.Item("jackyo") = SetInfo.SawonCode
                Tempr.Item("tagachulgo") = TempPanmer("Senumber")
                Tempr.Item("protime") = TempPanmer("protime")

                '----이하 필드는 수금체크되지 않은 필드(field)이다.--------------
                Tempr.Item("senumber") = TempPanmer("Qty") * IIf(is반품, -1, 1)

                If TempPanmer("DoCode") = 98 Or TempPanmer("DoCode") = 99 Then
                    Tempr.Item("qty") = TempPanmer("Qty")
                    Tempr.Item("Box") = TempPanmer("Box") * IIf(is반품, -1, 1)
                Else
                    Tempr.Item("qty") = TempPanmer("Qty") * IIf(is반품, -1, 1)
                    Tempr.Item("TaxReady") = TempPanmer("TaxReady")
                End If


                Tempr.Item("purchasePrice") = TempPanmer("purchasePrice") * IIf(is반품, -1, 1) '입고단가(환출단가)

                Tempr.Item("Naeyuk") = (TempPanmer("gongeup") + TempPanmer("Vat")) * IIf(is반품, -1, 1)

                mDT.Rows.Add(Tempr)
            ElseIf is입금정보존재 Then '외상매출전표가 아닌 것은 -수금처리된 것이다.
                ' Every payment row takes 입금액 = gongeup + Vat with the return sign. Only the
                ' label, 연결번호 and KindOfJunpo text differ between branches.
                If (TempPanmer("KindOfJunpo") = clsSetInfo.eKindOfJunpo.현금입금 Or TempPanmer("KindOfJunpo") = clsSetInfo.eKindOfJunpo.지점수금) And is입금정보존재 Then '3현금 or 누적금
                    Tr입금("본지입금") = "본지현금"
                    Tr입금("연결번호") = 0
                    Tr입금("입금액") = (TempPanmer("gongeup") + TempPanmer("Vat")) * IIf(is반품, -1, 1)
                    Tr입금("PosType") = ""
                    Tr입금("카드코드") = ""
                    Tr입금("할인율") = ""
                    Tr입금("입금일자") = ""
                    Tr입금("CardBalsong") = ""
                    Tr입금("KindOfJunpo") = "1291"
                    IpgumDt.Rows.Add(Tr입금)

                ElseIf TempPanmer("KindOfJunpo") = clsSetInfo.eKindOfJunpo.대체입금 And NullToNum(TempPanmer("PosType")) = 12 Then
                    ' 대체입금 with PosType 12 becomes 기타입금 and with 33 becomes 상품권입금, both linked
                    ' through jacode. Any other PosType adds no payment row.
                    Tr입금("본지입금") = "기타입금"
                    Tr입금("연결번호") = TempPanmer("jacode")

                    Tr입금("입금액") = (TempPanmer("gongeup") + TempPanmer("Vat")) * IIf(is반품, -1, 1)
                    Tr입금("PosType") = ""
                    Tr입금("카드코드") = ""
                    Tr입금("할인율") = ""
                    Tr입금("입금일자") = ""
                    Tr입금("KindOfJunpo") = "1293"
                    IpgumDt.Rows.Add(Tr입금)

                ElseIf TempPanmer("KindOfJunpo") = clsSetInfo.eKindOfJunpo.대체입금 And NullToNum(TempPanmer("PosType")) = 33 Then
                    Tr입금("본지입금") = "상품권입금"
                    Tr입금("연결번호") = TempPanmer("jacode")

                    Tr입금("입금액") = (TempPanmer("gongeup") + TempPanmer("Vat")) * IIf(is반품, -1, 1)
                    Tr입금("PosType") = ""
                    Tr입금("카드코드") = ""
                    Tr입금("할인율") = ""
                    Tr입금("입금일자") = ""
                    Tr입금("KindOfJunpo") = "1293"
                    IpgumDt.Rows.Add(Tr입금)
                End If
            End If
        Next

        ' A single recalculation after the loop stamps, renumbers and totals every loaded row.
        Me.CalcDatas()

    End Sub

    ''' <summary>
    ''' Restores a held slip. A positive gongeup with SetInfo.DoVat off and panmeType1 2 or 3 is
    ''' recomputed through ILUTIL.make금액부가세. Other types in that case get Gum = pprice × qty. Every
    ''' remaining case copies 총판매금액 into Naeyuk. Amount is set in every branch.
    ''' </summary>
    Public Sub BindWait2PanmeDt(ByVal Wdt As DataTable)
        Dim row대기자료 As DataRow
        Dim row대기 As DataRow
        Dim perItemVatzip As Integer
        Dim EA, price As Decimal
        Dim BonjiDoCode As Integer
        Dim 기본매입금액Total, 기본대체매출Total, 총판매금액 As Decimal

        If PRX(5092) Then Exit Sub

        ' Read once before the loop from xPos판매처, which DtRow판매거래처 sets, so the customer must be
        ' chosen before this call.
        Dim panmeType1 As Integer = xPos판매처("PanmeType1")

        For Each row대기 In Wdt.Rows
            row대기자료 = mDT.NewRow

            If SetInfo.PanmeType = clsSetInfo.ePanmeType.직영형 Then
                row대기자료.Item("KindOfJunpo") = clsSetInfo.eKindOfJunpo.외상매출
            Else
                row대기자료.Item("KindOfJunpo") = clsSetInfo.eKindOfJunpo.지점외출
            End If
            BonjiDoCode = row대기("customercode")

            perItemVatzip = row대기("Docode")
            EA = row대기("qty")
            price = row대기("pprice")
            기본대체매출Total = row대기("기본대체매출Total")
            기본매입금액Total = row대기("기본매입금액Total")
            총판매금액 = row대기("총판매금액")

            row대기자료.Item("BCode") = row대기("BCode")
            row대기자료.Item("itName") = row대기("ccode") & IIf(row대기("Juk") <> "", vbCrLf & row대기("Juk"), "")
            row대기자료.Item("Svc") = row대기("Svc")
            row대기자료.Item("purchasePrice") = row대기("purchasePrice")

            If SetInfo.단위대신박스입수 Then
                row대기자료.Item("Box") = TRA(row대기("BoxEa"), "0.#", "", -1, -1)
            Else
                row대기자료.Item("Unit") = row대기("Unit")
            End If

            row대기자료.Item("byulmingi") = row대기("byulmingi")
            row대기자료.Item("brand") = row대기("bName")

            row대기자료.Item("itemCode") = row대기("itemName")
            row대기자료.Item("Vatsauceip") = row대기("Vatsauceip")
            row대기자료.Item("itemRate") = row대기("sawonapgo")

            ' Gum and protime start at 0. Only the branch for other panmeType1 values replaces
            ' Gum.
            row대기자료.Item("Gum") = 0
            row대기자료.Item("protime") = 0
            row대기자료.Item("janGo") = ""
            row대기자료.Item("jackyo") = SetInfo.SawonCode
            ' ipgojungbo goes into both tagachulgo and senumber. The final CalcDatas replaces
            ' Senumber with the row position.
            row대기자료.Item("tagachulgo") = row대기("ipgojungbo")
            row대기자료.Item("customercode") = row대기("customercode")
            row대기자료.Item("gagyejunip") = row대기("gagyejunip")
            row대기자료.Item("qty") = row대기("qty")
            row대기자료.Item("senumber") = row대기("ipgojungbo")

            If row대기("gongeup") > 0 Then
                If SetInfo.DoVat = False Then


                    If panmeType1 = 2 Or panmeType1 = 3 Then
                        ' The three local totals are then written out: 총판매금액 to Naeyuk,
                        ' 기본대체매출Total to Vat, and 기본매입금액Total to gongeup. Amount is gongeup plus
                        ' Naeyuk.
                        ILUTIL.make금액부가세(BonjiDoCode, EA, price, 기본대체매출Total, 기본매입금액Total, 총판매금액, panmeType1, perItemVatzip, False, False, True, 0, False)
                        row대기자료.Item("Naeyuk") = 총판매금액  '수금대상금액
                        row대기자료.Item("Vat") = 기본대체매출Total   '부가세
                        row대기자료.Item("gongeup") = 기본매입금액Total

                        row대기자료.Item("Amount") = 기본매입금액Total + 총판매금액 '금액합계(금액+수금대상금액)

                    Else
                        ' Example: pprice 1,500 and qty 4 give Gum 6,000. Amount comes from the
                        ' held row's 총EA가격 + 총판매금액.
                        row대기자료.Item("Gum") = row대기("pprice") * row대기("qty")
                        row대기자료.Item("Amount") = row대기("총EA가격") + row대기("총판매금액")
                    End If

                Else
                    row대기자료.Item("Naeyuk") = row대기("총판매금액")
                    row대기자료.Item("Amount") = row대기("총EA가격") + row대기("총판매금액")
                End If
            Else
                row대기자료.Item("Naeyuk") = row대기("총판매금액")
                row대기자료.Item("Amount") = row대기("총EA가격") + row대기("총판매금액")
            End If

            mDT.Rows.Add(row대기자료)
        Next

        Me.CalcDatas()

    End Sub

    ''' <summary>
    ''' Columns are built only when PRX(5100) holds. Bcode is an auto-increment Int32 starting at 0
    ''' in steps of 1 and becomes the primary key. That key is what makes Rows.Find work throughout
    ''' the class; without it, Find throws MissingPrimaryKeyException.
    ''' </summary>
    Private Sub CreatePanmeTable()
        If PRX(5100) Then
            Dim colPrimaryKey As New DataColumn
            With colPrimaryKey
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "Bcode"
                .AllowDBNull = False
                .Unique = True
                .AutoIncrement = True
                .AutoIncrementSeed = 0
                .AutoIncrementStep = 1
            End With
            mDT.Columns.Add(colPrimaryKey)
            Dim itName As New DataColumn
            With itName
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "itName"
            End With
            mDT.Columns.Add(itName)

            Dim itemCode As New DataColumn
            With itemCode
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "itemCode"
            End With
            mDT.Columns.Add(itemCode)

            Dim brand As New DataColumn
            With brand
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "brand"
            End With
            mDT.Columns.Add(brand)

            Dim byulmingi As New DataColumn
            With byulmingi
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "byulmingi"
            End With
            mDT.Columns.Add(byulmingi)

            Dim Svc As New DataColumn
            With Svc
                .DataType = System.Type.GetType("System.Decimal")
                .ColumnName = "Svc"
            End With
            mDT.Columns.Add(Svc)

            Dim purchasePrice As New DataColumn
            With purchasePrice
                .DataType = System.Type.GetType("System.Decimal")
                .ColumnName = "purchasePrice"
            End With
            mDT.Columns.Add(purchasePrice)

            Dim Naeyuk As New DataColumn
            With Naeyuk
                .DataType = System.Type.GetType("System.Decimal")
                .ColumnName = "Naeyuk"
            End With
            mDT.Columns.Add(Naeyuk)

            Dim Hall As New DataColumn
            With Hall
                .DataType = System.Type.GetType("System.String")
                ' The column name is taken from SetInfo.SawonTitleName at construction. F행추가 and
                ' F판매전표_부가세추가Table write to SetInfo.SawonTitleName again, so both must resolve to
                ' the same name or DataRow.Item throws ArgumentException.
                .ColumnName = SetInfo.SawonTitleName
            End With
            mDT.Columns.Add(Hall)

            Dim Unit As New DataColumn
            With Unit
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "Unit"
            End With
            mDT.Columns.Add(Unit)

            Dim box As New DataColumn
            With box
                .DataType = System.Type.GetType("System.Decimal")
                .ColumnName = "Box"
            End With
            mDT.Columns.Add(box)

            Dim qty As New DataColumn
            With qty
                .DataType = System.Type.GetType("System.Decimal")
                .ColumnName = "qty"
            End With
            mDT.Columns.Add(qty)

            Dim gongeup As New DataColumn
            With gongeup
                .DataType = System.Type.GetType("System.Decimal")
                .ColumnName = "gongeup"
            End With
            mDT.Columns.Add(gongeup)

            Dim Vat As New DataColumn
            With Vat
                .DataType = System.Type.GetType("System.Decimal")
                .ColumnName = "Vat"
            End With
            mDT.Columns.Add(Vat)

            Dim Gum As New DataColumn
            With Gum
                .DataType = System.Type.GetType("System.Decimal")
                .ColumnName = "Gum"
            End With
            mDT.Columns.Add(Gum)

            Dim cusCode As New DataColumn
            With cusCode
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "Ccode"
            End With
            mDT.Columns.Add(cusCode)

            Dim nabpum As New DataColumn
            With nabpum
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "nabpum"
            End With
            mDT.Columns.Add(nabpum)

            Dim sen As New DataColumn
            With sen
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "Senumber"
            End With
            mDT.Columns.Add(sen)

            Dim jangGo As New DataColumn
            With jangGo
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "janGo"
            End With
            mDT.Columns.Add(jangGo)

            Dim jackyu As New DataColumn
            With jackyu
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "jackyo"
            End With
            mDT.Columns.Add(jackyu)

            Dim gac As New DataColumn
            With gac
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "곡"
            End With
            mDT.Columns.Add(gac)

            Dim pps As New DataColumn
            With pps
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "protime"
            End With
            mDT.Columns.Add(pps)

            Dim gs As New DataColumn
            With gs
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "gagyejunip"
            End With
            mDT.Columns.Add(gs)

            Dim Tr As New DataColumn
            With Tr
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "tagachulgo"
            End With
            mDT.Columns.Add(Tr)

            Dim KindOfJunpoinPanme As New DataColumn
            With KindOfJunpoinPanme
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "KindOfJunpo"
            End With
            mDT.Columns.Add(KindOfJunpoinPanme)

            Dim itemRate As New DataColumn
            With itemRate
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "itemRate"
            End With
            mDT.Columns.Add(itemRate)

            Dim Vatsauceip As New DataColumn
            With Vatsauceip
                ' Int16 column, so any enum value stored in Vatsauceip must fit a 16-bit range.
                .DataType = System.Type.GetType("System.Int16")
                .ColumnName = "Vatsauceip"
            End With
            mDT.Columns.Add(Vatsauceip)

            Dim taxready As New DataColumn
            With taxready
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "TaxReady"
            End With
            mDT.Columns.Add(taxready)

            Dim customercode As New DataColumn
            With customercode
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "customercode"
            End With
            mDT.Columns.Add(customercode)

            Dim jungsan As New DataColumn
            With jungsan
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "jungsan"
            End With
            mDT.Columns.Add(jungsan)

            Dim metag As New DataColumn
            With metag
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "metag"
            End With
            mDT.Columns.Add(metag)

            Dim amount As New DataColumn
            With amount
                .DataType = System.Type.GetType("System.Decimal")
                .ColumnName = "Amount"
            End With
            mDT.Columns.Add(amount)
            ' Set after all columns exist.
            mDT.PrimaryKey = New DataColumn() {mDT.Columns("Bcode")}
        End If
    End Sub

    ''' <summary>
    ''' Built only when PRX(5096) holds. Tno is an auto-increment key from 0. KindOfJunpo is a
    ''' String column here, unlike the Int32 column in the slip table, so BindILPanme2PanmeDt writes
    ''' its kind codes as text.
    ''' </summary>
    Private Sub CreateIpgumTable()
        If PRX(5096) Then
            Dim colPrimaryKey As New DataColumn
            With colPrimaryKey
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "Tno"
                .AllowDBNull = False
                .Unique = True
                .AutoIncrement = True
                .AutoIncrementSeed = 0
                .AutoIncrementStep = 1
            End With
            IpgumDt.Columns.Add(colPrimaryKey)

            Dim col본지입금 As New DataColumn
            With col본지입금
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "본지입금"
            End With
            IpgumDt.Columns.Add(col본지입금)

            Dim connectjunpo As New DataColumn
            With connectjunpo
                .DataType = System.Type.GetType("System.Int32")
                .ColumnName = "연결번호" '판매전표번호
            End With
            IpgumDt.Columns.Add(connectjunpo)

            Dim 입금액 As New DataColumn
            With 입금액
                .DataType = System.Type.GetType("System.Decimal")
                .ColumnName = "입금액"
            End With
            IpgumDt.Columns.Add(입금액)

            Dim PosType As New DataColumn
            With PosType
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "PosType"
            End With

            IpgumDt.Columns.Add(PosType)

            Dim CardCode As New DataColumn
            With CardCode
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "카드코드" '카드코드
            End With
            IpgumDt.Columns.Add(CardCode)

            Dim CardProfitRatio As New DataColumn
            With CardProfitRatio
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "할인율"
            End With
            IpgumDt.Columns.Add(CardProfitRatio)

            Dim InputTime As New DataColumn
            With InputTime
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "입금일자"
            End With

            IpgumDt.Columns.Add(InputTime)

            Dim KindOfJunpo As New DataColumn
            With KindOfJunpo
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "KindOfJunpo"
            End With
            IpgumDt.Columns.Add(KindOfJunpo)

            Dim CardBalsong As New DataColumn
            With CardBalsong
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "CardBalsong"
            End With
            IpgumDt.Columns.Add(CardBalsong)

            IpgumDt.PrimaryKey = New DataColumn() {IpgumDt.Columns("Tno")}
        End If
    End Sub
End Class
