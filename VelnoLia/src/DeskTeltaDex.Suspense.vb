Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports VelnoLia.util

Partial Public Class DeskTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' erz is stamped with Now on every click, even when the grid is empty; ery keeps the last
    ''' non-empty text copied to the clipboard.
    ''' </summary>
    Dim erl, ery As String, erz As DateTime
    Dim esg As fp유틸
    Dim esm As Integer
    ''' <summary>
    ''' fp_CellClick writes indexes 0 to 3, so the array must already hold at least four elements
    ''' before a row with a positive key is clicked.
    ''' </summary>
    Dim esq() As String
    ''' <summary>
    ''' est, esu and esv hold one row's values while it is written and are overwritten on the next
    ''' row; esx is spliced into the select list of F전체가수금표시.
    ''' </summary>
    Dim est, esu, esv, esx As String

    Private Sub etx(ByVal dbConn As OleDbConnection)
        Dim dt As OleDbDataAdapter
        Dim DS As DataTable
        Dim sSQLSTR As String = ""
        Dim sGRBOGI As String = XXGRD & erl & XYTALLY_NL
        Dim sW As String

        ' Both picker values are formatted the same way and joined into one WHERE fragment that is
        ' appended after the year and type conditions.
        sW = SJ_GRWH & Format(Me.dt1.Value, ERP_GRAEKCHO) & SJ_UPS & SJ_GROB & Format(Me.dt2.Value, ERP_GRAEKCHO) & SJ_UPS & XYTALLY_WH
        sSQLSTR = "SELECT MAX(" & XPGURAEGB & ") FROM " & sGRBOGI & " WHERE  YY=" & cYY(Today.Year) & XYAND_NL & SJGR_IDGUBUN & XYEQL & SJGR_ID_GURAEGM & XYAND_NL & SJGR_IDGUBUN1 & XYEQL & _
            SJGR_ID_GURAE_SUINUM & XYAND_NL & sW
        dt = New OleDbDataAdapter(sSQLSTR, dbConn)
        DS = New DataTable

        Try
            dt.Fill(DS)
            ' An aggregate query returns one row even when nothing matches, so the title is
            ' rewritten whenever Fill succeeds.
            If DS.Rows.Count > 0 Then
                Me.Text = XYGDNAME & TRA(NullToNum(DS.Rows(0)(0)), config.xxPICGUM, "", -1, -1).Trim
            End If
        Catch ex As Exception
            ' On a query error only a message box appears and the title keeps its previous text.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Gets its rows from a table already loaded by the caller, then narrows and orders them
    ''' through DefaultView, so the grid follows the view order rather than the table order.
    ''' </summary>
    Private Sub 오늘가수금표시(ByVal DS_I As DataTable)
        Dim gr As Decimal
        Dim i As Integer

        With DS_I
            .DefaultView.RowFilter = XPGUBUN & XYBETWEENL & SJGR_ID_SOORP & XYCM & SJGR_ID_UPS & XYBET_NL & SJGR_VALID
            .DefaultView.Sort = SJ_GROB & ", " & XPGURAEWH & XYDESC & XYCM & ERP_DATAWH & XYDESC & SJGR_VALID
            ' Setting zero first drops every row from the previous load before the sheet is
            ' resized to the filtered count.
            Me.fp가수금S.RowCount = 0
            Me.fp가수금S.RowCount = .DefaultView.Count
            For i = 0 To .DefaultView.Count - 1
                ' Unlike the columns below, this one is cast directly instead of going through
                ' NullToStr, so each row must carry a value here.
                Me.fp가수금S.Cells(i, esg.pos(SJ_GROB, True, True)).Text = CType(.DefaultView(i)(SJ_GROB), String)
                Me.fp가수금S.Cells(i, esg.pos(SJ_GRWH, True, True)).Text = NullToStr(.DefaultView(i)(SJ_GRWH))
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_SOJAE, True, True)).Text = NullToStr(.DefaultView(i)(SJ_ID_SOJAE))
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_UPS, True, True)).Text = NullToStr(.DefaultView(i)(SJ_ID_UPS))
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_PERSON, True, True)).Text = NullToStr(.DefaultView(i)(SJ_ID_PERSON))
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_MENOJE, True, True)).Text = NullToStr(.DefaultView(i)(SJ_ID_MENOJE))
                gr = NullToNum(.DefaultView(i)(SJ_ID_GURAE))
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_GURAE, True, True)).Text = TRA(gr, SJ_ID_GURAE, "", 0, -1)
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_GURAE_SUINUM, True, True)).Text = TRA(NullToNum(.DefaultView(i)(SJ_ID_GURAE_SUINUM)), SJ_ID_GURAE_SUINUM, "", 0, -1)
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_GURAE_GB, True, True)).Text = TRA(NullToNum(.DefaultView(i)(SJ_ID_GURAE_GB)), SJ_ID_GURAE_GB, "", 0, -1)
                ' The SJ_ID_OFF column is always blanked on load and is never read from the data.
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_OFF, True, True)).Text = ""

                est = NullToStr(.DefaultView(i)(SJ_ID_TIMEOFF))
                esu = NullToStr(.DefaultView(i)(SJ_DTAB))
                esv = NullToStr(.DefaultView(i)(ERP_DATAWH))

                F전표내역표시(Me.fp가수금S, i, est)
                ' The same esu value goes into both SJ_TABLEC and SJ_DTAB.
                Me.fp가수금S.Cells(i, esg.pos(SJ_TABLEC, True, True)).Text = esu
                ' Key columns are set through Value rather than Text, so the cells hold numbers
                ' instead of formatted strings.
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_IDCODE, True, True)).Value = NullToNum(.DefaultView(i)(SJ_ID_IDCODE))
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_NO, True, True)).Value = NullToNum(.DefaultView(i)(SJ_ID_NO))

                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_TIMEOFF, True, True)).Text = est
                Me.fp가수금S.Cells(i, esg.pos(SJ_DTAB, True, True)).Text = esu
                Me.fp가수금S.Cells(i, esg.pos(ERP_DATAWH, True, True)).Text = esv
                Me.fp가수금S.Cells(i, esg.pos(SJ_TABLESEQ, True, True)).Value = NullToNum(.DefaultView(i)(SJ_TABLESEQ))
                Me.fp가수금S.Cells(i, esg.pos(SJ_TSEQ, True, True)).Value = NullToNum(.DefaultView(i)(SJ_TSEQ))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Runs its own query with no date window and writes every returned row; the per-row cell
    ''' mapping matches 오늘가수금표시 column for column.
    ''' </summary>
    Private Sub F전체가수금표시(ByVal dbConn As OleDbConnection)
        Dim DTSTR As String
        Dim dt As OleDbDataAdapter
        Dim DS As DataTable
        Dim i As Integer
        Dim gr As Decimal

        DTSTR = ""
        DTSTR = XYSEL & esx & XPWSANG & SJGR_IDGUBUN & XYEQL & SJGR_ID_GURAEGM & XYAND_NL & SJGR_IDGUBUN1 & XYEQL & SJGR_ID_GURAE_SUINUM & XYORDERBY & ERP_DATAWH

        dt = New OleDbDataAdapter(DTSTR, dbConn)
        DS = New DataTable

        Try
            dt.Fill(DS)
        Catch ex As Exception
            ' A failed query leaves the grid exactly as it was, with no message.
            Exit Sub
        End Try

        With DS
            ' No row filter is set, so the view count equals DS.Rows.Count and the RowCount set
            ' below matches the loop bound.
            DS.DefaultView.Sort = ERP_DATAWH

            Me.fp가수금S.RowCount = 0
            Me.fp가수금S.RowCount = DS.Rows.Count

            For i = 0 To DS.DefaultView.Count - 1
                Me.fp가수금S.Cells(i, esg.pos(SJ_GROB, True, True)).Text = CType(.DefaultView(i)(SJ_GROB), String)
                Me.fp가수금S.Cells(i, esg.pos(SJ_GRWH, True, True)).Text = NullToStr(.DefaultView(i)(SJ_GRWH))
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_SOJAE, True, True)).Text = NullToStr(.DefaultView(i)(SJ_ID_SOJAE))
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_UPS, True, True)).Text = NullToStr(.DefaultView(i)(SJ_ID_UPS))
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_PERSON, True, True)).Text = NullToStr(.DefaultView(i)(SJ_ID_PERSON))
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_MENOJE, True, True)).Text = NullToStr(.DefaultView(i)(SJ_ID_MENOJE))

                gr = NullToNum(.DefaultView(i)(SJ_ID_GURAE))
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_GURAE, True, True)).Text = TRA(gr, SJ_ID_GURAE, "", 0, -1)
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_GURAE_SUINUM, True, True)).Text = TRA(NullToNum(.DefaultView(i)(SJ_ID_GURAE_SUINUM)), SJ_ID_GURAE_SUINUM, "", 0, -1)
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_GURAE_GB, True, True)).Text = TRA(NullToNum(.DefaultView(i)(SJ_ID_GURAE_GB)), SJ_ID_GURAE_GB, "", 0, -1)
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_OFF, True, True)).Text = ""

                est = NullToStr(.DefaultView(i)(SJ_ID_TIMEOFF))
                esu = NullToStr(.DefaultView(i)(SJ_DTAB))
                esv = NullToStr(.DefaultView(i)(ERP_DATAWH))

                F전표내역표시(Me.fp가수금S, i, est)
                Me.fp가수금S.Cells(i, esg.pos(SJ_TABLEC, True, True)).Text = esu
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_IDCODE, True, True)).Value = NullToNum(.DefaultView(i)(SJ_ID_IDCODE))
                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_NO, True, True)).Value = NullToNum(.DefaultView(i)(SJ_ID_NO))

                Me.fp가수금S.Cells(i, esg.pos(SJ_ID_TIMEOFF, True, True)).Text = est
                Me.fp가수금S.Cells(i, esg.pos(SJ_DTAB, True, True)).Text = esu
                Me.fp가수금S.Cells(i, esg.pos(ERP_DATAWH, True, True)).Text = esv
                Me.fp가수금S.Cells(i, esg.pos(SJ_TABLESEQ, True, True)).Value = NullToNum(.DefaultView(i)(SJ_TABLESEQ))
                Me.fp가수금S.Cells(i, esg.pos(SJ_TSEQ, True, True)).Value = NullToNum(.DefaultView(i)(SJ_TSEQ))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Compares each row i with every later row j, so each pair is reported once; three matching
    ''' rows give three pairs. A pair is listed when row i's check value is positive and equals row
    ''' j's, their codes differ, row i's BA date is not XX10, and the first 10 characters of both
    ''' ASDATE cells agree. For example, if rows at index 1 and 4 both have a check value of 3 and
    ''' the same date prefix but different codes, the list gets a header line, a line "2", XYCGA,
    ''' "5" plus both codes, then a blank line.
    ''' </summary>
    Private Sub F중복검사()
        Dim i, c, j, k As Integer
        Dim BA, [AS], RW, GRBA, GRAS As String
        Dim DTSTR As String = ""

        BA = "" : RW = "" : [AS] = ""

        Me.lst안내.Items.Clear()
        For i = 0 To Me.fpS.RowCount - 1
            c = CInt(drVAL(Me.fpS.Cells(i, esg.pos(ERP_SILCHECK, True, True)).Text, True))
            GRAS = drLEFT(Me.fpS.Cells(i, esg.pos(SJ_GR_ASDATE, True, True)).Text, 10)
            BA = drLEFT(Me.fpS.Cells(i, esg.pos(SJ_GR_BADATE, True, True)).Text, 10)
            RW = Me.fpS.Cells(i, esg.pos(SJ_CODE, True, True)).Text
            For j = i + 1 To Me.fpS.RowCount - 1
                k = CInt(drVAL(Me.fpS.Cells(j, esg.pos(ERP_SILCHECK, True, True)).Text, True))
                [AS] = Me.fpS.Cells(j, esg.pos(SJ_CODE, True, True)).Text
                GRBA = drLEFT(Me.fpS.Cells(j, esg.pos(SJ_GR_ASDATE, True, True)).Text, 10)
                ' GRAS and BA come from row i, while GRBA and [AS] come from row j, so only row
                ' i's BA date is tested.
                If c > 0 AndAlso RW <> [AS] AndAlso BA <> XX10 AndAlso GRAS = GRBA AndAlso c = k Then
                    Me.lst안내.Items.Add(XYPLUS & GRAS & XYA대차 & CStr(c))
                    Me.lst안내.Items.Add("" + CStr(i + 1) + XYCGA + CStr(j + 1) + " " + RW + " : " + [AS])
                    Me.lst안내.Items.Add("")
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Reads the clicked row of fpS, not fp가수금S, and uses the SJ_ID_GURAE column as the lookup key.
    ''' </summary>
    Private Sub fp_CellClick(ByVal a As Object, ByVal b As CellClickEventArgs) Handles fp.CellClick
        Dim DSC As OleDbConnection = Nothing
        Dim c, d As Integer
        Dim rn As Integer = b.Row
        Dim v, BA, GRW As String

        erz = Now
        If Me.fpS.RowCount = 0 Then Exit Sub

        v = Me.fpS.Cells(rn, b.Column).Text : BA = Me.fpS.Cells(rn, esg.pos(SJ_GR_BADATE, True, True)).Text : GRW = Me.fpS.Cells(rn, esg.pos(SJ_GRWH, True, True)).Text
        d = CInt(drVAL(Me.fpS.Cells(rn, esg.pos(SJ_ID_GURAE, True, True)).Text, True))
        c = CInt(drVAL(Me.fpS.Cells(rn, esg.pos(SJ_ID_SOJAE, True, True)).Text, True))
        ' A blank cell leaves the clipboard, ery and lb안내 untouched, so the previous copy stays
        ' visible.
        If v.Length > 0 Then
            Clipboard.SetText(v) : ery = v : Me.lb안내.Text = XYGOO & v : Me.lb안내.ForeColor = Color.Green
        End If

        ' Rows with a zero or non-numeric key skip the lookup, and the customer boxes keep the
        ' last customer shown.
        If d > 0 Then
            Try
                ' Each click opens and closes its own connection rather than reusing the one
                ' passed to the loading methods.
                DSC = New OleDbConnection(config.ConnStr)
                DSC.Open()
                ' All four reads use the same key d; esq(0) is stored but not displayed here.
                esq(0) = DBUtil.GuraeReadFast(DSC, XX거래처, d, True, False).ToString
                esq(1) = DBUtil.GuraeReadFast(DSC, ERP_CO_NAME, d, False, False).ToString
                esq(2) = DBUtil.GuraeReadFast(DSC, SJ_CODE, d, False, False).ToString
                esq(3) = DBUtil.GuraeReadFast(DSC, SJ_CO_CODE, d, False, False).ToString
                DSC.Close()
                Me.tb거래처.Text = esq(1)
                ' The customer code is padded to 12 characters so that the names line up after
                ' XYHAP.
                Me.lb거래처코드.Text = ASPACE(esq(3), 12) & XYHAP & esq(1)

            Catch ex As Exception
                ' The red error text replaces the green copy message set above.
                Me.lb안내.Text = XYErr + ex.Message : Me.lb안내.ForeColor = Color.Red
            Finally
                If DSC IsNot Nothing Then DSC.Close()
            End Try
        End If
    End Sub

    Private Sub fp_EnterCell(ByVal a As Object, ByVal b As EnterCellEventArgs) Handles fp.EnterCell
        ' esm records the column entered, and every entered cell goes straight into edit mode.
        esm = b.Column
        Me.fp.EditMode = True
    End Sub

    Private Sub fp_LeaveCell(ByVal a As Object, ByVal b As LeaveCellEventArgs) Handles fp.LeaveCell
        ' The same 변경내역저장(True) call runs when the grid leaves a cell and when the control loses
        ' focus, so it happens whether focus moves inside the grid or out of it.
        변경내역저장(True)
    End Sub

    Private Sub fp_Leave(ByVal a As Object, ByVal b As EventArgs) Handles fp.Leave
        변경내역저장(True)
    End Sub

End Class
