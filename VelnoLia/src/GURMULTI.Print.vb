Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Data.OleDb
Imports FarPoint.Excel

Partial Public Class GURMULTI
    Inherits System.Windows.Forms.Form

    Dim s담당 As String
    Dim ar날짜란정의(,) As Object

    Dim b개별환경적용 As Boolean

    ''' <summary>
    ''' Runs only when the call with 9420 returns True. It then checks for printers, collects the
    ''' ticked rows, builds the column layouts and sends the result either to a voucher screen or to
    ''' the statement printer.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(9420) = False Then Exit Sub

        ' With no installed printer, a message is shown and the handler ends before any settings
        ' or rows are read.
        If Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1764866), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1764980))
            Exit Sub
        End If

        '-----------------------------------------------------------------------------------
        Dim ar As New ArrayList

        Dim dd As Integer
        Dim jun As String
        Dim res As Integer
        Dim cn As OleDb.OleDbConnection

        Dim i, tmp, bankNum As Integer
        Dim linecnt As Integer
        Dim 거래처ID As Integer

        Dim is단하나 As Boolean = True
        Dim i1 As Integer = 0
        Dim 사업장ID As Integer

        ' Column 0 is the tick box. For every ticked row, the value from the column that fp검색창유틸.pos
        ' resolves is added to ar, so ar.Count equals the number of ticked rows.
        For i = 0 To FpS.RowCount - 1
            If FpS.Cells(i, 0).Value = True Then

                dd = CInt(util.drVAL(FpS.Cells(i, fp검색창유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1764996), True, True)).Text, True))
                ar.Add(dd)

            End If
        Next i
        ' If nothing is ticked, a notice is shown and the handler stops.
        If ar.Count = 0 Then
            util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765008), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765050), True, False, True)
            Exit Sub
        End If

        ' is단하나 stays True only if every ticked value equals the first one. For example, 5,5,5
        ' keeps it True, while 5,7 sets it False at the second entry and the loop exits early.
        res = ar.Item(0)
        For i1 = 1 To ar.Count - 1
            If res <> ar.Item(i1) Then
                is단하나 = False
                Exit For
            End If
        Next i1

        ' FpsDB is emptied so the count checked after the loop covers only this run.
        FpsDB.RowCount = 0

        ' A non-first form choice with cfgCONWIN_GPR at 0 opens the Tio거래표 dialog. Cancelling it
        ' ends the whole print. b개별환경적용 records whether this path was taken and is handed to the
        ' printer as is개별환경적용.
        If cb양식.SelectedIndex <> 0 AndAlso config.cfgCONWIN_GPR = 0 Then
            Dim 조건 As New Tio거래표

            조건.bt출고대장.Enabled = False
            조건.is팩스메일처리 = is단하나
            If 조건.ShowDialog <> DialogResult.OK Then Exit Sub

            cb품목합산인쇄.SelectedIndex = CInt(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765062), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765080), ""))
            b개별환경적용 = True
        Else
            b개별환경적용 = False
        End If

        '-------------------------------------------------------------------------------------------------------
        Dim arrCFG() As String
        Dim crPRT As String
        Dim FORM1, div As String

        Dim chss As Array

        chss = FreeFormUtil.F022_거래명세표품목란_단위란()
        div = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765086)
        crPRT = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765106)

        ' Each split piece of this setting is the text for one layout line, looked up below by
        ' linecnt - 1.
        arrCFG = Split(util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765128), "", ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765152))
        ' The array is padded to 201 slots and any empty slot is set to "". This lets the lookups
        ' below read any index up to 200 without failing or comparing against Nothing.
        ReDim Preserve arrCFG(200)
        For i = 0 To arrCFG.Length - 1
            If arrCFG(i) Is Nothing Then
                arrCFG(i) = ""
            End If
        Next i

        Dim fv As String
        FORM1 = util.cfgRead(div, chss(0, 0), "")
        ' FORM1 falls back to the default layout in chss(0, 0) when config.MAINWORK matches or
        ' when its leading two-character count parses to zero, as an empty setting does.
        If config.MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765158) Or util.drVAL(util.SUBS(FORM1, 1, 2), True) = 0 Then FORM1 = chss(0, 0)
        Dim 행수 As Integer = Val(util.SUBS(FORM1, 1, 2))
        ' CHK_FORM checks the row count against the highest index in chss, and a failed check
        ' stops the print.
        If FreeFormUtil.CHK_FORM(행수, chss.GetUpperBound(0), FORM1, "") = False Then Exit Sub 'MAX품목수, UpperBound, form

        ' ar품목란정의 is rebuilt from empty on every print, so rows from an earlier run are not carried
        ' over.
        ar품목란정의 = New String(,) {}

        For i = 1 To 행수
            ' After the two-character count, each row uses a four-character slot. The offsets
            ' i*4-1 and i*4+1 give 3 and 5 for row 1, and 7 and 9 for row 2. The first number
            ' picks the chss line and the second gives its width.
            linecnt = Val(util.SUBS(FORM1, i * 4 - 1, 2))
            tmp = Val(util.SUBS(FORM1, i * 4 + 1, 2))

            ' When both settings match (1 and then 2), the widths of the first two layout rows are
            ' forced to 20 and 12, whatever FORM1 holds.
            If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765164), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765188), "") = 1 Then
                If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765194), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765212), "") = 2 Then
                    Select Case i
                        Case 1 : tmp = 20
                        Case 2 : tmp = 12
                    End Select
                End If
            End If

            ' fv is the per-line text from arrCFG for this chss line, or "" when nothing is set.
            If arrCFG(linecnt - 1) <> "" Then fv = arrCFG(linecnt - 1) Else fv = ""
            util.arrObjADD(ar품목란정의, chss(linecnt, 1), tmp, chss(linecnt, 4), fv)
        Next
        '----------------------------------------------------------------------------------------------
        '-> 날짜길이 선택
        chss = FreeFormUtil.F024_거래명세표날짜란()
        div = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765218)
        FORM1 = util.cfgRead(div, chss(0, 0), "") 'DATE FORM
        If config.MAINWORK = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765238) Or util.drVAL(util.SUBS(FORM1, 1, 2), True) = 0 Then FORM1 = chss(0, 0)
        행수 = Val(util.SUBS(FORM1, 1, 2)) : If FreeFormUtil.CHK_FORM(행수, chss.GetUpperBound(0), FORM1, "") = False Then Exit Sub 'MAX품목수

        ' The date columns are built the same way as the item columns, but into ar날짜란정의 and without
        ' per-line text.
        ar날짜란정의 = New String(,) {}

        For i = 1 To 행수
            linecnt = Val(util.SUBS(FORM1, i * 4 - 1, 2))
            tmp = Val(util.SUBS(FORM1, i * 4 + 1, 2))
            util.arrObjADD(ar날짜란정의, chss(linecnt, 1), tmp)
        Next i

        Me.Cursor = Cursors.WaitCursor

        ' These config values are reloaded from the settings on every print, replacing whatever
        ' the shared config held before.
        config.cfgFPJAN = CInt(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765244), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765258), ""))
        config.cfgDANGA_PR = CInt(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765264), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765284), ""))
        config.cfgKSINIT = CInt(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765290), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765306), ""))
        config.cfgGPR_YONGSU = CInt(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765312), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765336), ""))
        config.cfgPRINT_PR = CInt(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765342), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765362), ""))
        config.cfgGRP_DANWI = CInt(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765368), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765390), ""))
        config.cfgGRP_BOXEA2 = CInt(util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765396), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765420), ""))

        '--------------------------------------
        linecnt = MainUt.GPR_PageLine()

        '----------------
        cn = New OleDb.OleDbConnection(config.ConnStr)
        cn.Open()

        For i = 0 To FpS.RowCount - 1
            If FpS.Cells(i, 0).Value = True Then

                ' The cell text is taken from its third character onward. The value from the last
                ' ticked row becomes the voucher date when no issue date is chosen.
                jun = util.SUBS(FpS.Cells(i, fp검색창유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765426), True, True)).Text, 3, 10000000)
                dd = CInt(util.drVAL(FpS.Cells(i, fp검색창유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765436), True, True)).Text, True))
                거래처ID = CInt(util.drVAL(FpS.Cells(i, fp검색창유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765448), True, True)).Text, True))
                사업장ID = CInt(util.drVAL(FpS.Cells(i, fp검색창유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765464), True, True)).Text, True))
                bankNum = CInt(util.drVAL(FpS.Cells(i, fp검색창유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765472), True, True)).Text, True))

                ' With the second output condition selected, an issue record is written for every
                ' ticked row on the open connection, before FpRead runs for that row.
                If cb출력조건.SelectedIndex = 1 Then
                    Call VatUtil.F거래표발행기록(cn, jun, 거래처ID, dd, 사업장ID, bankNum, False)
                End If

                FpRead(cn, i)


            End If
        Next i
        cn.Close()
        ' If FpsDB is still empty after all ticked rows are handled, a message is shown and
        ' nothing is printed.
        If FpsDB.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765496), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765530), True, False, True)
            Exit Sub
        End If

        ' The first form, combined with voucher rows in FpS전표, leads to voucher entry instead of
        ' printing. It accepts only one ticked row, because 거래처ID, 사업장ID and jun hold the values
        ' of the last ticked row.
        If cb양식.SelectedIndex = 0 And FpS전표.RowCount > 0 Then
            If ar.Count > 1 Then
                Me.Cursor = Cursors.Arrow
                util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765542), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765586), True, False, True)
                Exit Sub
            End If
            '-> 전표처리
            Dim vs3 As New ILEST

            ' A checked issue-date box uses the picker date formatted by util.DTOC. Otherwise the
            ' date text read from the grid is used.
            If Me.ck발행일지정.Checked = True Then
                vs3.mDate = util.DTOC(dt발행일.Value, False, 0)
            Else
                vs3.mDate = jun
            End If
            ' The voucher number comes from column 12 of the first row of FpS전표.
            vs3.mJunNo = FpS전표.Cells(0, 12).Text
            vs3.InWorkKind = 14
            vs3.InWork = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765598)

            vs3.mCust = 거래처ID
            vs3.mCustName = s담당
            vs3.mSa = 사업장ID

            ' The totals start at zero. All properties are set before F초기화, which runs before the
            ' dialog opens.
            vs3.RSUMEXEA = 0
            vs3.RSUMEX = 0
            vs3.RSUMVAT = 0

            vs3.p기타1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765606)
            vs3.p기타2 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765612)
            vs3.f전표 = fp전표kp유틸
            vs3.Fps전표 = FpS전표

            vs3.MinimizeBox = False
            vs3.F초기화()
            vs3.ShowDialog()

        Else : Dim is팩스 As Boolean

            is팩스 = True

            Dim crPgm As String
            Dim is팩스환경충족 As Boolean
            Dim 기본팩스 As String
            Dim 기본팩스사업장ID As Integer
            Dim 거래처명 As String

            '------------------------------------------------
            '-> 전송(팩스/이메일/PDA...........)
            crPgm = util.F이지팩스실행폴더()
            ' Faxing is possible only if all of the following hold: one setting is 1, another is
            ' not 1, the MainUt.VIP유료(False) call passes, and the named file exists in the folder
            ' from F이지팩스실행폴더.
            is팩스환경충족 = (util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765618), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765636), "") = 1 AndAlso util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765642), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765666), "") <> 1 AndAlso MainUt.VIP유료(False) AndAlso File.Exists(crPgm & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765672)))

            '---------------------------------------------------------------------------------
            is팩스환경충족 = is팩스환경충족 And (util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765704), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765722), "")) = 2
            거래처명 = FpsDB.Cells(0, fpDB유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765728), True, True)).Text
            기본팩스사업장ID = CInt(util.drVAL(FpsDB.Cells(0, fpDB유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765738), True, True)).Text, True))
            기본팩스 = FpsDB.Cells(0, fpDB유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765746), True, True)).Text

            '-> 해당 거래처 팩스번호
            If is팩스환경충족 = True Then
                If is팩스 = True Then
                    ' Every later row must share the first row's workplace ID. A mismatch cancels
                    ' the whole print, not just the fax.
                    For i = 1 To FpsDB.RowCount - 1
                        If 기본팩스사업장ID <> util.drVAL(FpsDB.Cells(i, fpDB유틸.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765756), True, True)).Text, True) Then
                            MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765764), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765830))
                            is팩스 = False
                            Me.Cursor = Cursors.Arrow
                            Exit Sub
                        End If
                    Next i
                    ' A fax number with fewer than 9 characters after trimming, such as 6, prompts
                    ' for a new one. If the new number is still shorter than 9, the print is
                    ' abandoned.
                    If is팩스 = True AndAlso 기본팩스.Trim.Length < 9 Then
                        기본팩스 = InputBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765860), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765890), 기본팩스)
                        If 기본팩스.Trim.Length < 9 Then
                            util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765906), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765934), True, False, True)
                            is팩스 = False
                            Me.Cursor = Cursors.Arrow
                            Exit Sub
                        End If
                    End If
                End If
                ' Answering No still prints the statements, only without faxing.
                If is팩스 = True AndAlso MsgBox(거래처명 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765946) & 기본팩스 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1765962), MsgBoxStyle.YesNo, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1766044)) = MsgBoxResult.No Then
                    is팩스 = False
                End If
            End If
            Me.Cursor = Cursors.WaitCursor

            Dim vs4 As New C거래명세표
            ' The statement printer gets the filled FpsDB grid, the fpDB유틸 column lookup, the fax
            ' decisions and the customer ID. GoGo is called only after all of these are set.
            vs4.FpsDB = FpsDB
            vs4.is개별환경적용 = b개별환경적용
            vs4.p팩스 = 기본팩스
            vs4.fDB = fpDB유틸
            vs4.is팩스출력 = is팩스
            vs4.is팩스환경충족 = is팩스환경충족
            vs4.p문서명 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1766072)
            vs4.p이메일거래처 = 거래처ID
            ' 라인48 is True only when the page line count is exactly 48.
            vs4.라인48 = util.BooIF(MainUt.GPR_PageLine() = 48, True, False)

            ' The b수주만인쇄 flag is passed through unchanged.
            vs4.is수주만인쇄 = b수주만인쇄

            vs4.GoGo()

        End If
        Me.Cursor = Cursors.Arrow

    End Sub


End Class
