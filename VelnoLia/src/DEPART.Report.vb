' Fills a report window's spreadsheet with one row per item, plus per-branch stock or in/out
' figures, and lets the user pick a single item by name and spec. FillReport queries the items
' using the sort, range and filters chosen on the form, loads a stock table and, when zzzOP is
' set, an in/out table, then writes each kept item into rptSub.fpS. For the stock report,
' FillBranchStock adds the item's stock and one column per branch in zzaBran, while AddBranchInout
' sums PopView rows into a single column or into per-branch columns. These methods read rptSub,
' zzaBran, PopView and zzzOP without checking them, so those must be set first. The pick button
' and the Enter key handlers share zzzEDIT to decide whether the typed name and spec are passed to
' the item search.
Imports VelnoLia.MAINUT3
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Partial Public Class DEPART
    Inherits System.Windows.Forms.Form

    
#Region "폼 변수"

    Private zznCount As Integer
    Private zzdtStock As DataTable
    Private zzdtInout As DataTable  '지점입출고
    ''' <summary>
    ''' Branch codes in report order; a code's position in this array, as three digits, names its
    ''' report column.
    ''' </summary>
    Private zzaBran() As Integer
    Private zzzYear As String
    Private zzzMstCu As String
    Private rptSub As frmPRINT

    ''' <summary>
    ''' Must be sorted by item, since AddBranchInout finds the first match and reads on only while
    ''' the item stays the same.
    ''' </summary>
    Private PopView As DataView
    Private zzzOP As String
    Private zzzMasterNo As Integer
    Private zzzEDIT As Boolean
    Private zzzITEM As String
#End Region

    ''' <summary>
    ''' Sums every PopView row for one item into report row nRow. Kinds 1 and 3 add to one column;
    ''' kinds 19 and 22 add to the column of the branch's position in zzaBran, e.g. position 4 gives
    ''' suffix "004". A branch not in zzaBran is dropped, and any other kind is ignored.
    ''' </summary>
    Private Sub AddBranchInout(ByVal nRow As Integer, ByVal nItem As Integer)
        Dim nBran As Integer
        Dim nQty As Decimal
        Dim i, nPos, nKind As Integer
        Dim nFound As Integer = PopView.Find(nItem)
        If nFound = -1 Then
            Return
        End If
        For i = nFound To PopView.Count - 1
            With PopView(i)
                If .Item("") <> nItem Then
                    Exit For
                End If
                nKind = CInt(.Item(""))
                nBran = CInt(.Item(""))
                ' The quantity radio chooses which value column is summed; otherwise the other
                ' value column is read.
                If rd수량.Checked Then
                    nQty = CDec(.Item(""))
                Else
                    nQty = CDec(.Item(""))
                End If
            End With
            Select Case nKind
                Case 1, 3
                    With rptSub.fpS.Cells(nRow, rptSub.pos("", True))
                        .Value = .Value + nQty
                    End With
                Case 19, 22
                    nPos = util.ASCAN(zzaBran, nBran)
                    If nPos > -1 Then
                        With rptSub.fpS.Cells(nRow, rptSub.pos("" & util.STRZERO(nPos, 3), True))
                            .Value = .Value + nQty
                        End With
                    End If
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Returns False only when the stock query fails, after restoring the cursor and showing the
    ''' error; otherwise returns True with the sheet trimmed to the kept rows.
    ''' </summary>
    Private Function FillReport(ByVal Conn As OleDbConnection) As Boolean
        Dim Adapter As OleDbDataAdapter
        Dim zField As String
        Dim zSort, zSortName, zWhere As String
        Dim dtItem As DataTable
        Dim i As Integer
        Dim dvItem As DataView
        Dim bOK As Boolean
        Dim nItem, nPos As Integer
        Dim zSortCol As String
        Dim nRow, nKind As Integer
        Dim zSQL As String
        ' The combo index is shifted by one before NTXITEM, which returns the field list, filter,
        ' sort and sort name in that order.
        Dim aNtx() As String = MainUt.NTXITEM(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text)
        zField = aNtx(0)
        zWhere = aNtx(1)
        zSort = aNtx(2)
        zSortName = aNtx(3)
        zSortCol = util.STRT(zSort, "", "")
        ' Keeps only the part of the sort column before the separator found by drAT, when there is
        ' one.
        nPos = util.drAT("", zSortCol, False)
        If nPos > 0 Then
            zSortCol = util.drLEFT(zSortCol, nPos - 1)
        End If
        If zSortCol.ToLower() = "" Then
            ck소계.Checked = False
            tb소계.Text = 0
        ElseIf zSortCol.ToLower() = "" Then
            tb소계.Text = 0
        End If
        If rd지점재고현황.Checked Then
            With rptSub
                .SubTitle = New String() {util.YEAR4(zzzMstCu), MainUt.P정렬범위(zSortName, tb품목시작범위.Text, tb품목끝범위.Text, True, True)}
            End With
        Else
            With rptSub
                .SubTitle = New String() {util.YEAR4(zzzYear) & "" & util.YEAR4(zzzMstCu), MainUt.P정렬범위(zSortName, tb품목시작범위.Text, tb품목끝범위.Text, True, True)}
            End With
        End If
        zSQL = "" & zField & "" & zWhere
        Adapter = New OleDbDataAdapter(zSQL, Conn)
        dtItem = New DataTable()
        Adapter.Fill(dtItem)
        dvItem = New DataView(dtItem)
        dvItem.RowStateFilter = DataViewRowState.CurrentRows
        dvItem.Sort = util.STRT(zSort, "", "")
        Adapter = New OleDbDataAdapter("" & util.drLEFT(zzzMstCu, 2), Conn)
        zzdtStock = New DataTable()
        Try
            Adapter.Fill(zzdtStock)
        Catch ex As Exception
            eax(False)
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Return False
        End Try
        zzdtStock.DefaultView.Sort = ""
        zzdtInout = New DataTable()
        ' Without zzzOP, the in/out table stays empty and no query runs.
        If zzzOP <> "" Then
            zSQL = "" & util.drLEFT(zzzMstCu, 2) & "" & zzzOP & ""
            Adapter = New OleDbDataAdapter(zSQL, Conn)
            Adapter.Fill(zzdtInout)
            C매장재고.ADD지점검색컬럼(zzdtInout)
        End If
        ' Each item is worth two progress steps, e.g. 100 items give a maximum of 200.
        PBar1.Maximum = dtItem.Rows.Count * 2
        zznCount = 0
        Me.Cursor = Cursors.Arrow
        bOK = True
        ' Sized for every item up front and cut to the rows actually written at the end, so with
        ' no kept items the sheet ends with 0 rows.
        rptSub.fpS.RowCount = dtItem.Rows.Count
        nRow = -1
        For i = 0 To dtItem.Rows.Count - 1
            With dvItem(i)
                nItem = CInt(.Item(""))
                nKind = CInt(.Item(""))
                ' Each filter is combined with And onto the PART_FOUND result; any failing check
                ' excludes the item unless full output is ticked.
                bOK = MainUt.PART_FOUND(nItem, CInt(.Item("")))
                bOK = bOK And (Not ck자유품목제외.Checked OrElse .Item("") <> 99)
                bOK = bOK And (ck이름없는.Checked OrElse .Item("") <> "")
                bOK = bOK And (ck제외.Checked OrElse util.NullToStr(.Item("")) <> "")
                bOK = bOK And ((ck상품.Checked And .Item("") = 0) Or (ck제품.Checked And .Item("") = 1) Or (ck원재료.Checked And .Item("") = 2) Or (ck부재료.Checked And .Item("") = 3) Or (ck재공품.Checked And .Item("") = 4) Or (ck반제품.Checked And .Item("") = 5))
                If bOK Or ck전체출력.Checked Then
                    zznCount = zznCount + 1
                    nRow = nRow + 1
                    zzzITEM = util.NullToStr(.Item(zSortCol))
                    ' A positive subtotal length cuts the sort value to that many characters, e.g.
                    ' "ABCDE" with 2 gives "AB"; zero or less keeps it whole.
                    rptSub.fpS.Cells(nRow, rptSub.pos("", True)).Value = util.StrIF(util.drVAL(tb소계.Text, True) <= 0, zzzITEM, util.drLEFT(zzzITEM, CInt(util.drVAL(tb소계.Text, True))))
                    rptSub.fpS.Cells(nRow, rptSub.pos("", True)).Value = .Item("")
                    rptSub.fpS.Cells(nRow, rptSub.pos("", True)).Value = .Item("")
                    rptSub.fpS.Cells(nRow, rptSub.pos("", True)).Value = .Item("")
                    rptSub.fpS.Cells(nRow, rptSub.pos("", True)).Value = .Item("")
                    rptSub.fpS.Cells(nRow, rptSub.pos("", True)).Value = .Item("")
                    rptSub.fpS.Cells(nRow, rptSub.pos("", True)).Value = .Item("")
                    rptSub.fpS.Cells(nRow, rptSub.pos("", True)).Value = .Item("")
                    Select Case cb표시가격.Text
                        Case ""
                            rptSub.fpS.Cells(nRow, rptSub.pos(cb표시가격.Text, True)).Value = util.TRA(CDec(.Item("")), config.xxPICPR, "", -1, -1)
                        Case ""
                            rptSub.fpS.Cells(nRow, rptSub.pos(cb표시가격.Text, True)).Value = util.TRA(CDec(.Item("")), config.xxPICPR, "", -1, -1)
                        Case ""
                            rptSub.fpS.Cells(nRow, rptSub.pos(cb표시가격.Text, True)).Value = util.TRA(CDec(.Item("")), config.xxPICPR, "", -1, -1)
                        Case ""
                            rptSub.fpS.Cells(nRow, rptSub.pos(cb표시가격.Text, True)).Value = util.TRA(CDec(.Item("")), config.xxPICPR, "", -1, -1)
                    End Select
                    ' Only the stock report fills branch stock, and items of kind 99 are skipped.
                    If rd지점재고현황.Checked Then
                        If nKind <> 99 Then
                            FillBranchStock(nRow, nItem)
                        End If
                    End If
                Else
                    ' A skipped item adds both of its progress steps at once, while a kept item
                    ' adds one here.
                    zznCount = zznCount + 2
                End If
            End With
        Next
        rptSub.fpS.RowCount = nRow + 1
        Return True
    End Function

    ''' <summary>
    ''' Writes the item's total stock into its column only when the stock view finds the item,
    ''' leaving the cell untouched otherwise.
    ''' </summary>
    Private Sub FillBranchStock(ByVal nRow As Integer, ByVal nItem As Integer)
        Dim i As Integer
        Dim nFound As Integer
        Dim nStock As Decimal
        With zzdtStock.DefaultView
            nStock = 0
            nFound = .Find(nItem)
            If nFound > -1 Then
                nStock = CDec(.Item(nFound).Item(""))
                rptSub.fpS.Cells(nRow, rptSub.pos("", True)).Value = nStock
            End If
        End With
        ' Every branch column gets a value: the found in/out figure, or 0 when no row matches that
        ' item and branch.
        For i = 0 To zzaBran.Length - 1
            nStock = 0
            nFound = zzdtInout.DefaultView.Find(ItemUT.F지점이월재고검색문자열(nItem, zzaBran(i)))
            If nFound > -1 Then
                nStock = CDec(zzdtInout.DefaultView(nFound).Item(""))
            End If
            rptSub.fpS.Cells(nRow, rptSub.pos("" & util.STRZERO(i, 3), True)).Value = nStock
        Next
    End Sub

    ''' <summary>
    ''' Load sets KeyPreview, so Escape closes the form from any control.
    ''' </summary>
    Private Sub DEPART_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Close()
        End Select
    End Sub

    ''' <summary>
    ''' When zzzEDIT is set, the search opens with an empty name and spec; otherwise it uses the
    ''' text boxes.
    ''' </summary>
    Private Sub bt품목선택_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품목선택.Click
        Dim zSpec, zName As String
        If zzzEDIT Then
            zName = ""
            zSpec = ""
        Else
            zName = tb품명.Text
            zSpec = tb규격.Text
        End If
        Dim aRet() As String = MAINUT3.ITEMEDIT(0, zName, zSpec, False, zzzEDIT, False, False, 0, "")
        zzzMasterNo = CInt(aRet(0))
        ' Set after every search, so the next click searches blank unless an Enter key handler
        ' clears it first.
        zzzEDIT = True
        ' Only a positive item number fills the boxes and enables the single-item print.
        If zzzMasterNo > 0 Then
            tb품명.Text = aRet(1)
            tb규격.Text = aRet(2)
            bt품목별현황인쇄.Enabled = True
            bt품목별현황인쇄.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the spec box when it is enabled; otherwise it searches at once with the
    ''' typed name.
    ''' </summary>
    Private Sub tb품명_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품명.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If tb규격.Enabled Then
                tb규격.Focus()
            Else
                zzzEDIT = False
                bt품목선택_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter clears zzzEDIT so the search uses the typed name and spec.
    ''' </summary>
    Private Sub tb규격_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb규격.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            zzzEDIT = False
            bt품목선택_Click(sender, e)
        End If
    End Sub

End Class
