Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic

Partial Public Class WONJANG
	Inherits System.Windows.Forms.Form

	Dim i거래처C As Integer
	''' <summary>
	''' Set to True once asgl has filled the grid.
	''' </summary>
	Dim is출력완료 As Boolean

	''' <summary>
	''' ascw holds the source rows; dt거래처, dt품목 and dt사원 are searched with DefaultView.Find, which
	''' needs each view sorted on the key column being looked up.
	''' </summary>
	Dim ascw As DataTable


	''' <summary>
	''' Filters the marked rows, encodes each kept row as a "-" joined line, sorts the lines, and
	''' writes them to the print grid with quantities summed and cells merged per group.
	''' </summary>
	Private Sub asgl()

        ' Nothing is built unless MainUt.x서고classic가동 returns True.
        If MainUt.x서고classic가동() = True Then
            Dim Source(), st As String
            Dim n, i, ix, istart, aa, bb As Integer
            Dim 물건번호 As Integer
            Dim dr As DataRowView
            Dim j As Boolean
            Dim 전표번호, 전표날짜, s As String
            Dim arl As ArrayList
            Dim arl1 As ArrayList
            Dim rowkey As Integer
            Dim sumk As Decimal
            Dim aa1, aa2, aa3, bb2 As Integer
            arl = New ArrayList
            arl1 = New ArrayList
            ' Keeps only checked rows whose SO_KIND lies between the 서고 and 지외 kinds, inclusive.
            ascw.DefaultView.RowFilter = "CHK='1' AND  SO_KIND>=" & config.xKIND.서고 & " AND SO_KIND<=" & config.xKIND.지외
            ' With no matching rows, F작업중설정(False) is called and the method exits before touching
            ' the grid.
            If ascw.DefaultView.Count = 0 Then
                F작업중설정(False)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
            For i = 0 To ascw.DefaultView.Count - 1
                dr = ascw.DefaultView(i)
                물건번호 = dr("GodsNo")
                i거래처A = dr("SO_CUNO")
                i거래처B = dr("SO_MECHUL")
                i사원 = dr("SO_SANO")
                '
                ix = dt품목.DefaultView.Find(물건번호)
                '

                j = True
                ' When a fixed salesperson is configured and the 사원고정금지 setting is 0, rows of any
                ' other salesperson are dropped.
                If j AndAlso config.x사원고정 > 0 AndAlso util.cfg숫자("사원고정금지", "SALEDATE", "") = 0 AndAlso i사원 <> config.x사원고정 Then j = False
                If j AndAlso (i거래처A = 0 And i거래처B = 0) Then
                    If Not [is거래처전체] Then j = False
                End If
                If j AndAlso 물건번호 = 0 Then
                    If Not [is품목전체] Then j = False
                End If
                If j AndAlso i사원 = 0 Then
                    If Not is사원전체 Then j = False
                End If
                '
                aa1 = -1
                ix = -1
                aa2 = -1
                aa = -1
                bb = -1
                bb2 = -1
                ' --------- Key search----------------------
                If j AndAlso (i거래처A > 0 Or i거래처B > 0) Then
                    If i계정 <> 99 Then
                        If i계정 = 98 Then ' 거래처
                            aa1 = dt거래처.DefaultView.Find(i거래처A)
                        Else
                            aa1 = dt거래처.DefaultView.Find(i거래처A)
                            aa = dt거래처.DefaultView.Find(i거래처B)
                            bb = dt거래처.DefaultView.Find(i거래처C)
                        End If
                    End If
                    If Not [is거래처전체] Then
                        If aa1 = -1 AndAlso aa = -1 AndAlso bb = -1 Then j = False
                    End If
                End If
                If j AndAlso i사원 > 0 Then
                    bb2 = dt사원.DefaultView.Find(i사원)
                    If Not is사원전체 Then If bb2 = -1 Then j = False
                End If
                ' The part check runs only when the product is found in dt품목; a product missing
                ' from dt품목 keeps the row.
                If j AndAlso 물건번호 > 0 Then
                    ix = dt품목.DefaultView.Find(물건번호)
                    If ix > -1 Then
                        rowkey = dr("IN_ROWKEY")
                        '
                        If Not MainUt.PART_FOUND(물건번호, rowkey) Then j = False
                    End If
                End If
                ' Rows with product number 0 are never listed, even when is품목전체 let them pass the
                ' filter.
                If j AndAlso 물건번호 > 0 Then
                    ' For the 지외 kind the slip number and date come from the SO_MECHUL fields,
                    ' otherwise from SO_CUNO.
                    If dr("SO_KIND") = config.xKIND.지외 Then
                        전표번호 = dr("SO_MECHUL") : 전표날짜 = dr("SO_MECHULS")
                    Else
                        전표번호 = dr("SO_CUNO") : 전표날짜 = dr("SO_CUNOS")
                    End If
                    ' Fields are later split back by position on "-", so a field that itself
                    ' contains "-" shifts every later position.
                    s = dr("GodsName") & "-" & dr("ITNAME") & "-" & dr("KIWONAME") & "-" & 전표번호 & "-" & dr("GI_JAGO") & "-" & dr("DANWI") & "-" & dr("SO_QUTY") & "-" & "-" & "-" & 전표번호 & "-" & dr("SO_UNPRC") & "-" & dr("SO_AMT") & "-" & 전표날짜
                    arl1.Add(s)
                End If
                dr = Nothing
            Next
            If arl1.Count = 0 Then
                F작업중설정(False)
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
            ' Grouping below compares only neighbouring lines, so it relies on this ordinal string
            ' order.
            arl1.Sort()
            '
            frm출력.Text = "서   고"
            frm출력.c환경폭디폴트 = ""
            ' Each inner array defines one of the eight grid columns by its header text; the
            ' quantity-related columns use the config.xxPICEA number format.
            frm출력.spFIELD = New String(,) {{"출고일", "", "", Nothing, ""}, {"발주번호", "", "", Nothing, ""}, {"물건코드", "", "", Nothing, ""}, {"전표번호", config.xxPICEA, "", Nothing, ""}, {"전표날짜", "", "", Nothing, ""}, {"거래처명", config.xxPICEA, "", Nothing, ""}, {"출고수량", "", "", Nothing, ""}, {"단위", "", "", Nothing, ""}}

            frm출력.spEXTEND = New String(,) {{"00000000", ""}, {"00000000", ""}, {"00000000", ""}}
            '
            frm출력.fp정의(True, True)
            '
            frm출력.Title = frm출력.Text
            frm출력.c환경폰트디폴트 = ""
            frm출력.SubTitle = New String() {util.YEAR4(asak) & " --> " & util.YEAR4(asal), s사원범위}
            frm출력.fpS.RowCount = 0
            s = "" '비교자료
            st = ""
            Dim fnt As Font
            fnt = New Font("휴먼옛체", 10, FontStyle.Bold, GraphicsUnit.Point)
            ' One grid row per encoded line.
            frm출력.fpS.RowCount = arl1.Count
            For n = 0 To arl1.Count - 1
                Source = util.drSPLIT(arl1(n), "-", 9, 1000)
                ' A new group starts when Source(1..3) changes; istart jumps by the previous
                ' group's size, e.g. groups of 3 then 2 give istart 0 for rows 0 to 2 and 3 for
                ' rows 3 and 4.
                If s <> (Source(1) & Source(2) & Source(3)) Then
                    sumk = 0
                    s = (Source(1) & Source(2) & Source(3))
                    istart = istart + aa3 : aa3 = 0
                End If
                '
                aa3 = aa3 + 1
                ' The running group total is rewritten into the group's first row on every pass,
                ' so after the group's last row that cell holds the full sum.
                sumk = sumk + util.drVAL(Source(6), True)
                frm출력.fpS.Cells(n, 0).Text = Source(1)
                frm출력.fpS.Cells(n, 1).Text = Source(2)
                frm출력.fpS.Cells(n, 2).Text = Source(3)
                ' ------------- APPEND DATA SHEET -------------
                '
                frm출력.fpS.Cells(istart, 3).Text = util.TRA(sumk, config.xxPICEA, "", -1, -1).Trim()
                frm출력.fpS.Cells(n, 4).Text = Source(5)
                frm출력.fpS.Cells(n, 5).Text = util.TRA(util.drVAL(Source(6), True), config.xxPICEA, "", -1, -1).Trim()
                frm출력.fpS.Cells(n, 6).Text = Source(7)
                frm출력.fpS.Cells(n, 7).Text = Source(8)
                '  ------------ RowSpan ----------
                frm출력.fpS.Cells(istart, 0).RowSpan = aa3
                frm출력.fpS.Cells(istart, 1).RowSpan = aa3
                frm출력.fpS.Cells(istart, 2).RowSpan = aa3
                frm출력.fpS.Cells(istart, 3).RowSpan = aa3
                ' Merged groups align to the top; single rows stay centred.
                If aa3 > 1 Then
                    frm출력.fpS.Cells(istart, 0, istart, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
                Else
                    frm출력.fpS.Cells(istart, 0, istart, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                End If
            Next
            With frm출력.fpS
                ' Every column gets top and bottom lines; only column 0 also gets a left line,
                ' closing the table's left edge.
                .Cells(0, 1, .RowCount - 1, .ColumnCount - 1).Border = _
                    New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, False, True, True)
                .Cells(0, 0, .RowCount - 1, 0).Border = _
                    New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, True, False, True, True)
                ' pos finds a column index by its header text.
                .Cells(0, frm출력.pos("출고수량", True), .RowCount - 1, frm출력.pos("출고수량", True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(0, frm출력.pos("출고수량", True), .RowCount - 1, frm출력.pos("출고수량", True)).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                .Cells(0, frm출력.pos("매출단가", True), .RowCount - 1, frm출력.pos("매출단가", True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                .Cells(0, frm출력.pos("매출단가", True), .RowCount - 1, frm출력.pos("매출단가", True)).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                .Cells(0, frm출력.pos("매출금액", True), .RowCount - 1, frm출력.pos("매출금액", True)).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            End With
            '
            fnt.Dispose()
            is출력완료 = True
        End If


	End Sub

End Class
