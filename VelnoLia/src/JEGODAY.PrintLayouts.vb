Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine
Partial Public Class JEGODAY
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SEQNO goes up once per grid row in every prnBF method, and none of them resets it. After
    ''' several calls it therefore holds the running row count across all of them.
    ''' </summary>
    Dim SEQNO As Integer
    Dim xxCODE, xxNAME As String
    ''' <summary>
    ''' These per-row quantity and amount fields are read by every prnBF method right after
    ''' print前周買上 and print前周経費 run for the row. No method here assigns them, so each row shows
    ''' whatever values they hold after those two calls.
    ''' </summary>
    Dim zdQBAN, zdQBX, zdQSET, zdQPAN, zdQGAN As Decimal
    Dim a1QBAN, a1QBX, a1QSET, a1QGAN As Decimal
    Dim a2QBAN, a2QBX, a3QBX, a3QGAN, a2QSLY, a3QBAN As Decimal
    Dim w2QBAN, w3QBAN, a2QMAR, a2QTAX As Decimal

    ''' <summary>
    ''' Passed as the first argument of every SUNIB.SUNIBF valuation call, along with xxCODE or
    ''' xxNAME.
    ''' </summary>
    Dim xxSUNIB As CSUNIB
    ''' <summary>
    ''' Its fpS grid is both source and target for each row. Cells are found by header text through
    ''' pos, and the existing 商品코드, 商品명 and 품번 cells are read before the computed cells are written.
    ''' </summary>
    Dim frmPRINT As frmPRINT

#Region " 윈도우 폼 디자이너에서 생성된 코드 "
#End Region

    ''' <summary>
    ''' Fills every row only when config.xxlevel is "6"; any other level leaves the grid untouched.
    ''' Each row chains the two print前周 calls, optional valuation, two quantity sums and the cell
    ''' writes, all in that order.
    ''' </summary>
    Private Sub prnBF4(ByVal CN As OleDbConnection)

        If config.xxlevel = "6" Then
            Dim I, J As Integer
            For I = 0 To frmPRINT.fpS.RowCount - 1
                SEQNO = SEQNO + 1
                print前周買上(I)

                print前周経費(I)

                ' With Option Strict Off, the cell text is converted to Integer implicitly, so a
                ' non-numeric 商品코드 cell raises an exception and ends the loop.
                J = frmPRINT.fpS.Cells(I, frmPRINT.pos("商品코드", True)).Text
                ' freAMT and reAMT are assigned only inside the valuation branch. With the box
                ' clear they are 0 for every row, so the amount columns print zero.
                Dim freAMT, reAMT, 店計金額, 分類計金額 As Decimal
                If ck재고금액평가.Checked Then
                    ' The opening quantity zdQBAN is valued with xxCODE and last argument 2. The
                    ' closing quantity zdQGAN is valued with xxNAME and last argument 1.
                    freAMT = SUNIB.SUNIBF(xxSUNIB, J, xxCODE, zdQBAN, 2)
                    reAMT = SUNIB.SUNIBF(xxSUNIB, J, xxNAME, zdQGAN, 1)
                End If
                分類計金額 = a2QBAN + w2QBAN + w3QBAN + a3QBAN
                店計金額 = a2QBX + a2QSLY + a3QBX + a3QGAN

                ' The two sums above are quantities. For example, a2QBAN 10, w2QBAN 2, w3QBAN 3
                ' and a3QBAN 5 give 分類計金額 20. 店計金額 adds a2QBX, a2QSLY, a3QBX and a3QGAN the same
                ' way.
                If ck관리코드출력.Checked Then
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("商品番号", True)).Text = frmPRINT.fpS.Cells(I, frmPRINT.pos("품번", True)).Text
                Else
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("商品名", True)).Text = util.drSTR(frmPRINT.fpS.Cells(I, frmPRINT.pos("商品명", True)).Text, 7)
                End If
                frmPRINT.fpS.Cells(I, frmPRINT.pos("前月在庫 期初", True)).Text = util.TRA(zdQBAN, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("前月在庫 期初金額", True)).Text = util.TRG(freAMT, config.xxPICGUM)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("本月買上 納品", True)).Text = util.TRA(分類計金額, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("本月買上 仕入金額", True)).Text = util.TRG(a1QBX + a1QGAN, config.xxPICGUM)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("本月買上 返品", True)).Text = util.TRA(店計金額, config.xxPICEA)

                ' A zero 店計金額 forces the 返品金額 cell to zero. Otherwise the cell gets the opening
                ' amount plus a1QBX and a1QGAN less the closing amount; for example, 1000 + 300 +
                ' 200 − 900 = 600.
                If 店計金額 = 0 Then
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("本月買上 返品金額", True)).Text = util.TRG(0, config.xxPICGUM)
                Else
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("本月買上 返品金額", True)).Text = util.TRG((freAMT + a1QBX + a1QGAN) - reAMT, config.xxPICGUM)
                End If
                frmPRINT.fpS.Cells(I, frmPRINT.pos("当月在庫  当月在庫", True)).Text = util.TRA(zdQGAN, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("当月在庫  当月在庫金額", True)).Text = util.TRG(reAMT, config.xxPICGUM)
                ' The zero is written as plain text rather than through util.TRG, so it does not
                ' get the config.xxPICGUM format.
                If ck재고금액평가.Checked = False Then
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("在庫金額", True)).Text = "0"
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("売上金額", True)).Text = "0"

                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Runs only when config.xxlevel is not "6", because the "6" branch is empty. There is no
    ''' valuation: every quantity and amount cell comes straight from the fields, and some amounts
    ''' are pair sums such as a1QBX + a1QSET and a1QBAN + a1QGAN.
    ''' </summary>
    Private Sub prnBF사업자회계(ByVal CN As OleDbConnection)

        If config.xxlevel = "6" Then
        Else
            Dim I As Integer
            For I = 0 To frmPRINT.fpS.RowCount - 1
                SEQNO = SEQNO + 1
                print前周買上(I)

                print前周経費(I)

                If ck관리코드출력.Checked Then
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("商品番号", True)).Text = frmPRINT.fpS.Cells(I, frmPRINT.pos("품번", True)).Text
                Else
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("商品名", True)).Text = util.drSTR(frmPRINT.fpS.Cells(I, frmPRINT.pos("商品명", True)).Text, 7)
                End If

                frmPRINT.fpS.Cells(I, frmPRINT.pos("前月在庫  当月在庫", True)).Text = util.TRA(a2QBAN, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("前月在庫  当月在庫金額", True)).Text = util.TRG(a1QBX + a1QSET, config.xxPICGUM)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("本月売上個数", True)).Text = util.TRA(a2QBX, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("売上金額", True)).Text = util.TRG(a1QSET, config.xxPICGUM)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("本月返品個数", True)).Text = util.TRA(a2QSLY, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("返品金額", True)).Text = util.TRG(a1QBAN + a1QGAN, config.xxPICGUM)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("上代個数", True)).Text = util.TRA(a3QBAN, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("上代金額", True)).Text = util.TRG(a1QGAN, config.xxPICGUM)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("当月在庫  当月在庫", True)).Text = util.TRA(zdQGAN, config.xxPICEA)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Uses the same valuation and quantity sums as prnBF4 but runs only when config.xxlevel is not
    ''' "6". It writes fewer columns and only the closing amount.
    ''' </summary>
    Private Sub prnBF사업자(ByVal CN As OleDbConnection)
        If config.xxlevel = "6" Then
        Else
            Dim I, J As Integer
            For I = 0 To frmPRINT.fpS.RowCount - 1
                SEQNO = SEQNO + 1
                print前周買上(I)

                print前周経費(I)

                J = frmPRINT.fpS.Cells(I, frmPRINT.pos("商品코드", True)).Text
                Dim freAMT, reAMT, 店計金額, 分類計金額 As Decimal
                If ck재고금액평가.Checked Then
                    freAMT = SUNIB.SUNIBF(xxSUNIB, J, xxCODE, zdQBAN, 2)
                    reAMT = SUNIB.SUNIBF(xxSUNIB, J, xxNAME, zdQGAN, 1)
                End If
                分類計金額 = a2QBAN + w2QBAN + w3QBAN + a3QBAN
                店計金額 = a2QBX + a2QSLY + a3QBX + a3QGAN

                If ck관리코드출력.Checked Then
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("商品番号", True)).Text = frmPRINT.fpS.Cells(I, frmPRINT.pos("품번", True)).Text
                Else
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("商品名", True)).Text = util.drSTR(frmPRINT.fpS.Cells(I, frmPRINT.pos("商品명", True)).Text, 7)
                End If
                ' 前月在庫 預金 is always written as zero, formatted with config.xxPICPR.
                frmPRINT.fpS.Cells(I, frmPRINT.pos("前月在庫 預金", True)).Text = util.TRA(0, config.xxPICPR)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("前月在庫 期初", True)).Text = util.TRA(zdQBAN, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("当月", True)).Text = util.TRA(分類計金額, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("本月 売上", True)).Text = util.TRA(店計金額, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("当月在庫  当月在庫", True)).Text = util.TRA(zdQGAN, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("当月在庫  当月在庫金額", True)).Text = util.TRG(reAMT, config.xxPICGUM)
                If ck재고금액평가.Checked = False Then
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("在庫金額", True)).Text = "0"
                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs only at level "6" and writes quantities only, with no SUNIBF valuation. The 当月 返品 cell
    ''' shows a2QSLY alone, although a2QSLY is also one of the four terms in 店計金額.
    ''' </summary>
    Private Sub prnBF출력2(ByVal CN As OleDbConnection)
        If config.xxlevel = "6" Then

            Dim I, J As Integer
            For I = 0 To frmPRINT.fpS.RowCount - 1
                SEQNO = SEQNO + 1
                print前周買上(I)

                print前周経費(I)


                J = frmPRINT.fpS.Cells(I, frmPRINT.pos("商品코드", True)).Text
                Dim 店計金額, 分類計金額 As Decimal
                分類計金額 = a2QBAN + w2QBAN + w3QBAN + a3QBAN
                店計金額 = a2QBX + a2QSLY + a3QBX + a3QGAN

                If ck관리코드출력.Checked Then
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("商品番号", True)).Text = frmPRINT.fpS.Cells(I, frmPRINT.pos("품번", True)).Text
                Else
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("商品名", True)).Text = util.drSTR(frmPRINT.fpS.Cells(I, frmPRINT.pos("商品명", True)).Text, 7)
                End If
                frmPRINT.fpS.Cells(I, frmPRINT.pos("前月在庫  期初", True)).Text = util.TRA(zdQBAN, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("当月", True)).Text = util.TRA(分類計金額, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("　当月　売上", True)).Text = util.TRA(店計金額, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("期末　在庫　数量", True)).Text = util.TRA(zdQGAN, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("　当月　返品", True)).Text = util.TRA(a2QSLY, config.xxPICEA)
            Next
        End If
    End Sub


    Private Sub prnBF소비자(ByVal CN As OleDbConnection)
        If config.xxlevel = "6" Then
            Dim I As Integer
            ' Asked once before the loop, so a single answer governs every row.
            Dim 売上印字 As Boolean = MsgBox("売上金額印字 ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes
            For I = 0 To frmPRINT.fpS.RowCount - 1
                SEQNO = SEQNO + 1
                print前周買上(I)

                print前周経費(I)

                Dim J As Integer = frmPRINT.fpS.Cells(I, frmPRINT.pos("商品코드", True)).Text
                Dim 店計金額, 分類計金額 As Decimal
                分類計金額 = a2QBAN + w2QBAN + w3QBAN + a3QBAN
                店計金額 = a2QBX + a2QSLY + a3QBX + a3QGAN

                frmPRINT.fpS.Cells(I, frmPRINT.pos("単価", True)).Text = util.TRA(zdQBAN, config.xxPICEA)
                If ck관리코드출력.Checked Then
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("商品番号", True)).Text = frmPRINT.fpS.Cells(I, frmPRINT.pos("품번", True)).Text
                Else
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("商品名", True)).Text = util.drSTR(frmPRINT.fpS.Cells(I, frmPRINT.pos("商品명", True)).Text, 7)
                End If
                ' On a No answer, the 当月 仕入 and 当月売上 数量 cells keep whatever they already held.
                If 売上印字 Then
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("当月 仕入 ", True)).Text = util.TRA(分類計金額, config.xxPICEA)
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("当月売上 数量", True)).Text = util.TRA(店計金額, config.xxPICEA)
                End If
                frmPRINT.fpS.Cells(I, frmPRINT.pos("期末　実在庫 数量", True)).Text = util.TRA(zdQGAN, config.xxPICEA)

            Next
        End If
    End Sub
    ''' <summary>
    ''' Runs only when config.xxlevel is not "6". Each row's unit values G1 and g2 are taken from
    ''' cells already in the grid and multiplied into the amount columns.
    ''' </summary>
    Private Sub prnBF소비자실재고조정(ByVal CN As OleDbConnection)

        If config.xxlevel = "6" Then
        Else
            Dim I As Integer
            For I = 0 To frmPRINT.fpS.RowCount - 1
                SEQNO = SEQNO + 1
                print前周買上(I)

                print前周経費(I)

                ' Uses the cell Value rather than Text. Under Option Strict Off, a value that
                ' cannot convert to Integer raises an exception.
                Dim J As Integer = frmPRINT.fpS.Cells(I, frmPRINT.pos("商品코드", True)).Value
                Dim 店計金額, 分類計金額 As Decimal
                分類計金額 = a2QBAN + w2QBAN + w3QBAN + a3QBAN
                店計金額 = a2QBX + a2QSLY + a3QBX + a3QGAN
                Dim 期末実在庫, G1, g2, 合計数量, 比率, 在庫数量 As Decimal
                期末実在庫 = a1QBAN

                If ck관리코드출력.Checked Then
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("商品番号", True)).Text = frmPRINT.fpS.Cells(I, frmPRINT.pos("품번", True)).Text
                Else
                    frmPRINT.fpS.Cells(I, frmPRINT.pos("商品名", True)).Text = util.drSTR(frmPRINT.fpS.Cells(I, frmPRINT.pos("商品명", True)).Text, 7)
                End If
                ' Both values are read before any cell in this row is written, and drVAL gets True
                ' as its second argument each time. G1 multiplies only the 返品 差額金額 column; g2
                ' multiplies the other amounts.
                G1 = util.drVAL(frmPRINT.fpS.Cells(I, frmPRINT.pos("本月　返品 個数", True)).Text, True)
                g2 = util.drVAL(frmPRINT.fpS.Cells(I, frmPRINT.pos("本月　返品　金額", True)).Text, True)

                合計数量 = w2QBAN + w3QBAN
                ' A zero 合計数量 gives 比率 0 instead of dividing by zero. For example, a2QTAX 3 over
                ' w2QBAN 4 plus w3QBAN 2 gives 3 / 6 × 100 = 50.
                If 合計数量 <> 0 Then
                    比率 = (a2QTAX / 合計数量) * 100
                Else
                    比率 = 0
                End If
                在庫数量 = (zdQBAN + zdQBX) - (zdQSET + zdQPAN)

                ' 在庫数量 computed above is (zdQBAN + zdQBX) − (zdQSET + zdQPAN); for example, (100 +
                ' 20) − (30 + 5) = 85. It goes to 期末 実在庫 金額, and the same value times g2 goes to
                ' 増減.
                frmPRINT.fpS.Cells(I, frmPRINT.pos("単価", True)).Text = util.TRA(g2, config.xxPICPR)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("数量", True)).Text = util.TRA(合計数量, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("金額", True)).Text = util.TRA(a2QMAR, config.xxPICEA)

                ' a2QMAR appears as a quantity in 金額 and, multiplied by g2, as an amount here. For
                ' example, 4 × 150 = 600.
                frmPRINT.fpS.Cells(I, frmPRINT.pos("期末　実在庫 単価", True)).Text = util.TRG(a2QMAR * g2, config.xxPICGUM)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("期末　実在庫 金額", True)).Text = util.TRA(在庫数量, config.xxPICEA)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("増減", True)).Text = util.TRG(在庫数量 * g2, config.xxPICGUM)
                frmPRINT.fpS.Cells(I, frmPRINT.pos("差額", True)).Text = util.TRA(a2QTAX, config.xxPICEA)
                ' With a2QTAX 3 and g2 150, this cell shows 450. The 返品 差額金額 cell below uses the
                ' same a2QTAX times G1 instead.
                frmPRINT.fpS.Cells(I, frmPRINT.pos("差額　金額", True)).Text = util.TRG(a2QTAX * g2, config.xxPICGUM)
                ' 比率 is formatted with an empty format string, unlike the other columns, which use
                ' a config picture.
                frmPRINT.fpS.Cells(I, frmPRINT.pos("比率", True)).Text = util.TRA(比率, "")
                frmPRINT.fpS.Cells(I, frmPRINT.pos("返品　差額金額", True)).Text = util.TRG(a2QTAX * G1, config.xxPICGUM)
            Next
        End If
    End Sub

End Class
