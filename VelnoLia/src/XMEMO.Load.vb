Partial Public Class XMEMO
    Inherits System.Windows.Forms.Form

    Dim s기본화면설정$
    Dim s설정키$
    Dim s화면설정$
    Dim s컬럼폭설정$
    Dim atwq As Boolean
    Dim atws As fp유틸
    Dim atwt As fp유틸

#Region "초기화 , 폼 이벤트"
    ''' <summary>
    ''' Closing never ends the form: it restores normal size, hides the window, shows the tray icon
    ''' and cancels the close, so the window stays alive and can be shown again from the tray.
    ''' </summary>
    Private Sub XMEMO_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.WindowState = FormWindowState.Normal
        Me.Hide()
        NotifyIcon1.Visible() = True
        e.Cancel = True
    End Sub
    Private Sub XMEMO_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated

        Me.Focus()

    End Sub

    ''' <summary>
    ''' Order matters here: F기본화면설정 runs first, the spread columns are defined before the saved layout
    ''' is applied, since column widths are set on the defined columns, and the timer starts only
    ''' after the grids are filled.
    ''' </summary>
    Private Sub XMEMO_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        F기본화면설정()
        Me.KeyPreview = True        ''엔터키 다음칸 가능
        XNotifyIcon.Add(NotifyIcon1)

        XMEMO_폼조정_스프레드_정의()
        XMEMO_폼조정_일반()
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + ".01.01")


        ' The add button is shown only when is데모용량범위내 returns true for "XMEMO".
        bt추가.Visible = is데모용량범위내("XMEMO", "")
        ' The auto-start box is checked only when the stored setting equals exactly 1, so any
        ' other value, including a missing one, leaves it unchecked.
        ck자동실행.Checked = cfg숫자("XMEMO_관련", "부팅후자동실행", "") = 1
        ' One connection is opened for both the connected-user load and the XMEMO개인조회 call, then closed
        ' before the timer starts.
        Dim SVccc1 As New OleDb.OleDbConnection(ConnStr)
        SVccc1.Open()
        XMEMO_dt접속자set(SVccc1)
        XMEMO개인조회(SVccc1, "")
        SVccc1.Close()


        ''------- 1초 1회 갱신
        tm_1sec갱신요청.Enabled = True
        ' atwq is set only at the very end of Load, after both grids and the timer are ready.
        Me.atwq = True
    End Sub

#End Region

    ''' <summary>
    ''' Sets the config key (s설정키) and the default layout (s기본화면설정) that XMEMO_폼조정_일반 reads: the
    ''' designed top, left (4 characters each), width and height (5 each), with no column widths.
    ''' </summary>
    Private Sub F기본화면설정()
        Me.s설정키 = "XMEMO_폼조정"
        Me.s기본화면설정 = Format(Me.Top, "0000") & Format(Me.Left, "0000") & Format(Me.Width, "00000") & Format(Me.Height, "00000")
    End Sub

#Region "접속자"
    ''' <summary>
    ''' Reads every row of XMEMO_접속 and keeps the existHEAD of rows that pass ChkPass and whose
    ''' newdate is not the current xID. It then rebuilds the grid with the kept values.
    ''' </summary>
    Private Sub XMEMO_dt접속자set(SVccc1 As OleDb.OleDbConnection)
        Dim SV As New DataTable
        Dim SVdap1 As New OleDb.OleDbDataAdapter("select * from XMEMO_접속 ", SVccc1)

        SV = New DataTable
        SVdap1.Fill(SV)
        Dim SVs1 As New ArrayList
        For i As Integer = 0 To SV.Rows.Count - 1
            ' ChkPass decides row by row, with code 83, which entries may be listed; rows it
            ' rejects never reach the grid.
            If Not ChkPass("XMEMO_접속", 83, SV.Rows(i).Item("ID")) Then Continue For
            If SV.Rows(i).Item("newdate") = xID Then Continue For ''내것은 제외
            SVs1.Add(SV.Rows(i).Item("existHEAD"))
        Next

        ''------ 이하 Fp접속자 조정
        Fp접속자.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        ' Column 2 holds a hidden copy of the same existHEAD shown in column 1. The click handler
        ' reads that copy as the row's id.
        Fp접속자S.Columns(2).Visible = False
        Fp접속자S.DefaultStyle.CellType = util_Farpoint.TxtCell
        Fp접속자S.ColumnHeader.DefaultStyle.CellType = util_Farpoint.TxtCell
        ' Setting RowCount to 0 first drops the previous rows and their check states, so each call
        ' starts from an empty list.
        Fp접속자S.RowCount() = 0
        Fp접속자S.RowCount() = SVs1.Count
        For i As Integer = 0 To Fp접속자S.RowCount - 1
            Fp접속자S.Cells(i, 1).Text = SVs1.Item(i)
            Fp접속자S.Cells(i, 2).Text = SVs1.Item(i)
        Next
    End Sub

    ''' <summary>
    ''' Toggles the whisper check in column 0. A header click on column 0 sets every row to the
    ''' opposite of row 0, and a click in column 1 flips only that row. Right clicks and clicks
    ''' elsewhere change nothing.
    ''' </summary>
    Private Sub Fp접속자_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp접속자.CellClick
        If Fp접속자S.RowCount = 0 Then Exit Sub

        'H 선언
        Dim SVr, SVc As Integer
        Dim SVid As String
        Dim SVflag As Boolean
        '--

        SVr = e.Row
        SVid = ""

        SVid = Fp접속자S.Cells(SVr, 2).Text ''XMEMO아이디는 두열 같다.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub

        ' Example: if row 0 is checked, a header click on column 0 unchecks all rows, even rows
        ' that were already unchecked.
        If Fp접속자S.RowCount > 0 And e.ColumnHeader And e.Column = 0 Then
            SVflag = Not Fp접속자S.Cells(0, 0).Value '' 첫번째것의 반대상태로 만든다.
            For SVc = 0 To Fp접속자S.RowCount - 1
                Fp접속자S.Cells(SVc, 0).Value = SVflag '' 나에게 귓속말 수신을 설정
            Next
        ElseIf e.Column = 1 Then
            SVflag = Not Fp접속자S.Cells(SVr, 0).Value
            Fp접속자S.Cells(SVr, 0).Value = SVflag '' 나에게 귓속말 수신을 설정
        End If

    End Sub

#End Region

#Region "폼조정"

    ''' <summary>
    ''' Both grids get the same nine-field layout, three parts per field, plus three extend entries,
    ''' through fp유틸.fp정의. They also share one checkbox cell type, the same locking and sorting, and
    ''' two frozen columns.
    ''' </summary>
    Private Sub XMEMO_폼조정_스프레드_정의()
        Me.atws = New fp유틸(fp대화)
        Me.atwt = New fp유틸(Fp개인메모)

        ' String(8, 2) creates a 9-by-3 array, one row per field.
        atws.spFIELD = New String(8, 2) {}
        atws.spFIELD(0, 0) = "c1" : atws.spFIELD(0, 1) = "" : atws.spFIELD(0, 2) = ""
        atws.spFIELD(1, 0) = "newdate" : atws.spFIELD(1, 1) = "" : atws.spFIELD(1, 2) = ""
        atws.spFIELD(2, 0) = "O/F" : atws.spFIELD(2, 1) = "" : atws.spFIELD(2, 2) = ""
        atws.spFIELD(3, 0) = "ID" : atws.spFIELD(3, 1) = "" : atws.spFIELD(3, 2) = ""
        atws.spFIELD(4, 0) = "ip" : atws.spFIELD(4, 1) = "" : atws.spFIELD(4, 2) = ""
        atws.spFIELD(5, 0) = "내용" : atws.spFIELD(5, 1) = "" : atws.spFIELD(5, 2) = ""
        atws.spFIELD(6, 0) = "newtime" : atws.spFIELD(6, 1) = "" : atws.spFIELD(6, 2) = ""
        atws.spFIELD(7, 0) = "atwtFOR" : atws.spFIELD(7, 1) = "나에게" : atws.spFIELD(7, 2) = ""
        atws.spFIELD(8, 0) = "existHEAD" : atws.spFIELD(8, 1) = "리스트" : atws.spFIELD(8, 2) = ""

        atws.spEXTEND = New String(2, 1) {}
        atws.spEXTEND(0, 0) = "existHEAD" : atws.spEXTEND(0, 1) = "c1;c2;c3;c4;c5;file완삭"
        atws.spEXTEND(1, 0) = "c1" : atws.spEXTEND(1, 1) = ""
        atws.spEXTEND(2, 0) = "c2" : atws.spEXTEND(2, 1) = ""
        atws.fp정의(0, 1)

        ' The memo grid gets the very same arrays, not copies, because arrays are reference types,
        ' so a change to one grid's field table also reaches the other.
        atwt.spFIELD = atws.spFIELD
        atwt.spEXTEND = atws.spEXTEND
        atwt.fp정의(0, 1)


        Dim SVcheckCell = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        SVcheckCell.ThreeState = False
        SVcheckCell.TextTrue = "Y"
        SVcheckCell.TextFalse = ""
        fps대화.Columns(0).CellType = SVcheckCell
        fps대화.ColumnHeader.Cells(0, 0).Text = "귓속막"
        fps대화.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fps대화.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        fps대화.Rows.Default.Resizable = False
        ' The whole sheet is locked except column 0, so the whisper checkbox is the only cell a
        ' user can edit.
        fps대화.DefaultStyle.Locked = True
        fps대화.Columns(0).Locked = False

        Fps개인메모.Columns(0).CellType = SVcheckCell
        Fps개인메모.ColumnHeader.Cells(0, 0).Text = "귓속막"
        Fps개인메모.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Fps개인메모.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Fps개인메모.Rows.Default.Resizable = False
        Fps개인메모.DefaultStyle.Locked = True
        Fps개인메모.Columns(0).Locked = False

        ' The loop uses the chat grid's column count for both grids, which relies on both being
        ' defined from the same field arrays.
        For i As Integer = 0 To fps대화.ColumnCount - 1
            fps대화.Columns(i).AllowAutoSort = True
            Fps개인메모.Columns(i).AllowAutoSort = True
        Next

        ' Every column from the position that pos returns to the last column is hidden in both
        ' grids, and the memo grid also uses the chat grid's count for the end.
        fps대화.Columns(atws.pos("ChatWideSpace;pos.HelpProgram;", True, True), fps대화.Columns.Count - 1).Visible = False
        Fps개인메모.Columns(atws.pos("ChatWideSpace;pos.HelpProgram;", True, True), fps대화.Columns.Count - 1).Visible = False

        fps대화.FrozenColumnCount = 2
        Fps개인메모.FrozenColumnCount = 2
    End Sub
    ''' <summary>
    ''' Applies the saved layout string s화면설정, which is read from config under s설정키 and s기본화면설정, with
    ''' s기본화면설정 used when nothing is stored. Characters 1-4, 5-8, 9-13 and 14-18 give the form
    ''' geometry. From character 19 come 3-character column widths, then a 10-character date, then a
    ''' 3-character panel height.
    ''' </summary>
    Private Sub XMEMO_폼조정_일반()
        '------------
        Dim AREASIZE$
        Dim SVxxsp$
        '------------

        '-- 폼조정
        Me.s화면설정 = cfgRead(Me.s설정키, Me.s기본화면설정, "") : If Me.s화면설정.Trim = "" Then Me.s화면설정 = Me.s기본화면설정
        F폼조정_독립(Me, CInt(drVAL(SUBS(Me.s화면설정, 9, 5), True)), CInt(drVAL(SUBS(Me.s화면설정, 14, 5), True)), CInt(drVAL(SUBS(Me.s화면설정, 5, 4), True)), CInt(drVAL(SUBS(Me.s화면설정, 1, 4), True)), False)

        '-- 스프레드 조정

        Me.s컬럼폭설정 = SUBS(Me.s화면설정, 19, 10000000) : If Me.s컬럼폭설정.Trim.Length = 0 Then Me.s컬럼폭설정 = SUBS(Me.s기본화면설정, 19, 10000000)
        For i As Integer = 0 To fps대화.Columns.Count - 1
            Dim SVw As Integer
            ' Column i reads characters i*3+1 to i*3+3 of s컬럼폭설정. Example: for column 2 that is
            ' characters 7-9, and "045" gives a width of 45. Zero or a negative value gives 30,
            ' and both grids get the same width.
            SVw = CInt(drVAL(SUBS(Me.s컬럼폭설정, i * 3 + 1, 3), True)) : fps대화.Columns(i).Width = IIf(SVw <= 0, 30, SVw)
            Fps개인메모.Columns(i).Width = IIf(SVw <= 0, 30, SVw)
        Next
        '-- 슬립
        SVxxsp = SUBS(Me.s컬럼폭설정, fps대화.Columns.Count * 3 + 1, 10000000)
        Dim SVsp_panel1 As Integer
        ' A stored panel height of 30 or less becomes 100. Example: "025" gives 100, and "150"
        ' gives 150.
        SVsp_panel1 = CInt(drVAL(SUBS(SVxxsp, 11, 3), True)) : pn탑.Height = IIf(SVsp_panel1 <= 30, 100, SVsp_panel1)

        AREASIZE$ = SUBS(SVxxsp, 1, 10)
        ' MinDate is set before Value, so a saved date earlier than that minimum makes the
        ' assignment throw, and the catch falls back to the default date.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) + ".01.01")
        If EMPTY(AREASIZE$) Then
            ' The default date is built from the first six characters of the DTOC text of x가상시계
            ' followed by "01".
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 6) + "01")
        Else
            Try
                dt1.Value = CTOD(SUBS(AREASIZE$, 1, 10))
            Catch ex As Exception
                dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 6) + "01")
            End Try
        End If
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat() = "yyyy년 MM월 dd일"

    End Sub

    ''' <summary>
    ''' Returns a new bitmap that the caller owns; the source image is only drawn from. With the
    ''' aspect ratio kept, the smaller of the two scale factors is used. Example: 400x200 into
    ''' 100x100 gives factors 0.25 and 0.5, so 0.25 is used and the result is 100x50.
    ''' </summary>
    Public Shared Function ResizeImage(image As Image, size As Size, Optional preserveAspectRatio As Boolean = True) As Image
        Dim newWidth As Integer
        Dim newHeight As Integer
        If preserveAspectRatio Then
            Dim originalWidth As Integer = image.Width
            Dim originalHeight As Integer = image.Height
            Dim percentWidth As [Single] = CSng(size.Width) / CSng(originalWidth)
            Dim percentHeight As [Single] = CSng(size.Height) / CSng(originalHeight)
            Dim percent As [Single] = If(percentHeight < percentWidth, percentHeight, percentWidth)
            newWidth = CInt(originalWidth * percent)
            newHeight = CInt(originalHeight * percent)
        Else
            newWidth = size.Width
            newHeight = size.Height
        End If
        Dim newImage As Image = New Bitmap(newWidth, newHeight)
        Using graphicsHandle As Graphics = Graphics.FromImage(newImage)
            graphicsHandle.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
            graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight)
        End Using
        Return newImage
    End Function

#End Region

#Region "pop_hwnd in system LIB "
    ''-------------------  팝업본문의 안내
    ''XMEMO 팝업본문 및 개인메모에 해당하는 itst원문은 hdnmain 공유함
    ''
    ''XMEMO 는 popup팝업본문 아이디=0번 hdnmain 으로 한다

    Public Shared Sub popup공개팝업대상_읽기()
        '----------
        Dim XMEMO창5 As Object = svID최근공개팝업 ''hdnmain 의창
        ' 원문autokey is the row's own autokey, and 액션autokey comes from its newhwnd column.
        Dim 원문autokey As Integer
        Dim 액션autokey As Integer ''xmemo본문.autokey = 0, 별도팝업창.autokey > 0
        Dim SVnewHEAD, SVexistHEAD As String

        Dim SVdap2 As OleDb.OleDbDataAdapter
        Dim SVdt2 As DataTable
        Dim SVccc1 As OleDb.OleDbConnection
        Dim sql As String
        Dim 개수 As Object
        '-------------

        sql = "select * from raltevik_itst where" _
                & " ((((dhead=? and DSUBS ='0.5') or" _
                & " (dHEAD='*' and dSUBS='') or" _
                & " (dHEAD=? and dSUBS ='0.99')) and existHEAD='*board'))" _
                & " and autokey > " & svID최근공개팝업

        If XDB = "oracle9i" Then
            ' The whole query text is lowercased for Oracle before the replacement, so the search
            ' pattern is written in lowercase.
            sql = STRT(sql.ToLower(), "at(newcontent, '[[', 1)", "at(lower(newcontent), '[[', 1)")
        End If
        SVccc1 = New OleDb.OleDbConnection()
        SVccc1.ConnectionString = ConnStr
        SVdap2 = New OleDb.OleDbDataAdapter(sql, SVccc1)
        ' OleDb binds ? placeholders by position, not by name, so these two values fill the two
        ' dhead checks in order; a null xID becomes an empty string.
        SVdap2.SelectCommand.Parameters.AddWithValue("@id1", If(xID, ""))
        SVdap2.SelectCommand.Parameters.AddWithValue("@id2", If(xID, ""))
        SVdt2 = New DataTable
        개수 = 0
        Try
            '-- DB
            SVdap2.Fill(SVdt2)
            For i As Integer = 0 To SVdt2.Rows.Count - 1
                Dim dr = SVdt2.Rows(i)
                '--
                Dim 열릴창 As Integer
                액션autokey = Convert.ToInt32(NullToNum(dr.Item("newhwnd")))
                원문autokey = dr.Item("autokey")
                SVnewHEAD = NullToStr(dr.Item("newcontent"))
                SVexistHEAD = NullToStr(dr.Item("existcontent"))
                열릴창 = 0
                ' A row with newhwnd 0 is a body and targets its own autokey. Otherwise the target
                ' is the action key in newhwnd. Either way it opens only when the checked content
                ' is empty, or when drAT finds xID followed by ";궤적;" in it.
                If 액션autokey = 0 Then
                    If SVnewHEAD = "" Then
                        열릴창 = 원문autokey
                    ElseIf drAT(xID & ";궤적;", SVnewHEAD, False) > 0 Then
                        열릴창 = 원문autokey
                    End If
                Else
                    If SVexistHEAD = "" Then
                        열릴창 = 액션autokey
                    ElseIf drAT(xID & ";궤적;", SVexistHEAD, False) > 0 Then
                        열릴창 = 액션autokey
                    End If
                End If
                If 열릴창 > 0 Then
                    개수 += 1
                    DB공개팝업대상등록(열릴창, 원문autokey)
                End If
                '--
                If XMEMO창5 < 원문autokey Then XMEMO창5 = 원문autokey ''본문들이나 최초팝업창들이 몇번까지 열렸는지
                If XMEMO창5 < 액션autokey Then XMEMO창5 = 액션autokey

            Next

            '-- 최근공개팝업에 있었다.

            xpopup공개팝업대상_읽기CO += 1
            ' The last-handled key moves forward only when at least one target was registered.
            ' Otherwise the same rows are read again on the next call.
            If 개수 > 0 Then
                If XMEMO창5 > svID최근공개팝업 Then svID최근공개팝업 = CInt(XMEMO창5)
                ' After an early exit the running flag stays set. It is cleared only when nothing
                ' was registered or the read failed.
                isXMEMO공개팝업요청 = True ''대기되어 있음
                Exit Sub
            End If
        Catch ex As System.Exception
            F에러리포트(" XXX  " & ex.Message, "popup공개팝업대상_읽기", False)
        End Try

        isXMEMO공개체크스레드실행중 = False
    End Sub
    ''' <summary>
    ''' Keeps three lists index-aligned: keys, forms and state arrays. A new key gets a Nothing form
    ''' and the state {Nothing, new key, "", "디폴트 page", ""}; a key that is already present reuses
    ''' its slot.
    ''' </summary>
    Public Shared Sub DB공개팝업대상등록(autokey본문 As Integer, autokey신규 As Integer)
        '        autokey본문는 본문.autokey가 대입

        '--------------
        Dim XMEMO본문i As Integer ''xmemo본문의 지시대상
        Dim SVa4 As Integer
        Dim xxxmsg, XMEMO본문상태3 As String
        '--------------

        '''H체크
        XMEMO본문i = XMEMO_오픈된autokey.IndexOf(autokey본문)
        If XMEMO본문i = -1 Then
            XMEMO_오픈된autokey.Add(autokey본문)
            XMEMO_오픈된Form.Add(Nothing)
            XMEMO_오픈된상태.Add(New Object() {Nothing, autokey신규, "", "디폴트 page", ""})
            XMEMO본문i = XMEMO_오픈된autokey.Count - 1
        End If


        '''H 추가될 라인
        SVa4 = XMEMO_오픈된상태(XMEMO본문i)(1) ''10//누군가가 강제로 변경했을 수도 있음
        xxxmsg = XMEMO_오픈된상태(XMEMO본문i)(2)
        XMEMO본문상태3 = XMEMO_오픈된상태(XMEMO본문i)(3)
        '-- 이하 프롬프트 목록에 보여줄것
        If autokey신규 > SVa4 Then
            Select Case xxxmsg
                Case "응대내용" ''이 팝업의 나의 이전내용이 강제로 지워짐
                    XMEMO_오픈된상태(XMEMO본문i)(1) = autokey신규
                    XMEMO_오픈된상태(XMEMO본문i)(3) = "응대내용"
                Case "완료2" ''이 팝업의 나의 이전내용이 강제로 지워짐
                    XMEMO_오픈된상태(XMEMO본문i)(1) = autokey신규
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Walks the open-window lists from the newest entry back to the oldest. For each entry whose
    ''' slot 3 is "디폴트 page", it creates and shows an xMEMO_talk form, stores it at the same index,
    ''' and flashes its window.
    ''' </summary>
    Public Shared Sub popup공개팝업띄우기()
        '----------------
        Dim XMEMO본문i, XMEMO창5, 출력개수, SVk As Integer
        Dim XMEMO상태2, XMEMO상태3 As String
        '----------------

        '''H 본문이 없고, id만 있으면 -> 그 액션을 헤드로 삼는 것들이다. itsthead= "...."
        ''-- 본문창 부터 하나씩 첨가
        Try
            For XMEMO본문i = XMEMO_오픈된autokey.Count - 1 To 0 Step -1
                XMEMO창5 = XMEMO_오픈된autokey.Item(XMEMO본문i)
                SVk = XMEMO_오픈된상태(XMEMO본문i)(1)
                XMEMO상태2 = XMEMO_오픈된상태(XMEMO본문i)(2)
                XMEMO상태3 = XMEMO_오픈된상태(XMEMO본문i)(3)
                ' ''〓〓" 창생성------------------
                Select Case XMEMO상태3
                    Case "디폴트 page" ''디폴트 편지지
                        Dim SVfm As New xMEMO_talk

                        SVfm.autokey = XMEMO창5
                        ' Both flags are true only when the reading routine has run exactly once
                        ' so far.
                        SVfm.is사이즈정상모드로열기 = xpopup공개팝업대상_읽기CO = 1  ''현재사용에 사라질 것 짐작됨 20100301
                        SVfm.is최초팝업_알림금지 = xpopup공개팝업대상_읽기CO = 1  ''현재사용에 사라질 것 짐작됨 20100301
                        SVfm.Show()
                        '''H 이하 XMEMO오픈된폼목록에 첨가------------
                        XMEMO_오픈된Form.Item(XMEMO본문i) = (SVfm) ''폼생성 //반환되는 폼을 후에 조정할수 있음


                        '''H 이하 창상태일괄 업데이트. 이 초를 쉬지 않으면 복수의 창이 생성될 수 있다.//위 if문때문에 이후 "편지지창"이 아님
                        XMEMO_오픈된상태(XMEMO본문i)(2) = "디폴트 page"
                        XMEMO_오픈된상태(XMEMO본문i)(3) = ""

                        FlashWindow(CInt(SVfm.Handle), 2)
                End Select

                ''H2) 한번에 10개씩만
                출력개수 += 1
                ' The counter grows for every entry visited, not only for windows opened, so one
                ' call looks at no more than ten entries.
                If 출력개수 >= 10 Then Exit Sub
            Next

        Catch ex As System.Exception
            F에러리포트("xmemo_마우스이동 trouble room  " & ex.Message, "popup공개팝업띄우기", False)
        End Try


    End Sub

#End Region

End Class
