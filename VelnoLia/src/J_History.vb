Imports System.Data.OleDb

Public Class J_History

    ''' <summary>
    ''' Default layout string, used when nothing has been saved yet. The key below is where this
    ''' window reads and writes its own layout.
    ''' </summary>
    Dim mCfg As String = アイオニア.GS.Shared.고정값(2260)
    Dim mCfgKey已使用 As String = アイオニア.GS.Shared.고정값(2261)
    ''' <summary>
    ''' Layout string read at startup. FormClosing compares the new layout to it, so the setting is
    ''' only written when something changed.
    ''' </summary>
    Dim sCfg As String = ""
    Dim sCfgField As String = ""
    Dim fpUt As fp유틸
    ''' <summary>
    ''' fpUt is built in Load around the sheet. fp조회 uses it to find column indexes by header name.
    ''' </summary>
    Dim fpUt2 As fp유틸

    ''' <summary>
    ''' Restoring Normal state first makes Height, Width, Top and Left report the window's normal
    ''' bounds rather than maximized or minimized values.
    ''' </summary>
    Private Sub J_History_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.WindowState = FormWindowState.Normal

        ' Fixed-width layout: height 4 chars, width 4, top 5, left 5, then 3 chars per column
        ' width. aa_STARTUP reads it back at offsets 1, 5, 9, 14 and 19 in that same order.
        Dim sTemp As String = ""
        sTemp &= drSTR(Me.Height, 4)
        sTemp &= drSTR(Me.Width, 4)
        sTemp &= drSTR(Me.Top, 5)
        sTemp &= drSTR(Me.Left, 5)
        For i% = 0 To fp_Sheet1.Columns.Count - 1
            sTemp &= drSTR(fp_Sheet1.Columns(i).Width, 3)
        Next

        ' Skipping the write when nothing changed avoids rewriting an identical setting on every
        ' close.
        If sCfg <> sTemp Then
            cfg(mCfgKey已使用, sTemp)
        End If

    End Sub

    ''' <summary>
    ''' Columns are defined first, then aa_STARTUP applies the saved size, position and widths to
    ''' the defined columns.
    ''' </summary>
    Private Sub J_History_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.fpUt = New fp유틸(fp)
        With Me.fpUt
            Const Max열 = 8
            ' Max열 = 8 gives indexes 0 to 8: the designer's 8 columns and the 전송상태 column that
            ' fp정의 adds after them. Slot 0 of each row is the header name, which fpUt.pos later
            ' looks up.
            Dim spStr(Max열, 2) As String


            spStr(0, 0) = "일시"
            spStr(0, 1) = ""
            spStr(0, 2) = ""
            spStr(1, 0) = "장기요양인정번호"
            spStr(1, 1) = ""
            spStr(1, 2) = ""
            spStr(2, 0) = "요양보호대상자"
            spStr(2, 1) = ""
            spStr(2, 2) = ""
            spStr(3, 0) = "주민번호"
            spStr(3, 1) = ""
            spStr(3, 2) = ""
            spStr(4, 0) = "전화번호"
            spStr(4, 1) = ""
            spStr(4, 2) = ""
            spStr(5, 0) = "등급"
            spStr(5, 1) = ""
            spStr(5, 2) = ""
            spStr(6, 0) = "내용"
            spStr(6, 1) = ""
            spStr(6, 2) = ""
            spStr(7, 0) = "요양보호사"
            spStr(7, 1) = ""
            spStr(7, 2) = ""
            spStr(8, 0) = "전송상태"
            spStr(8, 1) = ""
            spStr(8, 2) = ""

            .spFIELD = spStr
            .fp정의(False, True)

        End With


        aa_STARTUP()

        ' Clears the designer's 10 placeholder rows, so the sheet stays empty until a query runs.
        fp_Sheet1.RowCount = 0

        ' Centers the notice label in the client area. The same formula runs again on Resize.
        lb안내.Location = New Point((Me.ClientSize.Width - lb안내.Width) / 2, (Me.ClientSize.Height - lb안내.Height) / 2)

    End Sub

    ''' <summary>
    ''' Must be set by the caller before a query runs. It is the only filter on ProXcode, and if
    ''' left unset it stays 0.
    ''' </summary>
    Public 사업자번호Autokey As Integer

    ''' <summary>
    ''' Refresh repeats the date-range query, not the all-records query.
    ''' </summary>
    Private Sub btn새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn새로고침.Click
        Call btn조회_Click(sender, e)
    End Sub

    Private Sub aa_STARTUP()
        ' A blank result, whether from cfgRead or stored blank, falls back to the default layout
        ' so the offsets below always have data to read.
        sCfg = cfgRead(mCfgKey已使用, mCfg, "")
        If sCfg.Trim = "" Then sCfg = mCfg
        Call F폼조정_독립(Me, drVAL(SUBS(sCfg, 9, 5), True), drVAL(SUBS(sCfg, 14, 5), True), drVAL(SUBS(sCfg, 5, 4), True), drVAL(SUBS(sCfg, 1, 4), True), False)

        ' Everything from character 19 on is the column-width part. If it is blank, the default's
        ' column part is used instead.
        sCfgField = SUBS(sCfg, 19, 10000000)
        If sCfgField.Trim.Length = 0 Then
            sCfgField = SUBS(mCfg, 19, 10000000)
        End If
        Dim vv%
        For c% = 0 To fp_Sheet1.Columns.Count - 1
            ' Each column takes a 3-char slot. For example, column c = 2 reads characters 7 to 9.
            ' A width of 0 or less, including an unparsable slot, becomes 30.
            vv = drVAL(SUBS(sCfgField, c * 3 + 1, 3), True)
            fp_Sheet1.Columns(c).Width = IIf(vv <= 0, 30, vv)
        Next

    End Sub

    Private Sub btn조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn조회.Click
        ' Both picker values go through J_DTOC so they can be compared as strings against the
        ' history column. Both bounds are inclusive.
        Dim xS As String = J_DTOC(dt1.Value, False, 0)
        Dim xE As String = J_DTOC(dt2.Value, False, 0)


        ' Newest records come first because of autokey descending order.
        Dim sql As String = "" & _
        "select * from tblLongtermCareHistory " & _
            "where ProXcode = '" & 사업자번호Autokey & "'" & _
             " And history >= '" & xS & "'" & _
             " And history <= '" & xE & "'" & _
             " order by autokey desc"

        fp조회(sql)

    End Sub

    Private Sub btn모든내역_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btn모든내역.LinkClicked

        ' Same query as 조회 but with no date bounds, so every record for this business is listed.
        Dim sql As String = "" & _
        "select * from tblLongtermCareHistory " & _
            "where ProXcode = '" & 사업자번호Autokey & "'" & _
             " order by autokey desc"
        fp조회(sql)

    End Sub
    Private Sub fp조회(ByVal sql As String)
        ' The sheet is cleared before the query, so a failed or empty query never leaves the
        ' previous results showing.
        fp_Sheet1.RowCount = 0
        Dim telCfg As String
        Dim da As OleDbDataAdapter
        Dim con As OleDbConnection = New OleDbConnection(config.ConnStr)
        da = New OleDbDataAdapter(sql, con)
        Dim ds As DataTable = New DataTable
        ' Fill opens the closed connection and closes it again after loading.
        da.Fill(ds)
        ' With zero rows the notice label is shown instead of the grid content.
        fp_Sheet1.RowCount = ds.DefaultView.Count
        If ds.DefaultView.Count > 0 Then
            lb안내.Visible = False
            For i As Integer = 0 To ds.DefaultView.Count - 1
                Dim dr As DataRowView = ds.DefaultView(i)
                telCfg = NullToStr(dr("KangComy"))
                ' The date column is rebuilt from KangComy slices joined with dots.
                fp_Sheet1.Cells(i, 0).Value = SUBS(telCfg, 1, 4) & "." & SUBS(telCfg, 5, 2) & "." & SUBS(telCfg, 7, 2)
                Dim telXCODE = NullToStr(dr("KangMemType"))
                ' Maps the KangMemType code to a Korean label. An unmatched code leaves the cell
                ' empty.
                If telXCODE = "1Y" Then
                    fp_Sheet1.Cells(i, fpUt.pos("장기요양인정번호", 1, 1)).Value = "인정"
                ElseIf telXCODE = "1E" Then
                    fp_Sheet1.Cells(i, fpUt.pos("장기요양인정번호", 1, 1)).Value = "지연"
                ElseIf telXCODE = "1W" Then
                    fp_Sheet1.Cells(i, fpUt.pos("장기요양인정번호", 1, 1)).Value = "기간 연장신청"
                ElseIf telXCODE = "2C" Then
                    fp_Sheet1.Cells(i, fpUt.pos("장기요양인정번호", 1, 1)).Value = "등급변경신청"
                ElseIf telXCODE = "2A" Then
                    fp_Sheet1.Cells(i, fpUt.pos("장기요양인정번호", 1, 1)).Value = "장기요양인정신청"
                ElseIf telXCODE = "4W" Then
                    fp_Sheet1.Cells(i, fpUt.pos("장기요양인정번호", 1, 1)).Value = "연장신청"
                ElseIf telXCODE = "8Y" Then
                    fp_Sheet1.Cells(i, fpUt.pos("장기요양인정번호", 1, 1)).Value = "인지지원등급 연장신청"
                ElseIf telXCODE = "3E" Then
                    fp_Sheet1.Cells(i, fpUt.pos("장기요양인정번호", 1, 1)).Value = "지연신청"
                ElseIf telXCODE = "3Q" Then
                    fp_Sheet1.Cells(i, fpUt.pos("장기요양인정번호", 1, 1)).Value = "직권종료"
                ElseIf telXCODE = "3X" Then
                    fp_Sheet1.Cells(i, fpUt.pos("장기요양인정번호", 1, 1)).Value = "차상위신규"
                ElseIf telXCODE = "3Y" Then
                    fp_Sheet1.Cells(i, fpUt.pos("장기요양인정번호", 1, 1)).Value = "차상위연장"
                ElseIf telXCODE = "6Y" Then
                    fp_Sheet1.Cells(i, fpUt.pos("장기요양인정번호", 1, 1)).Value = "의료연계"
                End If
                fp_Sheet1.Cells(i, fpUt.pos("요양보호대상자", 1, 1)).Value = NullToStr(dr("KangUnm"))
                fp_Sheet1.Cells(i, fpUt.pos("주민번호", 1, 1)).Value = NullToStr(dr("KangKjno"))
                fp_Sheet1.Cells(i, fpUt.pos("전화번호", 1, 1)).Value = NullToStr(dr("KangHp"))
                fp_Sheet1.Cells(i, fpUt.pos("등급", 1, 1)).Value = "" & NullToStr(dr("KangRate"))

                ' An empty KangChk shows "가능" in black. Anything else shows "불가능" in red. The
                ' background is the same in both cases.
                If NullToStr(dr("KangChk")) = "" Then
                    fp_Sheet1.Cells(i, fpUt.pos("전송상태", 1, 1)).Value = "가능"
                    fp_Sheet1.Cells(i, fpUt.pos("전송상태", 1, 1)).BackColor = System.Drawing.ColorTranslator.FromHtml("#000088FF") '파랑 
                    fp_Sheet1.Cells(i, fpUt.pos("전송상태", 1, 1)).ForeColor = Color.Black
                Else
                    fp_Sheet1.Cells(i, fpUt.pos("전송상태", 1, 1)).Value = "불가능"
                    fp_Sheet1.Cells(i, fpUt.pos("전송상태", 1, 1)).BackColor = System.Drawing.ColorTranslator.FromHtml("#000088FF") '파랑 
                    fp_Sheet1.Cells(i, fpUt.pos("전송상태", 1, 1)).ForeColor = Color.Red
                End If
                ' The caregiver code is shown after an opening bracket.
                fp_Sheet1.Cells(i, fpUt.pos("요양보호사", 1, 1)).Value = "[" & NullToStr(dr("KangUcode"))
            Next
            ' Centers every cell first, then left-aligns three text columns by header name.
            For R% = 0 To fp_Sheet1.RowCount - 1
                For c% = 0 To fp_Sheet1.ColumnCount - 1
                    fp_Sheet1.Cells(R, c).HorizontalAlignment =
                       FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    fp_Sheet1.Cells(R, c).VerticalAlignment =
                       FarPoint.Win.Spread.CellVerticalAlignment.Center
                Next
                fp_Sheet1.Cells(R, fpUt.pos("내용", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                fp_Sheet1.Cells(R, fpUt.pos("요양보호사", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                fp_Sheet1.Cells(R, fpUt.pos("전화번호", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            Next
            ' Since rows are sorted newest first, this selects and scrolls to the last row, which
            ' holds the oldest record.
            fp_Sheet1.SetActiveCell(fp_Sheet1.RowCount - 1, 0)
            fp.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Bottom, FarPoint.Win.Spread.HorizontalPosition.Nearest)
        Else
            lb안내.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the notice label centered as the window is resized.
    ''' </summary>
    Private Sub J_History_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        lb안내.Location = New Point((Me.ClientSize.Width - lb안내.Width) / 2, (Me.ClientSize.Height - lb안내.Height) / 2)
    End Sub
End Class
