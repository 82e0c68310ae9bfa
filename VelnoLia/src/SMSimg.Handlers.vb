Partial Public Class SMSimg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Taken from the ID column of the first pSMS테이블 row once the login timer sees a populated
    ''' table.
    ''' </summary>
    Dim aSERVER아이디 As String
    Private Const ms_CRLF As String = vbCrLf  '줄바꿈: 메시지 길이에서 제외
    ''' <summary>
    ''' Gates the login timer and the message-list selection handler; until it is True both return
    ''' at once.
    ''' </summary>
    Dim aMy로그인OK As Boolean
    Dim M As fp유틸
    ''' <summary>
    ''' Reset to 0 by F탭표시 whenever the saved message position cannot be restored.
    ''' </summary>
    Dim a수신처_직전송신위치 As Integer
    ''' <summary>
    ''' Row of the message list to reselect, read from the SMS저장메세지위치 config entry in F탭표시.
    ''' </summary>
    Dim a저장메세지위치 As Integer

#Region " 대상추가 " '=======================================================================================================

    ''' <summary>
    ''' With an empty recipient sheet, the preview fills the 수신자 and 비고 tags from the two memo
    ''' boxes. Otherwise it fills five tags from the active row's cells. The 수신자 tag takes the 비고
    ''' column, not the recipient column.
    ''' </summary>
    Private Sub bt가변항목미리보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt가변항목미리보기.Click

        If fpS.RowCount = 0 Then
            Dim ss As String = tb전달내용.Text

            ss = STRT(ss, "수신자", tb수신처메모.Text)
            ss = STRT(ss, "비고", tb비고사항메모.Text)

            MsgBox(ss, MsgBoxStyle.Information, "---[전달내용보기]---")
        Else

            Dim ss As String
            Dim 수신처, 직책, 비고, 담당 As String
            Dim 현재행 As Integer

            Dim ss1 As String = tb전달내용.Text

            현재행 = fpS.ActiveRowIndex

            수신처 = fpS.Cells(현재행, M.pos("환자/수신처", True, True)).Text
            직책 = fpS.Cells(현재행, M.pos("직책", True, True)).Text
            비고 = fpS.Cells(현재행, M.pos("비고", True, True)).Text
            담당 = fpS.Cells(현재행, M.pos("담당의", True, True)).Text
            ss = fpS.Cells(현재행, M.pos("폰번호", True, True)).Text

            ss1 = STRT(ss1, "환자명", 수신처)
            ss1 = STRT(ss1, "수신직함", 직책)
            ss1 = STRT(ss1, "수신자", 비고)
            ss1 = STRT(ss1, "담당처리", 담당)
            ss1 = STRT(ss1, "폰번호", ss)

            Dim L, L_w, nL As Integer


            L = prtLEN(ss1)
            L_w = prtLEN(STRT(ss1, ms_CRLF, ""))
            nL = L - L_w
            L = L - nL

            ' The caption count is the byte length of the filled text, line breaks not counted.
            MsgBox(ss1, MsgBoxStyle.Information, "---[ 전달내용보기:" & L & " 바이트 ]---")


        End If

    End Sub


#End Region

#Region "목록저장"

    ''' <summary>
    ''' Writes the whole recipient spread to an XML file that ctm자체주소록불러오기 can read back. A failed
    ''' write is reported in a message box instead of being raised.
    ''' </summary>
    Private Sub bt목록저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt목록저장.Click
        Dim odlg As New SaveFileDialog()
        odlg.InitialDirectory = XDIR
        odlg.FileName = "폰번호목록.xml"
        odlg.Filter = "엑셀파일(*.xml)|*.xml|모든파일(*.*)|*.*"

        Try
            If odlg.ShowDialog() = DialogResult.OK AndAlso odlg.FileName.Trim <> "" Then
                FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(fp, odlg.FileName, True)
                ' White border means saved. Deletions and cell edits turn it red (#FC1500), and this line
                ' sets it white again after a successful write.
                bt목록저장.FlatAppearance.BorderColor = Color.White
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every row whose 선택 checkbox is ticked, after counting them and asking for a Yes/No
    ''' confirmation. With no rows, or none ticked, it only shows the SIGN notice.
    ''' </summary>
    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click

        Dim nRow As Integer
        Dim i, nCount As Integer

        For i = fpS.RowCount - 1 To 0 Step -1
            If fpS.Cells(i, M.pos("선택", True, True)).Value = True Then nCount = nCount + 1
        Next

        If (fpS.RowCount = 0) OrElse (nCount = 0) Then
            SIGN("지우려는 대상에 대하여 [전송]선택항목을 [1]로 지정하여 주세요.", 1, "확인요망", True, False, True)
            Exit Sub
        End If

        If MsgBox(CStr(nCount) & " 건을 목록에서 제거 하시겠습니까 ? ", MsgBoxStyle.YesNo, "---확인요망---") = MsgBoxResult.No Then Exit Sub


        nRow = fpS.ActiveRowIndex
        ' Walks from the last row upward, so removing row i never shifts the rows still to be
        ' visited. For example, with rows 1 and 3 ticked, row 3 goes first and row 1 keeps its
        ' index.
        For i = fpS.RowCount - 1 To 0 Step -1
            If fpS.Cells(i, M.pos("선택", True, True)).Value = True Then
                fpS.RemoveRows(i, 1)
                bt목록저장.FlatAppearance.BorderColor = ColorTranslator.FromHtml("#FC1500")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Any edit in the recipient spread marks the list as unsaved with the same red border that
    ''' deletion uses.
    ''' </summary>
    Private Sub fp_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        bt목록저장.FlatAppearance.BorderColor = ColorTranslator.FromHtml("#FC1500")
    End Sub

#End Region

#Region "----[ 함수 ]----"

    ''' <summary>
    ''' Treats a number as a mobile number only by its first three characters. For example,
    ''' "01012345678" gives "010", which is in the list, so the result is True. "0212345678" gives
    ''' "021", which is not, so the result is False. StrASCAN returning -1 is taken as no match.
    ''' </summary>
    Function F휴대폰검사(ByVal c번호 As String) As Boolean

        Dim a() As String = {"010", "011", "016", "017", "018", "019"}

        If StrASCAN(a, drLEFT(c번호, 3)) = -1 Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Column 4 is the only message column left visible by F탭표시. This makes that cell active,
    ''' selects it, and scrolls so the row sits in the vertical centre.
    ''' </summary>
    Sub F저장메시지위치(ByVal nRow As Integer)
        Fp메시지S.SetActiveCell(nRow, 4)
        Fp메시지S.AddSelection(nRow, 4, 1, 1)
        Fp메시지.ShowRow(0, nRow, FarPoint.Win.Spread.VerticalPosition.Center)
    End Sub

    Private Sub Fp메시지_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles Fp메시지.SelectionChanged
        If aMy로그인OK = False Then Exit Sub

    End Sub
#End Region

#Region "미리보기"

    ''' <summary>
    ''' Preview for a single recipient: the 환자명 and 비고 tags come from the memo boxes, and the
    ''' recipient sheet is not read. The caption shows the byte length, line breaks not counted.
    ''' </summary>
    Private Sub bt1건미리보기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt1건미리보기.Click

        Dim ss As String = tb전달내용.Text
        Dim 환자명, 비고 As String

        환자명 = tb수신처메모.Text
        비고 = tb비고사항메모.Text


        ss = STRT(ss, "환자명", 환자명)
        ss = STRT(ss, "비고", 비고)

        Dim L, L_w, nL As Integer


        L = prtLEN(ss)
        L_w = prtLEN(STRT(ss, ms_CRLF, ""))
        nL = L - L_w
        L = L - nL

        MsgBox(ss, MsgBoxStyle.Information, "---[ 전달내용보기:" & L & " 바이트 ]---")

    End Sub
#End Region

#Region "상세설명"

    ''' <summary>
    ''' Opens the help window without blocking, so this form stays usable while it is shown.
    ''' </summary>
    Private Sub bt상세설명_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상세설명.Click
        Dim dlg As New QNAhelp
        dlg.url = UtilWebService.url_Help(886)
        dlg.Show()
    End Sub

#End Region

#Region "+++[ 서버로그인 ]+++"

    ''' <summary>
    ''' Polls until aMy로그인OK becomes True, then switches itself off so the rest runs once. The order
    ''' is: host check, then automatic login, then the login dialog only if the table is still
    ''' empty, then enabling the controls.
    ''' </summary>
    Private Sub tm로그인100_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm로그인100.Tick
        If aMy로그인OK = False Then
            Exit Sub
        End If

        tm로그인100.Enabled = False

        ' When the host check fails, the message controls stay disabled and the handler stops
        ' without trying any login.
        If is호스트OK = False Then
            F메시지사용가능표시(False)
            Me.Text = "--[ !!! DR.NET 문자보내기(Web) 호스트이상 !!! ]--"
            MsgBox("----[ DR.NET 문자보내기(Web) F A I L ]----" & vbNewLine _
                 & vbNewLine _
                 & vbNewLine _
                 & " ### DR.NET 문자보내기(화면추가) 신청 <=1500-0000> " & vbNewLine _
                 , MsgBoxStyle.Information, "---[ DR.Net문자보내기 사용불가 ]---")

            Exit Sub
        End If

        If pSMS테이블.Rows.Count = 0 Then
            Dim dlg확인 As New SMSlogin
            ' A silent automatic login is tried first. The dialog is shown modally only if that
            ' leaves pSMS테이블 empty.
            dlg확인.SMS자동서버로그인(False)
            If pSMS테이블.Rows.Count = 0 Then
                dlg확인.ShowDialog()
                Me.Cursor = Cursors.WaitCursor
            End If
        End If

        If pSMS테이블.Rows.Count = 0 Then
            F메시지사용가능표시(False)
            Me.Text = "--[ !!! DR.NET 문자보내기(Web) 로그인중 !!! ]--"
        Else
            F메시지사용가능표시(True)

            ' The title shows the 차감건수 value from the first row of the login table.
            Me.Text = "--[ DR.NET 문자보내기(Web) 준비완료 ]--" & NullToStr(pSMS테이블.Rows(0)("차감건수"))

            aSERVER아이디 = NullToStr(pSMS테이블.Rows(0)("ID"))

            tb발신전화콜백.Text = NullToStr(pSMS테이블.Rows(0)("발신전화"))

            ' Even after a good login, a False result from the send-count recalculation disables
            ' the message controls again.
            If F송신건수재계산() = False Then
                F메시지사용가능표시(False)
            End If

        End If

        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region " 시각처리 "

    ''' <summary>
    ''' Cuts a 14-digit stamp into fixed 1-based slices of 4,2,2,2,2,2 and joins them with
    ''' separators. For example, "12345678901234" gives "1234/56/78 90:12:34". Shorter input simply
    ''' yields shorter or empty slices.
    ''' </summary>
    Function F시각처리(ByVal nSTR As String) As String

        Dim a(10) As String

        a(0) = SUBS(nSTR, 1, 4)
        a(1) = "/"
        a(2) = SUBS(nSTR, 5, 2)
        a(3) = "/"
        a(4) = SUBS(nSTR, 7, 2)
        a(5) = " "
        a(6) = SUBS(nSTR, 9, 2)
        a(7) = ":"
        a(8) = SUBS(nSTR, 11, 2)
        a(9) = ":"
        a(10) = SUBS(nSTR, 13, 2)

        Return String.Concat(a)
    End Function

#End Region

#Region " 전화처리 "

    ''' <summary>
    ''' Splits off a 2-digit area code when the number starts with "02", otherwise a 3-digit one.
    ''' The remainder is split 3-4 when it has exactly 7 digits, and 4-rest otherwise. For example,
    ''' "0212345678" gives "02)1234-5678", and "0311234567" gives "031)123-4567". The length
    ''' 10000000 is used to take the rest of the string.
    ''' </summary>
    Public Function F전화처리(ByVal nSTR As String) As String

        Dim nAREA, nBASE As String


        If SUBS(nSTR, 1, 2) = "02" Then
            nAREA = SUBS(nSTR, 1, 2)
            nBASE = SUBS(nSTR, 3, 10000000)
            If nBASE.Length = 7 Then
                Return String.Concat(nAREA, ")", SUBS(nBASE, 1, 3), "-", SUBS(nBASE, 4, 10000000))
            Else
                Return String.Concat(nAREA, ")", SUBS(nBASE, 1, 4), "-", SUBS(nBASE, 5, 10000000))
            End If
        Else

            nAREA = SUBS(nSTR, 1, 3)
            nBASE = SUBS(nSTR, 4, 10000000)
            If nBASE.Length = 7 Then
                Return String.Concat(nAREA, ")", SUBS(nBASE, 1, 3), "-", SUBS(nBASE, 4, 10000000))
            Else
                Return String.Concat(nAREA, ")", SUBS(nBASE, 1, 4), "-", SUBS(nBASE, 5, 10000000))
            End If
        End If
    End Function

#End Region

#Region "#####---[ FP 제어부분 ]---####################################################################################################"

    ''' <summary>
    ''' Restores the message list from 폰번호임시목록.xml, but only when the saved position is below the
    ''' current row count and the file exists. Otherwise it clears the entry boxes and position
    ''' counters. Afterwards it lays out the message columns and rebuilds the recipient sheet with
    ''' the field map M.
    ''' </summary>
    Public Sub F탭표시()

        Dim aARR As New ArrayList
        Dim i As Integer

        a저장메세지위치 = CInt(cfg숫자("CFG", "SMS저장메세지위치", ""))

        If a저장메세지위치 < Fp메시지S.RowCount Then
            If IO.File.Exists(XDIR & "폰번호임시목록.xml") = True Then
                FarPoint.Win.Spread.Model.SpreadSerializer.OpenXml(Fp메시지, XDIR & "폰번호임시목록.xml")
                ' The row count is forced to 99 after loading, whatever the file held, before the
                ' saved row is reselected.
                Fp메시지S.RowCount = 99
                F저장메시지위치(a저장메세지위치)
            Else
                a저장메세지위치 = 0
                a수신처_직전송신위치 = 0

                tb휴대폰번호.Text = ""
                tb수신처메모.Text = ""
                tb비고사항메모.Text = ""
                tb전달내용.Text = ""
                F메시지처리(0, True)
                F저장메시지위치(0)
            End If
        Else
            a저장메세지위치 = 0
            a수신처_직전송신위치 = 0
        End If

        Fp메시지S.ColumnHeader.Cells(0, 4).Text = "  메시지 목록  [ F9:전송취소 ]"
        Fp메시지S.RowHeader.Columns(0).Width = 22
        Fp메시지S.Columns(4).Width = 150
        Fp메시지S.Columns(0, 3).Visible = False

        Fp메시지S.Rows(0, Fp메시지S.RowCount - 1).Height = 40

        M = New fp유틸(fp)

        With M
            .spFIELD = New String(,) {{"선택", "", ""}, _
                                      {"환자/수신처", "", ""}, _
                                      {"직책", "", ""}, _
                                      {"폰번호", "", ""}, _
                                      {"비고", "", ""}, _
                                      {"추가수신처", "", ""}, _
                                      {"추가직책", "", ""}, _
                                      {"추가폰번호", "", ""}, _
                                      {"담당의", "", ""}, _
                                      {"처리구분", "", ""}}


            .spEXTEND = New String(,) {{" ", ""}}

            .fp정의(False, True)
        End With

        fpS.RowCount = 0
        ' Ten field names give an upper bound of 9, so the sheet gets 11 columns. ctm자체주소록불러오기
        ' reapplies this same count after loading a file.
        fpS.ColumnCount = M.spFIELD.GetUpperBound(0) + 2

        ' The 선택 checkbox shows "1" when ticked and nothing otherwise. Deletion tests its Value
        ' for True, and 번호추가 sets True.
        Dim cbt As New FarPoint.Win.Spread.CellType.CheckBoxCellType

        With cbt
            .ThreeState = False
            .TextTrue = "1"
            .TextFalse = ""
        End With


        fpS.Columns(M.pos("선택", True, True)).CellType = cbt 'm02

        fpS.Columns(M.pos("선택", True, True)).Locked = False
        fpS.Columns(M.pos("선택", True, True)).Width = 48 + 0 'm02
        fpS.Columns(M.pos("환자/수신처", True, True)).Width = 85 + 0
        fpS.Columns(M.pos("폰번호", True, True), fpS.ColumnCount - 1).Width = 80 'm02

        ' Every column from index 1 is made sortable and unlocked. The protection switched on just
        ' below then applies to the default style, not to these columns.
        For i = 1 To fpS.Columns.Count - 1
            fpS.Columns(i).AllowAutoSort = True
            fpS.Columns(i).Locked = False
        Next

        Dim ra As FarPoint.Win.Spread.Row

        '행머리 수정/추가 금지 --------------------------------
        fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        ra = fpS.Rows.Default
        ra.Resizable = False

        fpS.Protect = True 'FORM이 LOAD된후
        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal
        '- 행머리 왼쪽-------------------------------------
        fpS.DefaultStyle.Locked = True
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
    End Sub

#End Region

#Region "다시쓰기"

    Private Sub bt다시쓰기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다시쓰기.Click
        tb전달내용.Text = ""
        tb전달내용.Focus()
    End Sub

#End Region

#Region "--[ 초기화 ]------------------------------------------------------------------------------------------------------"

    ''' <summary>
    ''' Turns the message entry, preview, number and send controls on or off as one group. The login
    ''' timer passes False on a host failure, missing login or failed recount, and True on success.
    ''' </summary>
    Private Sub F메시지사용가능표시(ByVal nESNABLE As Boolean)

        tb전달내용.Enabled = nESNABLE
        bt다시쓰기.Enabled = nESNABLE
        bt1건미리보기.Enabled = nESNABLE
        tb휴대폰번호.Enabled = nESNABLE
        tb발신전화콜백.Enabled = nESNABLE

        bt발송.Enabled = nESNABLE
        bt문자일괄발송.Enabled = nESNABLE

        bt번호추가.Enabled = nESNABLE

    End Sub

    Private Sub F송신처초기화()

    End Sub

#End Region

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each checked entry in the picker's ListView is appended as a new ticked row. The name comes
    ''' from SubItems(2), the phone from SubItems(1), and 비고 is left blank. Unchecked entries and a
    ''' non-OK result add nothing.
    ''' </summary>
    Private Sub bt복수번호추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt복수번호추가.Click

        Dim dlg As New SEL_CUST_SA


        dlg.ShowDialog()


        If dlg.DialogResult = Windows.Forms.DialogResult.OK Then
            Dim i, nRow As Integer
            Dim aFLAG As Boolean

            For i = 0 To dlg.ListView1.Items.Count - 1
                aFLAG = False

                If dlg.ListView1.Items(i).Checked Then

                    fpS.RowCount = fpS.RowCount + 1
                    nRow = fpS.RowCount - 1


                    fpS.Cells(nRow, M.pos("선택", True, True)).Value = True

                    fpS.Cells(nRow, M.pos("환자/수신처", True, True)).Text = dlg.ListView1.Items(i).SubItems(2).Text


                    fpS.Cells(nRow, M.pos("폰번호", True, True)).Text = dlg.ListView1.Items(i).SubItems(1).Text

                    fpS.Cells(nRow, M.pos("비고", True, True)).Text = ""

                End If

            Next

        End If

        dlg.Close()
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' Loading an XML file replaces the recipient spread's contents. A failed load is reported in a
    ''' message box and leaves whatever the serializer left behind.
    ''' </summary>
    Private Sub ctm자체주소록불러오기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm자체주소록불러오기.Click

        Dim openFileDialog1 As New OpenFileDialog

        openFileDialog1.InitialDirectory = XDIR
        openFileDialog1.FileName = "자체주소록.xml"
        openFileDialog1.Filter = "엑셀파일(*.xml)|*.xml|모든파일(*.*)|*.*"


        If (openFileDialog1.ShowDialog() = DialogResult.OK) AndAlso (openFileDialog1.FileName.Trim <> "") Then

            Try
                FarPoint.Win.Spread.Model.SpreadSerializer.OpenXml(fp, openFileDialog1.FileName)

            Catch IOE As Exception
                MsgBox(IOE.Message)
            End Try


        End If


        ' The column count is reset to the field map's 11 columns after any load or cancel, so
        ' that lookups through M still line up with the sheet.
        fpS.ColumnCount = M.spFIELD.GetUpperBound(0) + 2

    End Sub

End Class
