Partial Public Class DeskAspPermit
    Inherits System.Windows.Forms.Form

#Region "공유변수"
    ''' <summary>
    ''' Product values kept parallel to the items of cb제품명, since the reissue handler indexes it
    ''' with cb제품명.SelectedIndex. With no product selected, that index is -1 and the lookup throws.
    ''' </summary>
    Dim 제품명콤보리스트 As String()
    ''' <summary>
    ''' Form-level code that goes into the reissue log entry as Me.HPCODE. The handlers declare
    ''' locals of the same name, which hide it inside those handlers.
    ''' </summary>
    Dim HPCODE As String
    ''' <summary>
    ''' Stays False until loading finishes, so 선택업체화면로드 ignores checkbox change events fired before
    ''' the grids are ready.
    ''' </summary>
    Dim 로딩완료 As Boolean
    ''' <summary>
    ''' Finds grid columns by their header key, such as "DRCODEx", so the handlers do not depend on
    ''' fixed column positions.
    ''' </summary>
    Dim SH As fp유틸
#End Region

    Private Sub ctm삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm삭제.Click
        Dim RowIdx As Integer = FpS세부.ActiveRowIndex
        ' ActiveRowIndex is read first, but this exit stops any cell access when the detail grid
        ' is empty.
        If FpS세부.RowCount = 0 Then Exit Sub

        ' CInt throws if the cell text is not numeric, before any confirmation is shown.
        Dim KTPHISTx As Integer = CInt(FpS세부.Cells(RowIdx, SH.pos("KTPHISTx", True, True)).Text)
        Dim HPCODE As String = FpS세부.Cells(RowIdx, SH.pos("HPCODEx", True, True)).Text
        Dim 제품명 As String = FpS세부.Cells(RowIdx, SH.pos("제품명x", True, True)).Text
        Dim DRCODE As String = FpS세부.Cells(RowIdx, SH.pos("DRCODEx", True, True)).Text
        Dim 사용자명 As String = FpS세부.Cells(RowIdx, SH.pos("사용자명x", True, True)).Text
        Dim 거래처 As String = FpS세부.Cells(RowIdx, SH.pos("거래처x", True, True)).Text
        Dim 사업번호 As String = FpS세부.Cells(RowIdx, SH.pos("사업번호x", True, True)).Text
        Dim 최종사업번호 As String = FpS세부.Cells(RowIdx, SH.pos("최종사업번호x", True, True)).Text

        Dim 사용자수 As Integer = CInt(util.drVAL(FpS세부.Cells(RowIdx, SH.pos("사용자수x", True, True)).Text, True))

        Dim str = "선택한 정보를 삭제하겠습니까? 최종사업번호: " & 최종사업번호 & " 사용자수: " & 사용자수 & " 기관명: " & 거래처 & " DRCODE: " & DRCODE & " 사용자명: " & 사용자명 & " 제품명: " & 제품명
        ' The dialog title carries HPCODE, KTPHISTx and 사업번호. Only No cancels; Yes goes on to the
        ' delete.
        If MsgBox(str, MsgBoxStyle.YesNo, HPCODE & " / " & KTPHISTx & " / " & 사업번호) = MsgBoxResult.No Then Exit Sub

        ' The history row's KTPHISTx value is matched against the KTPHIST column, and only rows
        ' whose HISTcode contains HT8 are removed. The integer is joined straight into the SQL
        ' text.
        Dim 삭제SQL = "DELETE FROM KTPHIST WHERE (HISTcode Like '%HT8%') and KTPHIST=" & KTPHISTx
        Dim HTSQLBool As Boolean
        Try
            ' The delete runs through the web service. If it throws, the message is shown and the
            ' handler leaves before anything is logged or reloaded.
            HTSQLBool = UtilWebService.NoneQryHome(삭제SQL, "")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' A False result is a failed delete too: nothing is logged or reloaded.
        If Not HTSQLBool Then
            MsgBox("삭제하지 못했습니다.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The log goes to the local database through config.ConnStr, not the host connection.
        Dim con As New OleDb.OleDbConnection(config.ConnStr)
        con.Open()
        MainUt.F작업로그기록(con, HPCODE & ", " & KTPHISTx & ", " & 거래처 & ", " & 사업번호 & ", " & 최종사업번호 & ", " & 사용자수 & ", " & DRCODE & ", " & 사용자명 & ", " & 제품명, "KTPHIST삭제", False _
                      , "", 0, "기관정보삭제 - 사업번호변경 삭제주요기관")
        con.Close()

        ' Reloads with 0, the same argument 선택업체화면로드 passes when the main list is empty.
        ASP화면로드(0)
    End Sub

    Private Sub ctm해당업체만보기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm해당업체만보기.Click
        Dim RowIDx As Integer = FpS세부.ActiveRowIndex
        If FpS세부.RowCount = 0 Then Exit Sub
        ' Assigning cell text to an Integer relies on implicit conversion and throws on
        ' non-numeric text.
        Dim DRCODE As Integer = FpS세부.Cells(RowIDx, SH.pos("DRCODEx", True, True)).Text
        ASP화면로드(DRCODE)
    End Sub

    Private Sub bt제품사업번호변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt제품사업번호변경.Click
        Dim RowIdx As Integer = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub
        Dim DRCODE As Integer = CInt(FpS.Cells(RowIdx, SH.pos("DRCODEx", True, True)).Text)
        Dim HPCODE As String = FpS.Cells(RowIdx, SH.pos("HPCODEx", True, True)).Text
        Dim BIGO As String = FpS.Cells(RowIdx, SH.pos("BIGOx", True, True)).Text
        ' Takes the product value from the parallel array, not the combo's display text.
        Dim PRODUCT As String = 제품명콤보리스트(cb제품명.SelectedIndex)
        Dim MaxUser = Convert.ToInt32(up사용자수.Value)

        Dim UserID As String = FpS.Cells(RowIdx, SH.pos("UserIDx", True, True)).Text
        Dim Pass As String = util.drVAL(FpS.Cells(RowIdx, SH.pos("Passx", True, True)).Text, True)
        Dim HPtype As String = FpS.Cells(RowIdx, SH.pos("HPtypex", True, True)).Text
        ' The box is prefilled with the row's BIGO cell, but the text entered here becomes the new
        ' Pass value. Cancel returns an empty string, which the next line treats as an abort.
        BIGO = InputBox(HPtype & " / 담당: " & config.xJIGWON명 & " / UserID: " & UserID & " / 제품명: " & PRODUCT & " / Pass: " & Pass & " / 사용자수: " & MaxUser & " / 사업번호: " & BIGO & " => BIGO 수정 (월/일/년: 만료날짜)", "BIGO 수정", BIGO).Trim()
        If BIGO = "" Then Exit Sub

        Dim conn1 As New OleDb.OleDbConnection(config.HostConnStr)

        ' Rows(0) below assumes at least one ASP row exists for this Executive. Otherwise it
        ' throws before anything is written.
        Dim da As New OleDb.OleDbDataAdapter("Select * From ASP Where Executive = " & DRCODE, conn1)
        Dim cb As New OleDb.OleDbCommandBuilder(da)
        Dim tb1 As New DataTable()
        da.Fill(tb1)

        Dim prod As DataRow = tb1.Rows(0)
        Dim NR1 As DataRow

        ' The new row starts as a full copy of the first existing row. The lines after it override
        ' only the licence fields.
        NR1 = tb1.NewRow()

        For cnt = 0 To tb1.Columns.Count - 1
            NR1(cnt) = prod(cnt)
        Next

        NR1("BIGO") = "입력일 : " & util.DTOC4(config.x서버시계, False) & " " & prod("BIGO")
        NR1("Pass") = BIGO
        NR1("PRODUCT") = PRODUCT
        NR1("사용자수") = MaxUser
        ' The three hashes form a chain. UserPassword must be set first because ActPassword uses
        ' it, and Password uses both UserPassword and the entered text plus Serial.
        NR1("UserPassword") = FEncry.F암호걸기(prod("UserID") & util.ASPACE(PRODUCT, 1) & util.drSTR(MaxUser, 3), False)
        NR1("ActPassword") = FEncry.F암호걸기(NR1("UserID") & NR1("UserPassword") & BIGO, False)
        NR1("Password") = FEncry.F암호걸기(NR1("UserID") & NR1("UserPassword") & BIGO & util.drSTR(prod("Serial"), 6), False)

        NR1("입력일시") = config.xJIGWON명 & vbTab & Format(config.x가상시계, "yy년MM월dd일 HH시mm분")
        ' The copy is added before the original is changed, so both rows go out in the single
        ' Update below.
        tb1.Rows.Add(NR1)

        ' The old row's UserPassword becomes the server date plus three days.
        prod("UserPassword") = util.DTOC4(config.x서버시계.AddDays(3), False)
        ' Password is recomputed before ActPassword because ActPassword hashes the new Password
        ' and UserPassword.
        prod("Password") = FEncry.F암호걸기(prod("Executive") & prod("Name") & prod("UserID"), False)
        prod("ActPassword") = FEncry.F암호걸기(prod("UserID") & prod("Password") & prod("UserPassword") & util.drSTR(prod("Serial"), 6), False)
        prod("입력일시") = config.xJIGWON명 & vbTab & Format(config.x가상시계, "yy년MM월dd일 HH시mm분")

        ' One Update sends an INSERT for the new row and an UPDATE for the original, using
        ' commands from the command builder. The adapter opens and closes conn1 itself.
        da.Update(tb1)
        prod = Nothing

        Dim con As New OleDb.OleDbConnection(config.ConnStr)
        con.Open()
        ' The log entry records the expiry date from dt1 and the form-level HPCODE next to the
        ' row's own HPCODE.
        MainUt.F작업로그기록(con, HPCODE & "|" & DRCODE & "|" & HPtype & "|" & config.xJIGWON명 & "|" & UserID & "|" & PRODUCT & "|" & Pass & "|" & MaxUser & " 만료일: " & util.DTOC4(dt1.Value, False) & "|" & Me.HPCODE, "ASP재설정", False, "", 0, ",주요기관사업번호,공급일,만료일,구분,제품명,사용자수,사업번호,버전")
        con.Close()

        ASP화면로드(DRCODE)
    End Sub

    Private Sub bt상호명삭제_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt상호명삭제.Click
        tb거래처.Text = ""
    End Sub

    Private Sub ctm상호변경_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm상호변경.Click

        ' Like the other handlers, this one exits on an empty grid before reading the active
        ' row.
        Dim RowIdx As Integer = FpS.ActiveRowIndex
        If FpS.RowCount = 0 Then Exit Sub

        Dim DRCODE As Integer = CInt(FpS.Cells(RowIdx, SH.pos("DRCODEx", True, True)).Text)
        Dim 거래처 As String = FpS.Cells(RowIdx, SH.pos("거래처x", True, True)).Text
        Dim BIGO As String = FpS.Cells(RowIdx, SH.pos("BIGOx", True, True)).Text
        Dim 사용자수 As Integer = CInt(util.drVAL(FpS.Cells(RowIdx, SH.pos("사용자수x", True, True)).Text, True))
        ' Prefilled with the current name. Cancel or an empty entry skips the change.
        BIGO = InputBox(" 변경을 원하면 상호명을 재입력하여 입력후 확인버튼을 클릭하여 주십시요", 거래처, 거래처, -1, -1)

        If BIGO.Length > 0 Then
            Dim result = MsgBox(거래처 & " => " & BIGO & " 로 변경하겠습니까 ?", MsgBoxStyle.YesNo, "상호명변경")
            If result = MsgBoxResult.Yes Then
                Dim da As OleDb.OleDbDataAdapter
                Dim cb As OleDb.OleDbCommandBuilder
                Dim tb1 As DataTable
                Dim conn3 As New OleDb.OleDbConnection(config.HostConnStr)

                Dim SQL As String = ""

                SQL = "Select * From Doctor " & " Where DRCODE = " & DRCODE

                da = New OleDb.OleDbDataAdapter(SQL, conn3)
                cb = New OleDb.OleDbCommandBuilder(da)
                tb1 = New DataTable()

                da.Fill(tb1)

                If tb1.Rows.Count > 0 Then
                    Dim prod As DataRow = tb1.Rows(0)
                    prod("상호명") = BIGO
                    prod("개정개인") = config.xJIGWON명 & vbTab & Format(config.x가상시계, "yy년MM월dd일 HH시mm분")
                    prod = Nothing
                End If
                da.Update(tb1)
                ' Sets the grid cell directly instead of reloading the list.
                FpS.Cells(RowIdx, SH.pos("거래처x", True, True)).Text = BIGO
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each of the three filter checkboxes reloads the list for the selected customer.
    ''' </summary>
    Private Sub ck안드로이드_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    ckERPonly.CheckedChanged, ck아이폰.CheckedChanged, ck안드로이드.CheckedChanged
        선택업체화면로드()

    End Sub

    Private Sub 선택업체화면로드()
        If Not 로딩완료 Then Exit Sub

        Dim RowIdx As Integer = FpS.ActiveRowIndex
        ' With no rows there is no DRCODE to read, so the list loads with 0 instead.
        If FpS.RowCount = 0 Then
            ASP화면로드(0)
            Exit Sub
        End If
        Dim DRCODE As Integer = CInt(FpS.Cells(RowIdx, SH.pos("DRCODEx", True, True)).Text)
        ASP화면로드(DRCODE)
    End Sub

    ''' <summary>
    ''' The three shipment menu items share ASP출고현황 and differ only in the label they pass.
    ''' </summary>
    Private Sub ctm당월출고현황_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm당월출고현황.Click
        ASP출고현황("당월출고현황")
    End Sub

    Private Sub ctm당일출고현황_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm당일출고현황.Click
        ASP출고현황("당일출고현황")
    End Sub

    Private Sub ctm전체출고현황_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm전체출고현황.Click
        ASP출고현황("전체출고현황")
    End Sub

End Class
