''' <summary>
''' Converts counts of each banknote and coin into cash amounts. Each NumX setter stores the
''' count and at once recomputes the matching GumX amount as face value times count, so every
''' amount always matches the last count set, and any denomination never set stays zero.
''' </summary>
Public Class clsCashCalcurator
    Private m_gum10 As Decimal
    Private m_gum50 As Decimal
    Private m_gum100 As Decimal
    Private m_gum500 As Decimal
    Private m_gum1000 As Decimal
    Private m_gum5000 As Decimal
    Private m_gum10000 As Decimal
    Private m_gum50000 As Decimal
    Private m_gum100000 As Decimal
    Private m_gumTotal As Decimal

    ''' <summary>
    ''' The counts are written by the setters, but only the amounts can be read back.
    ''' </summary>
    Private m_num10 As Integer
    Private m_num50 As Integer
    Private m_num100 As Integer
    Private m_num500 As Integer
    Private m_num1000 As Integer
    Private m_num5000 As Integer
    Private m_num10000 As Integer
    Private m_num50000 As Integer
    Private m_num100000 As Integer

    Public ReadOnly Property Gum10() As Decimal
        Get
            Gum10 = m_gum10
        End Get
    End Property

    Public ReadOnly Property Gum50() As Decimal
        Get
            Gum50 = m_gum50
        End Get
    End Property

    Public ReadOnly Property Gum100() As Decimal
        Get
            Gum100 = m_gum100
        End Get
    End Property

    Public ReadOnly Property Gum500() As Decimal
        Get
            Gum500 = m_gum500
        End Get
    End Property

    Public ReadOnly Property Gum1000() As Decimal
        Get
            Gum1000 = m_gum1000
        End Get
    End Property

    Public ReadOnly Property Gum5000() As Decimal
        Get
            Gum5000 = m_gum5000
        End Get
    End Property

    Public ReadOnly Property Gum10000() As Decimal
        Get
            Gum10000 = m_gum10000
        End Get
    End Property

    Public ReadOnly Property Gum50000() As Decimal
        Get
            Gum50000 = m_gum50000
        End Get
    End Property

    Public ReadOnly Property Gum100000() As Decimal
        Get
            Gum100000 = m_gum100000
        End Get
    End Property

    Public ReadOnly Property GumTotal() As Decimal
        Get
            ' The total is recomputed from the nine amounts on every read, so it reflects
            ' every setter called so far; for example Num1000 = 3 and Num500 = 2 give 3000 +
            ' 1000 = 4000.
            GumTotal = m_gum10 + m_gum50 + m_gum100 + m_gum500 + m_gum1000 + m_gum5000 + m_gum10000 + m_gum50000 + m_gum100000
        End Get
    End Property

    Public WriteOnly Property Num10() As Integer
        Set(ByVal Value As Integer)
            m_num10 = Value
            ' The Decimal literal makes the product Decimal, so the Integer count is widened
            ' before multiplying and cannot overflow Integer; negative counts are accepted and
            ' give negative amounts.
            m_gum10 = 10D * m_num10
        End Set
    End Property
    Public WriteOnly Property Num50() As Integer
        Set(ByVal Value As Integer)
            m_num50 = Value
            m_gum50 = 50D * m_num50
        End Set
    End Property
    Public WriteOnly Property Num100() As Integer
        Set(ByVal Value As Integer)
            m_num100 = Value
            m_gum100 = 100D * m_num100
        End Set
    End Property
    Public WriteOnly Property Num500() As Integer
        Set(ByVal Value As Integer)
            m_num500 = Value
            m_gum500 = 500D * m_num500
        End Set
    End Property
    Public WriteOnly Property Num1000() As Integer
        Set(ByVal Value As Integer)
            m_num1000 = Value
            m_gum1000 = 1000D * m_num1000
        End Set
    End Property
    Public WriteOnly Property Num5000() As Integer
        Set(ByVal Value As Integer)
            m_num5000 = Value
            m_gum5000 = 5000D * m_num5000
        End Set
    End Property
    Public WriteOnly Property Num10000() As Integer
        Set(ByVal Value As Integer)
            m_num10000 = Value
            m_gum10000 = 10000D * m_num10000
        End Set
    End Property
    Public WriteOnly Property Num50000() As Integer
        Set(ByVal Value As Integer)
            m_num50000 = Value
            m_gum50000 = 50000D * m_num50000
        End Set
    End Property
    Public WriteOnly Property Num100000() As Integer
        Set(ByVal Value As Integer)
            m_num100000 = Value
            m_gum100000 = 100000D * m_num100000
        End Set
    End Property
End Class

''' <summary>
''' Prints delivery-request slips from the order rows in the DataTable, together with the
''' sender, receiver, memo and delivery-refund settings held in SetInfo.
''' </summary>
Public Class clsDeliveryPrt
    ''' <summary>
    ''' Row 0 supplies the order taker, delivery number and scheduled date for every copy, so
    ''' the table must hold at least one row; every row is scanned for item lines.
    ''' </summary>
    Private m_dt As DataTable
    Sub New(ByVal dt As DataTable)
        m_dt = dt
    End Sub
    Sub PrintDelivary2MiniPrt()
        ' An empty port setting turns printing off entirely, and the method returns before any
        ' printer object is created.
        If SetInfo.PrtPort = "" Then Exit Sub
        Dim i As Integer
        Dim pri As String
        Dim j As Integer
        Dim gum As Decimal
        Dim bHeader As Boolean
        Dim iPrtCnt As Integer
        Dim pd As New clsMiniPrinter
        If pd.OpenPrt = True Then
            pd.InitPrt()
            pd.DoubleHeightWidthSize()
        End If

        iPrtCnt = 0 : j = 0 : i = 0
        pri = "" : gum = 0

        ' With DVPrintKEEP the loop runs twice. The second copy (j = 1) adds the customer
        ' label under the title and a notes heading with blank space before the signature
        ' line.
        If SetInfo.DVPrintKEEP = True Then
            iPrtCnt = 2
        Else
            iPrtCnt = 1
        End If
        For j = 0 To iPrtCnt - 1
            pd.PrintLine_Center("배  달  의  뢰  서", clsMiniPrinter.FontSize.DoubleWIdthHeightSize)
            If j = 1 Then
                pd.PrintLine_Center("(거래처용)", clsMiniPrinter.FontSize.NormalSize)
            End If
            pd.LineFeeds(1)
            pd.Print("담당자 : " & m_dt.Rows(0)("수주자"), 13, 0)
            pd.PrintLine("수주일자 : " & config.x가상시계.ToString, 27, 1)
            pd.PrintHLine()
            pd.PrintLine("[ 보내는곳 ]")
            pd.DoubleWidthSize()
            pd.PrintLine(SetInfo.ToCompanyD)
            pd.NormalSize()
            pd.PrintLine("주소 : " & SetInfo.ToJusoD)
            If SetInfo.ToJuso2D.Trim <> "" Then pd.PrintLine("주소 : " & SetInfo.ToJuso2D)
            pd.PrintLine("전화 : " & SetInfo.ToTelD)
            pd.PrintHLine()
            pd.PrintLine("[ 받는곳 ]")
            pd.DoubleWidthSize()
            pd.PrintLine(SetInfo.companyD)
            pd.NormalSize()
            pd.PrintLine("주소 : " & SetInfo.JusoD)
            pd.PrintLine("전화 : " & SetInfo.telD)
            ' The item section is built only when detail, list or total output is enabled; one
            ' pass over the rows feeds both the chosen layout and the running total.
            If SetInfo.DVPrintDetail = True Or SetInfo.DVPrintList = True Or SetInfo.DVPrintGUM = True Then
                gum = 0
                bHeader = False
                For i = 0 To m_dt.Rows.Count - 1
                    ' Only cash-sale and credit-sale rows are printed and summed; rows of any
                    ' other kind are skipped entirely.
                    If m_dt.Rows(i)("구분") = clsDr.eKindOfJunpo.현금매출 Or _
                       m_dt.Rows(i)("구분") = clsDr.eKindOfJunpo.외상매출 Then
                        ' Builds the description from the name, then the capacity after a
                        ' space, then the unit count between "Ｘ" and "입", skipping null or
                        ' blank parts; e.g. 상품명 "A", 용량 "500ml" and 단위 "20" give "취급품명: A
                        ' 500mlＸ20입".
                        pri = "취급품명: " & m_dt.Rows(i)("상품명")
                        If IsDBNull(m_dt.Rows(i)("용량")) = False Then
                            If m_dt.Rows(i)("용량").ToString.Trim <> "" Then
                                pri += " " & m_dt.Rows(i)("용량")
                            End If
                        End If
                        If IsDBNull(m_dt.Rows(i)("단위")) = False Then
                            If m_dt.Rows(i)("단위").ToString.Trim <> "" Then
                                pri += "Ｘ" & m_dt.Rows(i)("단위") & "입"
                            End If
                        End If
                        ' Because of the ElseIf, the detail layout wins when both the detail
                        ' and list flags are set.
                        If SetInfo.DVPrintDetail = True Then
                            ' The header prints once, before the first row that passes the
                            ' kind filter.
                            If bHeader = False Then
                                bHeader = True
                                pd.PrintHLine()
                                ' The widths 15+8+6+11 add up to the 40-column line width.
                                ' Each item then prints its description on its own 40-wide
                                ' line, followed by quantity, unit price and amount in widths
                                ' 23+6+11.
                                pd.Print("품명", 15, 0)
                                pd.Print("수량", 8, 1)
                                pd.Print("단가", 6, 1)
                                pd.PrintLine("금  액", 11, 1)
                                pd.PrintHLine()
                            End If
                            pd.PrintLine(pri, 40, 0)
                            pd.Print(ModCommon.NumStr(m_dt.Rows(i)("수량")), 23, 1)
                            pd.Print(ModCommon.NumStr(m_dt.Rows(i)("단가")), 6, 1)
                            ' The amount column shows 판매가 plus 부가세, the same sum that is added
                            ' to the total.
                            pd.PrintLine(ModCommon.NumStr(m_dt.Rows(i)("판매가") + m_dt.Rows(i)("부가세")), 11, 1)
                        ElseIf SetInfo.DVPrintList = True Then
                            If bHeader = False Then
                                bHeader = True
                                pd.PrintHLine()
                                pd.Print("품  명", 34, 0)
                                pd.PrintLine("수량", 6, 1)
                                pd.PrintHLine()
                            End If
                            ' The list layout fits the description into 34 columns so the
                            ' 6-wide quantity completes a 40-column line.
                            pd.Print(pri, 34, 0)
                            pd.PrintLine(ModCommon.NumStr(m_dt.Rows(i)("수량")), 6, 1)
                        End If
                        ' The total grows for every sales row, whatever layout is chosen; e.g.
                        ' rows of 1000+100 and 2000+200 give 3300. It is printed only when
                        ' DVPrintGUM is set.
                        gum += m_dt.Rows(i)("판매가") + m_dt.Rows(i)("부가세")
                    End If
                Next i
                If SetInfo.DVPrintGUM = True Then
                    pd.PrintHLine()
                    pd.DoubleHeightSize()
                    pd.Print("합 계", 15, 0)
                    pd.PrintLine(ModCommon.NumStr(gum), 25, 1)
                    pd.NormalSize()
                End If
            End If

            ' The memo is printed as it is stored; only the test for whether it is empty trims
            ' it.
            If SetInfo.DVMemo.Trim.Length > 0 Then
                pd.PrintHLine()
                pd.PrintLine("[ 비 고 ]")
                pd.PrintLine(SetInfo.DVMemo)
            End If
            ' The block appears if any of the four fields has non-blank text. The company and
            ' phone lines test untrimmed length, so a value made only of spaces still prints
            ' its line.
            If SetInfo.DVCompany.Trim <> "" Or _
               SetInfo.DVTel.Trim <> "" Or _
               SetInfo.DVKind.Trim <> "" Or _
               SetInfo.DVCost.Trim <> "" Then
                pd.PrintHLine()
                pd.PrintLine("[ 배달환불 ]")
                If SetInfo.DVCompany.Length > 0 Then
                    pd.PrintLine("전달처: " & SetInfo.DVCompany)
                End If
                If SetInfo.DVTel.Length > 0 Then
                    pd.PrintLine("전화: " & SetInfo.DVTel)
                End If
                Dim kc As String
                kc = ""
                ' Cost and kind are joined into one double-height amount line. For example,
                ' DVCost "3000" and DVKind "K" give "3000원 (K)", and either part alone prints
                ' without the other.
                If SetInfo.DVCost.Trim <> "" Then
                    kc += SetInfo.DVCost & "원 "
                End If
                If SetInfo.DVKind.Trim <> "" Then
                    kc += "(" & SetInfo.DVKind & ")"
                End If
                If kc.Trim <> "" Then
                    pd.DoubleHeightSize()
                    pd.PrintLine("금액 : " & kc, 40, 1)
                    pd.NormalSize()
                End If
            End If
            If j = 1 Then
                pd.PrintHLine()
                pd.PrintLine("[  주의사항  ]")
                pd.LineFeeds(2)
            End If
            pd.PrintHLine()
            pd.PrintLine("수령 서명    년     월     일", 40, 1)
            ' The barcode payload is the delivery number with its hyphens removed, then the
            ' scheduled date in yyy/MM/dd format, wrapped in the printer's barcode header and
            ' tail; e.g. "12-345" becomes "12345".
            pd.PrintLine(pd.BarCodeHeader & m_dt.Rows(0)("수주배달번호").Replace("-", "") & Format(m_dt.Rows(0)("배달예정일"), "yyy/MM/dd") & pd.BarCodeTail)
            pd.LineFeeds(5)
            ' Each copy is fed and partially cut inside the loop, so every copy ends as its
            ' own slip.
            pd.CutPaperPartial()
        Next
        ' The port is closed only once, after every copy has been printed.
        pd.PrtClose()
    End Sub
End Class
