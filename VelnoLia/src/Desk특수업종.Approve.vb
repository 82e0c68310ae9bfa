Imports System.Data.OleDb
Partial Public Class Desk특수업종
    Inherits System.Windows.Forms.Form

    '외부전달 변수---------------------------------------------------

    '자체 사용 변수--------------------------------------------------


    Private Sub bt승인_Click(sender As Object, e As EventArgs) Handles bt승인.Click
        ' Approval runs in one fixed order: clock and site checks, copying the selected detail
        ' row, confirmation, inserting a new 특수업종거래처상세 row, then a ledger row in the yearly
        ' TIOSHEET table, and finally a refresh. The server clock, formatted by DTOC4, is compared
        ' with KEYLIMIT, and a greater value stops the handler before any database work.
        If DTOC4(x서버시계, False) > KEYLIMIT Then
            MsgBox("보안시계가 잘못된 범위입니다 [확인 필요]")
            Exit Sub
        End If
        ' Both the company and the site must be non-blank after trimming; they are written to JJ1
        ' and JJ2 of the new row.
        If jrc.Trim = "" Or jrd.Trim = "" Then
            MsgBox("거래처 관련 처리는 사업장을 선택한 후 저장하여야 합니다")
            Exit Sub
        End If

        Dim KDA As OleDbDataAdapter
        Dim CTC As OleDbConnection
        Dim DCMD As OleDbCommand
        Dim KDB As OleDbCommandBuilder

        Dim KDT As DataTable
        Dim KDR As DataRow

        Dim JJ As Integer
        Dim b계약금액 As Decimal
        Dim c확성비 As Decimal
        Dim d방문비용 As Decimal
        Dim e개보수료 As Decimal
        Dim f유지개선 As Decimal
        Dim h거래계좌 As Integer
        Dim h거래조건 As Integer
        Dim J사업장코드 As Integer
        Dim J개시회차 As Integer
        Dim J입금조건 As String
        Dim K입금일자 As String
        Dim j보안키 As String

        Dim ROWNUM As Integer

        Dim J회사명 As String = ""
        Dim J사업장명 As String
        Dim J타입 As String = ""
        Dim J업종명 As String = ""
        Dim J특수업종 As String
        Dim J담당자 As String
        Dim J연락처 As String
        Dim J주소 As String
        Dim J비고 As String

        J사업장명 = ""
        J특수업종 = ""
        J담당자 = ""
        J연락처 = ""
        J주소 = ""
        J비고 = ""
        '---------------------------------------------------------
        CTC = New OleDb.OleDbConnection(HostConnStr)

        ' With rows on the sheet, the values come from the active row's existing detail. With an
        ' empty sheet, a plain yes/no prompt is shown and every copied field keeps its empty or
        ' zero default.
        If FpS.RowCount > 0 Then
            ROWNUM = FpS.ActiveRowIndex
            ' The key cell's text is converted to Integer. The column is found by name through
            ' jrw.pos, so renaming that column breaks both this handler and the cancel handler.
            JJ = FpS.Cells(ROWNUM, jrw.pos("특수업종거래처상세키", True, True)).Text
            ' A key of zero or less skips the lookup, so the new row is saved with default values
            ' only.
            If JJ > 0 Then
                Dim GQL As String = "SELECT * FROM 특수업종거래처상세 WHERE JJ = " & JJ
                Dim TDC As New OleDbDataAdapter(GQL, CTC)
                Dim TTT As New DataTable
                ' Fill opens the closed connection itself and closes it again afterwards.
                TDC.Fill(TTT)
                ' Only the first matching row is copied. If no row matches, the defaults stay in
                ' place.
                If TTT.Rows.Count > 0 Then
                    Dim ROW As DataRow = TTT.Rows(0)
                    b계약금액 = NullToNum(ROW("계약금액"))
                    c확성비 = NullToNum(ROW("확성비"))
                    d방문비용 = NullToNum(ROW("방문비용"))
                    J회사명 = NullToStr(ROW("회사명"))
                    J사업장명 = NullToStr(ROW("사업장명"))
                    J타입 = NullToStr(ROW("타입"))
                    J업종명 = NullToStr(ROW("업종명"))
                    h거래계좌 = Convert.ToInt32(NullToNum(ROW("거래계좌번호")))
                    h거래조건 = Convert.ToInt32(NullToNum(ROW("거래조건")))
                    J입금조건 = NullToStr(ROW("입금조건"))
                    K입금일자 = NullToStr(ROW("입금일자"))
                    J개시회차 = Convert.ToInt32(NullToNum(ROW("개시회차")))
                    j보안키 = NullToStr(ROW("보안키"))
                    J사업장코드 = Convert.ToInt32(NullToNum(ROW("사업장코드")))
                    J특수업종 = NullToStr(ROW("특수업종"))
                    e개보수료 = NullToNum(ROW("개보수료"))
                    f유지개선 = NullToNum(ROW("유지개선"))
                    J담당자 = NullToStr(ROW("담당자"))
                    J연락처 = NullToStr(ROW("연락처"))
                    J주소 = NullToStr(ROW("주소"))
                    J비고 = NullToStr(ROW("비고"))
                    ROW = Nothing
                End If
            End If

            '다이어로그로 묻는다======================================================================
            Dim sMessage As String = "아래와 같이 저장하시겠습니까 ? " & CHR(13) & CHR(13) & "○ 회사명 : " & J회사명 _
                                     & CHR(13) & "○ 업종명 : " & J업종명 _
                                     & CHR(13) & "○ 거래계좌 : " & h거래계좌 _
                                     & CHR(13) & "○ 거래조건 : " & h거래조건 _
                                     & CHR(13) & "○ 입금일자 : " & K입금일자 _
                                     & CHR(13) & "○ 입금조건 : " & J입금조건 _
                                     & CHR(13) & "○ 계약상세 회차 : " & J개시회차 _
                                     & " 회" & CHR(13) & "○ 보안키 : " & j보안키 _
                                     & CHR(13) & "○ 사업장코드 : " & J사업장코드 _
                                     & CHR(13) & "○ 계약 특수업종 : " & J특수업종 _
                                     & CHR(13)
            ' Three buttons decide what is saved. Yes keeps the copied values. No blanks them.
            ' Cancel aborts before anything is written. The caption shows the company, the site
            ' and the selected trade.
            Dim dg33 As DialogResult = MsgBox(sMessage,
                                              vbYesNoCancel,
                                              jrc & " " & jrd & "  " & cb특수업종.Text)
            '----------------------------------------------------------------------------------------
            Select Case dg33
                Case Windows.Forms.DialogResult.Yes
                    '-----------------------------------------------
                Case Windows.Forms.DialogResult.No
                    ' After No, the new row still gets the expiry date, the trade code, the
                    ' customer code and the staff stamp. For example, a copied 계약금액 of 500000 is
                    ' saved as 0.
                    b계약금액 = 0
                    c확성비 = 0
                    d방문비용 = 0
                    e개보수료 = 0
                    f유지개선 = 0
                    J회사명 = ""
                    J사업장명 = ""
                    J타입 = ""
                    J업종명 = ""
                    h거래계좌 = 0
                    h거래조건 = 0
                    K입금일자 = ""
                    J입금조건 = ""
                    J개시회차 = 0
                    j보안키 = ""
                    J사업장코드 = 0
                    J특수업종 = ""
                    J담당자 = ""
                    J연락처 = ""
                    J주소 = ""
                    J비고 = ""
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
                ' A YesNoCancel box never returns these values; if one did, it would fall through
                ' and save the copied values, as Yes does.
                Case Windows.Forms.DialogResult.Abort
                Case Windows.Forms.DialogResult.Retry
                Case Windows.Forms.DialogResult.Ignore
                Case Else
            End Select

        Else
            Dim dg33 As DialogResult = MsgBox("아래와 같이 저장하시겠습니까 ? " & CHR(13) & CHR(13) _
                                              & jrd & "에  " & cb특수업종.Text,
                                              vbYesNo,
                                              jrc)
            ' Only No stops here; Yes continues to save a row built purely from the form's own
            ' inputs.
            If dg33 = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        '상세 거래의뢰를 확인한다===============================================
        KDA = New OleDbDataAdapter("SELECT * FROM 특수업종거래처상세", CTC)
        KDB = New OleDbCommandBuilder(KDA)
        KDT = New DataTable
        KDA.Fill(KDT)

        KDR = KDT.NewRow
        ' The stamp is the staff name, then "변경: ", then the virtual clock's date as yyyy-MM-dd.
        KDR("직원코드") = xJIGWON명 & "변경: " & Format(x가상시계, "yyyy-MM-dd")
        KDR("JJ1") = jrc
        KDR("JJ2") = jrd
        KDR("서버시간") = DTOC4(x서버시계, False)    '=============================================
        KDR("만기일") = DTOC4(dt만기일.Value, False)
        ' The list position maps directly to the stored code, so the first entry becomes code 1;
        ' reordering the combo items changes which codes are saved.
        KDR("특수업종코드") = cb특수업종.SelectedIndex + 1
        KDR("거래처코드") = p거래처코드
        KDR("계약금액") = b계약금액
        KDR("확성비") = c확성비
        KDR("방문비용") = d방문비용
        KDR("회사명") = J회사명
        KDR("사업장명") = J사업장명
        KDR("타입") = J타입
        KDR("업종명") = J업종명
        KDR("거래계좌번호") = h거래계좌
        KDR("거래조건") = h거래조건
        KDR("입금조건") = J입금조건
        KDR("입금일자") = K입금일자
        KDR("개시회차") = J개시회차
        KDR("보안키") = j보안키
        KDR("사업장코드") = J사업장코드
        KDR("특수업종") = J특수업종
        KDR("개보수료") = e개보수료
        KDR("유지개선") = f유지개선
        KDR("담당자") = J담당자
        ' 변경시간 starts empty on every new row.
        KDR("변경시간") = ""
        KDR("연락처") = J연락처
        KDR("주소") = J주소
        KDR("비고") = J비고

        KDT.Rows.Add(KDR)
        ' The adapter opens and closes CTC for this update, because the connection was never
        ' opened explicitly.
        KDA.Update(KDT)

        '======================================================================
        Dim DC1 As OleDbConnection = New OleDbConnection(ConnStr)
        ' TIOSHEET is used here only to obtain the next number, KJJ, which becomes the ledger
        ' row's 상위키.
        Dim DTIO As TIOSHEET = New TIOSHEET
        Dim KJJ As Integer
        ' DC1 is opened explicitly because both F신규번호 and the later ExecuteNonQuery use this open
        ' connection.
        DC1.Open()
        KJJ = DTIO.F신규번호(DC1, DTOC(x서버시계, False, 0), "", "", True)
        DTIO.Dispose()

        '해당 건에 대한 처리한다.
        DCMD = DC1.CreateCommand
        ' OLE DB binds ? placeholders by position, not by name. The parameters must therefore be
        ' added in the same order as the column list in the INSERT below.
        DCMD.Parameters.Add("상위키", OleDbType.Integer)
        DCMD.Parameters.Add("유형키", OleDbType.Integer)
        DCMD.Parameters.Add("NESSDATE", OleDbType.VarChar, 8)
        DCMD.Parameters.Add("유형번호", OleDbType.Integer)
        DCMD.Parameters.Add("거래처키", OleDbType.Integer)
        DCMD.Parameters.Add("상태", OleDbType.Integer)
        DCMD.Parameters.Add("제목", OleDbType.VarChar, 255)
        DCMD.Parameters.Add("거래월", OleDbType.Decimal)
        DCMD.Parameters.Add("정산월", OleDbType.Decimal)
        DCMD.Parameters.Add("계산서월", OleDbType.Decimal)
        DCMD.Parameters.Add("외상금액", OleDbType.Decimal)
        DCMD.Parameters.Add("고정코드", OleDbType.Integer)
        DCMD.Parameters.Add("통합코드", OleDbType.Integer)
        DCMD.Parameters.Add("수금액", OleDbType.Decimal)
        DCMD.Parameters.Add("등록일자", OleDbType.VarChar, 255)
        DCMD.Parameters.Add("지사코드", OleDbType.Integer)

        DCMD.Parameters("상위키").Value = KJJ
        DCMD.Parameters("유형키").Value = 0
        DCMD.Parameters("NESSDATE").Value = DTOC(x서버시계, False, 0)
        DCMD.Parameters("유형번호").Value = 205
        DCMD.Parameters("거래처키").Value = p거래처코드
        DCMD.Parameters("상태").Value = 32
        DCMD.Parameters("제목").Value = "특수업종 " & cb특수업종.Text & " " & DTOC4(dt만기일.Value, False)
        DCMD.Parameters("거래월").Value = 0
        DCMD.Parameters("정산월").Value = 1
        DCMD.Parameters("계산서월").Value = 0
        DCMD.Parameters("외상금액").Value = 0
        DCMD.Parameters("고정코드").Value = cfg영업고정코드
        DCMD.Parameters("통합코드").Value = 0
        DCMD.Parameters("수금액").Value = 0
        DCMD.Parameters("등록일자").Value = TimeStamp()
        DCMD.Parameters("지사코드").Value = 0
        ' The table name is built from the server clock's year through cYY, so each year's entries
        ' go to their own table. The fifteen repeated placeholders plus the final one must match
        ' the sixteen parameters.
        DCMD.CommandText = "INSERT INTO TIOSHEET" & cYY(x서버시계.Year) _
                           & " (상위키, 유형키, NESSDATE, 유형번호, 거래처키, 상태, 제목, " _
                           & "거래월, 정산월, 계산서월, 외상금액, " _
                           & "고정코드, 통합코드, 수금액, 등록일자, 지사코드 ) VALUES (" _
                           & REPL("?, ", 15) & "?)"

        ' A failed insert only shows the message. The detail row saved earlier stays in place, and
        ' the refresh below still runs.
        Try
            DCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message & " [저장 실패]")
        Finally
            DCMD.Dispose()
            DC1.Close()
            DC1.Dispose()
        End Try

        ' The refresh flag is set and jsd("") is called whether or not the ledger insert
        ' succeeded.
        x서비스_거래처REFRESH = True
        jsd("")
    End Sub

    ''' <summary>
    ''' Cancelling approval never deletes the row. It copies the row's own key JJ into 제거코드 and
    ''' restamps 직원코드, and the command builder turns these edits into an UPDATE. That UPDATE can
    ''' only be generated if the selected table returns a key column.
    ''' </summary>
    Private Sub bt승인취소_Click(sender As Object, e As EventArgs) Handles bt승인취소.Click
        Dim KC1 As Integer = FpS.ActiveRowIndex
        ' With an empty sheet, nothing can be cancelled, so the handler exits before the clock
        ' check.
        If FpS.RowCount = 0 Then Exit Sub

        If DTOC4(x서버시계, False) > KEYLIMIT Then
            MsgBox("보안시계가 잘못된 범위입니다 [확인 필요]")
            Exit Sub
        End If

        Dim 거래처명 As String = FpS.Cells(KC1, jrw.pos("거래처명", True, True)).Text
        Dim dg33 As MsgBoxResult = MsgBox("기존 등록된 정보가 있으면 제거합니다." & CHR(13) _
                                          & "승인을 취소하시겠습니까 ?",
                                          vbYesNo,
                                          거래처명)
        If dg33 = MsgBoxResult.No Then Exit Sub

        ' The detail key is read as text from the active row and converted to Integer.
        Dim KC2 As Integer = FpS.Cells(KC1, jrw.pos("특수업종거래처상세키", True, True)).Text
        Dim SQL4 As String = "SELECT * FROM 특수업종거래처상세 WHERE JJ = " & KC2
        Dim KDC As OleDbConnection = New OleDbConnection(HostConnStr)
        Dim KDA As OleDbDataAdapter = New OleDbDataAdapter(SQL4, KDC)
        Dim KDB As OleDbCommandBuilder = New OleDbCommandBuilder(KDA)
        Dim KDT As DataTable = New DataTable
        KDA.Fill(KDT)
        ' If no detail row matches, nothing is changed and the sheet is not refreshed.
        If KDT.Rows.Count > 0 Then
            Dim ROW As DataRow = KDT.Rows(0)
            ROW("제거코드") = ROW("JJ")
            ROW("직원코드") = xJIGWON명 & "변경: " & Format(x가상시계, "yyyy-MM-dd")
            ROW = Nothing
            KDA.Update(KDT)
            jsd("")
        End If
    End Sub

    Private Sub bt종료_Click(sender As Object, e As EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

End Class
