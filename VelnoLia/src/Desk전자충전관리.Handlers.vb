Option Strict On
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Math


Partial Public Class Desk전자충전관리
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One-shot flag checked by tm1Sec_Tick: when it is set, the next tick clears it and gives this
    ''' form focus.
    ''' </summary>
    Dim is포커스요청 As Boolean
    ''' <summary>
    ''' Set by fp_EditChange when a deposit cell is edited. F입금확인저장 writes nothing while this is
    ''' False and clears it once it has saved a row.
    ''' </summary>
    Dim is입금셀수정 As Boolean
    ''' <summary>
    ''' Column index recorded by fp_EnterCell and read by fp_EditModeOn. It is reset to 0 after use,
    ''' so the editor styling applies only to the edit that follows entering a cell.
    ''' </summary>
    Dim fp진입열 As Integer

    Private Sub fp_CellClick(ByVal a As Object, ByVal b As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        If Me.fpS.RowCount = 0 Then Exit Sub

        Dim rowPOS, colPOS As Integer
        Dim retStr조회후, retStr전화번호 As String

        rowPOS = b.Row
        colPOS = b.Column
        ' Selecting column 0 of the clicked row is what ctm입금검색_Click and F회사로보내기 test with
        ' IsSelected(rowpos, 0). DoEvents lets the grid repaint before F선택행읽기 or F업체정보복사 run.
        fpS.SetActiveCell(rowPOS, 0)
        fpS.AddSelection(rowPOS, 0, 1, 1)
        System.Windows.Forms.Application.DoEvents()

        retStr조회후 = fpS.Cells(rowPOS, fpS유틸.pos("조회후", True, True)).Text
        retStr전화번호 = fpS.Cells(rowPOS, fpS유틸.pos("전화번호", True, True)).Text

        Select Case colPOS
            ' Edit and reset columns turn auto-refresh off and call F선택행읽기. F업체정보복사 is called only when
            ' the row's 조회후 cell has non-blank text.
            Case fpS유틸.pos("내용수정", True, True), fpS유틸.pos("초기화", True, True)
                ck자동갱신.Checked = False
                Call F선택행읽기()
                If retStr조회후.Trim.Length > 0 Then
                    Call F업체정보복사(a, b)
                End If
            ' Clicks on the balance, phone, voicemail and schedule columns take no action here and
            ' leave auto-refresh as it was.
            Case fpS유틸.pos("잔액조회", True, True), fpS유틸.pos("잔액확인", True, True), fpS유틸.pos("전화", True, True), _
            fpS유틸.pos("음성사서함", True, True), fpS유틸.pos("일정과거리", True, True)
            Case Else
                ck자동갱신.Checked = False
                Call F선택행읽기()
        End Select

        ' This check runs after the column branch whatever column was clicked: a row whose 문자 cell
        ' is marked 전화번호없음 gets F최근메시지요약 for that row, followed by another F선택행읽기.
        If util.drLEFT(fpS.Cells(rowPOS, fpS유틸.pos("문자", True, True)).Text, 6) = "전화번호없음" Then
            Call F최근메시지요약(rowPOS)
            Call F선택행읽기()
        End If

    End Sub

    Private Sub fp_TextTipFetch(ByVal a As Object, ByVal b As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles fp.TextTipFetch
    End Sub

    Private Sub tb답변_MouseHover(ByVal a As Object, ByVal b As System.EventArgs) Handles tb답변.MouseHover, tb질문.MouseHover
    End Sub

    Private Sub tb답변_GotFocus(ByVal a As Object, ByVal b As System.EventArgs) Handles tb답변.GotFocus
        ' Switches the answer box to Hangul input whenever it receives focus.
        tb답변.ImeMode = Windows.Forms.ImeMode.Hangul
    End Sub

    ''' <summary>
    ''' Prints the question box text: List1 receives it in p출력내용 before Print is called.
    ''' </summary>
    Private Sub ctm용지주문서인쇄_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm용지주문서인쇄.Click
        Dim objList1 As New List1
        objList1.p출력내용 = tb질문.Text
        Dim aPrintDialog As New PrintDialog()
        aPrintDialog.Document = objList1
        objList1.Print()
    End Sub

    ''' <summary>
    ''' Reads the chosen JPG whole into memory and stores it in KakaoImg of the tblExCharge row
    ''' whose SID is 현재주문순번. On any error the cursor is restored and the message shown, and the
    ''' completion message is skipped.
    ''' </summary>
    Private Sub imgUP_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles imgUP.Click
        Dim ofd As New OpenFileDialog

        ofd.InitialDirectory = XDIR
        ofd.Filter = "JPG file(*.jpg)|*.jpg"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Me.Cursor = Cursors.WaitCursor

            Try

                Dim Filename As String = ofd.FileName
                Dim fs As IO.FileStream = New IO.FileStream(Filename, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                Dim sr1 As New IO.StreamReader(fs)
                ' The upper bound is Length - 1, so the array holds exactly Length bytes; a
                ' 2048-byte file gives indices 0 to 2047.
                Dim byteData(CInt(fs.Length - 1)) As Byte
                fs.Read(byteData, 0, CInt(fs.Length))
                sr1.Close()
                Using conn As New OleDb.OleDbConnection(HostConnStr) '접속정보변수
                conn.Open()
                Dim sql As String = "UPDATE tblExCharge SET KakaoImg=? WHERE SID=" & 현재주문순번
                Dim cm As New OleDb.OleDbCommand(sql, conn)
                'Use ? as Parameter Holder
                Dim objParam As OleDb.OleDbParameter
                ' OleDb binds ? placeholders by position, so this single Binary parameter, sized
                ' to the file length, fills the KakaoImg slot whatever its name.
                objParam = cm.Parameters.Add("@KakaoImg", OleDb.OleDbType.Binary, byteData.Length)
                objParam.Value = byteData

                cm.ExecuteNonQuery()
                conn.Close()
                End Using

            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Me.Cursor = Cursors.Arrow
            MsgBox("첨부 완료")
        End If

    End Sub

    ''' <summary>
    ''' Fetches KakaoImg for SID 현재주문순번, saves it as a JPG under XDIR and opens it in the Windows image
    ''' viewer.
    ''' </summary>
    Private Sub imgDN_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles imgDN.Click
        Try

            Dim byteImage As Byte()
            Using conn As New OleDb.OleDbConnection(HostConnStr) '접속정보변수
            conn.Open()
            Dim sql As String = "SELECT KakaoImg FROM tblExCharge WHERE SID=" & 현재주문순번
            Dim cm As New OleDb.OleDbCommand(sql, conn)
            ' When no row matches or the column is NULL, TryCast yields Nothing and the user gets
            ' the no-photo message.
            byteImage = TryCast(cm.ExecuteScalar(), Byte())
            conn.Close()
            End Using

            Dim objImage As Image = Nothing

            If byteImage Is Nothing Then
                MsgBox("사진이 없음")
                Exit Sub
            Else
                Using objMemoryStream As New IO.MemoryStream(byteImage, 0, byteImage.Length)
                    objMemoryStream.Write(byteImage, 0, byteImage.Length)
                    objMemoryStream.Position = 0
                    ' FromStream with validation throws when the bytes are not a readable image,
                    ' so the Catch reports it before any file is written or viewer started.
                    objImage = Image.FromStream(objMemoryStream, True)
                End Using

                ' The file name depends only on 현재주문순번, so a later download for the same SID
                ' overwrites the earlier file.
                Dim fname As String = XDIR & "\kakao" & 현재주문순번 & ".jpg"

                System.IO.File.WriteAllBytes(fname, byteImage)

                Dim p As New System.Diagnostics.Process
                p.StartInfo.UseShellExecute = True
                p.StartInfo.FileName = "rundll32.exe"
                p.StartInfo.Arguments = Environment.SystemDirectory & "\shimgvw.dll,ImageView_Fullscreen " & fname
                p.Start()
            End If

        Catch Ex As Exception
            MsgBox(Ex.Message)

        End Try
    End Sub


    ''' <summary>
    ''' Needs the active row to be selected in column 0 and its 수신처 text to start with 전화번호. The
    ''' first row picked in XBROW gives an ID (column 0) and a name (column 1); the name and the
    ''' region read for that ID are stored on the etcAldavel row keyed by the grid's KEY, with 증빙일 set
    ''' to NOW(), and then F선택행읽기 is called.
    ''' </summary>
    Private Sub F회사로보내기(ByVal a As Object, ByVal b As System.EventArgs)
        Dim objBrow As XBROW, ssql As String
        Dim in가족번호 As Integer
        Dim rowpos As Integer

        rowpos = Me.fpS.ActiveRowIndex
        If Me.fpS.IsSelected(rowpos, 0) = False Or util.drLEFT(fpS.Cells(rowpos, fpS유틸.pos("수신처", True, True)).Text, 4) <> "전화번호" Then
            util.SIGN("먼저, 수신처를 선택해주세요", 2, "", True, False, True)
            Exit Sub
        End If

        objBrow = New XBROW(Chr(19) & "B관리" & Chr(19) & " WHERE 증빙관리 IS NULL", False, "", "")
        If objBrow.ShowDialog = Windows.Forms.DialogResult.OK Then


            Dim arrRetD(2) As String
            arrRetD(0) = CStr(objBrow.retArr(0, 0))
            arrRetD(1) = CStr(objBrow.retArr(0, 1))
            arrRetD(2) = CStr(objBrow.retArr(0, 2))
            ' A picked ID of zero or less leaves the record unchanged.
            If CDbl(arrRetD(0)) <= 0 Then Exit Sub
            Dim strShipTo As String = arrRetD(1)
            Dim strShipAddr As String = CStr(DBUtil.GuraeRead("Gurae지역", CInt(arrRetD(0)), True, False))
            in가족번호 = CInt(Me.fpS.Cells(rowpos, fpS유틸.pos("KEY", True, True)).Value)
            Dim boo As Boolean

            ' Single quotes are doubled so names containing apostrophes stay inside the SQL string
            ' literals.
            ssql = _
                " UPDATE etcAldavel" & vbKs2 & _
                " SET 유통사ID='" & Replace(strShipTo, "'", "''") & "'" & vbKs2 & _
                " ,pmName='" & Replace(strShipAddr, "'", "''") & "'" & vbKs2 & _
                " , 증빙일 = NOW()" & vbKs2 & _
                " WHERE ID=" & in가족번호

            boo = UtilWebService.NoneQryHome(ssql, "")

            F선택행읽기()

        End If

    End Sub


    Private Sub ctm새로고침후수동갱신_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm새로고침후수동갱신.Click
        ' Only flips the menu item's check mark.
        ctm새로고침후수동갱신.Checked = Not ctm새로고침후수동갱신.Checked
    End Sub

    Private Sub bt서비스등록_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt서비스등록.Click
        ' The service-registration button runs F업체정보복사 with the same sender and arguments.
        F업체정보복사(a, b)
    End Sub

    Private Sub tb답변_TextChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles tb답변.TextChanged
        ' Any edit sets x서비스타이머_한번쉬기, as tb검색_TextChanged does for the other boxes.
        x서비스타이머_한번쉬기 = True
        Dim sta As String = Me.tb답변.Text

        Dim TL, TLAT, itl As Integer
        TL = util.prtLEN(sta)
        TLAT = util.prtLEN(util.STRT(sta, "<주문사항>", ""))
        ' TL - (TL - TLAT) leaves TLAT, so the measured length is the util.STRT result's length
        ' plus 10. For lengths 100 and 70, itl is 30, TL becomes 70 and then 80, which stays
        ' black.
        itl = TL - TLAT
        TL = TL - itl
        TL = TL + 10

        ' Red only when the phone box holds at least 10 characters and the adjusted length exceeds
        ' 80.
        If util.BooIF(Me.tb휴대폰.Text.Length >= 10, True, False) And TL > 80 Then
            tb답변.ForeColor = Color.Red
        Else
            tb답변.ForeColor = Color.Black
        End If
    End Sub

    Private Sub tb검색_TextChanged(ByVal a As Object, ByVal b As System.EventArgs) Handles tb답변자.TextChanged, tb질문.TextChanged, tb검색.TextChanged
        x서비스타이머_한번쉬기 = True
    End Sub

    Private Sub ctm계좌조회_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm계좌조회.Click
        ' Opens DeskTeltaDex without setting any search fields first.
        util.F독립폼관리(New DeskTeltaDex(), "", False, False)
    End Sub

    Private Sub ctm입금검색_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm입금검색.Click
        ' Requires a grid row selected in column 0. OCommMsgBank gets the messenger name, 현재주문순번, the
        ' 상호 and 대표자 joined by a space, the 개시일자 and the keyword from F입금검색어, all set before
        ' DeskTeltaDex is opened.
        If fpS.RowCount = 0 Then Exit Sub

        Dim rowpos As Integer = fpS.ActiveRowIndex

        If fpS.IsSelected(rowpos, 0) = False Then
            util.SIGN("선택후 사용하시기 바랍니다", 2, "", True, False, True)
            Exit Sub
        End If

        OCommMsgBank.Which메신저 = "Aldavel87"
        OCommMsgBank.autokeyQNA = 현재주문순번
        OCommMsgBank.계좌검색열_상호 = read거래처정보("상호") & " " & read거래처정보("대표자")
        OCommMsgBank.계좌시작일자요청 = read거래처정보("개시일자")
        OCommMsgBank.계좌검색열_품명 = F입금검색어()

        util.F독립폼관리(New DeskTeltaDex(), "", False, False)
    End Sub

    ''' <summary>
    ''' Returns the first keyword that matches, in a fixed order: the answer is checked for 앱, the
    ''' question for its keywords, then the answer for 후불. A question containing both 선입금 and 송금
    ''' yields 선입금, one containing 노선 yields 앱, and no match yields an empty string.
    ''' </summary>
    Private Function F입금검색어() As String
        Dim str퀘스천 As String = ""
        Dim str질문 As String = tb질문.Text
        Dim str답변 As String = tb답변.Text

        If util.drAT존재(str답변, New String() {"앱"}) Then Return "앱"

        If util.drAT존재(str질문, New String() {"노선"}) Then Return "앱"
        If util.drAT존재(str질문, New String() {"선입금"}) Then Return "선입금"
        If util.drAT존재(str질문, New String() {"선결제", "깔"}) Then Return "선결제"
        If util.drAT존재(str질문, New String() {"송금"}) Then Return "송금"

        If util.drAT존재(str답변, New String() {"후불"}) Then Return "후불"

        Return ""
    End Function


    Private Sub bt입금확인_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt입금확인.Click
        ' Auto-refresh is turned off before running the same deposit search as the menu item.
        ck자동갱신.Checked = False

        Call ctm입금검색_Click(a, b)
    End Sub

    ''' <summary>
    ''' The one-shot focus runs even in power-saving mode; the record-read request and the shared
    ''' company search are handled only outside it.
    ''' </summary>
    Private Sub tm1Sec_Tick(ByVal a As Object, ByVal b As System.EventArgs) Handles tm1Sec.Tick

        If is포커스요청 Then
            is포커스요청 = False

            Me.Focus()

        End If


        If x절전모드 Then Exit Sub

        If OCommMsgBank.is레코드읽기요청("DeskAldavel") Then
            Me.Focus()
            F선택행읽기()
        End If

        If OCommMsgBank.상호검색_전자충전용.Trim.Length > 0 Then
            tb검색.Text = OCommMsgBank.상호검색_전자충전용
            ' The shared value is cleared after copying it into tb검색, so each request is handled
            ' once before F목록읽기(-4) runs.
            OCommMsgBank.상호검색_전자충전용 = ""
            F목록읽기(-4)
            Me.Focus()
        End If

    End Sub

    Private Sub bt기타메뉴_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles bt기타메뉴.Click
        ' Opens the popup menu at the button's top-left corner.
        ct팝업메뉴.Show(bt기타메뉴, New System.Drawing.Point(0, 0))
    End Sub

    ''' <summary>
    ''' Scans every row whose 입금명 cell reads exactly 입금명 and loads its tblExCharge row by KEY. It
    ''' decodes SMS, overwrites depositor, date and amount from the grid, re-encodes and writes
    ''' back. is입금셀수정 is not rechecked inside the loop, so every matching row in the pass is saved.
    ''' </summary>
    Private Sub F입금확인저장(Optional ByVal 포커스이동 As Boolean = True)
        If Not Me.is입금셀수정 Then Exit Sub

        Dim oda As OleDb.OleDbDataAdapter
        Dim int입금번호 As Integer
        Dim cb As OleDb.OleDbCommandBuilder
        Dim dt As DataTable
        Dim dr As DataRow
        Dim hostConn As New OleDb.OleDbConnection(HostConnStr)

        Dim ssql As String = ""
        Dim i As Integer
        For i = 0 To fpS.RowCount - 1
            If Me.fpS.Cells(i, fpS유틸.pos("입금명", True, True)).Text = "입금명" Then
                int입금번호 = CInt(Me.fpS.Cells(i, fpS유틸.pos("KEY", True, True)).Text)

                ssql = "SELECT * FROM tblExCharge WHERE SID=" & CStr(int입금번호)
                oda = New OleDb.OleDbDataAdapter(ssql, hostConn)
                ' The command builder derives the UPDATE from the SELECT * query, which is what
                ' lets oda.Update write the changed SMS value.
                cb = New OleDb.OleDbCommandBuilder(oda)

                dt = New DataTable
                oda.Fill(dt)

                If dt.Rows.Count > 0 Then

                    dr = dt.Rows(0)
                    ipd = util.NullToStr(dr.Item("SMS"))

                    현재주문.Decoding(ipd)
                    현재주문.예금주 = Me.fpS.Cells(i, fpS유틸.pos("실명", True, True)).Text
                    현재주문.입금일자4자리DOT = Me.fpS.Cells(i, fpS유틸.pos("입금일", True, True)).Text
                    현재주문.입금액 = CInt(util.drVAL(Me.fpS.Cells(i, fpS유틸.pos("입금액", True, True)).Text, True))
                    dr.Item("SMS") = 현재주문.Encoding

                    oda.Update(dt)
                    dr = Nothing
                    is입금셀수정 = False

                    F선택행읽기()
                End If
            End If
        Next

    End Sub

    Private Sub fp_EditChange(ByVal a As Object, ByVal b As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        Dim rowpos As Integer = Me.fpS.ActiveRowIndex
        Dim colPOS As Integer = Me.fpS.ActiveColumnIndex
        Select Case colPOS
            Case fpS유틸.pos("입금명", True, True), fpS유틸.pos("실명", True, True), fpS유틸.pos("입금가능액", True, True)
                ' Editing 입금명, 실명 or 입금가능액 blanks the row's 감싸주기 cell and marks a pending save,
                ' which the next LeaveCell or Leave performs.
                Me.fpS.Cells(rowpos, fpS유틸.pos("감싸주기", True, True)).Text = ""
                is입금셀수정 = True
        End Select
    End Sub

    Private Sub fp_EnterCell(ByVal a As Object, ByVal b As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        fp진입열 = b.Column
        ' Entering a cell starts edit mode at once, which raises fp_EditModeOn with fp진입열 already
        ' set.
        Me.fp.EditMode = True
    End Sub

    Private Sub fp_LeaveCell(ByVal a As Object, ByVal b As FarPoint.Win.Spread.LeaveCellEventArgs) Handles fp.LeaveCell
        F입금확인저장(True)
    End Sub

    Private Sub fp_Leave(ByVal a As Object, ByVal b As System.EventArgs) Handles fp.Leave
        F입금확인저장(True)
    End Sub

    Private Sub fp_EditModeOn(ByVal a As Object, ByVal b As System.EventArgs) Handles fp.EditModeOn
        Select Case Me.fp진입열
            ' The editing control is cast to GeneralEditor, turned GreenYellow, and the cursor
            ' placed at the start of the text.
            Case fpS유틸.pos("입금명", True, True), fpS유틸.pos("입금가능액", True, True), fpS유틸.pos("실명", True, True)
                Dim cell As FarPoint.Win.Spread.CellType.GeneralEditor
                cell = CType(fp.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                cell.BackColor = Color.GreenYellow
                cell.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.MoveToStart
        End Select
        Me.fp진입열 = 0
    End Sub

End Class
