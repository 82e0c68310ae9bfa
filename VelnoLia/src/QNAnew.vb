Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports WindowsApplication1


''' <summary>
''' Windows Form for the question and answer list. Grid rows, the detail text boxes and the separate
''' QNAnewSub window are all filled from one set of public fields (autokey through CONFIG2) that
''' acts as a shared record buffer. The web-service queries in F읽기 and F접수상태 load the list and
''' counts, while F레코드읽기 and bt고객평가 read and update single records through OleDb on
''' VelnoLia.config.HostConnStr.
''' </summary>
Public Class QNAnew

    '질문하기 새로등록: is추가 = True
    '         기존내용수정 : is추가 = False

    Public is추가 As Boolean
    ''' <summary>
    ''' While True, almost every handler only refocuses QNAnewSub객체2 and returns, so the list cannot
    ''' be reloaded or re-selected under an open question window. This class sets it True each time
    ''' it opens that window.
    ''' </summary>
    Public is질문창열림 As Boolean
    ''' <summary>
    ''' Polled every 500 ms by tm읽기요청. Setting it True asks for one reload of the list. This class
    ''' only sets it back to False.
    ''' </summary>
    Public is읽기요청 As Boolean
    Public is캡쳐화면전송 As Boolean


    ''' <summary>
    ''' Record buffer shared by F읽기, F레코드읽기 and F입력: the readers fill these fields from a data row,
    ''' and F입력 copies them into one grid row. Any call to either reader therefore overwrites what
    ''' the previous row left here.
    ''' </summary>
    Public autokey As Integer
    Public refno As Int32
    Public refno2 As Int32
    Public ddate As String
    Public ddatea As String
    Public company As String
    Public saup As String
    Public tel As String
    Public mac As String
    Public content As String
    Public contenta As String
    Public stat As String
    Public writer As String
    Public writera As String
    Public vip As String
    Public config As String
    Public addfile As String
    Public jumsu As String
    Public sms As String
    Public email As String
    Public CONFIG2 As String
    ''' <summary>
    ''' Receives the selected question's writer, title, company and attachment from F레코드읽기, and
    ''' blank values from bt질문하기. This class never shows this instance; the window actually shown is
    ''' QNAnewSub객체2.
    ''' </summary>
    Public QNAnewSub객체 As QNAnewSub
    ''' <summary>
    ''' Hold refno and refno2 as text. The help-button handlers parse them back into the help
    ''' number.
    ''' </summary>
    Public lb상세도움말1 As System.Windows.Forms.Label
    Public lb상세도움말2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Its text becomes the first part of sbt평균답변시간's caption in F접수상태.
    ''' </summary>
    Public bt접수상태 As System.Windows.Forms.Button
    Public lb평균처리시간 As System.Windows.Forms.Label
    Public is조회 As Boolean

    ''' <summary>
    ''' Recreated on every open by bt질문하기, bt수정 and bt조회, each time with oQNAnew pointing back to
    ''' this form.
    ''' </summary>
    Dim QNAnewSub객체2 As QNAnewSub

    Dim is서비스상호 As String
    Dim is서비스전화 As String
    ''' <summary>
    ''' One-shot switch. bt전체보기 sets it, and F읽기 uses it for one query and then resets it to False.
    ''' </summary>
    Dim ix전체출력 As Boolean

    ''' <summary>
    ''' is크기 holds the layout string from the last load. Closing writes a new one under is크기키 only
    ''' when it differs. is초기크기 is the default layout used when nothing is stored.
    ''' </summary>
    Dim is초기크기 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("QNAnew.is초기크기")
    Dim is크기키 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("QNAnew.is크기키")
    Dim is크기 As String
    Dim is폭글자 As String

    Dim is로그인되었음 As Boolean
    Dim ix최초읽기 As Boolean
    Dim is오늘 As Boolean

    Dim ix이전selectedRow As Int32
    Dim is전화FAQ열림 As Boolean

    ''' <summary>
    ''' Copy of the last list query, searched by the row's autokey in fp_TextTipFetch.
    ''' </summary>
    Dim iothis As DataTable
    Dim ieq As Int32
    ''' <summary>
    ''' Maps field names to grid column indexes through pos. Every cell access in this class goes
    ''' through it.
    ''' </summary>
    Dim uT As fp유틸

    Dim is기록일수정 As String
    Dim tb담당자FAQ As String
    ''' <summary>
    ''' Decodes CONFIG2 in F입력 and exposes menu-shortcut indexes, which the help buttons check
    ''' before anything else.
    ''' </summary>
    Dim ic주문객체 As COrderMsn

    Dim 요구사항사진 As System.Drawing.Image
    Dim 요구사항사진_그림자 As System.Drawing.Image

    Dim ix전체평가 As Int32
    Dim io기타 As Object

    ''' <summary>
    ''' Saves window bounds, column widths and the mail-remember flag as one fixed-width string,
    ''' then scans the rows for special titles.
    ''' </summary>
    Private Sub QNAnew_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '폼크기 저장후 종료
        Dim i As Int32
        Dim cfgRecord As String
        ' Forcing Normal state first makes Height, Width, Top and Left the restored bounds rather
        ' than the maximized ones.
        Me.WindowState = FormWindowState.Normal
        cfgRecord = ""
        ' Record layout: height 4, width 4, top 5, left 5, then 3 characters per column, then one
        ' flag character. With 5 columns that is 18 + 15 + 1 = 34 characters. F환경읽기 reads it back
        ' at offsets 1, 5, 9, 14 and 19.
        cfgRecord = cfgRecord & util.drSTR(Me.Height, 4)
        cfgRecord = cfgRecord & util.drSTR(Me.Width, 4)
        cfgRecord = cfgRecord & util.drSTR(Me.Top, 5)
        cfgRecord = cfgRecord & util.drSTR(Me.Left, 5)
        For i = 0 To Me.fpS.Columns.Count - 1
            cfgRecord = cfgRecord & util.drSTR(Me.fpS.Columns(i).Width, 3)
        Next i
        cfgRecord = cfgRecord & util.StrIF(Me.ctm질문자메일기억.Checked, "1", "0")
        ' Writes only when something changed since load.
        If Me.is크기 <> cfgRecord Then
            util.cfg(Me.is크기키, cfgRecord)
        End If

        Dim cnt As Int32
        ' Runs only while cfgQNA is 0. Once the second scan sets it to 1 and stores it through
        ' util.cfg, both scans are skipped on later closes.
        If VelnoLia.config.cfgQNA = 0 Then
            For cnt = 0 To Me.fpS.RowCount - 1
                ' The message is shown at most once per close, because the loop exits on the first
                ' matching row.
                If Me.fpS.Cells(cnt, uT.pos("writera", True, True)).Text = "자동메일확인" Then
                    MsgBox("원격대행의뢰 건은 개발팀과 연결되어 확인중입니다", MsgBoxStyle.Information, "[확인자]")
                    Exit For
                End If
            Next cnt
            For cnt = 0 To Me.fpS.RowCount - 1
                ' Any one of the three exact titles switches cfgQNA to 1.
                If Me.fpS.Cells(cnt, uT.pos("content", True, True)).Text = "베타업데이트" Or Me.fpS.Cells(cnt, uT.pos("content", True, True)).Text = "취소요청" Or _
                    Me.fpS.Cells(cnt, uT.pos("content", True, True)).Text = "베타변환" Then
                    VelnoLia.config.cfgQNA = 1
                    util.cfg("1", CStr(1))
                    Exit For
                End If
            Next cnt
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. Columns must exist (uT.fp정의) before they are hidden, typed or sized.
    ''' F환경읽기 must size them before data arrives. F호스트조정 ends by calling F읽기, so the first list load
    ''' happens here, and Timer1 only starts after it.
    ''' </summary>
    Private Sub QNAnew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ContextMenu = ctFAQ
        QNAnewSub객체 = New QNAnewSub()
        VelnoLia.config.x질문과답변화면 = True
        uT = New fp유틸(fp)
        uT.spFIELD = New String(,) {{"created_on", "", ""}, _
                                     {"created_on_dt", "", ""}, _
                                     {"company", "", ""}, _
                                     {"telephone", "", ""}, _
                                     {"is_new", "", ""}, _
                                     {"autokey", "", ""}, _
                                     {"mac_adress", "", ""}, _
                                     {"config", "", ""}, _
                                     {"reply_stat", "", ""}, _
                                     {"reply_fin_dt", "", ""}}
        ' updatesw is the last extended column. The code below hides everything from its position
        ' to the last column, and F입력 stores the full question content there.
        uT.spEXTEND = New String(,) {{"added_file", ""}, _
                                     {"update_date", ""}, _
                                     {"ref_subject", ""}, _
                                     {"writer", ""}, _
                                     {"updatesw", ""}}

        uT.fp정의(False, True)
        fp.SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.Arrow)

        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        fpS.Rows.Default.Resizable = False
        Dim c As Int32
        For c = 0 To Me.fpS.ColumnCount - 1
            fpS.Columns(c).AllowAutoSort = True
        Next c
        fpS.Columns(uT.pos("updatesw", True, True), fpS.Columns.Count - 1).Visible = False

        Dim cell_image1 As New FarPoint.Win.Spread.CellType.ImageCellType
        ' Image cell type, so the Image objects that F입력 puts in is_new are drawn rather than
        ' shown as text.
        fpS.Columns(uT.pos("is_new", True, True)).CellType = cell_image1

        F환경읽기()
        lb상세도움말1.Visible = False
        bt상세도움말1.Visible = False
        lb상세도움말2.Visible = False
        bt상세도움말2.Visible = False
        F호스트조정()
        Timer1.Enabled = True

        ix최초읽기 = True
        fp.Focus()
    End Sub


    ''' <summary>
    ''' Applies the stored layout string, falling back to is초기크기 when nothing is stored. The pieces
    ''' are passed as top (9,5), left (14,5), width (5,4) and height (1,4).
    ''' </summary>
    Private Sub F환경읽기()
        is크기 = util.cfgRead(is크기키, is초기크기, "")
        If is크기.Trim = "" Then is크기 = is초기크기
        MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(is크기, 9, 5), True), util.drVAL(util.SUBS(is크기, 14, 5), True), util.drVAL(util.SUBS(is크기, 5, 4), True), util.drVAL(util.SUBS(is크기, 1, 4), True), False)

        Dim value As Int32
        Dim w폭글자 As String
        is폭글자 = util.SUBS(is크기, 19, 10000000)
        ' A stored width section shorter than the default one is replaced whole by the default, so
        ' every column gets a width.
        If is폭글자.TrimEnd.Length < util.SUBS(is초기크기, 19, 10000000).TrimEnd.Length Then
            is폭글자 = util.SUBS(is초기크기, 19, 10000000)
        End If
        Dim ix As Int32
        For ix = 0 To Me.fpS.Columns.Count - 1
            ' Column ix reads 3 characters starting at ix*3+1. For example, column 2 reads
            ' characters 7 to 9. A value of 0 or less becomes 30.
            value = util.drVAL(util.SUBS(is폭글자, (ix * 3) + 1, 3), True)
            fpS.Columns(ix).Width = IIf(value <= 0, 30, value)
        Next ix
        ' Whatever follows the widths. Its first character is the "1"/"0" mail-remember flag
        ' appended on close.
        w폭글자 = util.SUBS(is폭글자, (fpS.Columns.Count * 3) + 1, 10000000)
        Me.ctm질문자메일기억.Checked = util.BooIF(util.SUBS(w폭글자, 1, 1) = "1", True, False)
    End Sub

    ''' <summary>
    ''' Chooses the company name and phone used for queries, clears the record buffer, hides the
    ''' help buttons, makes both text boxes read-only and loads the list.
    ''' </summary>
    Private Sub F호스트조정()
        is서비스상호 = VelnoLia.config.sv데모실상호.Trim
        is서비스전화 = VelnoLia.config.sv데모실전화.Trim
        ' The demo company name is used unless it is "데모지사" or blank, in which case the configured
        ' service name is used.
        If is서비스상호 = "데모지사" Or is서비스상호 = "" Or is서비스상호 = "" Or _
            is서비스상호.Trim = "" Then
            is서비스상호 = VelnoLia.config.sv서비스상호
        End If
        ' A phone of 7 characters or fewer, such as "1234567", falls back to the configured
        ' service phone.
        If is서비스전화.Length <= 7 Then is서비스전화 = VelnoLia.config.sv서비스전화

        company = is서비스상호
        saup = VelnoLia.config.svCOMPNO
        tel = is서비스전화
        mac = VelnoLia.config.xCPU
        ddate = ""
        ddatea = ""
        stat = ""
        vip = ""
        Me.config = ""
        CONFIG2 = ""
        addfile = ""
        writer = ""
        writera = ""
        content = ""
        contenta = ""
        jumsu = ""
        lb상세도움말1.Text = ""
        lb상세도움말2.Text = ""
        bt상세도움말1.Visible = False
        bt상세도움말2.Visible = False
        tb질문.ReadOnly = True
        tb답변.ReadOnly = True
        fpS.Columns(uT.pos("updatesw", True, True), fpS.ColumnCount - 1).Visible = False
        F읽기()

    End Sub

    Private Sub bt전자계산서수신인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전자계산서수신인쇄.Click

        ' Opens eTaxPrn modally. This form waits until it closes.
        Dim fForm As eTaxPrn = New eTaxPrn
        fForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Builds an OR chain of LIKE tests, one per comma-separated term. Blank terms are skipped and
    ''' apostrophes are doubled. For example, ("title", "a, b") gives "title LIKE '%a%' OR title
    ''' LIKE '%b%'". With no usable term the result is empty.
    ''' </summary>
    Public Function F멀티조건SQL(ByVal c필드 As String, ByVal c검색열 As String) As String
        Dim arr As String()
        Dim i As Int32
        Dim cn As String
        arr = Split(c검색열, ",")
        cn = ""
        For i = 0 To arr.Length - 1
            If arr(i).Trim = "" Then Continue For
            cn = cn & c필드 & " LIKE '%" & arr(i).Trim.Replace("'", "''") & "%' OR "
        Next i
        ' Drops the trailing " OR " (4 characters) left by the last term.
        If util.drAT("OR ", cn, False) > 0 Then cn = util.SUBS(cn, 1, cn.Length - 4)
        Return cn
    End Function

    ''' <summary>
    ''' Reloads the whole list. Pending rows (접수 or 원격) are written first, then every row not 취소 or
    ''' F4종료. The pending count is refreshed, then a row is selected and its detail loaded. The
    ''' shared buffer fields are overwritten row by row along the way.
    ''' </summary>
    Public Sub F읽기()
        Dim ilist As ArrayList
        Dim dt As DataTable
        Dim ix등록 As Boolean, ix업체확인 As Boolean
        Dim i As Int32
        Dim count1 As Int32
        Dim ix As Int32
        Dim coun수정 As Int32
        Dim coun신규 As Int32

        If Me.is질문창열림 Then QNAnewSub객체2.Focus() : Exit Sub   '질문확인용 화면이 열려 있는경우
        Me.Cursor = Cursors.WaitCursor

        Dim tt As String, SQL As String
        Try
            ' The average handling time comes from the first row of data_work_stat. Any failure
            ' here reports the error and leaves the list untouched.
            SQL = "SELECT TOP 1 [fin_work_cnt] FROM [data_work_stat] ORDER BY key_serial"
            dt = UtilWebService.QryHome(SQL, True)
            Me.lb평균처리시간.Text = dt.Rows(0)(0)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            util.F에러리포트("질문과답변", "평균처리시간 읽기", False)
            Exit Sub
        End Try
        Try
            ' Full-list mode matches companies by prefix and excludes this machine's MAC. The
            ' default mode matches the exact company and only this machine's MAC. Both sort newest
            ' first, with autokey as the tiebreaker. The company name passes through util.STRT
            ' with "'" and "" before it is embedded.
            If Me.ix전체출력 Then
                SQL = "SELECT * FROM " & Me.tb담당자FAQ & " WHERE Support_Company LIKE '" & util.STRT(Me.is서비스상호, "'", "") & _
                    "%' AND MAC_Adress<>'" & VelnoLia.config.xCPU & "' ORDER BY created_on_dt DESC, autokey DESC"
            Else
                SQL = "SELECT * FROM " & Me.tb담당자FAQ & " WHERE company = '" & util.STRT(Me.is서비스상호, "'", "") & _
                    "' AND MAC_Adress = '" & VelnoLia.config.xCPU & "' ORDER BY created_on_dt DESC, autokey DESC"
            End If
            ' Cleared before the query runs, so a failed query still returns the next load to the
            ' default mode.
            Me.ix전체출력 = False
            dt = UtilWebService.QryHome(SQL, True)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            util.F에러리포트("질문과답변", "질문목록 읽기", False)
            Exit Sub
        End Try

        Me.iothis = dt.Copy
        fpS.RowCount = dt.Rows.Count

        Dim dr As DataRow
        ' count1 starts at -1 and is incremented before each write, so the first row written is
        ' index 0. Both passes share this counter.
        ix등록 = False : ix업체확인 = False : tt = "" : count1 = -1
        ilist = New ArrayList
        For ix = 0 To dt.Rows.Count - 1
            dr = dt.Rows(ix)
            Me.stat = util.NullToStr(dr.Item("reply_stat"))
            Me.mac = util.NullToStr(dr.Item("mac_adress"))
            Me.ddate = util.NullToStr(dr.Item("update_dt"))
            Me.ddatea = util.NullToStr(dr.Item("autokey"))
            Me.jumsu = util.NullToStr(dr.Item("jumsu"))

            If ilist.IndexOf(Me.mac) = -1 Then ilist.Add(Me.mac)

            If Me.stat = "접수" Or Me.stat = "원격" Then
                count1 = count1 + 1

                ' Counts rows whose first 10 characters of created_on equal the server date
                ' formatted by DTOC4.
                If util.drLEFT(dr.Item("created_on"), 10) = util.DTOC4(VelnoLia.config.x서버시계, False) Then coun수정 = coun수정 + 1
                Me.autokey = dr.Item("autokey")
                Me.company = util.NullToStr(dr.Item("company"))
                Me.tel = util.NullToStr(dr.Item("telephone"))
                Me.stat = util.NullToStr(dr.Item("reply_stat"))
                Me.mac = util.NullToStr(dr.Item("mac_adress"))
                Me.config = util.NullToStr(dr.Item("config"))
                Me.CONFIG2 = util.NullToStr(dr.Item("config2"))
                Me.addfile = util.NullToStr(dr.Item("added_file"))
                Me.writer = util.NullToStr(dr.Item("writer"))
                Me.content = util.NullToStr(dr.Item("FAQ_title"))
                Me.writera = util.NullToStr(dr.Item("writera"))
                Me.contenta = util.NullToStr(dr.Item("content"))
                Me.refno = util.NullToNum(dr.Item("refno"))
                Me.refno2 = util.NullToNum(dr.Item("refno2"))
                ' For a row flagged "○", the answer shown is the first row of the same company
                ' that has both writer and writera filled, wrapped in the answer markers.
                If dr.Item("is_new") = "○" Then
                    coun신규 = coun신규 + 1
                    ix등록 = True
                    For i = 0 To dt.Rows.Count - 1
                        Dim dr2 As DataRow
                        dr2 = dt.Rows(i)

                        If Me.company = (util.NullToStr(dr2.Item("company"))) AndAlso _
                            util.NullToStr(dr2.Item("writer")) <> "" AndAlso _
                            util.NullToStr(dr2.Item("writera")) <> "" Then
                            Me.writera = "<답변>" & util.NullToStr(dr2.Item("writera")) & "<답변/>"
                            Exit For
                        End If
                        dr2 = Nothing
                    Next i
                ElseIf Me.stat = "접수" Then
                    ix업체확인 = True
                End If
                ' True clears every cell of the row before filling it.
                F입력(count1, True)
            End If
            dr = Nothing
        Next ix
        ' Second pass: every row except 취소 and F4종료, written after the pending rows.
        For ix = 0 To dt.Rows.Count - 1
            Dim dr2 As DataRow
            dr2 = dt.Rows(ix)
            stat = util.NullToStr(dr2.Item("reply_stat"))
            If stat <> "취소" And stat <> "F4종료" Then
                count1 = count1 + 1

                If tt <> (util.drLEFT(util.NullToStr(dr2.Item("update_dt")), 10)) Then
                    If tt <> ("") Then
                    End If
                    tt = util.drLEFT(dr2.Item("update_dt"), 10)
                End If
                If util.drLEFT(util.NullToStr(dr2.Item("update_dt")), 10) = util.DTOC4(VelnoLia.config.x서버시계, False) Then coun수정 = coun수정 + 1
                Me.autokey = dr2.Item("autokey")
                Me.company = util.NullToStr(dr2.Item("company"))
                Me.tel = util.NullToStr(dr2.Item("telephone"))
                Me.stat = util.NullToStr(dr2.Item("reply_stat"))
                Me.mac = util.NullToStr(dr2.Item("mac_adress"))
                Me.config = util.NullToStr(dr2.Item("config"))
                Me.CONFIG2 = util.NullToStr(dr2.Item("config2"))
                Me.addfile = util.NullToStr(dr2.Item("added_file"))
                Me.ddate = util.NullToStr(dr2.Item("update_dt"))
                Me.ddatea = util.NullToStr(dr2.Item("autokey"))
                Me.writer = util.NullToStr(dr2.Item("writer"))
                Me.content = util.NullToStr(dr2.Item("FAQ_title"))
                Me.writera = util.NullToStr(dr2.Item("writera"))
                Me.contenta = util.NullToStr(dr2.Item("content"))
                Me.refno = util.NullToNum(dr2.Item("refno"))
                Me.refno2 = util.NullToNum(dr2.Item("refno2"))
                Me.jumsu = util.NullToStr(dr2.Item("jumsu"))
                ' Any 접수 or 원격 row turns auto-refresh on below, so open questions keep updating
                ' every 30 seconds.
                If Me.stat = "접수" Then
                    ix업체확인 = True
                ElseIf Me.stat = "원격" Then
                    ix등록 = True
                End If
                F입력(count1, False)
            End If
            dr2 = Nothing
        Next ix
        If ix등록 Or ix업체확인 Then
            Me.ctm자동갱신.Checked = True
        Else
            Me.ctm자동갱신.Checked = False
        End If

        ' Resets the attachment label and buffer after the loops. Each F입력 call left the last
        ' row's file in them.
        QNAnewSub객체.lb첨부파일.Text = ""
        Me.addfile = "" '2012-01-25추가
        Me.fp.Enabled = True
        ' Pending counts come from a separate query over the whole table, not from the rows just
        ' loaded.
        F접수상태()
        ' Selects row 0 and loads its detail. Then every row whose refno cell is "1" is selected
        ' and loaded in turn, so the last such row stays selected. Each F레코드읽기 call queries the
        ' database again.
        If Me.fpS.RowCount > 0 Then
            Me.fpS.SetActiveCell(0, 0)
            Me.fpS.AddSelection(0, 0, 1, 1)
            F레코드읽기()

            For ix = 0 To Me.fpS.RowCount - 1
                If Me.fpS.Cells(ix, uT.pos("refno", True, True)).Text = "1" Then
                    Me.fpS.SetActiveCell(ix, 0)
                    Me.fpS.AddSelection(ix, 0, 1, 1)
                    F레코드읽기()
                End If
            Next ix
        End If

        Me.Text = "질문과답변"
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Copies the record buffer into grid row a and sets the status colours and help-button state
    ''' for it. Callers must fill the buffer first.
    ''' </summary>
    Private Sub F입력(ByVal a As Int32, Optional ByVal is전체삭제 As Boolean = False)
        If is전체삭제 Then Me.fpS.Cells(a, 0, a, Me.fpS.ColumnCount - 1).Text = ""

        Dim i평가 As String() = {"", "Q/A", "별4", "별5", "별3", "별2"}
        Dim i숫자 As Int32
        ' The is_new icon cycles through the six images by row. For example, row 7 gets image 1.
        i숫자 = util.drMOD(a, 6)
        Me.fpS.Cells(a, uT.pos("is_new", True, True)).Value = Me.i평가아이콘.Images.Item(i숫자)
        Try
            ' Maps the rating text to an image by its position in i평가. For example, "별5" gives
            ' image 3 and an empty string gives image 0. A value not in the list gives index -1,
            ' and the resulting exception is caught below.
            Me.fpS.Cells(a, uT.pos("JUMSU", True, True)).Value = Me.i평가아이콘.Images.Item(Array.IndexOf(i평가, Me.jumsu))
        Catch ex As Exception
            MsgBox("error")
        End Try
        ' Status colours: 접수 is red, 원격 green and 취소요청 blue. Any other status is white on black.
        Me.fpS.Cells(a, uT.pos("reply_stat", True, True)).Text = Me.stat
        Me.fpS.Cells(a, uT.pos("reply_stat", True, True)).ForeColor = Color.Black
        If Me.stat = "접수" Then
            Me.fpS.Cells(a, uT.pos("reply_stat", True, True)).BackColor = Color.Red
            Me.fpS.Cells(a, uT.pos("reply_stat", True, True)).ForeColor = Color.White
        ElseIf Me.stat = "원격" Then
            Me.fpS.Cells(a, uT.pos("reply_stat", True, True)).BackColor = Color.Green
            Me.fpS.Cells(a, uT.pos("reply_stat", True, True)).ForeColor = Color.White
            Me.fpS.Cells(a, uT.pos("reply_stat", True, True)).ForeColor = Color.Red
        ElseIf Me.stat = "취소요청" Then
            Me.fpS.Cells(a, uT.pos("reply_stat", True, True)).BackColor = Color.Blue
            Me.fpS.Cells(a, uT.pos("reply_stat", True, True)).ForeColor = Color.White
        Else
            Me.fpS.Cells(a, uT.pos("reply_stat", True, True)).BackColor = Color.White
            Me.fpS.Cells(a, uT.pos("reply_stat", True, True)).ForeColor = Color.Black
        End If
        Me.fpS.Cells(a, uT.pos("writer", True, True)).Text = Me.writer
        ' A 확인 row keeps writera text already present in the cell. Every other row, and an empty
        ' cell, takes the buffer value.
        If Me.stat <> "확인" Or Me.fpS.Cells(a, uT.pos("writera", True, True)).Text.Trim = "" Then
            Me.fpS.Cells(a, uT.pos("writera", True, True)).Text = Me.writera
        End If

        ' Columns and buffer fields do not pair by name: reply_fin_dt receives ddatea (the
        ' autokey), ref_subject the title, and the hidden updatesw the full content text.
        Me.fpS.Cells(a, uT.pos("update_date", True, True)).Text = Me.ddate
        Me.fpS.Cells(a, uT.pos("reply_fin_dt", True, True)).Text = Me.ddatea
        Me.fpS.Cells(a, uT.pos("ref_subject", True, True)).Text = Me.content
        Me.fpS.Cells(a, uT.pos("updatesw", True, True)).Text = Me.contenta
        Me.fpS.Cells(a, uT.pos("company", True, True)).Text = Me.company
        Me.fpS.Cells(a, uT.pos("telephone", True, True)).Text = Me.tel
        Me.fpS.Cells(a, uT.pos("autokey", True, True)).Value = Me.autokey
        Me.fpS.Cells(a, uT.pos("mac_adress", True, True)).Text = mac
        Me.fpS.Cells(a, uT.pos("config", True, True)).Text = Me.config
        Me.fpS.Cells(a, uT.pos("added_file", True, True)).Text = Me.addfile
        ' Compares characters 6 and 7 of config as text. For example, "01" or "10" highlight the
        ' row's date and company, while "00" does not.
        If util.SUBS(Me.config, 6, 2) > "00" Then
            Me.fpS.Cells(a, uT.pos("created_on", True, True)).BackColor = Color.Blue
            Me.fpS.Cells(a, uT.pos("created_on", True, True)).ForeColor = Color.White

            Me.fpS.Cells(a, uT.pos("company", True, True)).BackColor = ColorTranslator.FromHtml("#E6B9B8")
            Me.fpS.Cells(a, uT.pos("company", True, True)).ForeColor = Color.Black
        Else
            Me.fpS.Cells(a, uT.pos("created_on", True, True)).BackColor = Color.White
            Me.fpS.Cells(a, uT.pos("created_on", True, True)).ForeColor = Color.Black
            Me.fpS.Cells(a, uT.pos("company", True, True)).BackColor = Color.White
            Me.fpS.Cells(a, uT.pos("company", True, True)).ForeColor = Color.Black
        End If

        ' Updates the shared help labels and buttons for the row just written. After a full reload
        ' they reflect the last row written.
        Me.ic주문객체.Decoding(CONFIG2)
        Me.lb상세도움말1.Text = Me.refno
        Me.lb상세도움말2.Text = Me.refno2

        Me.bt상세도움말1.Text = "상세도움말"
        Me.bt상세도움말2.Text = "상세도움말"
        Me.bt상세도움말1.Visible = False
        Me.bt상세도움말2.Visible = False
        ' A non-zero refno shows its help button. A menu-shortcut index above 0 then takes over
        ' the same button's caption and image.
        If Me.refno <> 0 Then Me.bt상세도움말1.Visible = True
        If Me.refno2 <> 0 Then Me.bt상세도움말2.Visible = True
        If Me.ic주문객체.메뉴바로가기1 > 0 Then
            Me.bt상세도움말1.Visible = True
            Me.bt상세도움말1.Text = "메뉴바로가기1번"
            Me.bt상세도움말1.BackgroundImage = Me.bt메뉴바로가기1.BackgroundImage
        End If
        If Me.ic주문객체.메뉴바로가기2 > 0 Then
            Me.bt상세도움말2.Visible = True
            Me.bt상세도움말2.Text = "메뉴바로가기2번"
            Me.bt상세도움말2.BackgroundImage = Me.bt메뉴바로가기2.BackgroundImage
        End If
    End Sub

    Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell

        Dim x As Int32
        x = Me.fpS.ActiveRowIndex

    End Sub

    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        ' Escape closes the form unless the question window is open.
        If Me.is질문창열림 Then QNAnewSub객체2.Focus() : Exit Sub
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select


    End Sub

    ''' <summary>
    ''' Turns auto-refresh off, so the timer cannot replace the list while the user browses, then
    ''' loads the newly selected row.
    ''' </summary>
    Private Sub fp_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fp.SelectionChanged
        If Me.is질문창열림 Then QNAnewSub객체2.Focus() : Exit Sub
        Me.ctm자동갱신.Checked = False
        F레코드읽기()
    End Sub


    ''' <summary>
    ''' Reloads the active row's record straight from the host database by its autokey and refills
    ''' the buffer, the sub-form fields and both text boxes. It then redraws the row through F입력.
    ''' </summary>
    Public Sub F레코드읽기()
        Me.addfile = ""
        Dim adapter As OleDbDataAdapter
        Dim SqlCmdBuilder As OleDbCommandBuilder
        Dim dtQnA As DataTable
        Dim clsConn As OleDbConnection
        Dim dr As DataRow

        Dim i1 As Int32
        i1 = Me.fpS.ActiveRowIndex
        ' An empty grid returns here, after addfile has already been cleared.
        If Me.fpS.RowCount = 0 Then Exit Sub
        Me.autokey = CInt(Me.fpS.Cells(i1, uT.pos("AUTOKEY", True, True)).Value)
        Me.mac = Me.fpS.Cells(i1, uT.pos("MAC_Adress", True, True)).Text
        Dim SQL As String
        clsConn = New OleDbConnection(VelnoLia.config.HostConnStr)
        ' autokey is an Integer, so only a number is appended to the statement. Records with empty
        ' contents are not returned, and the buffer is then left unchanged.
        SQL = "SELECT * FROM " & Me.tb담당자FAQ & " WHERE contents <> '' AND autokey = " & CStr(Me.autokey)
        adapter = New OleDbDataAdapter(SQL, clsConn)
        ' The command builder generates the UPDATE used by adapter.Update below. This needs the
        ' selected table to expose a primary key or unique column.
        SqlCmdBuilder = New OleDbCommandBuilder(adapter)
        dtQnA = New DataTable()
        Try
            adapter.Fill(dtQnA)
        Catch ex As Exception
            util.F에러리포트("질문과답변", "레코드 읽기", False)
            Exit Sub
        End Try
        If dtQnA.Rows.Count > 0 Then
            dr = dtQnA.Rows(0)
            Me.company = dr.Item("company")
            Me.tel = dr.Item("telephone")
            Me.stat = dr.Item("reply_stat")
            Me.mac = dr.Item("mac_adress")
            Me.config = util.NullToStr(dr.Item("config"))
            Me.CONFIG2 = util.NullToStr(dr.Item("CONFIG2"))
            Me.addfile = util.NullToStr(dr.Item("added_file"))
            Me.refno = util.NullToNum(dr.Item("refno"))
            Me.refno2 = util.NullToNum(dr.Item("refno2"))
            Me.ddate = dr.Item("update_dt")
            Me.ddatea = dr.Item("autokey")
            Me.writer = dr.Item("writer")
            Me.content = dr.Item("FAQ_title")
            Me.writera = dr.Item("writera")
            Me.contenta = dr.Item("content")
            Me.jumsu = util.NullToStr(dr.Item("jumsu"))
            QNAnewSub객체.tb질문자.Text = dr.Item("writer")
            QNAnewSub객체.tb질문.Text = dr.Item("FAQ_title")
            QNAnewSub객체.lb질문업체.Text = dr.Item("company")
            Me.tb질문.Text = dr.Item("FAQ_title")
            If dr.Item("contents").Trim = "" Then
                Me.tb답변.Text = ""
            Else
                ' is기록일수정 and an answer marker are put in front of the stored answer text.
                Me.tb답변.Text = Me.is기록일수정 & "<답변>" + dr.Item("contents")
            End If

            ' A 확인 record is stored as 완료, while the buffer, and so the redrawn row, shows 미완료.
            If Me.stat = "확인" Then
                dr.Item("reply_stat") = "완료"
                Me.stat = "미완료"
                adapter.Update(dtQnA)
            End If
            F입력(i1, False)
            dr = Nothing
        End If
        QNAnewSub객체.lb첨부파일.Text = ""
        If Me.fpS.RowCount > 0 Then
            ' Reads the cell that F입력 just filled from addfile.
            QNAnewSub객체.lb첨부파일.Text = Me.fpS.Cells(i1, uT.pos("added_file", True, True)).Text
        End If
    End Sub

    ''' <summary>
    ''' Checks that the company, business number and phone are configured, closing the form if not.
    ''' It then prepares the buffer and opens a new question window in add mode (is추가 = True).
    ''' </summary>
    Private Sub bt질문하기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt질문하기.Click
        If Me.is질문창열림 Then QNAnewSub객체2.Focus() : Exit Sub

        If is서비스상호 = "데모지사" Or is서비스상호 = "" Or VelnoLia.config.svCOMPNO = "" Then
            MsgBox("상호 또는 사업자번호가 등록되지 않아 질문을 등록할 수 없습니다.", MsgBoxStyle.Information, "메세지")
            Me.Close()
            Exit Sub
        End If
        ' Closes only when both the chosen values and the configured service values lack a name or
        ' a phone of at least 7 characters.
        If (is서비스상호 = "" Or is서비스전화.Length < 7) AndAlso (VelnoLia.config.sv서비스상호.Trim = "" Or VelnoLia.config.sv서비스전화.Trim.Length < 7) Then
            MsgBox("환경설정에서 서비스 상호와 전화번호를 먼저 등록해 주십시오.", MsgBoxStyle.Information, "메세지")
            Me.Close()
            Exit Sub
        End If

        ' Auto-refresh is paused while the buffer is prepared and restored before the window
        ' opens. bt수정, bt삭제 and bt조회 follow the same save-and-restore pattern on every exit.
        Dim is자동갱신중 As Boolean
        is자동갱신중 = Me.ctm자동갱신.Checked
        Me.is캡쳐화면전송 = False
        Me.ctm자동갱신.Checked = False

        Me.addfile = ""
        Me.company = is서비스상호
        If util.cfgRead("", "", "") = "" Then
            Me.tel = is서비스전화
        Else
            Me.tel = util.cfgRead("", "", "")
        End If
        Me.mac = VelnoLia.config.xCPU
        QNAnewSub객체.lb첨부파일.Text = ""
        QNAnewSub객체.lb질문업체.Text = Me.company
        QNAnewSub객체.tb전화번호.Text = Me.tel
        QNAnewSub객체.tb질문자.Text = ""
        QNAnewSub객체.tb메일.Text = ""
        QNAnewSub객체.tb휴대폰.Text = ""
        QNAnewSub객체.tb질문.Text = ""
        Me.is추가 = True
        Me.ctm자동갱신.Checked = is자동갱신중
        Me.is질문창열림 = True
        QNAnewSub객체2 = New QNAnewSub()
        QNAnewSub객체2.oQNAnew = Me
        QNAnewSub객체2.Show()
    End Sub
    ''' <summary>
    ''' Opens the selected question for editing. It rejects remote-request and beta entries by their
    ''' content prefix, and any status other than 접수.
    ''' </summary>
    Private Sub bt수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt수정.Click
        Dim i1 As Int32
        If Me.is질문창열림 Then QNAnewSub객체2.Focus() : Exit Sub

        i1 = Me.fpS.ActiveRowIndex
        ' IsSelected on column 0 of the active row, because selection is per row in SingleSelect
        ' mode.
        If Not Me.fpS.IsSelected(i1, 0) Then
            util.SIGN("수정할내용을선택해주십시오", 2, "선택실패", True, False, True)
            Exit Sub
        End If
        Dim is자동갱신중 As Boolean

        is자동갱신중 = Me.ctm자동갱신.Checked
        Me.ctm자동갱신.Checked = False

        F레코드읽기()
        ' The content prefix is read from the hidden updatesw cell, which F레코드읽기 just refreshed
        ' through F입력.
        Me.content = Me.fpS.Cells(i1, uT.pos("updatesw", True, True)).Text
        If util.drLEFT(Me.content, 10) = "원격대행의뢰" Or util.drLEFT(Me.content, 10) = "원격설치요청" Then
            MsgBox("[원격 설치의뢰] 항목은 처리가 완료된 후" & vbCrLf & "수정이 가능합니다!", MsgBoxStyle.Information, "메세지")
            Me.ctm자동갱신.Checked = is자동갱신중
            Exit Sub
        End If
        If util.drLEFT(Me.content, 6) = "베타버전" Then
            MsgBox("베타버전신청 수정불가", MsgBoxStyle.Information, "메세지")
            Me.ctm자동갱신.Checked = is자동갱신중
            Exit Sub
        End If

        If Me.stat <> "접수" Then
            MsgBox("[확인/수정불가]처리완료 되었으므로 목록보기후 수정가능합니다.", MsgBoxStyle.Information, "메세지")
            Me.ctm자동갱신.Checked = is자동갱신중
            Exit Sub
        End If

        Me.is추가 = False
        Me.ctm자동갱신.Checked = is자동갱신중
        Me.is질문창열림 = True
        QNAnewSub객체2 = New QNAnewSub()
        QNAnewSub객체2.oQNAnew = Me
        QNAnewSub객체2.Show()
    End Sub

    ''' <summary>
    ''' Runs the delete checks, then marks the record's reply_stat as 완료 through the web service
    ''' rather than removing it, and reloads the list.
    ''' </summary>
    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim ix삭제성공 As Boolean, sql As String
        Dim ix행선택 As Int32
        Dim autokey As Int32
        If Me.is질문창열림 Then QNAnewSub객체2.Focus() : Exit Sub
        ix행선택 = Me.fpS.ActiveRowIndex
        If Not Me.fpS.IsSelected(ix행선택, 0) Then
            util.SIGN("삭제할내용을선택해주십시오", 2, "선택실패", True, False, True)
            Exit Sub
        End If
        Dim is자동갱신중 As Boolean

        is자동갱신중 = Me.ctm자동갱신.Checked
        Me.ctm자동갱신.Checked = False

        F레코드읽기()
        Me.ddate = Me.fpS.Cells(ix행선택, uT.pos("update_date", True, True)).Text
        Me.content = Me.fpS.Cells(ix행선택, uT.pos("updatesw", True, True)).Text
        ' 전화FAQ entries can never be deleted here.
        If util.drLEFT(Me.content, 10) = "전화FAQ" Then
            MsgBox("[삭제불가]전화FAQ는 인터넷검색 중에 있습니다", MsgBoxStyle.Information, "메세지")
            Me.ctm자동갱신.Checked = is자동갱신중
            Exit Sub
        End If
        If (Not Me.stat = "접수") And _
            (util.drLEFT(Me.content, 10) = "원격대행의뢰" Or _
            util.drLEFT(Me.content, 10) = "원격설치의뢰") Then
            MsgBox("[삭제불가]확인/처리중인 경우 목록보기후 삭제수정가능합니다.", MsgBoxStyle.Information, "메세지")
            Me.ctm자동갱신.Checked = is자동갱신중
            Exit Sub
        End If
        ' Deletion passes this check when the status is 확인 or when update_dt is more than 30 days
        ' before the server clock. For example, a row updated 31 days earlier passes, while one
        ' updated 10 days earlier is refused.
        If Me.stat = "확인" Or util.CTOD(util.drLEFT(Me.ddate, 10)) < VelnoLia.config.x서버시계.AddDays(-30) Then
        Else
            MsgBox("[삭제불가]30일 지난후에 삭제가능합니다.", MsgBoxStyle.Information, "메세지")
            Me.ctm자동갱신.Checked = is자동갱신중
            Exit Sub
        End If
        ' Ownership is decided by the row's company cell matching this shop's service name.
        If Me.fpS.Cells(ix행선택, uT.pos("company", True, True)).Text <> Me.is서비스상호 Then
            MsgBox("[삭제불가]본인이 작성한 글만 삭제가 가능합니다.", MsgBoxStyle.Information, "메세지")
            Me.ctm자동갱신.Checked = is자동갱신중
            Exit Sub
        End If
        ' The dialog title shows the 1-based row number.
        If MsgBox("내용을 삭제 하시겠습니까?", MsgBoxStyle.YesNo, "삭제" & CStr(ix행선택 + 1)) = MsgBoxResult.No Then
            Me.ctm자동갱신.Checked = is자동갱신중
            Exit Sub
        End If

        ' Auto-refresh is restored before the update, so it comes back even when the update fails.
        Me.ctm자동갱신.Checked = is자동갱신중
        autokey = CInt(Me.fpS.Cells(ix행선택, uT.pos("autokey", True, True)).Value)
        sql = "UPDATE " & Me.tb담당자FAQ & " SET reply_stat = '완료' WHERE autokey = " & CStr(autokey)
        Dim erMsg As String
        erMsg = ""
        ix삭제성공 = UtilWebService.NoneQryHome(sql, erMsg)
        If Not ix삭제성공 Then
            MsgBox("죄송합니다. 본사삭제작동이 안되었습니다", MsgBoxStyle.Information, "메세지")
            Exit Sub
        End If
        F읽기()
    End Sub

    Private Sub fpS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click

        ' A manual refresh also re-enables auto-refresh.
        If Me.is질문창열림 Then QNAnewSub객체2.Focus() : Exit Sub
        F읽기()
        Me.ctm자동갱신.Checked = True
    End Sub
    ''' <summary>
    ''' Timer1 ticks every 30 seconds once Load enables it. It reloads only when auto-refresh is
    ''' checked and the program is not in power-saving mode.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '30초마다 자동갱신
        If VelnoLia.config.x절전모드 Then Exit Sub
        If Me.ctm자동갱신.Checked = True Then
            F읽기()
        End If
    End Sub

    Private Sub F최초읽기(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not Me.ix최초읽기 Then Exit Sub
        F읽기()
    End Sub

    ''' <summary>
    ''' A menu-shortcut index takes priority and runs that menu. Otherwise the number in lb상세도움말1
    ''' picks a help page: 0 means none, a positive number goes through url_Help, and a negative one
    ''' such as -12 opens the question page for 12.
    ''' </summary>
    Private Sub bt상세도움말1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상세도움말1.Click
        Dim x번호 As Int32
        Dim fHelp As QNAhelp
        If Me.ic주문객체.메뉴바로가기1 > 0 Then
            Dim x메뉴 As String = VelnoLia.config.F인덱스to메뉴(Me.ic주문객체.메뉴바로가기1)
            menuGO.MainMenuExcuter(x메뉴)
            Exit Sub
        End If
        If util.drVAL(Me.lb상세도움말1.Text, True) = 0 Then
            MsgBox("상세도움말이 없습니다.", MsgBoxStyle.Information, "상세도움말")
            Exit Sub
        End If
        x번호 = CInt(util.drVAL(Me.lb상세도움말1.Text, True))
        fHelp = New QNAhelp
        If x번호 > 0 Then
            fHelp.url = UtilWebService.url_Help(x번호)
            fHelp.Show()
        Else
            x번호 = util.ABS(x번호)
            fHelp.url = "https://help.example/qna.aspx?no=" & CStr(x번호)
            fHelp.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as bt상세도움말1_Click, using the second shortcut index and lb상세도움말2.
    ''' </summary>
    Private Sub bt상세도움말2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt상세도움말2.Click
        Dim x번호 As Int32
        Dim fHelp As QNAhelp
        If Me.ic주문객체.메뉴바로가기2 > 0 Then
            Dim x메뉴 As String = VelnoLia.config.F인덱스to메뉴(Me.ic주문객체.메뉴바로가기2)
            menuGO.MainMenuExcuter(x메뉴)
            Exit Sub
        End If
        If util.drVAL(Me.lb상세도움말2.Text, True) = 0 Then
            MsgBox("상세도움말이 없습니다.", MsgBoxStyle.Information, "상세도움말")
            Exit Sub
        End If
        x번호 = CInt(util.drVAL(Me.lb상세도움말2.Text, True))
        fHelp = New QNAhelp
        If x번호 > 0 Then
            fHelp.url = UtilWebService.url_Help(x번호)
            fHelp.Show()
        Else
            x번호 = util.ABS(x번호)
            fHelp.url = "https://help.example/qna.aspx?no=" & CStr(x번호)
            fHelp.Show()
        End If
    End Sub

    Private Sub bt답변상용구_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim fItem As New WS_ITEM("", False)
        fItem.Now대분류코드 = 110
        If fItem.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Text is appended only when an item code above 0 was chosen and the answer box is
            ' editable.
            Dim x코드 As Int32 = CInt(fItem.retArr(0, 0))
            If x코드 > 0 AndAlso Not Me.tb답변.ReadOnly Then
                Me.tb답변.Text &= vbCrLf & util.NullToStr(ItemUT.ItemRead("품명", x코드, False, False)) & vbCrLf
                Me.tb답변.SelectionStart = Me.tb답변.Text.Length - 1
                Me.tb답변.Focus()
            End If
        End If
        fItem.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ctm자동갱신_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm자동갱신.Click
        ' The check mark is the auto-refresh switch read by Timer1_Tick, and is also set by F읽기,
        ' selection changes and the buttons.
        Me.ctm자동갱신.Checked = Not Me.ctm자동갱신.Checked
    End Sub

    ''' <summary>
    ''' Counts 접수 and 원격 rows across the whole table and writes the summary with the average time
    ''' into sbt평균답변시간. For example, 3 접수 and 2 원격 rows give "대기중 5건 / 원격 2".
    ''' </summary>
    Public Sub F접수상태()
        Dim dt As DataTable
        Dim i As Int32, cnt접수 As Int32, cnt원격 As Int32
        Try
            dt = UtilWebService.QryHome("SELECT reply_stat FROM " & Me.tb담당자FAQ & " WHERE reply_stat IN ('접수','원격')", True)
            For i = 0 To dt.Rows.Count - 1
                Dim x상태 As String = util.NullToStr(dt.Rows(i)(0))
                If x상태 = "접수" Then
                    cnt접수 = cnt접수 + 1
                ElseIf x상태 = "원격" Then
                    cnt원격 = cnt원격 + 1
                End If
            Next i
            If cnt접수 + cnt원격 = 0 Then
                bt접수상태.Text = "현재 대기중인 질문이 없습니다"
            Else
                bt접수상태.Text = "대기중 " & util.TRA(cnt접수 + cnt원격, "", "", -1, -1).Trim & "건 / 원격 " & util.TRA(cnt원격, "", "", -1, -1).Trim
            End If
            ' Uses lb평균처리시간 as F읽기 last set it. Calling this directly from the header button does
            ' not re-read the average.
            sbt평균답변시간.Text = bt접수상태.Text & "   평균답변시간 " & lb평균처리시간.Text & "분"
        Catch ex As Exception
            util.F에러리포트("질문과답변", "접수상태 읽기", False)
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Starts enabled with a 500 ms interval. The flag is cleared before the reload, so each
    ''' request causes exactly one F읽기.
    ''' </summary>
    Private Sub tm읽기요청_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm읽기요청.Tick
        If Me.is읽기요청 = True Then
            Me.is읽기요청 = False
            F읽기()
            Exit Sub
        End If
    End Sub

    Private Sub fp_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles fp.TextTipFetch
        ' Rows are looked up in iothis by the autokey shown in the hovered grid row.
        If Me.iothis.Rows.Count = 0 Then Exit Sub
        Dim dr As System.Data.DataRow
        Dim x키 As Int32 = CInt(Me.fpS.Cells(e.Row, uT.pos("autokey", True, True)).Value)
        Dim x행들 As System.Data.DataRow() = Me.iothis.Select("autokey = " & CStr(x키))
        If x행들.Length = 0 Then Exit Sub
        dr = x행들(0)
        e.TipText = "최초질문등록일 : " & dr("created_on") & " " & dr("update_dt") & vbCrLf & "최초질문등록일/타이틀: " & dr("update_dt") & " " & vbCrLf & _
            dr("FAQ_title") & vbCrLf & dr("content")
        dr = Nothing
        e.WrapText = True
        e.TipWidth = 500
        e.ShowTip = True

    End Sub

    ''' <summary>
    ''' Stores the chosen rating in the active row's JUMSU field through OleDb, then reloads so F입력
    ''' shows the matching icon. For example, rdB gives "별5", which F입력 draws with image 3. With no
    ''' option checked, nothing is written.
    ''' </summary>
    Private Sub bt고객평가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt고객평가.Click
        If Me.fpS.RowCount = 0 Then Exit Sub
        Dim x행 As Int32
        Dim x기본키 As Int32
        x행 = Me.fpS.ActiveRowIndex
        x기본키 = CInt(Me.fpS.Cells(x행, uT.pos("autokey", True, True)).Value)
        Dim f As New QnA_Jumsu
        f.tb답변.Text = Me.fpS.Cells(x행, uT.pos("updatesw", True, True)).Text
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim 점수 As String
            점수 = ""
            If f.rdA.Checked Then
                점수 = "Q/A"
            ElseIf f.rdB.Checked Then
                점수 = "별5"
            ElseIf f.rdC.Checked Then
                점수 = "별4"
            ElseIf f.rdD.Checked Then
                점수 = "별3"
            ElseIf f.rdE.Checked Then
                점수 = "별2"
            End If

            If 점수 <> "" Then
                Dim adapter As OleDbDataAdapter
                Dim SqlCmdBuilder As OleDbCommandBuilder
                Dim dt As DataTable
                Dim clsConn As OleDbConnection
                clsConn = New OleDbConnection(VelnoLia.config.HostConnStr)
                adapter = New OleDbDataAdapter("SELECT TOP 1 * FROM " & Me.tb담당자FAQ & " WHERE autokey = " & CStr(x기본키), clsConn)
                SqlCmdBuilder = New OleDbCommandBuilder(adapter)
                Dim dr As DataRow
                dt = New DataTable()
                Try
                    ' Fill opens and closes the connection itself. A failure is reported and
                    ' nothing is updated.
                    adapter.Fill(dt)
                Catch ex As Exception
                    util.F에러리포트("질문과답변", "고객평가", False)
                    Exit Sub
                End Try

                If dt.Rows.Count > 0 Then
                    dr = dt.Rows(0)
                    dr.Item("JUMSU") = 점수
                    dr = Nothing
                    adapter.Update(dt)
                    F읽기()
                End If
            End If
        End If
    End Sub

    Private Sub ctm질문자메일기억_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm질문자메일기억.Click
        ' Saved on close as the last character of the layout string and restored by F환경읽기.
        Me.ctm질문자메일기억.Checked = Not Me.ctm질문자메일기억.Checked
    End Sub

    Private Sub ctm소유권이전등본인인증_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm소유권이전등본인인증.Click
        Dim formNicePhone As New NicePhone
        ' Opens NicePhone modally.
        formNicePhone.ShowDialog()
    End Sub

    Private Sub ctm평균답변시간확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbt평균답변시간.Click
        ' Refreshes the pending counts when the summary caption is clicked.
        F접수상태()
    End Sub

    ' 전체보기
    Private Sub bt전체보기_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전체보기.Click
        ' The flag switches the next F읽기 query to the company-prefix match and is reset by that
        ' call.
        Me.ix전체출력 = True
        F읽기()
        If Me.ix전체평가 > 100 Then
        End If

    End Sub

    ''' <summary>
    ''' Opens the selected question in a new window with is추가 = False. It blocks only remote-request
    ''' entries, with no status restriction, unlike bt수정.
    ''' </summary>
    Private Sub bt조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt조회.Click
        Dim i1 As Int32
        ' is조회 is set before any check, so it is True even when the handler returns early.
        Me.is조회 = True

        If Me.is질문창열림 Then QNAnewSub객체2.Focus() : Exit Sub

        i1 = Me.fpS.ActiveRowIndex
        If Not Me.fpS.IsSelected(i1, 0) Then
            util.SIGN("원하시는 질문을 선택해주세요", 2, "질문과답변 보기 조회 실패", True, False, True)
            Exit Sub
        End If
        Dim is자동갱신중 As Boolean

        is자동갱신중 = Me.ctm자동갱신.Checked
        Me.ctm자동갱신.Checked = False

        F레코드읽기()
        Me.content = Me.fpS.Cells(i1, uT.pos("updatesw", True, True)).Text
        If util.drLEFT(Me.content, 10) = "원격대행의뢰" Or util.drLEFT(Me.content, 10) = "원격설치요청" Then
            MsgBox("[원격 설치의뢰 진행중] 처리완료 후 조회가 가능합니다.", MsgBoxStyle.Information, "메세지")
            Me.ctm자동갱신.Checked = is자동갱신중
            Exit Sub
        End If

        Me.is추가 = False
        Me.ctm자동갱신.Checked = is자동갱신중
        Me.is질문창열림 = True
        QNAnewSub객체2 = New QNAnewSub()
        QNAnewSub객체2.oQNAnew = Me
        QNAnewSub객체2.Show()
    End Sub

End Class
