Imports FarPoint.Win.Spread

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F합계표시 adds these opening amounts to the day's totals in m전표시트 to get the closing balance.
    ''' </summary>
    Dim m미수전일액, m매입전일액 As Decimal '--> 미수전일액,매입전일액
    ''' <summary>
    ''' Entry index that the last non-reset F현재줄표시 call highlighted, so that a later F현재줄표시(True) call
    ''' knows which entry to repaint white.
    ''' </summary>
    Dim m강조줄 As Integer
    ''' <summary>
    ''' Holds the day's totals that F합계표시 formats into the labels, such as RSUMEX, RSUMVAT, RSUMIN,
    ''' RGIN and RSUMBI.
    ''' </summary>
    Dim m전표시트 As TIOSHEET

    '    GREEN   :   거래처명         매출    입금        매출        입금     매입        출금       매입       출금         계 
    '    YELLOW  :   순번        전일미수액   매출      매출부가세   입금     현금매입     출금     매입부가세    경비     금일미수액
    '    MEMO    :   일자          적요        외환       외환매출     선수금   매입        출금       외환매입    캐쉬       순수익 
    '    WHITE   :   사원번호  사원명    과세매출     비과세매출   부가세    합계        외화매입   매입부가세 매입합계    총비용

    '메모 입력 textbox
    Dim m메모편집 As FarPoint.Win.Spread.CellType.GeneralEditor

    ''' <summary>
    ''' Fills every summary label from m미수전일액, m매입전일액 and m전표시트. Each amount is formatted through util.TRG
    ''' with xxPICGUM, so the labels must be refreshed after those values change.
    ''' </summary>
    Private Sub F합계표시()
        Select Case mCustKey
            Case "102", "101" '-=외상매출금(입금) , 미수금변제(입금)=-
                lb전일.Text = "전 일 미 수"
                lb전일액.Text = util.TRG(m미수전일액, xxPICGUM)
                ' Whichever branch runs replaces the caption and amount set just above: when
                ' GuraeRead returns 0 for a positive mCust the caption becomes 전 일 시 제, and
                ' otherwise both labels are blanked.
                If mCust > 0 AndAlso DBUtil.GuraeRead("사업자번호", mCust, False, False) = 0 Then
                    lb전일.Text = "전 일 시 제"
                    lb전일액.Text = util.TRG(m미수전일액, xxPICGUM)
                Else
                    lb전일.Text = "" : lb전일액.Text = ""
                End If
                lb발생.Text = "매 출 발 생"
                lb발생액.Text = util.TRG(m전표시트.RCUSTJAN, xxPICGUM)
                lb금일.Text = "금 일 미 수"
                ' The closing receivable is the opening amount plus the day's RCUSTJAN, e.g.
                ' 100,000 + 30,000 = 130,000.
                lb금일액.Text = util.TRG(m미수전일액 + m전표시트.RCUSTJAN, xxPICGUM)
            Case "201", "203" '-=외상매입금(출금) , 미지급금변제(출금)=-
                lb전일.Text = "전 일 미 지 급"
                lb전일액.Text = util.TRG(m매입전일액, xxPICGUM)
                lb발생.Text = "매 입 발 생"
                lb발생액.Text = util.TRG(m전표시트.RSUM, xxPICGUM)
                ' Only key "201" shows a closing payable (m매입전일액 + RSUM); "203" blanks it.
                If mCustKey = "201" Then
                    lb금일.Text = "금 일 잔 액"
                    lb금일액.Text = util.TRG(m매입전일액 + m전표시트.RSUM, xxPICGUM)
                Else
                    lb금일.Text = "" : lb금일액.Text = ""
                End If
            Case Else
                lb전일.Text = "전 일 미 수"
                lb전일액.Text = ""
                lb발생.Text = "매 출 발 생"
                lb발생액.Text = ""
                lb금일.Text = "금 일 미 수"
                lb금일액.Text = ""
        End Select
        '-----------------------------------------------------------------------------------
        lb매출.Text = "매          출"
        lb매출합계.Text = "합           계"
        lb매출부가세.Text = "부   가     세"
        lb매출액.Text = util.TRG(m전표시트.RSUMEX, xxPICGUM)
        ' The sales total is the net amount plus VAT, e.g. 100,000 + 10,000 = 110,000.
        lb매출합계액.Text = util.TRG(m전표시트.RSUMEX + m전표시트.RSUMVAT, xxPICGUM)
        lb매출부가세액.Text = util.TRG(m전표시트.RSUMVAT, xxPICGUM)
        '-----------------------------------------------------------------------------------
        lb매입.Text = "매          입"
        lb매입합계.Text = "합            계"
        lb매입부가세.Text = "부     가      세"
        lb매입액.Text = util.TRG(m전표시트.RSUMIN, xxPICGUM)
        ' The purchase total adds RSUMIBVAT to RSUMIN in the same way the sales total adds VAT.
        lb매입합계액.Text = util.TRG(m전표시트.RSUMIN + m전표시트.RSUMIBVAT, xxPICGUM)
        lb매입부가세액.Text = util.TRG(m전표시트.RSUMIBVAT, xxPICGUM)
        '-----------------------------------------------------------------------------------
        lb입금.Text = "입          금"
        lb입금액.Text = util.TRG(m전표시트.RGIN, xxPICGUM)
        lb출금.Text = "출          금"
        lb출금액.Text = util.TRG(m전표시트.RGOUT, xxPICGUM)
        '-----------------------------------------------------------------------------------
        lb경비.Text = "경비소모액(점심.기타포함)"
        lb경비액.Text = util.TRG(m전표시트.RSUMBI, xxPICGUM)
    End Sub

    ''' <summary>
    ''' Adds wCount entries to the sheet; each entry takes two sheet rows, so wCount = 3 adds 6
    ''' rows.
    ''' </summary>
    Private Sub F줄추가(ByVal wCount As Integer, Optional ByVal wSave As Boolean = True)
        Dim wPos As Integer, wCon As OleDb.OleDbConnection
        ' F줄수() is read before RowCount grows, so wno receives the value from before the new rows
        ' were added.
        wPos = F줄수()
        With fpS
            .RowCount += (wCount * 2) '----> 1줄추가 -(2줄) 
        End With
        ' When wSave is False the rows are only added to the grid and no connection is opened.
        If wSave Then
            wCon = New OleDb.OleDbConnection(ConnStr)
            Try
                wCon.Open()
                wno(wCon, wPos, -1, False)
            Finally
                wCon.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' With wfg True it resets the colours of entry m강조줄. Otherwise it highlights the active entry
    ''' and cell, and opens the editor when the column allows it.
    ''' </summary>
    Private Sub F현재줄표시(Optional ByVal wfg As Boolean = False)
        Dim wRow, wRow2, wCol As Integer
        wRow = fpS.ActiveRowIndex
        wCol = fpS.ActiveColumnIndex
        wRow2 = F줄번호(wRow)
        ' Even sheet rows map to column-header row 0 and odd rows to header row 1, matching the
        ' two header lines that each entry spans.
        Dim wCol2 As Integer = IIf(util.drMOD(wRow, 2) = 0, 0, 1)
        ' With no entries nothing is coloured or edited.
        If F줄수() = 0 Then Exit Sub
        If wfg Then '--> 총건수에서.. 포커스설정시
            ' An index left past the last entry, e.g. after rows were removed, falls back to 0 so
            ' the repaint stays inside the sheet.
            If m강조줄 > F줄수() - 1 Then m강조줄 = 0
            fpS.Cells(L1(m강조줄), 0, L1(m강조줄), f2.pos("순번", True, True)).BackColor = Color.White
            fpS.Cells(L2(m강조줄), 0, L2(m강조줄), f2.pos("사원번호", True, True)).BackColor = Color.White
            fpS.RowHeader.Cells(L1(m강조줄), 0).ForeColor = fpS.ActiveSkin.HeaderForeColor
            fpS.ColumnHeader.Cells(0, 0, 1, f2.pos("순번", True, True)).ForeColor = fpS.ActiveSkin.HeaderForeColor
            ' The header background returns to the default (Color.Empty) when cfgFCOLOR is 0, and
            ' to the yellow skin's header colour otherwise.
            If cfgFCOLOR = 0 Then
                fpS.RowHeader.Cells(L1(m강조줄), 0).BackColor = Color.Empty
                fpS.ColumnHeader.Cells(0, 0, 1, f2.pos("순번", True, True)).BackColor = Color.Empty
            Else
                fpS.RowHeader.Cells(L1(m강조줄), 0).BackColor = util_Farpoint.YellowSkin.HeaderBackColor
                fpS.ColumnHeader.Cells(0, 0, 1, f2.pos("순번", True, True)).BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            End If
        Else '--> 지정된 포커스셀 : 행,열변경
            ' The whole entry, from its L1 row to its L2 row and across to the 사원번호 column, turns
            ' light blue; the active cell alone is then painted green-yellow on top of that.
            fpS.Cells(L1(wRow2), 0, L2(wRow2), f2.pos("사원번호", True, True)).BackColor = Color.LightBlue
            fpS.Cells(wRow, wCol).BackColor = Color.GreenYellow
            fpS.RowHeader.Cells(L1(wRow2), 0).ForeColor = Color.Blue
            fpS.ColumnHeader.Cells(wCol2, wCol).ForeColor = Color.Blue

            fpS.RowHeader.Cells(L1(wRow2), 0).BackColor = Color.GreenYellow
            fpS.ColumnHeader.Cells(wCol2, wCol).BackColor = Color.GreenYellow

            ' Remembered so that the next F현재줄표시(True) call clears this same entry.
            m강조줄 = wRow2
            ' Only columns after 비고 open the editor; the active cell at 비고 or any earlier column
            ' leaves edit mode off.
            If wCol > f.pos("비고", True, True) Then
                Dim wco As Integer
                wco = fpS.Cells(L1(wRow2), f.pos("결재방법", True, True)).Value '-="CBO" 콤보박스로..인식
                ' In the blocked case fp.EditMode is left as it was.
                If ((wco = 7) Or (wco = 8)) And wCol2 = 0 And wCol = f.pos("지출", True, True) Then
                    '-=결재계정 7,8은 경비지출입력..막음=-
                Else
                    fp.EditMode = True
                    m메모편집 = CType((fp.EditingControl), CellType.GeneralEditor)
                    ' Selecting the existing text means typing replaces the cell value instead of
                    ' appending to it.
                    If (Not (m메모편집) Is Nothing) Then m메모편집.SelectAll()
                End If
            Else
                fp.EditMode = False
            End If
        End If
    End Sub

End Class
