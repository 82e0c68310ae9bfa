Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb


''' <summary>
''' Before showing the dialog, the caller must set sql to a query that returns a CARD_ALIAS column;
''' after it closes, send통장명 holds the chosen alias and isSaved tells whether one was confirmed.
''' </summary>
Public Class GuraeGet카드_opt

    Public sql As String = ""
    Public send통장명 As String
    Public Shadows isSaved As Boolean = False

    Dim commandBuilder As System.Data.OleDb.OleDbCommandBuilder
    ''' <summary>
    ''' arr통장 keeps the full alias list captured at load, and arr통장2 holds the matches, rebuilt on
    ''' every search change.
    ''' </summary>
    Dim arr통장 As ArrayList = New ArrayList
    Dim arr통장2 As ArrayList = New ArrayList

    Dim isGo As Boolean = False

    Private Sub GuraeGet카드_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim 혼합 As System.Data.OleDb.OleDbConnection
        Dim dataAdapter카드 As System.Data.OleDb.OleDbDataAdapter
        Dim dt As DataTable

        혼합 = New System.Data.OleDb.OleDbConnection(config.ConnStr)
        dataAdapter카드 = New System.Data.OleDb.OleDbDataAdapter(sql, 혼합)
        dt = New DataTable

        ' Fill opens and closes the connection by itself, so no explicit Open or Close is needed
        ' here.
        dataAdapter카드.Fill(dt)
        Me.fp1_sheet1.RowCount = dt.DefaultView.Count

        ' When the query returns no rows, the grid stays empty, and the setup and search-box focus
        ' below are skipped.
        If dt.DefaultView.Count > 0 Then

            For i As Integer = 0 To dt.DefaultView.Count - 1
                With dt.DefaultView.Item(i)
                    Me.fp1_sheet1.Cells(i, 0).Value = util.NullToStr(.Item("CARD_ALIAS"))

                End With
            Next
            fp1_sheet1.SetActiveCell(0, 0)


            fp1.FocusRenderer = Nothing
            ' The master list is read back from the cell text, so the filter searches exactly what
            ' the grid displayed.
            For i As Integer = 0 To Me.fp1.ActiveSheet.RowCount - 1
                arr통장.Add(Me.fp1.ActiveSheet.Cells(i, 0).Text)
            Next
            fp1.EditMode = True

            FP1_ColorCls()


            tb검색.Focus()
            tb검색.Select()

        End If

    End Sub
    Private Sub btn확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn확인.Click


        Dim i As Integer
        ' The active row indexes the grid as currently shown, possibly filtered, so the value read
        ' comes from the visible list rather than from arr통장.
        i = Me.fp1.ActiveSheet.ActiveRowIndex


        ' With an empty grid, nothing is sent and isSaved stays False, but the dialog still
        ' closes.
        If Me.fp1.ActiveSheet.RowCount > 0 Then


            send통장명 = CType(Me.fp1_sheet1.Cells(i, 0).Value, String)
            Me.isSaved = True

        End If
        Me.Close()

    End Sub

    ''' <summary>
    ''' Moving to a cell repaints the highlight and returns focus to the search box, so typing keeps
    ''' filtering.
    ''' </summary>
    Private Sub fp1_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp1.EnterCell


        FP1_ColorCls()

        tb검색.Focus()


    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If isGo Then
            isGo = False
            Me.fp1.EditMode = True
        End If

    End Sub

    Private Sub tb검색_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp

        Select Case e.KeyCode
            Case Keys.Enter
                Call btn확인_Click(sender, e)

            Case Keys.Up
                Me.fp1.EditMode = True

            Case Keys.Down
                Me.fp1.EditMode = True

        End Select

    End Sub

    Private Sub tb검색_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.TextChanged

        ' Old values are wiped before RowCount changes and the grid is refilled below.
        fp1_sheet1.ClearRange(0, 0, fp1_sheet1.RowCount - 1, fp1_sheet1.ColumnCount - 1, True)
        arr통장2.Clear()

        ' An empty search restores every alias from arr통장 in its original order.
        If tb검색.Text = "" Then

            fp1_sheet1.RowCount = arr통장.Count

            For i As Integer = 0 To arr통장.Count - 1
                Me.fp1.ActiveSheet.Cells(i, 0).Value = arr통장(i)
            Next
        Else

            Call Filter_L()
        End If

        Call FP1_ColorCls()
    End Sub
    Private Sub Filter_L()
        Dim boolBT As Boolean

        For i As Integer = 0 To arr통장.Count - 1

            ' Contains is a case-sensitive substring test, so "ab" keeps "xaby" but drops "AB".
            boolBT = arr통장(i).Contains(tb검색.Text)

            If boolBT Then
                arr통장2.Add(arr통장(i))
            End If


        Next

        ' When nothing matches, RowCount becomes 0, and confirming then sends nothing.
        fp1_sheet1.RowCount = arr통장2.Count

        For i As Integer = 0 To arr통장2.Count - 1
            Me.fp1_sheet1.Cells(i, 0).Value = arr통장2(i)
        Next

    End Sub

    Private Sub FP1_ColorCls()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        ' Every row is painted white first, then only the active row gets the same light blue as
        ' SelectionBackColor, so it still looks selected while focus sits in the search box.
        i = fp1.ActiveSheet.ActiveRowIndex

        If Me.fp1.ActiveSheet.RowCount > 0 Then

            For j = 0 To Me.fp1.ActiveSheet.RowCount - 1

                For k = 0 To Me.fp1_sheet1.ColumnCount - 1

                    Me.fp1.ActiveSheet.Cells(j, k).BackColor = Color.White

                Next

            Next

            For k = 0 To Me.fp1_sheet1.ColumnCount - 1
                Me.fp1.ActiveSheet.Cells(i, k).BackColor = Color.FromArgb(215, 240, 253)
            Next

        End If
    End Sub

    Private Sub msKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp1.KeyUp

        Select Case e.KeyCode

            Case Keys.Enter
                Call btn확인_Click(sender, e)


            Case Keys.Up
                ' The grid itself moves the active row on Up or Down; this only sends focus back
                ' to the search box.
                fp1.EditMode = True

                tb검색.Focus()
                tb검색.Select()

            Case Keys.Down
                fp1.EditMode = True
                tb검색.Focus()
                tb검색.Select()

        End Select

    End Sub
    Private Sub fp1_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp1.CellDoubleClick
        ' A double-click goes through the same confirm path as the button and Enter.
        btn확인_Click(sender, e)
    End Sub
End Class
