Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports FarPoint.Win
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D


Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "
#End Region

    ''' <summary>
    ''' Item code of the first listed row, set in J희망품목 and passed to ItemUT.ItemRead to fill the
    ''' selected-item label.
    ''' </summary>
    Dim m선택품목코드 As Integer


    ''' <summary>
    ''' Used only with Fp품목S, to turn a column term into its column index, so cell writes don't
    ''' depend on fixed column order.
    ''' </summary>
    Dim m품목열 As fp유틸
    ''' <summary>
    ''' Same role as m품목열, but for the invoice sheet Fp계산서S, looked up by header text.
    ''' </summary>
    Dim m계산서열 As fp유틸

    ''' <summary>
    ''' Runs the DBCv.DBEVT query, copies ACTNO1, ACTNONAME and ITEMNO into one grid row per result
    ''' row, then selects the first row. Fill opens and closes the connection itself, so no explicit
    ''' Open is needed.
    ''' </summary>
    Private Sub J희망품목()
        Dim USAGE As OleDbDataAdapter
        Dim DBC As New OleDbConnection(config.ConnStr)
        Dim dt As New DataTable
        USAGE = New OleDbDataAdapter(DBCv.DBEVT, DBC) : USAGE.Fill(dt)
        With Fp품목S
            .RowCount = dt.Rows.Count
            For RZ As Integer = 0 To dt.Rows.Count - 1
                .Cells(RZ, m품목열.pos(용어영단어.장부번호, True, True)).Text = dt.Rows(RZ)("ACTNO1")
                .Cells(RZ, m품목열.pos(용어영단어.장부명, True, True)).Text = dt.Rows(RZ)("ACTNONAME")
                .Cells(RZ, m품목열.pos(용어영단어.상품코드, True, True)).Text = dt.Rows(RZ)("ITEMNO")
            Next
            ' With no rows, nothing is selected and lb선택품목 keeps its previous text.
            If .RowCount > 0 Then
                .AddSelection(0, 0, 1, 1)
                .SetActiveCell(0, 0)
                ' Option Strict Off lets the cell text convert implicitly to the Integer m선택품목코드.
                m선택품목코드 = .Cells(0, m품목열.pos(용어영단어.상품코드, True, True)).Text
                lb선택품목.Text = ItemUT.ItemRead(Conn.CS, m선택품목코드, False, False)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Splits a 14-character stamp into fixed slices and joins them with separators, for example
    ''' "12345678901234" becomes "1234.56.78 90:12:34". Blank or whitespace-only input returns "".
    ''' </summary>
    Private Function J년월일식(ByVal XDATE As String) As String
        Dim XDATE1() As String
        If XDATE.Trim.Length = 0 Then Return ""
        ReDim XDATE1(10)
        XDATE1(0) = SUBS(XDATE, 1, 4)
        XDATE1(1) = "."
        XDATE1(2) = SUBS(XDATE, 5, 2)
        XDATE1(3) = "."
        XDATE1(4) = SUBS(XDATE, 7, 2)
        XDATE1(5) = " "
        XDATE1(6) = SUBS(XDATE, 9, 2)
        XDATE1(7) = ":"
        XDATE1(8) = SUBS(XDATE, 11, 2)
        XDATE1(9) = ":"
        XDATE1(10) = SUBS(XDATE, 13, 2)
        Return XDATE1(0) & XDATE1(1) & XDATE1(2) & XDATE1(3) & XDATE1(4) & XDATE1(5) & XDATE1(6) & XDATE1(7) & XDATE1(8) & XDATE1(9) & XDATE1(10)
    End Function


    ''' <summary>
    ''' Loads the invoices for the reference in m선택거래처명 into Fp계산서S, one row per result row, with dates
    ''' highlighted when they match today.
    ''' </summary>
    Private Sub J계산서(ByVal DBC As OleDbConnection)
        Dim TAX As Integer
        If m선택거래처명 = "" Then Exit Sub
        Dim xc As Object = New ArrayList
        xc.Add(config.svCOMPNO)

        ' The ? placeholder is positional in OleDb, so the parameter name is ignored and only its
        ' order counts. Rows whose items column is null are left out.
        Dim HTAX As New OleDbDataAdapter("select * from 매출세금계산서 " & _
               " WHERE TXREF=?" & _
               " and items is not null ", DBC)
        HTAX.SelectCommand.Parameters.AddWithValue("@TXREF", m선택거래처명)
        Dim dt As New DataTable : HTAX.Fill(dt)
        With Fp계산서S
            ' Setting RowCount to 0 first drops the previous rows before the sheet is sized to the
            ' new result.
            .RowCount = 0 : .RowCount = dt.Rows.Count
            ' The header of the number column also shows the row count, e.g. "계산서목록 [3건]".
            .ColumnHeader.Cells(0, m계산서열.pos("계산서번호", True, True)).Text = "계산서목록 [" & CStr(dt.Rows.Count) & "건]"
            For RZ As Integer = 0 To dt.Rows.Count - 1
                With dt.Rows(RZ)
                    Fp계산서S.Cells(RZ, m계산서열.pos("일자", True, True)).Text = NullToStr(.Item("TXDT"))
                    Fp계산서S.Cells(RZ, m계산서열.pos("매출자품목", True, True)).Text = NullToStr(.Item("ITEMS"))
                    Fp계산서S.Cells(RZ, m계산서열.pos("매출자거래처", True, True)).Text = NullToStr(.Item("TRUST"))
                    Fp계산서S.Cells(RZ, m계산서열.pos("금액", True, True)).Text = NullToNum(.Item("TXPRSUM"))
                    Fp계산서S.Cells(RZ, m계산서열.pos("전송상태", True, True)).Text = P전자계산서상태(NullToStr(.Item("TRIN")), False)
                    Fp계산서S.Cells(RZ, m계산서열.pos("비고", True, True)).Text = NullToStr(.Item("FWDSPECIFY"))
                    ' This is a plain string comparison, so the highlight only appears when TXDT
                    ' is stored in the same form that DTOC4 produces.
                    If NullToStr(.Item("TXDT")) = DTOC4(Today, False) Then
                        Fp계산서S.Cells(RZ, m계산서열.pos("일자", True, True)).BackColor = Color.OrangeRed
                        Fp계산서S.Cells(RZ, m계산서열.pos("일자", True, True)).ForeColor = Color.White
                    End If
                    Fp계산서S.Cells(RZ, m계산서열.pos("계산서번호", True, True)).Text = J년월일식(NullToStr(.Item("TXREF")))
                    ' Takes the first 10 characters of the formatted reference, the "1234.56.78"
                    ' date part, and highlights the cell when they equal DTOC4's text for today.
                    If drLEFT(Fp계산서S.Cells(RZ, m계산서열.pos("계산서번호", True, True)).Text, 10) = DTOC4(Today, False) Then
                        Fp계산서S.Cells(RZ, m계산서열.pos("계산서번호", True, True)).BackColor = Color.OrangeRed
                        Fp계산서S.Cells(RZ, m계산서열.pos("계산서번호", True, True)).ForeColor = Color.White
                    End If
                    Fp계산서S.Cells(RZ, m계산서열.pos("총액", True, True)).Text = TRG(NullToNum(.Item("TXPRPICGUM")), xxPICGUM)
                    Fp계산서S.Cells(RZ, m계산서열.pos("미수액", True, True)).Text = TRG(NullToNum(.Item("SLCUANT")), xxPICGUM)
                    Fp계산서S.Cells(RZ, m계산서열.pos("수금액", True, True)).Text = TRG(NullToNum(.Item("TXPRPICGUM")) - NullToNum(.Item("SLCUANT")), xxPICGUM)
                    Fp계산서S.Cells(RZ, m계산서열.pos("매입거래처", True, True)).Text = NullToStr(.Item("SCPCESRV"))
                    Fp계산서S.Cells(RZ, m계산서열.pos("매입자품목", True, True)).Text = NullToStr(.Item("SCITEM"))
                    Fp계산서S.Cells(RZ, m계산서열.pos("문서종류", True, True)).Text = NullToStr(.Item("TXGDRG"))
                    Fp계산서S.Cells(RZ, m계산서열.pos("주류종류", True, True)).Text = NullToStr(.Item("WINE"))
                    ' TXPRYYMM is read as an index into the revision reason list. For a list of 5
                    ' reasons, only values 0 to 4 fill the cell, and any other value leaves it
                    ' blank.
                    TAX = drVAL(NullToStr(.Item("TXPRYYMM")), True)
                    If TAX >= 0 And TAX <= config.x전자계산서_수정사유.Length - 1 Then
                        Fp계산서S.Cells(RZ, m계산서열.pos("수정사유", True, True)).Text = config.x전자계산서_수정사유(TAX)
                    End If
                    Fp계산서S.Cells(RZ, m계산서열.pos("관리번호", True, True)).Text = NullToNum(.Item("NUMBER"))
                    Fp계산서S.Cells(RZ, m계산서열.pos("비고2", True, True)).Text = NullToStr(.Item("REMARKE2"))
                End With
            Next
        End With
    End Sub

End Class
