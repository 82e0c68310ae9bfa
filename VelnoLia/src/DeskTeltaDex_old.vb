Imports System.Data.OleDb

Partial Public Class DeskTeltaDex
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the fpS grid rows that have no stored match for the date range in dt1 and dt2, fills
    ''' the rows that do have one, and then redraws the screen from the same DataTable. It loads the
    ''' stored rows into dt through one adapter and builds a key for each grid row. A found key
    ''' fills the row from the stored data; a missing key adds the row to dt as new, and one
    ''' da.Update call then writes all those additions. After F중복검사 runs, filtered views of dt append
    ''' rows to fpS and rebuild fp가수금S, and the totals gathered in the grid pass go to lb합계. It
    ''' returns the number of rows added, or -1 when the load or the save fails.
    ''' </summary>
    Private Function etw() As Integer
        ' The one connection serves the load, the grid pass and the save; the Catch after the load
        ' closes it on that failure, the Catch around the grid pass closes it on a failure there,
        ' and the Finally after da.Update closes it otherwise.
        Dim conn As New System.Data.OleDb.OleDbConnection(config.ConnStr)

        Dim da As OleDbDataAdapter
        Dim cb As System.Data.OleDb.OleDbCommandBuilder
        Dim dt As System.Data.DataTable

        Dim drx As System.Data.DataRow
        Dim stSQL As String = ""
        Dim where As String
        Dim orderby, where_imsi As String

        ' where_imsi and orderby embed the form fields erl and esx in the SQL text, so both must
        ' be set before this method runs.
        where_imsi = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607232) + erl + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607248)

        ' The date bounds are dt1 and dt2 formatted into the query text, so the pickers decide
        ' which stored rows dt holds and therefore which grid rows count as already stored.
        where = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607254) + Format(dt1.Value, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607300)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607324) + Format(dt2.Value, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607380)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607404)
        orderby = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607412) + esx + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607458)
        Dim lngcount As Integer
        Dim lngremain, lngWWW As Integer
        Dim estKey As String
        Dim nauek As Integer

        Dim ss As String
        Dim sg As String

        ' These totals and counters are locals, so they start at zero on every call and never
        ' carry over from an earlier run.
        Dim tot210 As Decimal
        Dim tot21 As Decimal
        Dim aul As Integer
        Dim totAmt As Decimal
        Dim totVat As Decimal
        Dim totPanAmt, totPanVat As Decimal
        Dim tot가수금 As Decimal

        ' Opening before Fill matters: a DataAdapter leaves a connection open if it was open
        ' already, so etx still receives an open connection after the load.
        conn.Open()

        stSQL = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607574) + where_imsi + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607628) + where
        stSQL = stSQL + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607644) + orderby + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607656)

        da = New OleDbDataAdapter(stSQL, conn)
        ' The command builder derives insert, update and delete commands from this single select,
        ' so da.Update can write the rows the loop adds to dt without hand-written SQL; changing
        ' the select's shape changes those commands.
        cb = New OleDbCommandBuilder(da)
        '-----------------------------------------------------------
        dt = New DataTable()
        Try
            ' If Fill or etx throws, nothing has been written yet, and the method returns -1
            ' before touching any grid.
            da.Fill(dt)
            etx(conn)

        Catch ee As Exception
            ' The close is needed here because this Return skips the Finally that closes the
            ' connection after the save.
            conn.Close()
            Return -1
        End Try

        ' Find below compares estKey with the values of the column this Sort names, so a grid row
        ' counts as stored only when that column equals the key built from the row's cells.
        dt.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607662)
        esn = False

        estKey = ""
        ss = "" : sg = ""

        ' Each grid row is either filled from its stored match or queued as a new row, and both
        ' kinds feed the totals. Example: a stored row with tot21 100 and a third field of 0, a
        ' stored row with tot21 50 and a third field of 20, and an unmatched row with tot21 30
        ' give totVat 180, totPanVat 130, totPanAmt 50, lngremain 2 and lngWWW 1.
        Try
        For i = 0 To fpS.RowCount - 1
            '------------------------------------------------------------------------------------------------
            estKey = fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607672), True, True)).Text + fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607680), True, True)).Text + fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607688), True, True)).Text
            ' The key joins three cells with no separator and is written into a fourth cell before
            ' the lookup; cell texts "AB"+"C" and "A"+"BC" both give "ABC" and find the same
            ' stored row.
            fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607696), True, True)).Text = estKey

            ' Find returns an index into the sorted view, not into dt.Rows, so the match is read
            ' through dt.DefaultView.Item; -1 means no stored row has this key.
            lngcount = dt.DefaultView.Find(estKey)
            If lngcount > -1 Then
                With dt.DefaultView.Item(lngcount)
                    ' For a matched row, both numbers come from the stored row through
                    ' util.NullToNum, not from the grid cells.
                    tot21 = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607706)))
                    tot210 = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607724)))

                    totVat += tot21
                    totAmt += tot210

                    ' Only a positive tot21 is split further. When the third field is zero or
                    ' less, the row counts toward lngremain and totPanVat and its cell gets fixed
                    ' text; otherwise tot21 goes to totPanAmt and the cell shows that field. A
                    ' tot21 of zero or less joins neither split total.
                    If tot21 > 0 Then
                        If util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607746))) <= 0 Then
                            lngremain += 1
                            totPanVat += tot21
                            fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607766), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607774)
                        Else
                            totPanAmt += tot21
                            fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607784), True, True)).Text = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607792)))
                        End If
                    Else
                        fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607812), True, True)).Text = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607820)))
                    End If
                    ' est, esu and esv are form fields rewritten for each row handled, so after
                    ' the method ends they hold the values of the last row read by the last loop
                    ' that ran.
                    est = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607840)))
                    esu = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607854)))
                    esv = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607868)))
                    ' F전표내역표시 receives est before the cells below are written; the same order of calls
                    ' repeats in both later loops.
                    F전표내역표시(fpS, i, est)
                    fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607882), True, True)).Text = esu
                    fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607890), True, True)).Value = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607910)))
                    fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607930), True, True)).Value = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607950)))
                    fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607970), True, True)).Text = est
                    fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607984), True, True)).Text = esu
                    fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(607998), True, True)).Text = esv

                End With
            Else
                ' An unmatched row takes its numbers from the grid itself; a blank cell's Value is
                ' Nothing, which converts to 0 here, so such a row adds nothing to the totals.
                tot21 = fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608012), True, True)).Value
                tot210 = fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608030), True, True)).Value

                totVat += tot21
                totAmt += tot210

                ' An unmatched row with a positive tot21 always counts in lngremain and totPanVat,
                ' with no third-field check because no stored value exists yet. Two of its cells
                ' are coloured OrangeRed to mark it.
                If tot21 > 0 Then
                    lngremain += 1
                    totPanVat += tot21
                    fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608052), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608060)
                    fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608070), True, True)).ForeColor = System.Drawing.Color.OrangeRed
                    fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608078), True, True)).ForeColor = System.Drawing.Color.OrangeRed
                End If

                ' lngWWW counts exactly the rows queued for insertion and becomes the return value
                ' if the save succeeds.
                lngWWW += 1
                ' NewRow takes the schema of the loaded select, so every column set below must
                ' exist in that result; erl fills one column, as it also did in where_imsi.
                drx = dt.NewRow
                drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608088)) = fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608098), True, True)).Text
                drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608108)) = erl
                drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608120)) = fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608140), True, True)).Text
                drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608148)) = fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608168), True, True)).Text
                drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608176)) = tot21
                drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608194)) = fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608216), True, True)).Value
                drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608238)) = util.drVAL(fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608248), True, True)).Text, True)
                drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608256)) = fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608270), True, True)).Text
                drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608280)) = fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608314), True, True)).Text
                drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608330)) = fpS.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608350), True, True)).Text
                ' Rows added here join dt.DefaultView, so Find calls for later grid rows also
                ' search them; nothing reaches the database until da.Update.
                dt.Rows.Add(drx)

            End If
        Next i
        Catch ee As Exception
            conn.Close()
            Throw
        End Try

        Try
            ' Update sends one insert per Added row through the builder's commands in row order.
            ' No transaction wraps the call, so rows sent before a failing one stay saved. On
            ' failure the method returns -1 before F중복검사 and the redraw, leaving lb합계 and fp가수금S as
            ' they were, while grid cells written in the loop keep their changes.
            da.Update(dt)

        Catch ee As Exception
            Return -1
        Finally
            ' The Finally closes the connection on both paths, including the Return inside the
            ' Catch.
            conn.Close()
        End Try


        ' F중복검사 is reached only when the save succeeded, and it runs before any rows are appended
        ' below.
        F중복검사()

        ' dt now holds the stored rows for the whole range plus the rows just added; this filter
        ' keeps only those its expression matches for the dt1 date, and the new Sort sets the
        ' order in which they are appended.
        dt.DefaultView.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608358) + Format(dt1.Value, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608414)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608438)
        dt.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608444)

        For i = 0 To dt.DefaultView.Count - 1
            With dt.DefaultView.Item(i)


                ' Each matching row grows fpS by one and is written at the new last index nauek,
                ' after the rows already present. These rows add nothing to totVat, totAmt or the
                ' split totals.
                fpS.RowCount = fpS.RowCount + 1
                nauek = fpS.RowCount - 1
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608464), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608474)))
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608484), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608492)))

                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608512), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608520)))
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608540), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608550)))

                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608564), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608580)))

                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608614), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608622)))

                tot21 = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608642)))
                ' tot21 is reused here only as a display value; the totals for the summary were
                ' final after the first loop.
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608660), True, True)).Text = util.TRA(tot21, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608670), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608704), 0, -1)
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608710), True, True)).Text = util.TRA(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608720))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608742), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608776), 0, -1)
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608782), True, True)).Text = util.TRA(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608790))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608800), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608834), 0, -1)

                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608840), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608848)

                est = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608858)))
                esu = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608872)))
                esv = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608886)))
                F전표내역표시(fpS, nauek, est)
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608900), True, True)).Text = esu
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608908), True, True)).Value = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608928)))
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608948), True, True)).Value = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608968)))
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(608988), True, True)).Text = est
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609002), True, True)).Text = esu
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609016), True, True)).Text = esv

                ' These two numeric cells are set through Value rather than Text, so they receive
                ' the converted number from util.NullToNum.
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609030), True, True)).Value = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609048)))
                fpS.Cells(nauek, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609066), True, True)).Value = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609088)))


            End With
        Next i

        ' This RowFilter replaces the date filter instead of narrowing it, so fp가수금S is drawn from
        ' a fresh selection over all of dt, which includes any added rows the expression matches.
        dt.DefaultView.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609110)

        dt.DefaultView.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609212)
        fp가수금S.RowCount = 0
        ' Setting RowCount to 0 first drops every old row of fp가수금S; the grid is then sized to the
        ' view, so grid row i always shows view row i.
        fp가수금S.RowCount = dt.DefaultView.Count
        For i = 0 To dt.DefaultView.Count - 1
            With dt.DefaultView.Item(i)


                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609232), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609242)))
                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609252), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609260)))

                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609280), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609288)))

                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609308), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609318)))

                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609332), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609348)))

                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609382), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609390)))

                tot21 = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609410)))
                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609428), True, True)).Text = util.TRA(tot21, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609438), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609472), 0, -1)
                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609478), True, True)).Text = util.TRA(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609488))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609510), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609544), 0, -1)
                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609550), True, True)).Text = util.TRA(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609558))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609568), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609602), 0, -1)
                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609608), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609616)

                ' aul and tot가수금 count and sum every row shown in fp가수금S; an empty view leaves
                ' both at 0 and the grid empty.
                aul += 1
                tot가수금 += tot21

                est = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609626)))
                esu = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609640)))
                esv = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609654)))
                F전표내역표시(fp가수금S, i, est)
                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609668), True, True)).Text = esu
                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609676), True, True)).Value = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609696)))
                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609716), True, True)).Value = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609736)))
                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609756), True, True)).Text = est
                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609770), True, True)).Text = esu
                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609784), True, True)).Text = esv

                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609798), True, True)).Value = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609816)))
                fp가수금S.Cells(i, esg.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609834), True, True)).Value = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609856)))
            End With
        Next


        ' fpS.RowCount is read after the append loop, so the count includes both the original grid
        ' rows and the rows appended from the dt1 view.
        lb안내.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609878) & Me.fpS.RowCount.ToString & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609896)
        ' The summary joins five trimmed totals and the counts lngremain and aul in a fixed order.
        ' totVat, totAmt, totPanAmt and totPanVat come from the first loop only, while tot가수금 and
        ' aul come from the last one.
        lb합계.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609904) + util.TRA(totVat, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609914), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609948), -1, -1).Trim + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609954) + util.TRA(totAmt, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(609966), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610000), -1, -1).Trim + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610006) + util.TRA(totPanAmt, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610018), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610052), -1, -1).Trim + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610058) + util.TRA(totPanVat, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610072), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610106), -1, -1).Trim + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610112) + util.TRA(tot가수금, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610118), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610152), -1, -1).Trim + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610158) + lngremain.ToString + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610164) + aul.ToString + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(610170)

        ' The result is the number of grid rows inserted; 0 means every grid row already had a
        ' stored match and the save wrote nothing.
        Return lngWWW

    End Function

End Class
