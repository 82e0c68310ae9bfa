' Handles the sales-entry, slip-link and item-lookup controls around the grid fpS. The register
' handler (euw) checks the active row, inserts up to two records through one parameterised OleDb
' command into a table named from the row's serial prefix, then updates the row's own record
' through a data adapter and writes the new number back to the grid. The slip-link handler (evc)
' lets the user pick a slip in a modal dialog and stores its number and a memo on the same kind of
' record. Item lookup (eux) is shared by a button, the Enter key in the name and spec boxes and a
' paste button. The flag esp decides whether a lookup filters by the typed text, and esr carries
' the chosen item to the register handler.
Imports System.Data.OleDb
Partial Public Class DeskTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set True after each lookup, which makes the next eux call pass empty name and spec. The
    ''' Enter and paste handlers set it False first, so typed text is used.
    ''' </summary>
    Private esp As Boolean
    ''' <summary>
    ''' eux writes indexes 0 to 2 (code, name, spec) without allocating it, so it needs at least
    ''' three slots before the first lookup. euw reads index 1 as the item name.
    ''' </summary>
    Private esr() As Object
    Private esw As String

    ''' <summary>
    ''' Runs only when Flag(2244) returns False. It stops with no database work if the grid is
    ''' empty, the row already has a slip number, column 0 of the row is not selected, the customer
    ''' code is 0, esq(1) is empty, or the item code is 0 and the user answers No.
    ''' </summary>
    Private Shadows Sub euw(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt매출.Click
        '매출등록
        If Not CodeVault.Entries.Flag(2244) Then
            Dim cmd As OleDbCommand
            Dim cmdb As OleDbCommandBuilder
            Dim cn As OleDbConnection
            Dim 번호 As Integer
            Dim dr As DataRow

            erz = Now
            If fpS.RowCount = 0 Then Exit Sub
            Dim row As Integer = fpS.ActiveRowIndex
            '전표번호
            Dim fs2 As Integer = CType(drVAL(fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(613546), True, True)).Text, True), Integer)
            ' A positive number in this column means a slip already exists, so registering the row
            ' again is refused and the message shows that number.
            If fs2 > 0 Then
                MsgBox(CodeVault.Entries.GetText(613554) & fs2)
                Exit Sub
            End If
            If fpS.IsSelected(row, 0) = False Then
                SIGN(CodeVault.Entries.GetText(613578), 2D, CodeVault.Entries.GetText(613624), True, False, True)
                Exit Sub
            End If
            If drVAL(lb거래처코드.Text, True) = 0 Then
                MsgBox(CodeVault.Entries.GetText(613636))
                Exit Sub
            End If
            '수량
            If esq(1) = "" Then
                MsgBox(CodeVault.Entries.GetText(613658))
                Exit Sub
            End If
            If drVAL(lb품목코드.Text, True) = 0 Then
                If MsgBox(CodeVault.Entries.GetText(613676), MsgBoxStyle.YesNo, CodeVault.Entries.GetText(613732)) = MsgBoxResult.No Then Exit Sub
            End If

            Dim 날짜 As String = fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(613744), True, True)).Text
            Dim 전표내용 As String = fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(613754), True, True)).Text
            Dim 합계금액 As Integer = CType(drVAL(fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(613764), True, True)).Text, True), Integer)
            ' Only the part of the cell that SUBS returns is kept. Its first two characters choose
            ' the insert table name in the fName line.
            Dim 일련번호 As String = SUBS(fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(613774), True, True)).Text, 3, 8)
            Dim iName As Integer = CType(drVAL(lb거래처코드.Text, True), Integer)
            Dim numBaseName As Integer = CType(drVAL(lb품목코드.Text, True), Integer)
            cn = New OleDbConnection(ConnStr)
            cn.Open()
            Dim fName As String = CodeVault.Entries.GetText(613782) & drLEFT(일련번호, 2)
            cmd = cn.CreateCommand
            ' The value assignments below look up parameters by decoded name, so each of those
            ' names must match one added here.
            cmd.Parameters.Clear()
            cmd.Parameters.Add(CodeVault.Entries.GetText(613790), OleDbType.Integer)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613802), OleDbType.Integer)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613820), OleDbType.VarWChar, 8)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613836), OleDbType.Integer)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613858), OleDbType.Integer)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613872), OleDbType.Integer)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613886), OleDbType.VarWChar, 255)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613900), OleDbType.Decimal)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613916), OleDbType.Decimal)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613926), OleDbType.Decimal)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613938), OleDbType.Decimal)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613950), OleDbType.Integer)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613960), OleDbType.Integer)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613978), OleDbType.Decimal)
            cmd.Parameters.Add(CodeVault.Entries.GetText(613990), OleDbType.Integer)
            cmd.Parameters.Add(CodeVault.Entries.GetText(614006), OleDbType.VarWChar, 255)
            cmd.Parameters.Add(CodeVault.Entries.GetText(614022), OleDbType.VarWChar, 255)
            Dim sQuery As String = CodeVault.Entries.GetText(614038) & fName & CodeVault.Entries.GetText(614066)
            cmd.CommandText = sQuery
            번호 = F신규번호(cn, 일련번호)
            '신규번호 입력
            cmd.Parameters(CodeVault.Entries.GetText(614344)).Value = 번호
            cmd.Parameters(CodeVault.Entries.GetText(614356)).Value = 1
            cmd.Parameters(CodeVault.Entries.GetText(614374)).Value = 일련번호
            cmd.Parameters(CodeVault.Entries.GetText(614390)).Value = numBaseName
            cmd.Parameters(CodeVault.Entries.GetText(614412)).Value = iName
            cmd.Parameters(CodeVault.Entries.GetText(614426)).Value = 3
            cmd.Parameters(CodeVault.Entries.GetText(614440)).Value = 전표내용
            Dim j이익구분 As Integer = config.cfg영업고정코드 '매출대입매입반품
            Dim d수량, d단가, d합계금액, d세액 As Decimal
            d수량 = 1
            ' Splits the gross total into net, unit price and tax. For a total of 11000, the net
            ' is 11000 / 1.1 = 10000, the unit price is 10000 and the tax is 1000. The / operator
            ' works in Double before the result is stored as Decimal.
            d합계금액 = 합계금액 / 1.1
            d단가 = d합계금액
            d세액 = d단가 * 0.1
            cmd.Parameters(CodeVault.Entries.GetText(614454)).Value = d합계금액
            cmd.Parameters(CodeVault.Entries.GetText(614470)).Value = d수량
            cmd.Parameters(CodeVault.Entries.GetText(614480)).Value = d단가
            cmd.Parameters(CodeVault.Entries.GetText(614492)).Value = d세액
            cmd.Parameters(CodeVault.Entries.GetText(614504)).Value = j이익구분
            cmd.Parameters(CodeVault.Entries.GetText(614514)).Value = 0
            cmd.Parameters(CodeVault.Entries.GetText(614532)).Value = 0
            cmd.Parameters(CodeVault.Entries.GetText(614544)).Value = 0
            Dim rBigo2 As IL91_BIGO2 = New IL91_BIGO2
            rBigo2 = New IL91_BIGO2
            rBigo2.Decoding("")
            rBigo2.TimeStamp = TimeStamp()
            cmd.Parameters(CodeVault.Entries.GetText(614560)).Value = rBigo2.Encoding
            cmd.Parameters(CodeVault.Entries.GetText(614576)).Value = "" ' 우리계좌기입
            ' The first insert runs only when an item code is present. If the user accepted a
            ' missing item, only the second insert runs.
            If numBaseName > 0 Then
                cmd.ExecuteNonQuery()
            End If
            ' The second execution reuses the command. Parameters set from here on replace their
            ' earlier values, and every other parameter keeps what the first insert used. This
            ' time the amount is the gross integer 합계금액, not the net.
            cmd.Parameters(CodeVault.Entries.GetText(614592)).Value = 0 ' 전송차수
            cmd.Parameters(CodeVault.Entries.GetText(614614)).Value = xKIND.대입
            cmd.Parameters(CodeVault.Entries.GetText(614628)).Value = 16
            cmd.Parameters(CodeVault.Entries.GetText(614644)).Value = 12 '매출
            cmd.Parameters(CodeVault.Entries.GetText(614654)).Value = x계좌거래처 '우리계좌
            cmd.Parameters(CodeVault.Entries.GetText(614672)).Value = 합계금액 '금액 현금
            cmd.Parameters(CodeVault.Entries.GetText(614684)).Value = 0 '금액 외상
            cmd.Parameters(CodeVault.Entries.GetText(614696)).Value = 전표내용 '적요
            cmd.ExecuteNonQuery()

            ' The row's 날짜 text is placed directly into the query. The command builder generates
            ' the update from this select, which is what lets da.Update save the change to dr.
            sQuery = CodeVault.Entries.GetText(614710) & 날짜 & CodeVault.Entries.GetText(614774)

            Dim da As OleDbDataAdapter
            da = New OleDbDataAdapter(sQuery, cn)
            cmdb = New OleDbCommandBuilder(da)
            Dim dt As DataTable
            dt = New DataTable
            da.Fill(dt)
            Dim 단가 As String = esq(1)
            Dim 품명 As String = CStr(esr(1))
            ' Only the first matching record is updated. If none matches, the inserts stay in
            ' place, the grid is left unchanged and the sheet dialog still opens.
            If dt.Rows.Count > 0 Then
                dr = dt.Rows(0)
                dr(CodeVault.Entries.GetText(614780)) = 번호
                dr(CodeVault.Entries.GetText(614800)) = 일련번호 & CodeVault.Entries.GetText(614814) & DTOC(config.x가상시계, False, 0) & CodeVault.Entries.GetText(614820) & Format(config.x가상시계, CodeVault.Entries.GetText(614826)) _
               & CodeVault.Entries.GetText(614846) & 단가 & CodeVault.Entries.GetText(614852) & 품명 & CodeVault.Entries.GetText(614858) & 합계금액 & CodeVault.Entries.GetText(614864) & config.xID
                da.Update(dt)
                '입력후 전표번호 Copy
                fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(614870), True, True)).Text = 번호
                fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(614878), True, True)).ForeColor = SystemColors.ControlText
                ' The status is read from the record after the update, and F전표내역표시 uses it to
                ' redraw the row.
                Dim 상태 As String = CStr(dr(CodeVault.Entries.GetText(614886)))
                F전표내역표시(fpS, row, 상태)
                dr = Nothing
            End If
            ' Uses the same connection, so this call must stay before cn.Close.
            F전체가수금표시(cn)
            cn.Close()
            ' Opened modally after the connection is closed, then disposed.
            Dim fSheet As TIOSHEET = New TIOSHEET(일련번호, 번호)
            fSheet.ShowDialog()
            fSheet.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when Flag(2248) returns True. If ITEMEDIT returns fewer than three elements, the
    ''' indexing throws and the wait cursor is never reset.
    ''' </summary>
    Private Shadows Sub eux(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품목선택.Click
        If CodeVault.Entries.Flag(2248) = False Then Exit Sub
        erz = Now
        Me.Cursor = Cursors.WaitCursor
        Dim str품목명 As String
        Dim str규격 As String
        If esp Then
            str품목명 = ""
            str규격 = ""
        Else
            str품목명 = tb품명.Text
            str규격 = tb규격.Text
        End If

        Dim sS As String() = MAINUT3.ITEMEDIT(0, str품목명, str규격, False, esp, False, False, 0, "")
        esr(0) = sS(0).ToString
        esr(1) = sS(1).ToString
        esr(2) = sS(2).ToString
        tb품명.Text = sS(1).ToString
        tb규격.Text = sS(2).ToString
        ' The two text assignments above raise TextChanged, and evj then clears the item code.
        ' Setting the code last is what keeps it.
        lb품목코드.Text = sS(0).ToString
        esw = CodeVault.Entries.GetText(614900)
        esp = True
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Enter in the name box moves focus to the spec box when it is enabled. Otherwise it forces a
    ''' lookup with the typed name, after moving focus to bt더미.
    ''' </summary>
    Private Shadows Sub euy(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품명.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If tb규격.Enabled = True Then
                tb규격.Focus()
            Else
                esp = False
                bt더미.Focus()
                eux(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in the spec box always runs a lookup with both typed values.
    ''' </summary>
    Private Shadows Sub euz(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb규격.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            esp = False
            eux(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Setting 1 selects Hangul input and 2 selects Alpha. Any other value leaves the IME mode
    ''' unchanged.
    ''' </summary>
    Private Shadows Sub eva(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb품명.GotFocus, tb규격.GotFocus
        Select Case config.cfgFHAN_ON2
            Case 1
                CType(sender, System.Windows.Forms.Control).ImeMode = System.Windows.Forms.ImeMode.Hangul
            Case 2
                CType(sender, System.Windows.Forms.Control).ImeMode = System.Windows.Forms.ImeMode.Alpha
        End Select
    End Sub

    ''' <summary>
    ''' Runs only when Flag(2252) returns False. It needs a non-zero autokeyQNA, then builds one
    ''' string from four cells of the active row joined by decoded separators and passes it to
    ''' F메신저상태값변경.
    ''' </summary>
    Private Shadows Sub evb(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt메신저확인처리.Click
        If CodeVault.Entries.Flag(2252) Then Exit Sub
        erz = Now
        If fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If
        If config.OCommMsgBank.autokeyQNA = 0 Then
            MsgBox(CodeVault.Entries.GetText(614912))
            Exit Sub
        End If
        Dim row As Integer = fpS.ActiveRowIndex
        Dim s As String = CodeVault.Entries.GetText(614946) & fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(614960), True, True)).Text & CodeVault.Entries.GetText(614970) _
            & fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(614976), True, True)).Text & CodeVault.Entries.GetText(614984) & fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(614990), True, True)).Text & CodeVault.Entries.GetText(615000) _
            & fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(615006), True, True)).Text
        MAINUT3.F메신저상태값변경(s, "")
    End Sub

    ''' <summary>
    ''' Runs only when Flag(2256) returns True.
    ''' </summary>
    Private Shadows Sub evc(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전표연결.Click
        '전표찾기
        If CodeVault.Entries.Flag(2256) Then
            Dim dr As DataRow
            Dim cmdb As OleDbCommandBuilder
            Dim cn As OleDbConnection
            erz = Now
            If fpS.RowCount = 0 Then Exit Sub
            Dim row As Integer = fpS.ActiveRowIndex
            Dim 전표번호 As String = fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(615016), True, True)).Text
            Dim 날짜 As String = SUBS(fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(615026), True, True)).Text, 3, 8)
            cn = New OleDbConnection(ConnStr)
            cn.Open()

            Dim sTio As Tio전표찾기 = New Tio전표찾기
            sTio.is단순전표번호찾기 = True
            sTio.mDate = 날짜
            sTio.mJunNo = 0
            sTio.mKind = 3
            sTio.ParamConn = cn
            sTio.MinimizeBox = False
            ' The timer is stopped for as long as the modal search dialog is open, so its ticks
            ' cannot run during the search.
            tm1000ms컨트롤.Stop()
            sTio.ShowDialog()
            tm1000ms컨트롤.Start()
            ' A result of -1 is stored as 0, which takes the clearing branch below.
            If sTio.mJunNo = -1 Then sTio.mJunNo = 0
            Dim sQuery As String = CodeVault.Entries.GetText(615034) & 전표번호 & CodeVault.Entries.GetText(615098)

            Dim da As OleDbDataAdapter
            da = New OleDbDataAdapter(sQuery, cn)
            cmdb = New OleDbCommandBuilder(da)
            Dim dt As DataTable
            dt = New DataTable
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                dr = dt.Rows(0)
                dr(CodeVault.Entries.GetText(615104)) = sTio.mJunNo
                ' A slip number of 0 empties the memo column. Any other number writes a memo built
                ' from the dialog's date, customer name, item name and total, plus the virtual
                ' clock and config.xID.
                If sTio.mJunNo = 0 Then
                    dr(CodeVault.Entries.GetText(615124)) = ""
                Else
                    dr(CodeVault.Entries.GetText(615138)) = sTio.외부용날짜 & CodeVault.Entries.GetText(615152) & DTOC(config.x가상시계, False, 0) & CodeVault.Entries.GetText(615158) & Format(config.x가상시계, CodeVault.Entries.GetText(615164)) _
                   & CodeVault.Entries.GetText(615184) & sTio.외부용거래처명 & CodeVault.Entries.GetText(615190) & sTio.외부용품목명 & CodeVault.Entries.GetText(615196) & sTio.외부용합계금액 & CodeVault.Entries.GetText(615202) & config.xID
                End If
                da.Update(dt)
                ' After the update, the grid shows a decoded text when the stored number is 0 and
                ' the number itself otherwise.
                If NullToNum(dr(CodeVault.Entries.GetText(615208))) = 0 Then
                    fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(615228), True, True)).Text = CodeVault.Entries.GetText(615236)
                Else
                    fpS.Cells(row, esg.pos(CodeVault.Entries.GetText(615246), True, True)).Text = CStr(sTio.mJunNo)
                End If
                est = CStr(dr(CodeVault.Entries.GetText(615254)))
                F전표내역표시(fpS, row, est)
                dr = Nothing
            End If
            F전체가수금표시(cn)
            cn.Close()
        End If
    End Sub

    ''' <summary>
    ''' No Handles clause is attached. It records the time and hands off to btDB검색_Click.
    ''' </summary>
    Private Shadows Sub evd(ByVal sender As Object, ByVal e As System.EventArgs)
        erz = Now
        btDB검색_Click(sender, e)
    End Sub


    Private Shadows Sub eve(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt검색열지우기.Click
        tb검색.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the code as well as the name, so euw will refuse to register until a customer is
    ''' chosen again.
    ''' </summary>
    Private Shadows Sub evf(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래처지우기.Click
        tb거래처.Text = ""
        lb거래처코드.Text = ""
    End Sub

    Private Shadows Sub evg(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품명지우기.Click
        tb품명.Text = ""
        lb품목코드.Text = ""
    End Sub

    ''' <summary>
    ''' Puts the clipboard text into the customer box, then runs the customer lookup through
    ''' bt거래처_Click.
    ''' </summary>
    Private Shadows Sub evh(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt거래처붙여넣기.Click
        tb거래처.Text = Clipboard.GetText
        bt거래처_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Clearing esp makes eux search with the pasted name instead of blank filters.
    ''' </summary>
    Private Shadows Sub evi(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt품목붙여넣기.Click
        tb품명.Text = Clipboard.GetText
        esp = False
        eux(sender, e)
    End Sub

    ''' <summary>
    ''' Any edit to the name or spec drops the item code, so the code always belongs to the last
    ''' looked-up item.
    ''' </summary>
    Private Shadows Sub evj(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb품명.TextChanged, tb규격.TextChanged
        erz = Now
        lb품목코드.Text = ""
    End Sub

End Class
