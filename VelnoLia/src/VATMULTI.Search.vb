Option Strict Off
Option Explicit On

Imports System.Windows.Forms.DialogResult
Imports System.Drawing.Color
Imports System.Convert
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.Math

Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the search button. It loads sales records for each year in the range and merges them
    ''' into one sheet row per key from F키. It then splits the amounts into supply and tax, asks
    ''' F공급가세액합계 for each row's issue state, and drops the rows the view options hide. Finally it totals
    ''' what is left and attaches note lists. Every step writes to FpS, so the order of the steps
    ''' matters.
    ''' </summary>
    Private Sub bt검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt검색.Click
        Dim p, seq, bun, 신고년도, 부서 As Integer
        Dim e2, e3, q1, q2 As Decimal
        Dim Aptable As DataTable
        Dim cmd As System.Data.OleDb.OleDbDataAdapter
        Dim pcno, gcode, key, 작성일, 거래키 As String
        Dim Checked As Boolean

        ' Returns before the cursor changes, so nothing needs restoring on this path.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(18956) Then Exit Sub

        Cursor = Cursors.WaitCursor
        Dim SorS As String = ""

        ' apin and apio are the range bounds as strings. The same pair goes to DemoCheck, to the
        ' sync call and to every year's query, so all three work on one range.
        apin = util.DTOC(dt1.Value, False, 0)
        apio = util.DTOC(dt2.Value, False, 0)
        '타임체크후 아웃
        If Not config.DemoCheck(apin, apio, apip, apiq, True) Then
            ' Restores the wait cursor set above, because this exit skips the reset at the end of
            ' the method.
            Cursor = Cursors.Arrow
            Exit Sub
        End If

        ' The list holds a single supplier entry and is only handed to the sync call below.
        Dim 공급자목록 As New ArrayList
        공급자목록.Add(VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3474088), "", "", False, 0))

        ' The connection stays open for the whole search and is closed only after the note lists
        ' are built at the end.
        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        Try
        cn.Open()

        '전자계산서수정
        VatUtil.P전자계산서SYNC(cn, apin, apio, 공급자목록, False)

        ' apja collects rows from every year's query. It is created once here, so each Fill below
        ' appends to it rather than replacing it.
        apja = New DataTable
        Dim i As Integer

        ' One query runs per year from apip to apiq. The year j enters the query text through
        ' util.cYY, and apin and apio are placed between the fixed fragments as the date bounds.
        For j As Integer = apip To apiq
            SorS = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3474100) + util.cYY(j) + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3474114)
            SorS = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3474504) + SorS
            SorS = SorS + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3475950) + apin + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476214) + apio + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476252)
            Dim bit1, bit2 As Integer
            ' bit1 and bit2 record which of the customer and employee filters are active. A filter
            ' counts only when its box is ticked and its code is above zero, so a code of 0 means
            ' no filter.
            If ck특정거래처.Checked AndAlso i선택거래처코드 > 0 Then
                bit1 = 1
            Else
                bit1 = 0
            End If
            If ck특정사원.Checked AndAlso i선택사원코드 > 0 Then
                bit2 = 1
            Else
                bit2 = 0
            End If
            ' With both filters, the customer code may match either customer column and the
            ' employee code must also match. With one filter, only that condition is added.
            ' Example: i선택거래처코드 5 and i선택사원코드 0 with both boxes ticked gives only the customer clause.
            If bit1 And bit2 Then
                SorS = SorS + " WHERE (거래처코드 = " + CType(i선택거래처코드, String) + " or 매출거래처코드 = " + CType(i선택거래처코드, String) + ") AND 사원코드 = " + CType(i선택사원코드, String)
            ElseIf ck특정거래처.Checked AndAlso i선택거래처코드 > 0 Then
                SorS = SorS + " WHERE (거래처코드 = " + CType(i선택거래처코드, String) + " or 매출거래처코드 = " + CType(i선택거래처코드, String) + ")"
            ElseIf ck특정사원.Checked AndAlso i선택사원코드 > 0 Then
                SorS = SorS + " WHERE 사원코드 = " + CType(i선택사원코드, String)
            End If
            ' A nonzero fixed branch in config adds a condition requiring both branch columns to
            ' equal it.
            If config.x지점고정 <> 0 Then
                SorS = SorS + If(bit1 + bit2 > 0, " AND", " WHERE") + " (지점코드 = " + CType(config.x지점고정, String) + " AND 매출지점코드 = " + CType(config.x지점고정, String) + ")"
            End If
            ' The reserved-transaction date condition is appended unchanged, after all other
            ' conditions.
            If (예약거래ddate조건 = "") = False Then
                SorS = SorS + 예약거래ddate조건
            End If

            ' apjb is replaced on every pass; only the table it fills carries over to the next
            ' year.
            apjb = New OleDb.OleDbDataAdapter(SorS, cn)
            apjb.Fill(apja)
        Next

        ' The view holds the rows of all years together. Its sort decides the order in which
        ' records meet their sheet rows below, so the first record of each key supplies that row's
        ' descriptive cells.
        apjc = New DataView(apja)
        apjc.RowStateFilter = DataViewRowState.CurrentRows
        apjc.Sort = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476536)

        Dim dtTemp As DataTable = Nothing
        Dim bVia9월전에 As Boolean
        Dim 사업장번호 As String

        '출력리스트를 만든다
        Aptable = New DataTable
        사업장번호 = ""
        Checked = False
        ' Clears the rows of any earlier search before rebuilding.
        FpS.RowCount = 0
        Dim current_gkey As String
        ' Each record is either merged into an existing sheet row or starts a new one. Records
        ' that fail the department or apjv checks get an empty key and add nothing.
        For i = 0 To apjc.Count - 1
            apia = CInt(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476572)))
            ' Records whose type apia is 22 get several columns overwritten with values copied
            ' from other columns of the same record. This happens before grouping, so F키 and the
            ' cell writes below see the copied values. Writing through apjc(i) changes the
            ' underlying row in apja.
            If apia = 22 Then
                apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476584)) = apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476596))
                current_gkey = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476612)))
                ' The key column holds two parts joined by "ㅎ". The first part becomes the key
                ' used here; the second, read as a number, picks which source column is copied.
                ' The code reads dy(1), so it relies on drSPLIT returning at least two entries.
                Dim dy() As String = util.drSPLIT(current_gkey, "ㅎ", 2, 1000)
                current_gkey = dy(0)
                Dim ByVale As Integer = util.drVAL(dy(1), True)
                If current_gkey.Trim().Length = 0 Then
                    apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476642)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476658))) 'GKEY 없으면 예전 방식으로 처리한다
                Else
                    apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476674)) = current_gkey
                End If
                If ByVale > 0 Then
                    apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476690)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476706)))
                Else
                    apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476724)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476740)))
                End If
                apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476756)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476772)))
                apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476788)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476806)))
                apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476824)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476842)))
                apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476860)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476876)))
                apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476892)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476910)))
                apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476928)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476946)))
                apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476964)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3476982)))
                apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477000)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477016)))
                apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477032)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477056))).Trim
                apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477080)) = util.NullToNum(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477102)))
                apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477124)) = util.NullToNum(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477138)))
            Else
                ' Other record types keep their columns, except that a non-blank first part
                ' replaces the key column. A blank part leaves the stored value as it is, unlike
                ' the type 22 branch, which falls back to another column.
                current_gkey = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477152)))
                Dim dy() As String = util.drSPLIT(current_gkey, "ㅎ", 2, 1000)
                current_gkey = dy(0)
                Dim ByVale As Integer = util.drVAL(dy(1), True)
                If current_gkey.Trim().Length > 0 Then
                    apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477182)) = current_gkey
                End If
                If ByVale > 0 Then
                    apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477198)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477214)))
                Else
                    apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477232)) = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477248)))
                End If
            End If
            ' aphx and 부서 feed MainUt.PART_FOUND. The record is kept only when that call and
            ' apjv.F검색 on two of its columns both return True.
            aphx = ToInt32(util.NullToNum(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477264))))

            '사원정보에서 지점과의 사업부서 찾음
            부서 = ToInt32(util.NullToNum(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477284))))
            '부분별 찾음
            bVia9월전에 = True
            If bVia9월전에 Then
                bVia9월전에 = MainUt.PART_FOUND(aphx, 부서)
            End If
            If bVia9월전에 AndAlso apjv.F검색(CInt(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477304))), CInt(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477316)))) Then
                bVia9월전에 = True
            Else
                bVia9월전에 = False
            End If

            If bVia9월전에 Then
                ' F키(i) builds the grouping key from record i; records that share a key become one
                ' sheet row.
                key = F키(i)
            Else
                key = ""        '키 리턴
            End If
            If key <> "" Then
                ' util.FSCAN looks for the key in the key column. A result of -1 means no row
                ' holds it yet, so a new row is added at the bottom and its descriptive cells are
                ' filled once, from this first record.
                p = util.FSCAN(Fp, key, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477324), True, True), False, 0)
                If p = -1 Then
                    FpS.RowCount += 1
                    p = FpS.RowCount - 1

                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477340), True, True)).Text = key
                    ' When the first number column is blank the other one is used, so pcno is
                    ' empty only if both are blank.
                    pcno = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477356))).Trim
                    If pcno = "" Then pcno = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477372))).Trim
                    gcode = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477390))).Trim '관리코드
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477408), True, True)).Text = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477418)))
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477434), True, True)).Text = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477446)))
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477462), True, True)).Text = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477470)))
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477488), True, True)).Text = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477496)))
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477512), True, True)).Text = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477524)))
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477542), True, True)).Text = util.STRT(util.STRT(util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477552))), ":", ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477576)), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477582), "")
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477588), True, True)).Text = util.STRT(util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477598))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477614), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477620))
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477626), True, True)).Text = util.STRT(util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477634))), "-", ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477664)).Trim
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477670), True, True)).Text = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477678)))
                    ' The select box starts ticked only when the needed identifiers exist: with
                    ' rd관리코드, both pcno and gcode must be non-empty; otherwise pcno alone is
                    ' enough. Example: pcno filled and gcode empty gives a ticked box without
                    ' rd관리코드 and an unticked one with it.
                    If rd관리코드.Checked Then
                        FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477694), True, True)).Value = util.BooIF(Not (pcno = "" OrElse gcode = ""), True, False)
                    Else
                        FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477702), True, True)).Value = util.BooIF(Not (pcno = ""), True, False)
                    End If
                    ' When ckVATOff상호제외 is set, a record flagged 1 in that column is unticked,
                    ' overriding the rule above.
                    If ckVATOff상호제외.Checked AndAlso util.NullToNum(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477710))) = 1 Then
                        FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477724), True, True)).Value = False
                    End If
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477732), True, True)).Text = pcno
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477746), True, True)).Text = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477754)))

                    '일자표시방법에 따라서 세팅
                    If rd기간별.Checked Or ck품목별합산처리.Checked Then
                        ' The whole search range is shown when rows cover a period or item sums
                        ' are merged. Otherwise the record's own date is shown through util.YEAR4.
                        FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477766), True, True)).Text = util.DTOC4(dt1.Value, False) + " ~ " + util.DTOC4(dt2.Value, False)
                    Else
                        FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477782), True, True)).Text = util.YEAR4(CType(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477792)), String))
                    End If
                    '전표번호별 표시 체크시
                    If rd전표번호별.Checked And Not ck품목별합산처리.Checked Then
                        ' The voucher number is shown only for per-voucher rows without item
                        ' summing; merged rows show "합" instead.
                        FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477806), True, True)).Text = CType(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477818)), String)
                    Else
                        FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477828), True, True)).Text = "합"
                    End If

                    ' This cell is overwritten only when it already holds non-blank text after the
                    ' writes above.
                    Dim 주소1 As String = FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477846), True, True)).Text.Trim
                    If 주소1.Length > 0 Then
                        FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477854), True, True)).Text = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477862)))
                    End If
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477880), True, True)).Text = CType(util.NullToNum(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477894))), String)
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477908), True, True)).Text = CType(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477920)), String)
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477932), True, True)).Text = util.NullToStr(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477944)))
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477960), True, True)).Text = CType(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477968)), String)
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477976), True, True)).Text = CType(util.NullToNum(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3477994))), String)
                End If
                ' Every record of the key, the first one included, adds its amounts to the row,
                ' and the count cell ends up as the number of records merged. Under Option Strict
                ' Off, the += on a fresh cell relies on late binding treating the empty Value as
                ' zero.
                apie = CType(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478016)), Decimal)
                apih = CType(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478024)), Decimal) '액면금액
                apii = CType(apjc(i)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478034)), Decimal) '세액

                ' When isVAT추가 is set, the total-split box is off and the record carries no tax, the
                ' face amount is taken as tax-inclusive. Supply is the amount divided by 1.1 and
                ' rounded by util.ROUND, and tax is the remainder, so the two always add back to
                ' the amount. Example: 22,000 gives 20,000 and 2,000.
                If Not ck총액나누기.Checked And isVAT추가 And apii = 0 Then
                    If apih > 0 Then
                        q1 = util.ROUND(apih / 1.1, 0)
                        q2 = apih - q1
                    Else
                        ' Negative amounts are split on their absolute value and the sign is put
                        ' back, so -22,000 gives -20,000 supply and -2,000 tax.
                        q1 = util.ROUND(util.ABS(apih) / 1.1, 0) * -1
                        q2 = apih - q1
                    End If
                Else
                    ' In every other case the stored face amount and tax are used as they are.
                    q1 = apih
                    q2 = apii
                End If

                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478048), True, True)).Value += apie
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478056), True, True)).Value += q1
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478066), True, True)).Value += q2
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478076), True, True)).Value += 1 '개수
            End If
        Next

        '총액을 나누어 계산서 발행시 20110812
        If ck총액나누기.Checked And isVAT추가 Then
            ' With the total-split box on, each row's two amount cells are added and split once,
            ' so rounding happens per invoice row, not per record. Example, if util.ROUND rounds
            ' to nearest: two tax-free records of 1,005 sum to 2,010, which splits into 1,827 and
            ' 183. Splitting each record instead would give 914 and 91 twice, that is 1,828 and
            ' 182.
            For p = 0 To FpS.RowCount - 1
                apih = CType(FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478084), True, True)).Value + FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478094), True, True)).Value, Decimal)
                q1 = util.ROUND(apih / 1.1, 0)
                q2 = apih - q1
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478104), True, True)).Value = q1
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478114), True, True)).Value = q2
            Next
        End If

        ' 기타한줄 is read from the configuration once and is used for every row below when ck외한줄발행 is
        ' on.
        Dim 기타한줄 As String = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478124), "", "")
        Dim recent_vat신고방법년도 As Integer = 0

        ' dtReg is built once for the search and passed to F공급가세액합계 for every row.
        Dim dtReg As DataTable = F기간자료읽기(cn, dtTemp)

        p = 0
        ' The second pass over the merged rows formats the amounts and sets the row type. It then
        ' asks F공급가세액합계 whether an invoice exists and fills the issue-state columns from its answer.
        ' The loop condition re-reads RowCount on every pass.
        Do While p <= FpS.RowCount - 1
            작성일 = FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478148), True, True)).Text
            거래키 = FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478158), True, True)).Text
            gcode = FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478170), True, True)).Text
            ' bun and seq come from the cells, so they reflect the first record of the row. A seq
            ' of 0 changes which F공급가세액합계 mode is used below.
            bun = CInt(FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478182), True, True)).Value)
            seq = CInt(util.drVAL(FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478194), True, True)).Text, True))
            신고년도 = CInt(util.drVAL(FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478206), True, True)).Text, True))
            apih = CType(FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478224), True, True)).Value, Decimal)
            apii = CType(FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478234), True, True)).Value, Decimal)
            FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478244), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478252)

            ' Amounts are written as text through util.TRG with the configured format; the total
            ' is supply plus tax.
            FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478260), True, True)).Text = util.TRG(apih, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478272))
            FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478278), True, True)).Text = util.TRG(apii, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478286))
            FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478292), True, True)).Text = util.TRG(apih + apii, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478304)) '합계
            FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478310), True, True)).Text = CType(FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478320), True, True)).Value, String)

            ' A row merged from more than one record gets a line break appended to that cell, and
            ' so does every row when ck외한줄발행 is on.
            If FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478328), True, True)).Value > 1 Or ck외한줄발행.Checked Then
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478336), True, True)).Text += vbCrLf
            End If
            If ck외한줄발행.Checked And (기타한줄.Trim() = "") = False Then
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478352), True, True)).Text = 기타한줄
            End If
            ' A row with tax always gets "매출". A tax-free row gets it only when the number in that
            ' cell is 3 or the output condition list is at index 4; otherwise it gets "불".
            If apii = 0 Then
                Dim cnt As Integer = FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478360), True, True)).Value
                If cnt = 3 Or cb출력조건.SelectedIndex = 4 Then
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478374), True, True)).Text = "매출"
                Else
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478390), True, True)).Text = "불"
                End If
            Else
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478406), True, True)).Text = "매출"
            End If

            ' e2 and e3 start as this row's supply and tax, and they are what F공급가세액합계 and F미발행분처리
            ' receive.
            e2 = apih
            e3 = apii

            ' Aptable, 사업장번호 and Checked are reset for each row, so nothing from the previous row
            ' carries into the lookup. Checked is read after F공급가세액합계 returns.
            Aptable = New DataTable
            사업장번호 = ""
            Checked = False

            '사원별 집계
            If ck사원별집계.Checked Then
                사업장번호 = FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478422), True, True)).Text
                ' F공급가세액합계 runs in one of four modes chosen here: -3 for per-employee totals, with the
                ' business number taken from the row; -2 when the row has no sequence; -1 with the
                ' date picked in dt발행일 in place of the row's date; or else the row's own seq.
                Aptable = F공급가세액합계(dtReg, dtTemp, 작성일, bun, 거래키, 사업장번호, -3, e2, e3, Checked, True, rd사업번호.Checked, gcode, rd관리코드.Checked)
            Else
                If seq = 0 Then
                    Aptable = F공급가세액합계(dtReg, dtTemp, 작성일, bun, 거래키, 사업장번호, -2, e2, e3, Checked, True, rd사업번호.Checked, gcode, rd관리코드.Checked)
                Else
                    If ck작성일지정.Checked Then
                        Aptable = F공급가세액합계(dtReg, dtTemp, util.DTOC4(dt발행일.Value, False), bun, 거래키, 사업장번호, -1, e2, e3, Checked, True, rd사업번호.Checked, gcode, rd관리코드.Checked)
                    Else
                        Aptable = F공급가세액합계(dtReg, dtTemp, 작성일, bun, 거래키, 사업장번호, seq, e2, e3, Checked, True, rd사업번호.Checked, gcode, rd관리코드.Checked)
                    End If
                End If
            End If

            ' No row from F공급가세액합계 means no invoice was found. The issue cells are cleared, and the
            ' supplier text comes from VatUtil.sv공급자대체 with the row's report year, or with 0 when
            ' that year is not positive.
            If Aptable.Rows.Count = 0 Then
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478430), True, True)).Value = 0
                recent_vat신고방법년도 = 신고년도
                If recent_vat신고방법년도 > 0 Then
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478448), True, True)).Text = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478462), "", "", False, recent_vat신고방법년도)
                Else
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478474), True, True)).Text = VatUtil.sv공급자대체(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478488), "", "", False, 0)
                End If
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478500), True, True)).Value = 0
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478520), True, True)).Text = ""
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478532), True, True)).Text = ""
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478556), True, True)).Text = ""
                ' The row is marked "미발행", unticked and passed to F미발행분처리 with its amounts only
                ' when Checked is True after F공급가세액합계.
                If Checked Then
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478580), True, True)).ForeColor = Black
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478588), True, True)).Text = "미발행"
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478608), True, True)).Value = False
                    F미발행분처리(p, e2, e3)
                End If
            Else
                ' A found invoice marks the row "발행가능", unticked, and its fields are copied from
                ' the first returned row. The status text comes from VatUtil.P전자계산서상태.
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478616), True, True)).ForeColor = Black
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478624), True, True)).Text = "발행가능"
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478644), True, True)).Value = False '기초값 False
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478652), True, True)).Value = util.NullToNum(Aptable.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478670)))
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478688), True, True)).Text = util.NullToStr(Aptable.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478702)))
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478722), True, True)).Value = util.NullToNum(Aptable.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478742)))
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478762), True, True)).Text = VatUtil.P전자계산서상태(util.NullToStr(Aptable.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478774))), False)
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478796), True, True)).Text = util.NullToStr(Aptable.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478820)))
                FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478844), True, True)).Text = util.NullToStr(Aptable.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478868)))
                ' The row's own amounts are shown when item sums are merged, when the unissued
                ' check is off, or when both e2 and e3 are zero. In all other cases F미발행분처리
                ' handles the row.
                If ck품목별합산처리.Checked Or Not ck미발행체크.Checked Or (e2 = 0 And e3 = 0) Then
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478892), True, True)).Text = ""
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478900), True, True)).Text = util.TRG(apih, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478912))
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478918), True, True)).Text = util.TRG(apii, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478926))
                    FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478932), True, True)).Text = util.TRG(apih + apii, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478944)) '합계
                Else
                    F미발행분처리(p, e2, e3) '발행된 문서가 있지만 미발행분도 존재할때는 미발행건도 같이 표시됨
                End If
            End If

            p += 1
        Loop

        '발행완료 외 보기
        If Not ck발행완료보기.Checked Then
            ' Rows are removed from the bottom up, so a removal never shifts a row that is still
            ' to be checked. Walking forward would skip the row after each one removed.
            For p = FpS.RowCount - 1 To 0 Step -1
                If FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478950), True, True)).Text = "발행완료" Then
                    FpS.Rows(p).Remove()
                End If
            Next
        End If

        '합계 금액 0 표시 안하기
        If Not ctm합계금액0표시.Checked Then
            For p = FpS.RowCount - 1 To 0 Step -1
                ' When ctm합계금액0표시 is off, rows whose total reads as zero through drVAL are dropped
                ' in the same bottom-up way.
                If util.drVAL(FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478970), True, True)).Text, True) = 0 Then
                    FpS.Rows(p).Remove()
                End If
            Next
        End If

        Dim 전표번호 As String = ""
        Dim 일련번호 As String = ""
        Dim ln공급액 As Decimal = 0
        Dim ln부가세 As Decimal = 0

        ' Sums the remaining rows for the totals label and collects their voucher and sequence
        ' numbers, joined with "ㅎ", for the note lookups below.
        For p = 0 To FpS.RowCount - 1
            apih = util.drVAL(FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478982), True, True)).Text, True)
            apii = util.drVAL(FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3478994), True, True)).Text, True)
            ln공급액 += apih
            ln부가세 += apii
            bun = FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479002), True, True)).Text
            전표번호 += bun & "ㅎ"
            apid = FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479020), True, True)).Text  '일련
            일련번호 += apid & "ㅎ"
            ' Tax is expected to be a tenth of supply, within 1 either way; any other row gets
            ' both amount cells in red. Example: supply 10,000 with tax 1,000 passes, while supply
            ' 10,000 with tax 1,002 turns the cells red.
            Dim pagam As Decimal = apih / 10
            If pagam >= apii - 1 And pagam <= apii + 1 Then
                Continue For
            End If
            FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479034), True, True)).ForeColor = Red
            FpS.Cells(p, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479046), True, True)).ForeColor = Red

        Next
        전표번호 = util.drLEFT(전표번호, 전표번호.Length - 1)
        일련번호 = util.drLEFT(일련번호, 일련번호.Length - 1)

        ' Both tables stay empty when their list is empty, so the per-row filters below then find
        ' nothing.
        Dim icomment As DataTable = New DataTable
        Dim comment2 As DataTable = New DataTable

        If 전표번호 <> "" Then
            cmd = New OleDb.OleDbDataAdapter("SELECT * FROM REQNOTE WHERE BUN IN(" + 전표번호 + ") ", cn)
            cmd.Fill(icomment)
        End If

        If 일련번호 <> "" Then
            cmd = New OleDb.OleDbDataAdapter("SELECT * FROM REQ2 WHERE AUTOSEQ IN(" + 일련번호 + ") ", cn)
            cmd.Fill(comment2)
        End If

        ' Holds one combo cell type per row, indexed by row number; the array has one slot more
        ' than the row count.
        ReDim apjs(FpS.RowCount)
        Dim iCodeSales As String = util.cfgRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479204), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479222), "")
        ' bOld is True only when the character util.SUBS takes at position 9 of the stored code is
        ' "A". It decides whether the per-employee header is replaced below.
        Dim bOld As Boolean = util.BooIF(util.SUBS(iCodeSales, 9, 1) = "A", True, False)

        For i = 0 To FpS.RowCount - 1
            bun = FpS.Cells(i, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479244), True, True)).Text
            icomment.DefaultView.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479256) & CType(bun, String)
            apid = FpS.Cells(i, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479270), True, True)).Text  '일련
            comment2.DefaultView.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479278) & CType(apid, String)
            ' Only rows whose voucher has a note record get a drop-down. s(0) is a header line
            ' built from the row's cells, and s(1) to s(20) come from twenty numbered columns of
            ' that record.
            If icomment.DefaultView.Count > 0 Then
                Dim s As String() = New String(20) {}
                With icomment.DefaultView.Item(0)
                    s(0) = "@SHEADDATA,@SDETAILDATA" & util.STRT(FpS.Cells(i, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479302), True, True)).Text, "ROUTE_CODE", "") & "," & FpS.Cells(i, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479324), True, True)).Text & "," & FpS.Cells(i, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479340), True, True)).Text
                    If ck사원별집계.Checked Then
                        ' With per-employee totals, bOld set and a matching REQ2 row, the header
                        ' is rebuilt from three of that row's columns.
                        If bOld AndAlso comment2.DefaultView.Count > 0 Then
                            s(0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479348) & _
                                util.STRT(util.NullToStr(comment2.DefaultView(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479354))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479366), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479372)) & _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479378) & _
                                util.STRT(util.NullToStr(comment2.DefaultView(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479386))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479398), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479404)) & _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479410) & _
                                util.STRT(util.STRT(util.NullToStr(comment2.DefaultView(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479416))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479428), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479434)), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479440), "") & _
                                ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479446)
                        End If
                    End If
                    For comIdx As Integer = 1 To 20
                        ' Each numbered column is split, then cut or padded to exactly six parts.
                        ' Missing parts become empty strings, and each part is cleaned and joined
                        ' with the separator. Example: a value with three parts yields three
                        ' filled fields and three empty ones.
                        Dim parts() As String = Split(util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479452) & comIdx)), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479464))
                        ReDim Preserve parts(5)
                        Dim line As String = ""
                        For z As Integer = 0 To 5
                            If parts(z) Is Nothing Then
                                parts(z) = ""
                            End If
                            line = line & util.STRT(util.STRT(parts(z), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479470), ""), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479476), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479482)
                        Next
                        ' The last character of line is dropped before the entry is stored.
                        s(comIdx) = util.SUBS(line, 1, line.Length - 1)
                    Next
                End With

                ' The list cannot be edited, jumps by first letter and shows ten items at a time.
                ' Its cell is unlocked and starts on the header line s(0).
                apjs(i) = New ComboBoxCellType()
                apjs(i).Items = s
                apjs(i).AutoSearch = AutoSearch.SingleCharacter
                apjs(i).Editable = False
                apjs(i).MaxDrop = 10

                FpS.Cells(i, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479488), True, True)).CellType = apjs(i)
                FpS.Cells(i, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479510), True, True)).Locked = False
                FpS.Cells(i, apjo.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479532), True, True)).Text = s(0)
            End If
        Next
        ' The label shows the sums of the rows left after filtering, formatted the same way as the
        ' cells.
        lb합계.Text = "매출액[" + util.TRG(ln공급액, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479586)).Trim + "] + 부가세[" + util.TRG(ln부가세, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479598)).Trim + "] = " + util.TRG(ln공급액 + ln부가세, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3479610)).Trim
        apkm()
        apkc(sender, e)
        ' Restores the search button colours once the search completes; the Finally restores the
        ' cursor.
        bt검색.BackColor = SystemColors.Control
        bt검색.ForeColor = Black
        Finally
            cn.Close()
            Cursor = Cursors.Arrow
        End Try
    End Sub

End Class
