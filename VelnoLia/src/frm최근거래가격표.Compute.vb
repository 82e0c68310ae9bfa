Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Partial Public Class frm최근거래가격표
    Inherits System.Windows.Forms.Form
#Region " 최근거래가격표 "
#Region " Fields "
    ''' <summary>
    ''' i단가처리법 indexes config.a단가처리법 and must stay between 1 and that array's length.
    ''' </summary>
    Dim i단가처리법, ruh, rui, ruj As Integer
    Dim ruk As Decimal
#End Region

#Region " Methods "

    ''' <summary>
    ''' Reads and clamps settings, picks i단가처리법, and can total a year of sales. It then titles the
    ''' window and appends rows to FpS through ruq, rur, F최근거래내역읽기, ruu or F최종단가선택. Finally it selects the
    ''' first visible row.
    ''' </summary>
    Public Sub Compute()
        If Etc.dncox(8244) Then Exit Sub
        Dim conn As OleDbConnection
        Dim da As OleDbDataAdapter
        Dim strSQL As String
        Dim dt As DataTable
        ' An out-of-range value such as 0 or 1001 is saved back as 1, so later code sees a value
        ' from 1 to 1000.
        If config.cfgFJUNINP16 < 1 Or config.cfgFJUNINP16 > 1000 Then
            util.cfg(Etc.dncox(1511680), 1)
            config.cfgFJUNINP16 = 1
        End If
        If config.cfgFJUNINP16 <= 1 Then
            is메뉴창띄우기 = False
        End If
        conn = New OleDbConnection(config.ConnStr)
        conn.Open()
        i단가처리법 = System.Convert.ToInt32(util.cfg숫자(Etc.dncox(1511702), Etc.dncox(1511726), ""))
        ruh = System.Convert.ToInt32(util.cfg숫자(Etc.dncox(1511732), Etc.dncox(1511754), ""))
        rui = System.Convert.ToInt32(util.cfg숫자(Etc.dncox(1511760), Etc.dncox(1511784), ""))
        ruj = System.Convert.ToInt32(util.cfg숫자(Etc.dncox(1511790), Etc.dncox(1511814), ""))
        ruk = util.cfg숫자(Etc.dncox(1511820), Etc.dncox(1511848), "")

        ' A positive per-account value read through DBUtil.GuraeReadFast overrides the global
        ' setting. A zero or missing value keeps it.
        If MainUt.F특수업종(5) AndAlso util.cfg숫자(Etc.dncox(1511854), Etc.dncox(1511878), "") = 1 Then
            Dim li_거래처번호 As Integer = util.IntIF(Me.KIND = 22 Or Me.KIND = 23, Me.DAECHE, Me.CUST)
            If li_거래처번호 > 0 Then
                Dim li_pricemant As Integer = CInt(DBUtil.GuraeReadFast(conn, Etc.dncox(1511884), li_거래처번호, False, False))
                If li_pricemant > 0 Then i단가처리법 = li_pricemant
            End If
        End If

        ' This check runs after the account override, so a bad override is also caught. For
        ' example, i단가처리법 0 is stored and used as 8.
        If i단가처리법 < 1 Or i단가처리법 > config.a단가처리법.Length Then
            util.cfg(Etc.dncox(1511904), 8)
            i단가처리법 = 8
        End If
        ' Forces cfgFJUNINP16 to 1 and i단가처리법 values above 4 down to 1, saving both.
        If config.MAINWORK = Etc.dncox(1511928) Then
            util.cfg(Etc.dncox(1511934), 1)
            config.cfgFJUNINP16 = 1
            is메뉴창띄우기 = False
            If i단가처리법 > 4 Then util.cfg(Etc.dncox(1511956), 1) : i단가처리법 = 1
        End If
        ' The connection is closed before the early exit because nothing later closes it on this
        ' path.
        If i단가처리법 = 23 And Not MainUt.F특수업종(24) Then
            conn.Close()
            MsgBox(Etc.dncox(1511980))
            Me.ret_price = 0
            Exit Sub
        End If
        Dim cus As String = ""
        Dim sano As String
        '최근매출액부        
        sano = util.DTOC(config.x서버시계.AddYears(-1), False, 0)
        If Me.ck최근1년매출액.Checked Then
            Dim w As String
            If config.cfgFJUNINP16 > 1 And (config.cfgFJUNINP16A = 1 Or config.cfgFJUNINP16A = 3 Or config.cfgFWORK = 38) Then
                w = Etc.dncox(1512040) & Me.ITEMCODE
            ElseIf Me.KIND = 26 And config.cfgPRIC_MT_JI = 7 Then
                w = Etc.dncox(1512062) & Me.ITEMCODE & Etc.dncox(1512084) & Me.CUST & Etc.dncox(1512110) & Me.DAECHE & Etc.dncox(1512136)
            ElseIf Me.KIND = 22 Or Me.KIND = 23 Or Me.KIND = 26 Or (Me.KIND = 19 And config.cfgFJUNINP10 = 2) Then
                w = Etc.dncox(1512142) & Me.ITEMCODE & Etc.dncox(1512164) & Me.DAECHE & Etc.dncox(1512190) & Me.DAECHE & Etc.dncox(1512216)
            Else
                w = Etc.dncox(1512222) & Me.ITEMCODE & Etc.dncox(1512244) & Me.CUST & Etc.dncox(1512270) & Me.CUST & Etc.dncox(1512296)
            End If
            ' The one-year window reaches into last year, so both the current and the previous
            ' year go to util.UNION_ALL_전표.
            strSQL = Etc.dncox(1512302) & w & Etc.dncox(1512360) & sano & Etc.dncox(1512388)
            strSQL = util.UNION_ALL_전표(config.x서버시계.Year, config.x서버시계.Year - 1, strSQL, -1)
            strSQL = Etc.dncox(1512440) & strSQL & Etc.dncox(1512490)
            da = New OleDbDataAdapter(strSQL, conn)
            dt = New DataTable
            da.Fill(dt)
            ' Reads only the first column of the first row, so the outer query must return one
            ' row. cus stays empty when the box is unchecked.
            cus = Etc.dncox(1512512) & util.TRG(util.NullToNum(dt.Rows(0).Item(0)), config.xxPICGUM, Etc.dncox(1512540)).Trim
        End If

        Me.SUBYES = ItemUT.ItemReadFast(conn, Etc.dncox(1512546), Me.ITEMCODE, True, False)
        ' The stock figure is element 1 of the array C본사재고.F본사재고 returns.
        Me.Text = Etc.dncox(1512562) & util.TRIM(ItemUT.ItemReadFast(conn, Etc.dncox(1512568), Me.ITEMCODE, False, False)) & Etc.dncox(1512580) & util.TRIM(ItemUT.ItemReadFast(conn, Etc.dncox(1512586), Me.ITEMCODE, False, False)) _
            & Etc.dncox(1512596) & util.TRA(C본사재고.F본사재고(False, Me.ITEMCODE, -1, False)(1), config.xxPICEA, Etc.dncox(1512634), -1, -1).Trim & cus & Etc.dncox(1512640) & util.TRIM(ItemUT.ItemReadFast(conn, Etc.dncox(1512658), Me.ITEMCODE, False, False))

        If config.cfgFWORK = 38 Then
            Dim list As New ArrayList
            list.Add(New String() {Etc.dncox(1512670), Etc.dncox(1512682)})
            list.Add(New String() {Etc.dncox(1512696), Etc.dncox(1512706)})

            Dim fpRow, Nn As Integer
            ' Starting at the old RowCount appends two rows and keeps any existing ones.
            fpRow = Me.FpS.RowCount
            Me.FpS.RowCount = Me.FpS.RowCount + list.Count
            For Nn = 0 To list.Count - 1
                Me.FpS.Cells(fpRow, rue.pos(Etc.dncox(1512718), True, True)).Text = Etc.dncox(1512726)
                Me.FpS.Cells(fpRow, rue.pos(Etc.dncox(1512744), True, True)).Text = list(Nn)(0)
                Me.FpS.Cells(fpRow, rue.pos(Etc.dncox(1512752), True, True)).Text = util.TRA(ItemUT.ItemReadFast(conn, list(Nn)(1), Me.ITEMCODE, False, False), config.xxPICPR, Etc.dncox(1512760), -1, -1)
                fpRow += 1
            Next
        End If
        If Not Me.최근단가조회(conn) Then conn.Close() : Exit Sub
        ' i단가처리법 13 always calls rur, even when the menu flag is off.
        If (Me.is메뉴창띄우기 And i단가처리법 <> 8 And i단가처리법 <> 23 And i단가처리법 <> 24) Or i단가처리법 = 13 Then Me.rur(conn)
        ' Runs with the menu flag on, or for i단가처리법 8 or 23 even with it off.
        If Me.is메뉴창띄우기 Or (i단가처리법 = 8 Or i단가처리법 = 23) Then
            If i단가처리법 = 23 And Me.mSa > 0 Then
                Me.F최근거래내역읽기(conn)
            ElseIf dt복수품목용_일반_사원최종거래단가 Is Nothing Then
                Me.ruu(conn)
            Else
                Me.F최종단가선택(conn, dt복수품목용_일반_사원최종거래단가)
            End If
        End If
        conn.Close()
        If Me.FpS.RowCount > 0 Then
            ' If row 0 is hidden and a second row exists, row 1 becomes active instead.
            If Not Me.FpS.Rows(0).Visible And Me.FpS.RowCount >= 2 Then
                Me.FpS.SetActiveCell(1, 0)
                Me.FpS.AddSelection(1, 0, 1, 1)
            Else
                Me.FpS.SetActiveCell(0, 0)
                Me.FpS.AddSelection(0, 0, 1, 1)
            End If
        End If

    End Sub

#End Region

#End Region
End Class
