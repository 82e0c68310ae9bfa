Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class Cilutil
    Inherits System.Object

    ''' <summary>
    ''' Returns at once when StrTable.Vault.CheckFlag(10284) is True, so neither the fee row nor the
    ''' two deposit rows are touched. Otherwise both parts run in order: the fee row first, then the
    ''' deposit rows.
    ''' </summary>
    Public Sub F코사마트수수료()
        If StrTable.Vault.CheckFlag(10284) = True Then Exit Sub

        Dim dbCon As OleDbConnection
        Dim dbDa As OleDbDataAdapter
        Dim dt As System.Data.DataTable
        Dim Lmsg As String, seq As Integer, amt, mA1, mA2 As Decimal
        Dim ret, I, row1, 코드1, L타입 As Integer 'daldero 필수품목

        ' VB's Or does not short-circuit, so both sides are evaluated. The fee row is rebuilt when
        ' the configured number is 0, or when the customer's supply rate is positive even if that
        ' number is not 0.
        If util.cfg숫자(StrTable.Vault.GetString(1882952), StrTable.Vault.GetString(1882974), "") = 0 Or oTio.p거래처공급률 > 0 Then
            Dim mTotal, mA3, fQty As Decimal
            Dim I코드 As Integer
            row1 = -1
            ' One pass over every sheet row does two jobs. It finds the existing fee row, and it
            ' totals the fee base from ordinary rows, meaning rows with a positive code that is in
            ' neither the required-item nor the deposit code list.
            For I = 0 To oTio.fpS.RowCount - 1
                ' With Option Strict Off, an empty cell's Nothing converts to 0. The I코드 > 0 test
                ' then leaves blank rows out of the totals.
                I코드 = oTio.fpS.Cells(I, oTio.f.pos(StrTable.Vault.GetString(1882980), True, True)).Value
                fQty = oTio.fpS.Cells(I, oTio.f.pos(StrTable.Vault.GetString(1882992), True, True)).Value
                ' If several rows carry the first required code, the last one wins, because the
                ' loop keeps going after a match. That row itself never adds to mA3, so rerunning
                ' the method does not feed the old fee back into the new one.
                If I코드 = config.x코사마트필수품목코드(0) Then
                    row1 = I
                ElseIf I코드 > 0 And Array.IndexOf(config.x코사마트필수품목코드, I코드) = -1 And Array.IndexOf(config.x코사마트보증금품목코드, I코드) = -1 Then
                    ' mTotal is summed here but is not read again in this method.
                    amt = oTio.fpS.Cells(I, oTio.f.pos(StrTable.Vault.GetString(1883000), True, True)).Value
                    mTotal = mTotal + amt
                    ' The quantity sign picks the rate. For example, amt 10000 with quantity 2 and
                    ' supply rate 0.05 adds 500. A row with negative quantity and amt -2000 at
                    ' sale rate 0.03 adds util.ABS(-2000) * 0.03.
                    If fQty > 0 Then
                        mA3 = mA3 + (amt * oTio.p거래처공급률)
                    Else
                        mA3 = mA3 + (util.ABS(amt) * oTio.p거래처판매율)
                    End If
                End If
            Next I
            ' When no fee row exists, the row that is active after GoEmptyRow(-1) becomes the
            ' target. The code therefore depends on that call leaving the new empty row active.
            If row1 = -1 Then
                Call oTio.GoEmptyRow(-1)
                row1 = oTio.fpS.ActiveRowIndex
            End If
            seq = oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883010), True, True)).Value
            oTio.mUpdate = True
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883028), True, True)).Text = config.x코사마트필수품목(0)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883036), True, True)).Text = ""
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883044), True, True)).Text = ""
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883052), True, True)).Text = util.TRA(1, config.xxPICEA, StrTable.Vault.GetString(1883060), -1, -1)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883066), True, True)).Text = ""
            ' When this configured number is 0, VAT is util.ROUND(mA3 * 0.1, 0) on the unrounded
            ' mA3. For mA3 = 500, that rounds 50.
            If util.cfg숫자(StrTable.Vault.GetString(1883076), StrTable.Vault.GetString(1883098), "") = 0 Then
                oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883104), True, True)).Text = util.TRG(util.ROUND(mA3 * 0.1, 0), config.xxPICGUM, StrTable.Vault.GetString(1883114)) '부가세
            Else
                ' mA3 is rounded only in this branch. The unit price, amount and values written
                ' below therefore differ between the two configurations, not just the VAT.
                mA3 = util.ROUND(mA3, -3)
                ' The integer that ItemUT.ItemRead returns for the first required code decides the
                ' VAT. Types 1 and 3 get zero VAT. Any other value gets 10 percent of the already
                ' rounded mA3.
                L타입 = ItemUT.ItemRead(StrTable.Vault.GetString(1883120), config.x코사마트필수품목코드(0), False, False)
                If L타입 = 1 Or L타입 = 3 Then
                    oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883130), True, True)).Text = util.TRG(0, config.xxPICGUM, StrTable.Vault.GetString(1883140)) '부가세
                Else
                    oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883146), True, True)).Text = util.TRG(util.ROUND(mA3 * 0.1, 0), config.xxPICGUM, StrTable.Vault.GetString(1883156)) '부가세
                End If
            End If
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883162), True, True)).Text = util.TRA(mA3, config.xxPICPR, StrTable.Vault.GetString(1883170), -1, -1) '단가
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883176), True, True)).Text = util.TRG(mA3, config.xxPICGUM, StrTable.Vault.GetString(1883184)) '금액
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883190), True, True)).Text = StrTable.Vault.GetString(1883198)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883204), True, True)).Text = StrTable.Vault.GetString(1883216)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883222), True, True)).Text = seq
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883240), True, True)).Text = util.StrIF((seq > 0), StrTable.Vault.GetString(1883252), StrTable.Vault.GetString(1883264))
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883274), True, True)).Text = oTio.mJunNo '전표번호
            ' The sheet order is stored as the row index row1 at the time of writing.
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883284), True, True)).Text = row1 '쉬트순서
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883300), True, True)).Text = oTio.InWorkKind
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883312), True, True)).Text = oTio.mCust
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883324), True, True)).Text = oTio.mSa
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883332), True, True)).Text = 0
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883342), True, True)).Text = config.x코사마트필수품목코드(0)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883354), True, True)).Value = 1
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883362), True, True)).Text = ""
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883372), True, True)).Value = mA3
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883386), True, True)).Value = mA3
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883396), True, True)).Value = 0
            ' All three generated rows get this same 99.
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883406), True, True)).Value = 99
            ' The row is fully written before these calls run: display, lock, full recalculation,
            ' then the sum display. Only in that order do the totals include the new fee.
            oTio.GF_DISP(row1, False, True)
            oTio.Lock쉬트(row1, row1, -1)
            oTio.SCR_SUM전체재계산()
            oTio.SumDisp(False)
            ' This cell is written again after the recalculation calls. Whatever those calls left
            ' in it is replaced by the configured required-item value.
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883418), True, True)).Text = config.x코사마트필수품목(0)
        End If

        ' The deposit part runs whether or not the fee block above ran. It uses the same
        ' ordinary-row test as the fee loop. Each ordinary code is appended with a separator
        ' string, so a code on two rows appears twice.
        Lmsg = ""
        For I = 0 To oTio.fpS.RowCount - 1
            코드1 = oTio.fpS.Cells(I, oTio.f.pos(StrTable.Vault.GetString(1883426), True, True)).Value
            If 코드1 > 0 And Array.IndexOf(config.x코사마트필수품목코드, 코드1) = -1 And Array.IndexOf(config.x코사마트보증금품목코드, 코드1) = -1 Then
                Lmsg = Lmsg & 코드1 & StrTable.Vault.GetString(1883438)
            End If
        Next
        ' With no ordinary items, the method returns here. Any deposit rows already on the sheet
        ' stay as they were.
        If Lmsg = "" Then Exit Sub
        ' util.SUBS takes Lmsg without its last character. The result is wrapped between two fixed
        ' strings to finish the query text.
        Lmsg = StrTable.Vault.GetString(1883444) & util.SUBS(Lmsg, 1, Lmsg.Length - 1) & StrTable.Vault.GetString(1883466)

        ' OleDbDataAdapter.Fill opens a closed connection itself and closes it again afterwards,
        ' so no explicit Open call is needed.
        dbCon = New OleDbConnection(config.ConnStr)
        dt = New System.Data.DataTable
        ' The query text is the fixed prefix plus the code list. That list is built only from
        ' integer codes read from the sheet.
        dbDa = New OleDbDataAdapter(StrTable.Vault.GetString(1883518) & Lmsg, dbCon)
        dbDa.Fill(dt)
        ' If the query returns no rows, neither deposit row is created.
        If dt.Rows.Count = 0 Then Exit Sub
        ' DataView.Find searches only the column set in Sort and returns -1 when nothing matches,
        ' so Sort must be set before the lookups below.
        dt.DefaultView.Sort = StrTable.Vault.GetString(1883598)
        ' This loop visits every row with a positive code. Only codes found in the query result
        ' add to mA1 and mA2, and those codes came from ordinary rows. Fee and deposit rows
        ' therefore add nothing unless they share such a code.
        For I = 0 To oTio.fpS.RowCount - 1
            amt = oTio.fpS.Cells(I, oTio.f.pos(StrTable.Vault.GetString(1883610), True, True)).Value
            코드1 = oTio.fpS.Cells(I, oTio.f.pos(StrTable.Vault.GetString(1883618), True, True)).Value
            If 코드1 > 0 Then
                ret = dt.DefaultView.Find(코드1)
                If ret > -1 Then
                    ' Each match adds the row's amount times a per-item column from the query. For
                    ' example, amt 2 with a column value of 100 adds 200 to mA1. The next line
                    ' does the same for mA2 from a second column.
                    mA1 = mA1 + (amt * dt.DefaultView(ret).Item(StrTable.Vault.GetString(1883630)))
                    mA2 = mA2 + (amt * dt.DefaultView(ret).Item(StrTable.Vault.GetString(1883642)))
                End If
            End If
        Next
        ' The first deposit row is written only when its total is nonzero. A zero total leaves any
        ' existing row as it was.
        If mA1 <> 0 Then
            row1 = -1
            For I = 0 To oTio.fpS.RowCount - 1
                코드1 = oTio.fpS.Cells(I, oTio.f.pos(StrTable.Vault.GetString(1883654), True, True)).Value
                ' As with the fee row, the last row holding the first deposit code is reused.
                If 코드1 = config.x코사마트보증금품목코드(0) Then row1 = I
            Next
            If row1 = -1 Then
                Call oTio.GoEmptyRow(-1)
                row1 = oTio.fpS.ActiveRowIndex
            End If

            seq = oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883666), True, True)).Value
            oTio.mUpdate = True
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883684), True, True)).Text = config.x코사마트보증금품목코드(0)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883692), True, True)).Text = ""
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883700), True, True)).Text = ""
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883708), True, True)).Text = util.TRA(1, config.xxPICEA, StrTable.Vault.GetString(1883716), -1, -1)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883722), True, True)).Text = ""
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883732), True, True)).Text = util.TRA(mA1, config.xxPICPR, StrTable.Vault.GetString(1883740), -1, -1) '단가
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883746), True, True)).Text = util.TRG(mA1, config.xxPICGUM, StrTable.Vault.GetString(1883754)) '금액
            ' Deposit rows always get zero VAT, whatever the configuration or item type.
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883760), True, True)).Text = util.TRG(0, config.xxPICGUM, StrTable.Vault.GetString(1883770)) '부가세
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883776), True, True)).Text = StrTable.Vault.GetString(1883784)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883790), True, True)).Text = StrTable.Vault.GetString(1883802)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883808), True, True)).Text = seq
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883826), True, True)).Text = util.StrIF((seq > 0), StrTable.Vault.GetString(1883838), StrTable.Vault.GetString(1883850))
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883860), True, True)).Text = oTio.mJunNo '전표번호
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883870), True, True)).Text = row1 '쉬트순서
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883886), True, True)).Text = oTio.InWorkKind
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883898), True, True)).Text = oTio.mCust
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883910), True, True)).Text = oTio.mSa
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883918), True, True)).Text = 0
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883928), True, True)).Text = config.x코사마트보증금품목코드(0)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883940), True, True)).Value = 1
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883948), True, True)).Text = ""
            ' The value cells hold mA1 for both unit price and amount because the quantity is 1,
            ' as on the fee row.
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883958), True, True)).Value = mA1
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883972), True, True)).Value = mA1
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883982), True, True)).Value = 0
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1883992), True, True)).Value = 99
            ' The same display, lock, recalculate and sum order as for the fee row applies here,
            ' so the totals include this deposit.
            oTio.GF_DISP(row1, False, True)
            oTio.Lock쉬트(row1, row1, -1)
            oTio.SCR_SUM전체재계산()
            oTio.SumDisp(False)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884004), True, True)).Text = config.x코사마트보증금품목(0)
        End If
        ' This block repeats the first deposit block with index 1 of both deposit arrays and the
        ' total mA2. It is also skipped when the total is zero.
        If mA2 <> 0 Then
            row1 = -1
            For I = 0 To oTio.fpS.RowCount - 1
                코드1 = oTio.fpS.Cells(I, oTio.f.pos(StrTable.Vault.GetString(1884012), True, True)).Value
                ' The last row holding the second deposit code is reused. Otherwise a new empty
                ' row is taken.
                If 코드1 = config.x코사마트보증금품목코드(1) Then row1 = I
            Next
            If row1 = -1 Then
                Call oTio.GoEmptyRow(-1)
                row1 = oTio.fpS.ActiveRowIndex
            End If
            seq = oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884024), True, True)).Value
            oTio.mUpdate = True
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884042), True, True)).Text = config.x코사마트보증금품목코드(1)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884050), True, True)).Text = ""
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884058), True, True)).Text = ""
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884066), True, True)).Text = util.TRA(1, config.xxPICEA, StrTable.Vault.GetString(1884074), -1, -1)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884080), True, True)).Text = ""
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884090), True, True)).Text = util.TRA(mA2, config.xxPICPR, StrTable.Vault.GetString(1884098), -1, -1) '단가
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884104), True, True)).Text = util.TRG(mA2, config.xxPICGUM, StrTable.Vault.GetString(1884112)) '금액
            ' The second deposit row also always gets zero VAT.
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884118), True, True)).Text = util.TRG(0, config.xxPICGUM, StrTable.Vault.GetString(1884128)) '부가세
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884134), True, True)).Text = StrTable.Vault.GetString(1884142)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884148), True, True)).Text = StrTable.Vault.GetString(1884160)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884166), True, True)).Text = seq
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884184), True, True)).Text = util.StrIF((seq > 0), StrTable.Vault.GetString(1884196), StrTable.Vault.GetString(1884208))
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884218), True, True)).Text = oTio.mJunNo '전표번호
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884228), True, True)).Text = row1 '쉬트순서
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884244), True, True)).Text = oTio.InWorkKind
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884256), True, True)).Text = oTio.mCust
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884268), True, True)).Text = oTio.mSa
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884276), True, True)).Text = 0
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884286), True, True)).Text = config.x코사마트보증금품목코드(1)
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884298), True, True)).Value = 1
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884306), True, True)).Text = ""
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884316), True, True)).Value = mA2
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884330), True, True)).Value = mA2
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884340), True, True)).Value = 0
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884350), True, True)).Value = 99
            ' The full recalculation runs once per generated row, so the final totals reflect all
            ' three rows.
            oTio.GF_DISP(row1, False, True)
            oTio.Lock쉬트(row1, row1, -1)
            oTio.SCR_SUM전체재계산()
            oTio.SumDisp(False)
            ' The second configured deposit value is written last, after the recalculation.
            oTio.fpS.Cells(row1, oTio.f.pos(StrTable.Vault.GetString(1884362), True, True)).Text = config.x코사마트보증금품목(1)
        End If
    End Sub

End Class
