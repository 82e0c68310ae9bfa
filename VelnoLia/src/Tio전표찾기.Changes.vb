Imports LormeLia
Imports dNet
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Partial Public Class Tio전표찾기
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' aozv, aozw and aozx are lookup tables searched through their DefaultView with Find, so each
    ''' view must already be sorted on the column being searched: the Shopname text for aozv, the
    ''' item name for aozw and the 규격 text for aozx.
    ''' </summary>
    Dim aozv, aozw, aozx As DataTable

    Dim apal As Boolean
    Dim n사원코드 As Integer
    ''' <summary>
    ''' n사원코드 and n거래처코드 keep the employee and customer ids picked in the lookup dialogs; the change
    ''' buttons later pass them to F사원변경 and F거래처변경.
    ''' </summary>
    Dim n거래처코드 As Integer

    ''' <summary>
    ''' Copies one shop's matching TIOD1 standing-order lines into TIOD2 as a single voucher with
    ''' gubun 6, then refreshes the day totals, the balance check and the work log. seq順 is ByRef,
    ''' so the caller's running count grows by one for each inserted line across repeated calls.
    ''' </summary>
    Private Sub apch(ByVal shopno As Integer, ByVal conn As OleDb.OleDbConnection, ByVal conn_s As OleDb.OleDbConnection, ByRef seq順 As Integer)
        ' Picks gubun '1' rows of this shop whose Mydate is on or before mDate and whose weekday
        ' part equals the value taken from mDate.
        da전표 = New OleDb.OleDbDataAdapter($"select * from TIOD1  where gubun='1'  and datepart('w',Mydate)={drLEFT(mDate, 2)} and Mydate<='{mDate}' and  shopno={shopno} ", conn)
        dt전표 = New DataTable
        da전표.Fill(dt전표)
        ' With no source rows, nothing is written and the closing day-total, balance and log calls
        ' are skipped too.
        If dt전표.Rows.Count = 0 Then Exit Sub

        Dim ttio As New TIOSHEET
        ' One number is fetched before the loop, so every inserted line shares the same newno and
        ' forms a single voucher.
        Dim newno As Integer = ttio.F신규번호(conn_s, mDate)

        Dim rShopno As Integer
        Dim orde As Integer
        Dim shosid As Integer
        Dim gesid As Integer
        Dim wh_cate As Integer
        Dim ii입고창고 As Integer
        Dim clsno As Integer
        Dim bigo As String
        Dim 수량 As Decimal, 부가세 As Decimal, 공급가 As Decimal
        Dim 단가 As Decimal
        Dim bigoNULL As String
        Dim 단위 As String

        Dim bi As IL91_BIGO2
        bi = New IL91_BIGO2

        ' OLE DB binds "?" placeholders by position, not by name, so these 16 parameters must stay
        ' in the same order as the columns after yy and gubun in the INSERT below.
        cmd전표 = conn_s.CreateCommand
        cmd전표.Parameters.Add("@newno", OleDb.OleDbType.Integer)
        cmd전표.Parameters.Add("@orde", OleDb.OleDbType.Integer)
        cmd전표.Parameters.Add("@mydate", OleDb.OleDbType.VarChar, 8)
        cmd전표.Parameters.Add("@shosid", OleDb.OleDbType.Integer)
        cmd전표.Parameters.Add("@wh_section", OleDb.OleDbType.Integer)
        cmd전표.Parameters.Add("@wh_cate", OleDb.OleDbType.Integer)
        cmd전표.Parameters.Add("@bigo", OleDb.OleDbType.VarChar, 255)
        cmd전표.Parameters.Add("@su", OleDb.OleDbType.Decimal)
        cmd전표.Parameters.Add("@gong", OleDb.OleDbType.Decimal)
        cmd전표.Parameters.Add("@vat", OleDb.OleDbType.Decimal)
        cmd전표.Parameters.Add("@dan", OleDb.OleDbType.Decimal)
        cmd전표.Parameters.Add("@clsno", OleDb.OleDbType.Integer)
        cmd전표.Parameters.Add("@prnt", OleDb.OleDbType.Integer)
        cmd전표.Parameters.Add("@fixwhD", OleDb.OleDbType.Decimal)
        cmd전표.Parameters.Add("@bigoNULL", OleDb.OleDbType.VarChar, 255)
        cmd전표.Parameters.Add("@flag", OleDb.OleDbType.Integer)

        Dim i순 As Integer
        Dim idx거래처 As Integer
        Dim idx품목 As Integer
        Dim idx창고 As Integer
        Dim Shopname As String
        Dim 품목명 As String
        Dim 규격 As String

        For i As Integer = 0 To dt전표.Rows.Count - 1
            Dim dr As DataRow = dt전표.Rows(i)
            rShopno = CInt(dr("shopno"))
            orde = CInt(dr("orde"))
            clsno = CInt(dr("clsno"))
            wh_cate = CInt(dr("wh_cate"))
            수량 = CDec(dr("su"))
            공급가 = CDec(dr("Foa"))
            부가세 = CDec(dr("Fex"))
            단가 = CDec(dr("Fsd"))
            bigo = NullToStr(dr("bigoNULL"))

            Shopname = NullToStr(dr("Shopname"))
            품목명 = NullToStr(dr("품목명"))
            규격 = NullToStr(dr("규격"))
            단위 = NullToStr(dr("단위"))

            ' Every value the loop needs has already been copied into locals.
            dr = Nothing

            shosid = 0
            gesid = 0
            ii입고창고 = 0
            ' DataView.Find returns -1 when the key is missing; a line is inserted only when both
            ' the supplier name and the item name are non-empty and found, otherwise it is
            ' silently skipped.
            idx거래처 = aozv.DefaultView.Find(Shopname)
            idx품목 = aozw.DefaultView.Find(품목명)
            If 품목명.Length > 0 AndAlso idx품목 > -1 AndAlso Shopname.Length > 0 AndAlso idx거래처 > -1 Then
                shosid = CInt(aozv.DefaultView.Item(idx거래처).Item("shosid"))
                gesid = CInt(aozw.DefaultView.Item(idx품목).Item("gesid"))

                ' The warehouse is optional: an empty or unknown 규격 leaves ii입고창고 at 0 and the
                ' line is still inserted.
                idx창고 = aozx.DefaultView.Find(규격)
                If 규격.Length > 0 AndAlso idx창고 > -1 Then
                    ii입고창고 = CInt(aozx.DefaultView.Item(idx창고).Item("whid"))
                End If

                ' With the setting at 0 the unit is appended to the note, e.g. bigo "A" and 단위
                ' "box" give "A-box"; any other value keeps bigo unchanged.
                If cfg숫자("거래명세서 prnt 입력항목", 0) = 0 Then
                    bigoNULL = bigo & "-" & 단위
                Else
                    bigoNULL = bigo
                End If

                seq順 += 1
                ' i순 numbers the lines of this voucher from 1, while seq順 keeps counting across
                ' calls.
                i순 += 1
                cmd전표.Parameters("@mydate").Value = mDate
                cmd전표.Parameters("@newno").Value = newno
                cmd전표.Parameters("@orde").Value = i순
                cmd전표.Parameters("@shosid").Value = rShopno
                cmd전표.Parameters("@wh_section").Value = gesid
                cmd전표.Parameters("@wh_cate").Value = shosid
                cmd전표.Parameters("@bigo").Value = bigoNULL
                cmd전표.Parameters("@su").Value = 수량
                cmd전표.Parameters("@gong").Value = 공급가
                cmd전표.Parameters("@vat").Value = 부가세
                cmd전표.Parameters("@dan").Value = 단가
                cmd전표.Parameters("@clsno").Value = ii입고창고
                cmd전표.Parameters("@prnt").Value = 0
                cmd전표.Parameters("@fixwhD").Value = 0
                ' A fresh timestamp is set on the shared IL91_BIGO2 before each encoding, so each
                ' line gets its own encoded bigoNULL value.
                bi.TimeStamp = TimeStamp()
                bi.PDA_엑셀변환표식 = "0"
                cmd전표.Parameters("@bigoNULL").Value = bi.Encoding
                cmd전표.Parameters("@flag").Value = 0

                With cmd전표
                    .CommandText = $"
                insert into TIOD2 
(yy,gubun,newno,orde,mydate,shosid,wh_section,wh_cate,bigo,su,gong ,vat,dan,clsno,prnt,fixwhD, bigoNULL, flag)
    VALUES ({drLEFT(mDate, 2)},6,{REPL("?,", 15)}?)"
                    .ExecuteNonQuery()
                End With

            End If

        Next

        ' These run once after the loop, even if every source row was skipped because its lookups
        ' failed.
        ILUTIL.F일결산표시(conn_s, mDate)
        MISUCHECK("", drLEFT(mDate, 5), conn_s)
        F작업로그기록(conn, mDate & vbTab & shopno, "", False, , , "전표찾기-자동입력")
    End Sub

    Private Sub ctm새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm새로고침.Click
        FFF검색(False)
    End Sub

    Private Sub ctm선택사원만표시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm선택사원만표시.Click
        ctm선택사원만표시.Checked = Not ctm선택사원만표시.Checked
        FFF검색(False)
    End Sub

    ''' <summary>
    ''' Collects the customer keys of the ticked, visible rows and opens the scheduled-deal dialog
    ''' for them; with nothing ticked, the dialog opens without an outside filter.
    ''' </summary>
    Private Sub bt예약거래_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt예약거래.Click
        Dim i거래처PK As Integer
        Dim i선택건수 As Integer
        Dim s거래처pk순 As String
        If XDB = "1" Then
            MsgBox("서버에서 사용할수 없습니다." & vbCrLf & "Console에서 이용해 주십시요")
            Exit Sub
        End If

        ' 선택된 사원.거래처들
        s거래처pk순 = ""
        ' Rows whose key is 0 or blank are skipped, so i선택건수 counts only real customers.
        For i As Integer = 0 To fps.RowCount - 1
            i거래처PK = CInt(drVAL(fps.Cells(i, fp그리드유틸.pos("거래처pk")).Text))
            If fps.Cells(i, 0).Value = True AndAlso fps.Rows(i).Visible = True AndAlso i거래처PK > 0 Then
                s거래처pk순 &= i거래처PK & ","
                i선택건수 += 1
            End If
        Next
        If Not s거래처pk순 = "" Then
            ' The trailing comma is dropped and the list is wrapped, e.g. "12,34," becomes
            ' "(12,34)".
            s거래처pk순 = "(" & drLEFT(s거래처pk순, s거래처pk순.Length - 1) & ")"
        End If

        Dim diary As New 예약거래
        If i선택건수 > 0 Then
            diary.sql외부 = s거래처pk순
            diary.lb예약대상.Text = "예약거래" & i선택건수 & "건에 대한 예약진행중"
        End If

        Me.Cursor = Cursors.WaitCursor

        diary.ShowDialog()
        ' The grid is reloaded after the dialog closes, because the dialog may have created
        ' vouchers.
        FFF검색(False)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm경비전표표시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm경비전표표시.Click
        ctm경비전표표시.Checked = Not ctm경비전표표시.Checked
        FFF검색(False)
    End Sub

    ''' <summary>
    ''' Builds the standing-order query for every ticked, visible row's customer and hands it to
    ''' BALJU_AUTO2 together with mDate.
    ''' </summary>
    Private Sub ctm매입처별자동발주등록_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm매입처별자동발주등록.Click
        Dim alist As New ArrayList
        Dim fk대상전표 As Integer
        Dim sqlWHERE As String = ""
        Dim sql As String
        Dim fm As BALJU_AUTO2

        If fps.RowCount = 0 Then Exit Sub

        ' The range must be a single day, because running several days at once would add the
        ' amounts up.
        If Not DTOC4(dt1.Value) = DTOC4(dt2.Value) Then
            MsgBox("자동발주처리를 하실때는 날짜를 하루씩 진행해 주십시요.[사유: 금액이 누적되기때문]")
            Exit Sub
        End If


        For i As Integer = 0 To fps.RowCount - 1
            If fps.Cells(i, 0).Value = True AndAlso fps.Rows(i).Visible = True Then
                ' Unlike the scheduled-deal path, a row whose key is 0 is still added to the list
                ' here.
                fk대상전표 = CInt(drVAL(fps.Cells(i, fp그리드유틸.pos("거래처pk")).Text))
                alist.Add(fk대상전표)
                sqlWHERE &= fk대상전표 & ","
            End If
        Next

        ' Because alist is non-empty past this check, sqlWHERE always ends in a comma that can be
        ' trimmed below.
        If alist.Count = 0 Then
            MsgBox("자동입력 시킬Data를 선택해 주십시요", MsgBoxStyle.Critical, "알림")
            Exit Sub
        End If

        sql = $"select * from TIOD1  where gubun='1'  and datepart('w',Mydate)={drLEFT(mDate, 2)} and Mydate<='{mDate}' and  shopno in ({drLEFT(sqlWHERE, sqlWHERE.Length - 1)})"

        fm = New BALJU_AUTO2
        fm.mDate = mDate
        fm.모측sql = sql
        fm.ShowDialog()
    End Sub

    Private Sub bt오늘_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt오늘.Click

        dt1.Value = Today
        dt2.Value = Today
        bt검색_Click(sender, e)
    End Sub

    Private Sub bt어제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt어제.Click
        Try
            ' Exceptions from moving the date are swallowed, so a failed step leaves the pickers
            ' as they were and nothing is reloaded.
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(-1)))
            dt2.Value = dt1.Value
            bt검색_Click(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt내일_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt내일.Click
        Try
            dt1.Value = CTOD(DTOC(dt1.Value.AddDays(1)))
            dt2.Value = dt1.Value
            bt검색_Click(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tb검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.Click

    End Sub

    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        If e.KeyCode = Keys.Enter Then
            bt검색_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Each change button first passes F변경가능검사, the permission and date check, then applies its change
    ''' to the listed vouchers and reloads the grid through bt검색_Click.
    ''' </summary>
    Private Sub bt거래처변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처변경.Click
        If Not F변경가능검사(True) Then Exit Sub

        ' n거래처코드 is whatever the last customer lookup returned, which can be 0 when that lookup
        ' picked nothing.
        F거래처변경(n거래처코드, tb거래처.Text)
        bt검색_Click(sender, e)
    End Sub

    Private Sub bt날짜변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt날짜변경.Click
        If Not F변경가능검사(True) Then Exit Sub

        F날짜변경(dt변경일자.Value)
        bt검색_Click(sender, e)
    End Sub

    Private Sub bt날짜복사_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt날짜복사.Click
        If Not F변경가능검사(True) Then Exit Sub

        F전표시트이동(dt변경일자.Value)
        bt검색_Click(sender, e)
    End Sub

    Private Sub bt사원변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원변경.Click
        If Not F변경가능검사(True) Then Exit Sub

        F사원변경(n사원코드, tb사원.Text)
        bt검색_Click(sender, e)
    End Sub

    Private Sub bt사원삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원삭제.Click
        If Not F변경가능검사(True) Then Exit Sub

        F사원삭제()
        bt검색_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Returns False when the permission check fails (run only when a is True) or when any day from
    ''' dt1 through dt2 is not open for changes. For a range of the 3rd to the 5th, it checks the
    ''' 3rd, 4th and 5th; if dt2 is before dt1, only dt1 is checked, because the loop tests the end
    ''' only after the first day.
    ''' </summary>
    Private Function F변경가능검사(ByVal a As Boolean) As Boolean
        Dim conn As OleDb.OleDbConnection
        Dim i날짜 As Date
        If a AndAlso chkPass("일보내역", 81) = False Then MsgBox("실행권한이 없으므로 사용할수 없습니다.", MsgBoxStyle.Critical, "오류") : Return False

        conn = New OleDb.OleDbConnection(config.ConnStr)
        conn.Open()

        i날짜 = dt1.Value
        Do While True
            If Not ILUTIL.chk날짜권한(conn, i날짜) Then conn.Close() : Return False

            i날짜 = i날짜.AddDays(1)
            ' DTOC4 strings are compared as text, so the day loop stops once the next day passes
            ' dt2.
            If DTOC4(i날짜) > DTOC4(dt2.Value) Then Exit Do
        Loop

        conn.Close()
        Return True
    End Function

    Private Sub bt거래처_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래처.Click
        Dim A As String()
        ' A(0) holds the picked id and A(1) its name; apal is passed in before being set True, so
        ' the Enter key path, which clears it first, calls with False.
        A = G_EDIT(0, tb거래처.Text, , apal)
        apal = True
        ' n거래처코드 is overwritten even when nothing was picked, but the text box changes only for a
        ' positive id.
        n거래처코드 = CInt(A(0))
        If n거래처코드 > 0 Then tb거래처.Text = A(1)
    End Sub

    Private Sub bt사원_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt사원.Click
        Dim A As String()
        A = S_EDIT(0, tb사원.Text)
        n사원코드 = CInt(A(0))
        If n사원코드 > 0 Then tb사원.Text = A(1)
    End Sub

    Private Sub tb거래처_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb거래처.GotFocus
        ' The input mode is switched to Hangul or Latin according to cfgFHAN_ON1; any other value
        ' leaves it unchanged.
        Select Case cfgFHAN_ON1
            Case 1
                tb거래처.ImeMode = Windows.Forms.ImeMode.Hangul
            Case 2
                tb거래처.ImeMode = Windows.Forms.ImeMode.Alpha
        End Select
    End Sub

    Private Sub tb거래처_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb거래처.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            apal = False
            ' Focus moves off the text box before the lookup dialog opens.
            dt1.Focus()
            bt거래처_Click(sender, e)
        End If
    End Sub

    Private Sub tb사원_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb사원.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            dt1.Focus()
            bt사원_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Hides every change control, then shows only the group for the checked option; the employee
    ''' group is the fallback when neither the date option nor the customer option is checked.
    ''' </summary>
    Private Sub rd변경_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd날짜변경복사.CheckedChanged,
        rd사원변경삭제.CheckedChanged, rd거래처변경.CheckedChanged

        dt변경일자.Visible = False
        bt날짜.Visible = False
        bt날짜변경.Visible = False
        bt날짜복사.Visible = False

        tb거래처.Visible = False
        bt거래처.Visible = False
        bt거래처변경.Visible = False

        tb사원.Visible = False
        bt사원.Visible = False
        bt사원변경.Visible = False
        bt사원삭제.Visible = False


        If rd날짜변경복사.Checked Then
            bt날짜.Visible = True
            dt변경일자.Visible = True
            bt날짜변경.Visible = True
            bt날짜복사.Visible = True
        ElseIf rd거래처변경.Checked Then
            tb거래처.Visible = True
            bt거래처.Visible = True
            bt거래처변경.Visible = True
        Else
            tb사원.Visible = True
            bt사원.Visible = True
            bt사원변경.Visible = True
            bt사원삭제.Visible = True
        End If
    End Sub

End Class
