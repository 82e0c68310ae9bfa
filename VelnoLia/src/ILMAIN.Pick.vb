Imports System.Data.OleDb

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed to PriceConv along with the row values; it is never assigned here.
    ''' </summary>
    Private wmw As String

    ''' <summary>
    ''' Applies an item pick to the active voucher row: reads the row, opens ITEMEDIT, rejects items
    ''' not allowed for the transaction type, then writes price, quantity, tax and name cells and
    ''' recalculates the row's locks.
    ''' </summary>
    Private Sub F품목선택()
        ' Returns before the wait cursor is set, so this exit needs no cursor reset.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(9964) Then Exit Sub

        Dim i As Integer, k As Integer, wss As Integer, rm As Integer
        Dim wszero As Decimal
        Dim wrr As Int32, wrm, wri, wdg As Decimal, wsk As String, wchg As Boolean
        Dim wrz As Decimal
        Me.Cursor = Cursors.WaitCursor

        ' Every later read and write in this method goes through rows L1(k) and L2(k), both
        ' derived from the active row.
        k = F줄번호(fpS.ActiveRow.Index)
        rm = fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863576), True, True)).Value
        wss = fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863588), True, True)).Value
        wrr = fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863600), True, True)).Value
        wrm = fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863610), True, True)).Value
        i = fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863618), True, True)).Value
        wszero = fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863630), True, True)).Value
        wdg = fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863638), True, True)).Value

        ' drVAL turns the cell text into a number, so a blank cell does not end up as a string in
        ' a Decimal.
        wri = drVAL(fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863652), True, True)).Text, True)

        wsk = fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863660), True, True)).Text.TrimEnd
        Dim ais As String = fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863668), True, True)).Text.TrimEnd
        cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863676), wsk)

        F현재줄표시(True)
        Dim rs() As String = ITEMEDIT(i, wsk, ais, False, wlw, False, False, 0, "")

        ' Set only after the editor has received the old value, so the editor sees it only the
        ' first time.
        wlw = True
        ' rs(0) holds the picked item code as text and converts to Integer here. Below 1 means
        ' nothing was picked, and the row is left unchanged.
        i = rs(0)
        If i < 1 Then
            F다음줄이동(True, True)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' cfgFJUNINP3 = 2 makes the picked rs(1) get stored through cfg, so it is used as the next
        ' default.
        If cfgFJUNINP3 = 2 Then
            cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863700), rs(1))
        End If
        ' For transaction types 15 and 16, an item is refused when either ItemRead value is 0 or
        ' 3; the row is left as it was.
        If ((rm = 15) Or (rm = 16)) And ((ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863718), i, False, False) = 0) Or (ItemUT.ItemRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863734), i, False, False) = 3)) Then
            MSGSTOP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863750), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863800))
            F다음줄이동(True, True)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' The connection stays open from here until after the last ItemReadFast, and every lookup
        ' that follows goes through it.
        Dim mPCon As New OleDbConnection(ConnStr)
        mPCon.Open()
        PriceConv(mPCon, k, mDate, rm, i, wss, wszero, wdg, wrz, wrr, wrm, wmw, False, True, False, Nothing)

        ' gc is stored in the row, and then it decides whether the next cell is editable.
        Dim gc As Integer = ItemUT.ItemReadFast(mPCon, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863812), i, False, False)
        fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863832), True, True)).Value = gc
        ' Editable when cfgFJUNINP18 = 2, or when cfgFJUNINP18 = 0 and gc = 99. For example,
        ' cfgFJUNINP18 = 1 locks the cell whatever gc is.
        If cfgFJUNINP18 = 2 OrElse (cfgFJUNINP18 = 0 And gc = 99) Then wchg = True Else wchg = False
        fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863844), True, True)).Locked = Not wchg

        Dim ht As Integer = ItemUT.ItemReadFast(mPCon, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863852), i, False, False)
        fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863862), True, True)).Text = ht
        ' A row whose quantity read as 0 is given 1, so a new row starts at one unit.
        If wszero = 0 Then fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863876), True, True)).Text = 1
        fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863884), True, True)).Text = i

        fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863896), True, True)).Text = ItemUT.ItemReadFast(mPCon, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863904), i, False, False)
        fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863916), True, True)).Text = ItemUT.ItemReadFast(mPCon, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863924), i, False, False)
        ' The same 0-to-1 rule is used in both rows, so the L2 cell and the L1 cell at 86 always
        ' agree.
        fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863934), True, True)).Text = IIf(wszero = 0, 1, wszero)

        fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863942), True, True)).Text = wdg
        fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863950), True, True)).Text = wri
        ' wrz has no other assignment in this method, so what is written here is whatever
        ' PriceConv leaves in it, or 0 otherwise.
        fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863958), True, True)).Text = wrz

        fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863968), True, True)).Value = IIf(wszero = 0, 1, wszero)
        fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863976), True, True)).Value = wdg

        m변경됨 = True

        ' Chooses between two fixed texts depending on whether the cell's value is above 0; zero
        ' or negative gives the second text.
        If fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1863990), True, True)).Value > 0 Then
            fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864008), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864020)
        Else
            fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864036), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864048)
        End If

        mPCon.Close()
        ' F행잠금 has to run after every cell write above, because it locks cells based on the values
        ' just stored.
        F행계산(k, True)
        F행잠금(k)
        F다음칸이동()
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Locks or unlocks one L2 cell of row li based on transaction code rd, the row's rssv flag,
    ''' rm2 and whether rw is in x특수목적_비품목코드.
    ''' </summary>
    Private Sub F행잠금(ByVal li As Integer)
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(9968) Then Exit Sub

        Dim rm, rd, rt, rw As Integer
        Dim rssv As Integer
        rssv = drVAL(fpS.Cells(L1(li), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864068), True, True)).Text, True)
        rd = fpS.Cells(L1(li), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864082), True, True)).Value
        rm = fpS.Cells(L1(li), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864094), True, True)).Value
        rt = fpS.Cells(L1(li), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864106), True, True)).Value
        rw = fpS.Cells(L1(li), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864116), True, True)).Value

        ' rm2 stays 0 when rt or rm is not positive, and that 0 decides the 7/8 branch below.
        Dim rm2 As Integer
        ' For rd 22 and 23, rm2 comes from the partner record for rt; for every other rd it comes
        ' from a row cell, but only when rm > 0.
        If rd = 22 Or rd = 23 Then
            If rt > 0 Then
                rm2 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864128), rt, False, False)
            End If
        Else
            If rm > 0 Then
                rm2 = fpS.Cells(L1(li), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864138), True, True)).Text
            End If
        End If

        ' The cell is locked first, so any branch that does not unlock it leaves it locked. The
        ' first list leaves it locked on purpose.
        fpS.Cells(L2(li), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864156), True, True)).Locked = True
        If ASCAN({5, 6, 9, 10, 15, 26, 27, 30, 29, 28}, rd) > -1 Then
        ElseIf ASCAN({1, 2, 3, 4, 13, 14, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 32}, rd) > -1 Then
            ' Codes listed in x특수목적_비품목코드 keep the cell locked.
            If Array.IndexOf(x특수목적_비품목코드, rw) <= -1 Then
                ' Example: rd = 3, rw not listed and rssv = 2 with rm2 = 0 unlocks the cell. If
                ' rssv = 1, it unlocks only when cfgFJUN_VAT = 1.
                If rssv = 1 Or rssv = 3 Or rm2 = 1 Then
                    With fpS
                        If cfgFJUN_VAT = 1 Then
                            .Cells(L2(li), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864166), True, True)).Locked = False
                        End If
                    End With
                Else
                    fpS.Cells(L2(li), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864176), True, True)).Locked = False
                End If
            End If

        ElseIf ASCAN({7, 8}, rd) > -1 Then
            ' For rd 7 and 8, the cell unlocks only when rm2 is 0; this includes the case where rm
            ' was not positive.
            If rm2 = 0 Then
                fpS.Cells(L2(li), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864186), True, True)).Locked = False
            End If
        Else
            ' Any rd not in the lists above always unlocks the cell.
            fpS.Cells(L2(li), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864196), True, True)).Locked = False
        End If

    End Sub

    ''' <summary>
    ''' Applies a partner pick to the active row: clears it when ol matches a fixed text, otherwise
    ''' opens G_EDIT, checks the partner's o3 and o1 values against transaction type rm, sets the
    ''' dependent cells and locks, and writes the partner fields.
    ''' </summary>
    Private Sub F거래처선택()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(9972) Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim rm, tt, tm As Integer
        Dim ol As String
        Dim k As Integer = F줄번호(fpS.ActiveRow.Index)
        rm = fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864206), True, True)).Value
        tt = fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864218), True, True)).Value
        tm = fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864230), True, True)).Value
        ol = fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864240), True, True)).Text

        Dim o1 As Integer, o3 As Integer
        ' This branch clears the partner cells and recalculates through F행계산 and wno without
        ' opening the editor. F행잠금 is not called on this path.
        If ol = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864250) Then
            wly = True
            fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864256), True, True)).Text = ""
            fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864266), True, True)).Text = 0
            fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864278), True, True)).Text = 0
            fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864298), True, True)).Text = 0
            F행계산(k, True)
            Dim pCon As New OleDbConnection(ConnStr)
            pCon.Open()
            Try
                wno(pCon, k, k, False)
            Finally
                pCon.Close()
            End Try
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        Dim rs() As String = G_EDIT(tt, ol, False, wly, False, False)
        wly = True
        ' F현재줄표시(False) is called here after the editor closes, while F품목선택 calls F현재줄표시(True) before
        ' opening ITEMEDIT.
        F현재줄표시(False)
        tt = rs(0)
        ' A result below 1 means no partner was chosen, and the row is not changed.
        If tt < 1 Then
            F다음줄이동(True, True)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        o3 = 0 : o1 = 0
        If tt > 0 Then
            o3 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864316), tt, False, False)
        End If
        ' o1 stays 0 when tm is not positive, so the 11/12 check below cannot fail because of it.
        If tm > 0 Then
            o1 = DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864328), tm, False, False)
        End If

        ' When isACC(rm) is False, any o3 of 10 or more is refused. The checks after this one
        ' therefore only see o3 >= 10 when isACC(rm) is True.
        If isACC(rm) = False And o3 >= 10 Then
            MSGSTOP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864340) + DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864400), tt, False, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864412) + MainUt.GURSTR(o3), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864420))
            F다음줄이동(True, True)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' Example: rm = 6 with o3 = 10 stops here even when isACC(6) is True, while rm = 6 with o3
        ' = 12 goes on.
        If ((rm = 5 Or rm = 6 Or rm = 8) And o3 = 10) Then
            MSGSTOP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864432) + DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864498), tt, False, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864510) + MainUt.GURSTR(o3), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864518))
            F다음줄이동(True, True)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        ' Types 11 and 12 are refused only when both o3 and o1 equal 10.
        If ((rm = 11 Or rm = 12) And (o3 = 10 And o1 = 10)) Then
            MSGSTOP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864530) + DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864598), tt, False, False) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864610) + MainUt.GURSTR(o3), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864618))
            F다음줄이동(True, True)
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' For these types, tt must give an ASCAN result of at least 1 against OUTARR, otherwise
        ' the pick is refused.
        If ASCAN({16, 17, 18, 19, 20, 22, 23, 26, 27, 28, 31}, rm) > -1 Then
            If ASCAN(OUTARR, tt) < 1 Then
                MSGSTOP(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864630), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864668))
                F다음줄이동(True, True)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If

        ElseIf (rm = 7 Or rm = 8) And (o3 >= 10) Then
            ' For types 7 and 8, an o3 of 10 or more is copied into the row and that cell is
            ' locked.
            fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864680), True, True)).Value = o3 : fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864694), True, True)).Locked = True
        ElseIf rm = 12 Or rm = 6 Or rm = 29 Then
            If o3 >= 10 Then
                fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864708), True, True)).Value = o3 : fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864716), True, True)).Locked = True
            Else
                fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864724), True, True)).Text = 126 : fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864732), True, True)).Locked = False
            End If
        ElseIf rm = 11 Or rm = 5 Or rm = 30 Then
            If o3 >= 10 Then
                fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864740), True, True)).Value = o3 : fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864754), True, True)).Locked = True
            Else
                fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864762), True, True)).Value = 16 : fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864776), True, True)).Locked = False
            End If
        End If

        ' This runs after the unlocks above, so when svFACC is not 2 these two cells end up locked
        ' even if a branch had just unlocked one of them.
        If ASCAN({5, 6, 11, 12, 29, 30}, rm) > -1 And svFACC <> 2 Then
            fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864784), True, True)).Locked = True
            fpS.Cells(L2(k), f2.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864792), True, True)).Locked = True
        End If

        fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864800), True, True)).Text = rs(1)
        fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864810), True, True)).Text = rs(0)
        ' NullToNum makes a missing partner value become a number, so the cell always gets numeric
        ' text.
        fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864822), True, True)).Text = NullToNum(DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864842), rs(0), False, False))
        fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864854), True, True)).Text = NullToNum(DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864872), rs(0), False, False))
        fpS.Cells(L1(k), f.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864882), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864894)
        ' cfgFJUNINP = 2 stores rs(1) through cfg, as cfgFJUNINP3 does for item picks.
        If cfgFJUNINP = 2 Then
            cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1864906), rs(1))
        End If
        m변경됨 = True
        ' Uses the same order as in F품목선택: F행계산, then F행잠금 on the values just written, then F다음칸이동.
        F행계산(k, True)
        F행잠금(k)
        F다음칸이동()

        Me.Cursor = Cursors.Arrow

    End Sub

End Class
