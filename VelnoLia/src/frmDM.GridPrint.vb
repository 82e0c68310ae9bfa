Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Partial Public Class frmDM
    Inherits System.Windows.Forms.Form

    Private Sub disp_spread(ByVal sql As String)

        ' A True result from e6EgGHlmH(6884) ends the load before any query runs. bt인쇄 stops on a
        ' False result from its own call, so the two checks work in opposite directions.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(6884) = True Then
            Exit Sub
        End If

        Dim APT As OleDbDataAdapter '어댑터
        ' The adapter opens and closes this connection itself inside Fill, so the connection is
        ' never opened explicitly here.
        Dim CN라벨 As New OleDbConnection(ConnStr)

        APT = New OleDbDataAdapter(sql, CN라벨)

        Dim dt As New DataTable

        Try
            ' Any failure while filling, such as bad SQL or a lost connection, restores the arrow
            ' cursor, shows the message and returns. The grid is left exactly as it was.
            APT.Fill(dt)
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MsgBox(ex.Message)
            Exit Sub
        End Try

        Dim n As Integer

        For n = 0 To dt.Rows.Count - 1   'SELECT로 실행된 모든 행에 실행
            With dt.Rows(n)
                ' Rows are appended after any rows already in fpS. Rows from an earlier load stay,
                ' and lb검색갯수 at the end counts all of them.
                fpS.RowCount += 1
                Dim intR As Integer = fpS.RowCount - 1
                ' pdr.pos turns each column name from eaFkVdCf4 into the column index for Cells.
                ' This Boolean cell becomes False when the source value is blank after trimming,
                ' and True otherwise.
                If util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263868))).Trim = "" Then
                    fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263878), True, True)).Value = False
                Else
                    fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263886), True, True)).Value = True
                End If
                ' Every loaded row starts with 1 here. bt인쇄 copies a ticked row once for each unit
                ' of the count it reads, so a count of 3 gives three identical label rows.
                fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263894), True, True)).Value = 1 '대상인원 1을 넣는다
                ' WORK picks one of three column layouts. If WORK matches none of them, only the
                ' common cells after End Select are filled.
                Select Case WORK
                    Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263902)
                        ' NullToNum turns a null into 0, so a null here also takes the first
                        ' branch. A zero value fills the zip and address cells from the first pair
                        ' of source columns; any other value uses the second pair.
                        If util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263912))) = 0 Then
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263928), True, True)).Text = ConvZip(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263940))))
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263950), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263958)))
                        Else
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263970), True, True)).Text = ConvZip(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263982))))
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1263994), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264002)))
                        End If
                        ' The flag value chooses how one cell is built. With 1, a blank source
                        ' gives fixed text, and a non-blank one gives the value plus a suffix.
                        ' With 2, the value plus suffix is used without any blank check. Any other
                        ' value, including a null read as 0, repeats the blank check on another
                        ' column.
                        Dim flag As Decimal = util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264016)))
                        If flag = 1 Then
                            If util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264024))) = "" Then
                                fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264036), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264046)
                            Else
                                fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264066), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264076))) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264088)
                            End If
                        ElseIf flag = 2 Then
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264102), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264112))) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264124)
                        ElseIf util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264134))) = "" Then
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264144), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264154)
                        Else
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264172), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264182))) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264192)
                        End If
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264206), True, True)).Text = (.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264214)))
                        ' When the second source column is blank, the cell gets only the first
                        ' value. Otherwise it is joined as first value, separator, second value
                        ' and closing text. For example, A and B give A, the separator, B, then
                        ' the closing text.
                        If util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264226))) = "" Then
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264236), True, True)).Text = (.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264250)))
                        Else
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264262), True, True)).Text = (.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264276))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264288) + util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264294))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264304)
                        End If
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264310), True, True)).Text = (.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264318)))
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264330), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264338)))
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264352), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264362)))

                    Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264374)


                        ' Same blank-or-join pattern as in the first layout: a blank second value
                        ' leaves the first value plus its suffix alone.
                        If util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264382))) = "" Then
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264402), True, True)).Text = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264412)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264424)
                        Else
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264438), True, True)).Text = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264448)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264460) + util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264466))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264486)
                        End If
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264500), True, True)).Text = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264508))
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264520), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264528)))
                        ' The zip is passed through ConvZip here, as in the other layouts, before
                        ' it reaches the grid.
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264540), True, True)).Text = ConvZip(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264552))))
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264562), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264570)))
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264582), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264592)))
                    Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264604)


                        ' The third layout repeats the join rule for the name cell, then applies
                        ' it again with & to a second pair of columns below.
                        If util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264612))) = "" Then
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264626), True, True)).Text = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264636)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264648)
                        Else
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264662), True, True)).Text = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264672)) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264684) + util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264690))) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264704)
                        End If
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264718), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264726)))

                        If util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264736))) = "" Then
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264746), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264760)))
                        Else
                            fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264770), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264784))) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264794) & util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264800))) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264810)
                        End If
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264816), True, True)).Text = (.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264824)))
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264836), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264844)))
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264858), True, True)).Text = ConvZip(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264870))))
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264880), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264888)))
                        fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264900), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264910)))
                End Select


                ' These cells are filled for every WORK value, after whichever layout ran.
                fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264922), True, True)).Text = (.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264938)))      '고객번호
                fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264950), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264958)))    '조회번호
                fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264968), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264978)))
                fpS.Cells(intR, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1264990), True, True)).Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1265002)))

            End With  'With dt.Rows(n)

        Next
        ' Shows the fixed prefix text followed by the grid's total row count, which includes rows
        ' kept from earlier loads.
        lb검색갯수.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1265016) & fpS.RowCount

    End Sub


#Region "FP이벤트"
    ''' <summary>
    ''' Entering column 1 or 3 switches straight into edit mode, so typing changes the value without
    ''' a double click. The check reads the active cell of fpS rather than the event arguments.
    ''' </summary>
    Private Sub Fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        Dim R, C As Integer
        R = fpS.ActiveRowIndex
        C = fpS.ActiveColumnIndex

        If C = 1 Or C = 3 Then
            fp.EditMode = True
        End If
    End Sub

    Private Sub Fp_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ButtonClicked
        If e.Column = 0 Then

        End If

    End Sub

    ''' <summary>
    ''' Clicking the header of column 0 sets every row to the opposite of row 0's current value. For
    ''' example, if row 0 is ticked and row 5 is not, both end up unticked. The RowCount check stops
    ''' Cells(0, 0) from being read on an empty grid.
    ''' </summary>
    Private Sub Fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        If fpS.RowCount > 0 And e.ColumnHeader = True And e.Column = 0 Then
            Dim b As Boolean = Not fpS.Cells(0, 0).Value
            Dim i As Integer
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, 0).Value = b
            Next
        End If
    End Sub
#End Region
    ''' <summary>
    ''' These pd fields are handed to ListDM in bt인쇄. pdi becomes al전체좌표, pdj the label lines, pdk
    ''' the rectangles, pdl the start slot, and pdm, pdn and pdo the three fonts.
    ''' </summary>
    Dim pdi As ArrayList
    Dim pdj() As String
    Dim pdk() As System.Drawing.RectangleF
    Dim pdl As Integer
    Dim pdm, pdn, pdo As System.Drawing.Font
    Dim pdr As fp유틸

    '인쇄 실제 클릭시
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        ' Printing continues only when e6EgGHlmH(6888) returns True.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(6888) = False Then
            Exit Sub
        End If

        ' FpS2 is rebuilt from zero on each print, so only the rows and counts shown at this
        ' moment reach the preview.
        FpS2.RowCount = 0
        FpS2.ColumnCount = fpS.ColumnCount

        Dim i, j, k, r, c As Integer

        For k = 0 To fpS.RowCount - 1
            ' The count cell's text goes through util.drVAL and CInt. A row prints only if it is
            ' ticked in column 0 and its count is at least 1.
            Dim n As Integer = CInt(util.drVAL(fpS.Cells(k, pdr.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1265030), True, True)).Text, True))
            If fpS.Cells(k, 0).Value = True And n >= 1 Then
                For j = 1 To n
                    FpS2.RowCount += 1
                    r = FpS2.RowCount - 1
                    ' Copying starts at column 1, so the tick column is never copied into FpS2. A
                    ' ticked row with count 2 becomes two identical FpS2 rows.
                    For i = 1 To FpS2.ColumnCount - 1
                        FpS2.Cells(r, i).Text = fpS.Cells(k, i).Text
                    Next
                Next

            End If
        Next

        ' With nothing ticked, or only zero counts, util.SIGN shows a message and the preview is
        ' never opened.
        If FpS2.RowCount = 0 Then
            util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1265038), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1265066), True, False, True)
            Exit Sub
        End If

        '        이 SPREAD의 마지막 좌표는 어디인가?
        r = Fp시작위치S.ActiveRowIndex
        ' The active cell of Fp시작위치S is the slot where the first label goes. Slots are counted row
        ' by row from zero.
        c = Fp시작위치S.ActiveColumnIndex


        ' With no active cell, printing starts at slot 0. Otherwise the slot is row times column
        ' count plus column: with 3 columns, row 2 and column 1 give 2 × 3 + 1 = 7, the eighth
        ' slot.
        If r < 0 Or c < 0 Then
            pdl = 0
        Else
            pdl = r * Fp시작위치S.ColumnCount + c
        End If

        ' pee runs after the start slot is set and before the label lines are filled. PD is built
        ' afterwards, so the pd fields as they stand after this call are what the preview
        ' receives.
        pee()  '20080307

        ' The final True limits clearing to data, and starting at row 1, column 1 leaves row 0 and
        ' column 0 of the margin sheet untouched.
        Fp전체여백S.ClearRange(1, 1, Fp전체여백S.RowCount, Fp전체여백S.ColumnCount, True)

        '여기서 a라벨내용 배열에 수정
        pdj(0) = ComboBox1.Text
        pdj(1) = ComboBox2.Text
        pdj(2) = ComboBox3.Text
        pdj(3) = ComboBox4.Text
        pdj(4) = ComboBox5.Text

        ' These settings go on Fp전체여백S, the margin sheet, not on FpS2. They turn on preview, grid
        ' lines and a border and hide both header bands.
        With Fp전체여백S.PrintInfo
            .ShowColumnHeaders = False
            .ShowGrid = True
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = True
        End With
        ' The shared config keeps its page range across screens. PageEnd 99999 (the page-end
        ' bound) is also copied into TotalPage, so the whole range is covered.
        config.PageStart = 1     '설정된 시작충부터
        config.PageEnd = 99999 '설정된 마지막까지
        config.TotalPage = config.PageEnd    '설정된 마지막까지

        ' The arrays are reference types, so PD holds the same pdi, pdj and pdk objects as this
        ' form, not copies of them.
        Dim PD = New ListDM
        PD.f = pdr
        PD.is테스트 = False
        PD.FpS = FpS2
        PD.Fp디엠 = Fp전체여백
        PD.al전체좌표 = pdi
        PD.a라벨내용 = pdj
        PD.a사각형 = pdk
        PD.n시작위치 = pdl
        PD.Font기본 = pdm
        PD.Font수신자 = pdn
        PD.Font우편번호 = pdo

        '20080820 눈금전체여백 추가
        Dim F라벨 As New frmPREVIEW
        ' ShowDialog is modal, so bt인쇄 returns only after the preview window closes.
        F라벨.PD = PD
        F라벨.isLandScape = False
        F라벨.autoCenter = False
        F라벨.is중간범위인쇄 = True
        F라벨.ShowDialog()
        F라벨.Dispose()
    End Sub


    ''' <summary>
    ''' The cancel button only closes the form. The grids hold no saved state, so nothing has to be
    ''' written back first.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub


End Class
