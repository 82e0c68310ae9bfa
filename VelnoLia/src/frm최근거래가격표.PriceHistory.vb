Imports System.Data.OleDb

Partial Public Class frm최근거래가격표
    Inherits Form

    ''' <summary>
    ''' Ratio of two columns from the current row, set only when config.cfgFVATREAD is 2 and the
    ''' checked column is nonzero; otherwise it is 0. Each row overwrites it, so it ends up matching
    ''' the row where the loop stopped.
    ''' </summary>
    Private rts As Decimal
    ''' <summary>
    ''' Reset to False at the start of each F최근거래내역읽기 call. Set to True only when the loop ends early,
    ''' either because a price was found or because the row limit was reached.
    ''' </summary>
    Private is조기종료 As Boolean


    ''' <summary>
    ''' Runs after F최근거래내역읽기 and appends rows below the price history already on the sheet. For most i단가처리법
    ''' values it writes one row holding a caption in TXT and ret_price. For i단가처리법 13 it writes one
    ''' row per location that holds stock. It always returns True.
    ''' </summary>
    Private Function rur(ByVal cn As OleDbConnection) As Boolean

        Dim TXT As String, LCNT As Decimal, cur_row As Integer

        ' Most cases build the caption from a fixed prefix, optionally followed by a config value,
        ' and then a number read through util.cfg숫자 and formatted by util.TRA.
        Select Case i단가처리법
            Case 2
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515530) & config.cfgFPHANG1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515536) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515546), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515574), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515580), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515592), -1, -1)
            Case 3
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515598) & config.cfgFPHANG2 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515604) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515614), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515642), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515648), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515660), -1, -1)
            Case 4
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515666) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515686), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515714), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515720), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515732), -1, -1)
            Case 5
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515738) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515758), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515786), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515792), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515804), -1, -1)
            Case 6
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515810) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515830), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515858), ""), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515864), -1, -1)
            Case 7
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515870) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515892), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515920), ""), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515926), -1, -1)
            Case 8
            Case 9
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515932)
            Case 10
                ' ruk is Decimal, so the Case values are compared numerically; for example, 4.0
                ' matches Case 4 and 4.5 falls to Case Else.
                Select Case ruk
                    Case 2 : TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515962)
                    Case 3 : TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1515992)
                    Case 4 : TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516022)
                    Case 5 : TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516052)
                    Case 6 : TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516082)
                    Case Else : TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516110)
                End Select

            Case 11
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516138) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516160), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516188), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516194), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516206), -1, -1)
            Case 12
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516212) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516234), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516262), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516268), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516280), -1, -1)
            Case 16
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516286) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516308), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516336), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516342), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516354), -1, -1)
            Case 17
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516360) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516382), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516410), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516416), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516428), -1, -1)
            Case 18
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516434) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516456), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516484), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516490), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516502), -1, -1)
            Case 19
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516508) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516530), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516558), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516564), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516576), -1, -1)
            Case 20
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516582) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516604), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516632), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516638), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516650), -1, -1)

            Case 13
                ' Each entry is a two-string pair: element 0 is the text shown in the sheet and
                ' element 1 is the key passed to ItemUT.ItemReadFast.
                Dim SGTXT As New ArrayList
                SGTXT.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516656), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516668)})
                SGTXT.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516682), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516696)})
                SGTXT.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516708), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516722)})
                SGTXT.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516734), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516748)})
                SGTXT.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516760), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516774)})
                SGTXT.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516786), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516796)})
                SGTXT.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516808), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516822)})
                SGTXT.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516834), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516848)})
                SGTXT.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516860), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516874)})
                SGTXT.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516886), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516900)})
                SGTXT.Add(New String() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516912), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516926)})

                Dim N As Integer, TQ As Decimal
                For N = 0 To SGTXT.Count - 1
                    ' Reads this item's quantity for one location. Locations whose quantity is
                    ' exactly zero get no row, so an item with no stock anywhere adds nothing to
                    ' the sheet.
                    TQ = ItemUT.ItemReadFast(cn, SGTXT(N)(1), ITEMCODE, False, False)
                    If TQ = 0 Then Continue For
                    ' A new row is appended for each location, so cur_row always points at the row
                    ' just added.
                    FpS.RowCount += 1
                    cur_row = FpS.RowCount - 1

                    FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516938), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516946)
                    FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516964), True, True)).Text = SGTXT(N)(0)
                    FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516972), True, True)).Text = util.TRA(TQ, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516980), -1, -1)
                Next
            Case 14
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1516986)
            Case 21
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517008) & util.TRA(LCNT, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517032), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517048), -1, -1)
            Case 15
            Case Else
                TXT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517054) & util.TRA(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517074), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517102), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517108), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517120), -1, -1)
        End Select

        ' Case 13 has already written its own rows in the loop above, so the single summary row is
        ' skipped for it.
        If i단가처리법 <> 13 Then
            FpS.RowCount += 1
            cur_row = FpS.RowCount - 1
            FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517126), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517134)
            FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517152), True, True)).Text = TXT
            ' ret_price is whatever F최근거래내역읽기 last stored, so F최근거래내역읽기 must have run on this form before this
            ' row means anything.
            FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517160), True, True)).Text = util.TRA(ret_price, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517168), -1, -1)
        End If

        Return True

    End Function

    ''' <summary>
    ''' Builds one query over the voucher tables for the year range, reads it into a DataTable and
    ''' walks the rows newest-first in the order the query returns. In lookup mode it only sets
    ''' ret_price and rts. In listing mode it also fills the sheet. It always returns True; is조기종료
    ''' tells the caller whether the loop stopped early.
    ''' </summary>
    Private Function F최근거래내역읽기(ByVal cn As OleDbConnection) As Boolean

        is조기종료 = False

        i최신연도 = util.CTOD(mDate).Year
        ' Example: if the year is Y and config.cfgPRICE_YEAR is 3, i최초연도 becomes Y-2, so the three
        ' years Y-2, Y-1 and Y are searched. When the setting is 0 or less, i최초연도 keeps its earlier
        ' value (0 on the first call).
        If config.cfgPRICE_YEAR > 0 Then i최초연도 = i최신연도 - config.cfgPRICE_YEAR + 1
        ' Clamps the range so it never starts before config.svSTARTYEAR. With the setting at 0 or
        ' less and i최초연도 still 0, the search therefore runs from config.svSTARTYEAR.
        If i최초연도 < config.svSTARTYEAR Then i최초연도 = config.svSTARTYEAR

        Dim TMP3 As Integer = mSa

        Dim TMP25 As String
        ' The two database kinds build the query differently. In the first branch, the per-year
        ' union is wrapped and the item and partner filters are applied once outside it. In the
        ' second branch, the filters are inside the text that is repeated per year, and a final
        ' clause is added after the union.
        If config.XDB = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517174) Then
            TMP25 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517188)
            TMP25 = util.UNION_ALL_전표(i최신연도, i최초연도, TMP25, -1)
            ' ITEMCODE and TMP3 are Integers, so they are written into the SQL as plain decimal
            ' digits.
            TMP25 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517228) & TMP25 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517262) & ITEMCODE & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517314) & TMP3 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517334)
        Else
            TMP25 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517390) & ITEMCODE & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517462) & TMP3 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517482)
            TMP25 = util.UNION_ALL_전표(i최신연도, i최초연도, TMP25, -1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517538)
        End If

        Dim dt As DataTable = Nothing
        Try
            ' The adapter opens and closes the connection itself if it is closed, and leaves an
            ' open connection open.
            Dim da As New OleDbDataAdapter(TMP25, cn)
            dt = New DataTable
            da.Fill(dt)
        Catch ex As Exception
            ' A failed query shows only the error text in a message box; the method then carries
            ' on to the row loop.
            MsgBox(ex.Message)
        End Try

        Dim N As Integer
        For N = 0 To dt.Rows.Count - 1
            Dim Row As DataRow = dt.Rows(N)
            ret_price = Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517624))
            ' The division on the next line is guarded by a nonzero test, so rts stays 0 whenever
            ' the checked column is zero.
            If config.cfgFVATREAD = 2 AndAlso Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517638)) <> 0 Then
                rts = Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517648)) / Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517658))
            Else
                rts = 0
            End If
            ' Lookup mode: the first row with a nonzero price ends the search, so rows with a zero
            ' price are passed over.
            If is메뉴창띄우기 = False And ret_price <> 0 Then
                is조기종료 = True : Exit For
            End If

            If is메뉴창띄우기 Then
                Dim TBGN As String = Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517668))
                FpS.RowCount += 1
                Dim cur_row As Integer = FpS.RowCount - 1

                ' Each history row fills date, partner, type, quantity, price and amount cells, in
                ' that order of writes.
                FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517680), True, True)).Text = MainUt.KSTR2(Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517688)), 0)
                FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517700), True, True)).Text = Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517708))

                ' The partner name is looked up through DBUtil.SaReadFast only when the code
                ' column is positive; otherwise the cell is left blank.
                If Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517722)) > 0 Then
                    FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517730), True, True)).Text = DBUtil.SaReadFast(cn, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517738), Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517750)), True)
                End If
                FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517758), True, True)).Text = TBGN
                ' Quantity, price and amount use separate format settings (xxPICEA, xxPICPR,
                ' xxPICGUM), so each can show a different number of decimals.
                FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517766), True, True)).Text = util.TRA(Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517774)), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517782), -1, -1)
                FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517788), True, True)).Text = util.TRA(Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517796)), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517810), -1, -1)
                FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517816), True, True)).Text = util.TRA(Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517824)), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517834), -1, -1)

                ' The per-unit cell is written only when the checked column is nonzero; otherwise
                ' it stays blank.
                If Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517840)) <> 0 Then
                    FpS.Cells(cur_row, rue.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517848), True, True)).Text = util.TRA(Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517858)) / Row(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517868)), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517876), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1517898), -1, -1)
                End If
                ' The limit counts every row on the sheet, including rows that were there before
                ' this call. Example: with config.cfgFJUNINP16 set to 10, the loop stops once the
                ' sheet holds 10 rows. With a value of 1 or less, it stops after the first listed
                ' row.
                If FpS.RowCount >= config.cfgFJUNINP16 Or config.cfgFJUNINP16 <= 1 Then is조기종료 = True : Exit For
            End If

        Next

        Return True
    End Function


End Class
