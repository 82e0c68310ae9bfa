Partial Public Class XMEMO_editNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the stored greeting under the "확인인사말" key (empty if none) and prefills the input box
    ''' with it. InputBox returns an empty string on Cancel, so both Cancel and a cleared box leave
    ''' the stored greeting as it was, and the greeting can never be saved as empty.
    ''' </summary>
    Private Sub ctm초대인사말_Click(sender As Object, e As EventArgs) Handles ctm초대인사말.Click

        Dim DBVAL As String = util.cfgRead("확인인사말", "", "")

        Dim 에디트 As String = InputBox("초대멤버에게 전송될 인사말입니다.", "초대 인사말 수정", DBVAL)

        If 에디트.Length > 0 Then
            util.cfg("확인인사말", 에디트)
        End If

    End Sub

    Dim flg_보내려고 As Boolean
    Dim flg_msgbox As Boolean
    Dim flg_close As Boolean

    ''' <summary>
    ''' Index of the viewport that the active row is scrolled into. It is 1 when a pinned top pane
    ''' is shown and 0 otherwise.
    ''' </summary>
    Dim nViewport As Integer
    ''' <summary>
    ''' When this holds data, one more leading row counts toward the pinned pane's height in
    ''' fp_SizeChangedEX.
    ''' </summary>
    Dim 이미지_본문 As Byte()
    Dim 이미지_덧글 As Byte()

    ''' <summary>
    ''' Its schema is built in Farpoint_InitEX, and DT_ADD fills it one row at a time.
    ''' </summary>
    Dim dt로컬저장 As DataTable

    ''' <summary>
    ''' Parallel to 폰트색: the speaker name found at index i in 폰트색CODE is drawn in the colour 폰트색(i).
    ''' </summary>
    Dim 폰트색CODE() As String
    Dim 폰트색() As Color

    ''' <summary>
    ''' Both resize handlers return at once until this is True, so they do nothing before the sheet
    ''' is set up.
    ''' </summary>
    Dim flg_loading As Boolean
    Private fpUtil As fp유틸

    Dim f본문 As Font
    Dim f덧글 As Font
    Dim f멘션 As Font

    ''' <summary>
    ''' Moves iRow to the next row and appends a row only when iRow runs past the end. For example,
    ''' with RowCount 3 and iRow 2, iRow becomes 3, RowCount becomes 4, and iRow stays 3. On an
    ''' empty sheet, iRow is forced to 0 whatever value was passed in.
    ''' </summary>
    Private Sub RowAdd(ByRef iRow As Integer)

        iRow += 1

        If fpS.RowCount = 0 Then
            fpS.RowCount += 1
            iRow = fpS.RowCount - 1
            Exit Sub
        End If

        If iRow > fpS.RowCount - 1 Then
            fpS.RowCount += 1
            iRow = fpS.RowCount - 1
        End If

    End Sub

    ''' <summary>
    ''' Copies the three index columns from dr. 일자 is stored as BBS_MEMO_VALUE and 시간 as
    ''' BBS_MEMO_VALUE_1. That column is DateTime, so 시간 must convert to a date or Rows.Add throws.
    ''' VALUE "멘션" gives type "첨부", and any other VALUE gives an empty type.
    ''' </summary>
    Private Sub DT_ADD(ByVal dr As DataRow, ByVal VALUE As String, ByVal 일자 As String, ByVal 시간 As String)

        Dim dr_new As DataRow
        If VALUE = "멘션" Then
            dr_new = dt로컬저장.NewRow
            dr_new("BBS_IDX") = dr("BBS_IDX")
            dr_new("BBS_MEMO_IDX") = dr("BBS_MEMO_IDX")
            dr_new("BBS_MEMO_INNER_IDX") = dr("BBS_MEMO_INNER_IDX")
            dr_new("BBS_MEMO_VALUE") = 일자
            dr_new("BBS_MEMO_VALUE_1") = 시간
            dr_new("BBS_MEMO_VALUE_TYPE") = "첨부"
            dt로컬저장.Rows.Add(dr_new)
        Else
            dr_new = dt로컬저장.NewRow
            dr_new("BBS_IDX") = dr("BBS_IDX")
            dr_new("BBS_MEMO_IDX") = dr("BBS_MEMO_IDX")
            dr_new("BBS_MEMO_INNER_IDX") = dr("BBS_MEMO_INNER_IDX")
            dr_new("BBS_MEMO_VALUE") = 일자
            dr_new("BBS_MEMO_VALUE_1") = 시간
            dr_new("BBS_MEMO_VALUE_TYPE") = ""
            dt로컬저장.Rows.Add(dr_new)
        End If

    End Sub

    ''' <summary>
    ''' The fpS parameter shadows the form's sheet field. On return, iRow equals RowCount, one past
    ''' the last row written.
    ''' </summary>
    Private Sub RowAdd_FP본문(ByVal fpS As FarPoint.Win.Spread.SheetView, ByRef iRow As Integer, ByVal dr As DataRow, ByVal td구분 As String, ByVal fpV As String, ByVal fpV1 As String)

        ' A mention is a single centred row in the body font, with fpV spanning the VA and VA1
        ' columns.
        If td구분 = "멘션" Then
            fpS.RowCount += 1 : iRow = fpS.RowCount - 1
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).CellType = util_Farpoint.TxtCellWordwrap
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).Text = fpV
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).Font = f본문
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).ColumnSpan = 2
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            iRow += 1
        Else

            ' When the speaker name is not in 폰트색CODE, IndexOf returns -1 and the text box's fore
            ' colour is used instead.
            Dim iFIND As Integer = Array.IndexOf(폰트색CODE, dr("대화명"))
            Dim vCOLOR As Color
            If iFIND > -1 Then vCOLOR = 폰트색(iFIND) Else vCOLOR = tb본문.ForeColor
            fpS.RowCount += 1 : iRow = fpS.RowCount - 1
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).CellType = util_Farpoint.TxtCellWordwrap
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).Text = dr("대화명")
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).Font = f본문
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).ForeColor = vCOLOR
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).ForeColor = vCOLOR
            fpS.Cells(iRow, fpUtil.pos("VA1", True, True)).CellType = util_Farpoint.TxtCellWordwrap
            ' The gray VA1 cell next to the speaker name shows util.SUBS(일자, 12, 5) followed by
            ' fpV1.
            fpS.Cells(iRow, fpUtil.pos("VA1", True, True)).Text = util.SUBS(dr("일자"), 12, 5) + fpV1
            fpS.Cells(iRow, fpUtil.pos("VA1", True, True)).ForeColor = Color.Gray
            fpS.Cells(iRow, fpUtil.pos("VA1", True, True)).Font = f멘션

            iRow += 1

            ' A second row, spanning both columns, holds the message text in the speaker's colour.
            fpS.RowCount += 1 : iRow = fpS.RowCount - 1
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).CellType = util_Farpoint.TxtCellWordwrap
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).ColumnSpan = 2
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).Text = dr("대화내용")
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).ForeColor = vCOLOR
            fpS.Cells(iRow, fpUtil.pos("VA", True, True)).Font = f덧글
            iRow += 1

        End If

    End Sub

    Private Sub pn덧글_SizeChanged(sender As Object, e As EventArgs) Handles pn덧글.SizeChanged

        If flg_loading = False Then Exit Sub

        ' The new VA width is derived from the control width minus VA1's width minus 20.
        ' With fp 500 wide and VA1 300, VA becomes 180. A result of 20 or less leaves the width
        ' unchanged.
        Dim i As Integer = fp.Width - fpS.Columns(fpUtil.pos("VA1", True, True)).Width - 20
        If i > 20 Then fpS.Columns(fpUtil.pos("VA", True, True)).Width = i

    End Sub

    Private Sub Farpoint_InitEX()

        ' The column names and types must match what DT_ADD writes into each new row.
        Me.dt로컬저장 = New DataTable
        Me.dt로컬저장.TableName = "로컬저장"
        Dim dc_로컬저장 As DataColumn

        dc_로컬저장 = New DataColumn
        dc_로컬저장.DataType = Type.GetType("System.Int32")
        dc_로컬저장.ColumnName = "BBS_IDX"
        Me.dt로컬저장.Columns.Add(dc_로컬저장)

        dc_로컬저장 = New DataColumn
        dc_로컬저장.DataType = Type.GetType("System.Int32")
        dc_로컬저장.ColumnName = "BBS_MEMO_IDX"
        Me.dt로컬저장.Columns.Add(dc_로컬저장)

        dc_로컬저장 = New DataColumn
        dc_로컬저장.DataType = Type.GetType("System.Int32")
        dc_로컬저장.ColumnName = "BBS_MEMO_INNER_IDX"
        Me.dt로컬저장.Columns.Add(dc_로컬저장)

        dc_로컬저장 = New DataColumn
        dc_로컬저장.DataType = Type.GetType("System.String")
        dc_로컬저장.ColumnName = "BBS_MEMO_VALUE"
        Me.dt로컬저장.Columns.Add(dc_로컬저장)

        dc_로컬저장 = New DataColumn
        dc_로컬저장.DataType = Type.GetType("System.DateTime")
        dc_로컬저장.ColumnName = "BBS_MEMO_VALUE_1"
        Me.dt로컬저장.Columns.Add(dc_로컬저장)

        dc_로컬저장 = New DataColumn
        dc_로컬저장.DataType = Type.GetType("System.String")
        dc_로컬저장.ColumnName = "BBS_MEMO_VALUE_TYPE"
        Me.dt로컬저장.Columns.Add(dc_로컬저장)

        fpUtil = New fp유틸(fp)
        fpUtil.spFIELD = New String(,) {{"VA", "", ""}, {"VA1", "", ""}, {"VA2", "", ""}, {"INNERIDX", "", ""}}
        fpUtil.spEXTEND = New String(,) {{"이미지파일명", "확장자"}, {"첨부파일", String.Empty}, {"열기", String.Empty}}
        fpUtil.fp정의(False, True)

        With Me.fpS
            .OperationMode = FarPoint.Win.Spread.OperationMode.Normal
            .Rows.Default.Resizable = False
            fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

            .RowCount = 0

            ' Hides the column range from BBS_IDX to BBS_MEMO_VALUE_TYPE and everything from
            ' INNERIDX to the last column. These columns still hold the values that other methods
            ' read back through fpUtil.pos.
            .Columns(fpUtil.pos("BBS_IDX", True, True), fpUtil.pos("BBS_MEMO_VALUE_TYPE", True, True)).Visible = False
            .Columns(fpUtil.pos("INNERIDX", True, True), .ColumnCount - 1).Visible = False

            .Columns(fpUtil.pos("BBS_MEMO_IDX", True, True), fpUtil.pos("열기", True, True)).Resizable = False

            .Columns(fpUtil.pos("VA", True, True)).Resizable = True
            .Columns(fpUtil.pos("BBS_MEMO", True, True)).Width = 80

            .Columns(fpUtil.pos("HOMSG", True, True)).Resizable = False

            ' These settings are made on the shared util_Farpoint.TxtCellWordwrap instance. Every
            ' cell given that cell type, including the ones RowAdd_FP본문 writes, therefore wraps,
            ' allows up to 4000 characters and is read-only.
            util_Farpoint.TxtCellWordwrap.WordWrap = True
            util_Farpoint.TxtCellWordwrap.Multiline = True
            util_Farpoint.TxtCellWordwrap.MaxLength = 4000

            util_Farpoint.TxtCellWordwrap.ReadOnly = True

            ' Unlocked cells with EditMode and an I-beam cursor let users enter a cell and select
            ' its text. The read-only cell type keeps that text from being changed.
            .DefaultStyle.CellType = util_Farpoint.TxtCellWordwrap
            .DefaultStyle.Locked = False

            .DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
            .Rows.Default.Height = 15

            .ColumnHeader.Visible = False
            .RowHeader.Visible = False

            .HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
            .VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
            .Protect = True

            fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
            fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
            fp.EditMode = True
            fp.SetCursor(FarPoint.Win.Spread.CursorType.Normal, System.Windows.Forms.Cursors.IBeam)

            fp.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Off

            .RowCount = 0

        End With

    End Sub

    ''' <summary>
    ''' Acts on the active row. It returns when the row's BBS_MEMO_IDX reads as 0 and marks the row
    ''' before querying the database.
    ''' </summary>
    Private Sub XMEMO_edit_LoadExEND(ByVal flg_어드민 As Boolean)

        Dim iRow As Integer = Me.fpS.ActiveRowIndex
        Dim bIDX As Integer = util.drVAL(Me.fpS.Cells(iRow, fpUtil.pos("BBS_MEMO_IDX", True, True)).Text, True)
        Dim fName As String = Me.fpS.Cells(iRow, fpUtil.pos("이미지파일명", True, True)).Text
        If bIDX = 0 Then Exit Sub

        fpS.Cells(iRow, fpUtil.pos("BBS_MEMO", True, True)).Text = "상좌!!"
        fpS.Cells(iRow, fpUtil.pos("BBS_MEMO_VALUE_1", True, True)).ForeColor = Color.Red

        Dim objConn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim strSQL As String = "SELECT * FROM dn_BBS_MEMO WHERE BBS_MEMO_IDX=" & bIDX
        Dim objCmd As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter(strSQL, objConn)
        Dim dt As System.Data.DataTable = New System.Data.DataTable
        objCmd.Fill(dt)
        If dt.Rows.Count > 0 Then

            Dim dr As System.Data.DataRow = dt.Rows(0)

            Try

                ' A row whose BBS_MEMO_BLOB is not a byte array fails this cast. Control then goes
                ' to the Catch block, which reports the message with " - 첨부파일 오류".
                Me.이미지_덧글 = dr.Item("BBS_MEMO_BLOB")

                Using mStream As New System.IO.MemoryStream(Me.이미지_덧글, 0, Me.이미지_덧글.Length)
                    mStream.Write(Me.이미지_덧글, 0, Me.이미지_덧글.Length)
                End Using

                Dim dir As New System.IO.DirectoryInfo(Application.StartupPath & "\ATTACH\")
                If dir.Exists = False Then dir.Create()

                ' GetFileName strips any folder part from the stored name, so the file is always
                ' written directly under ATTACH. A file with the same name there is overwritten.
                Dim 저장명 As String = System.IO.Path.GetFileName(fName)
                Dim res_path As String = Application.StartupPath & "\ATTACH\" & 저장명
                System.IO.File.WriteAllBytes(res_path, Me.이미지_덧글)

                ' Admins get the image in full screen through rundll32 and shimgvw.dll with no
                ' prompt. Other users are asked first and then shown the file selected in
                ' Explorer.
                If flg_어드민 Then

                    With New Process
                        .StartInfo.UseShellExecute = True
                        .StartInfo.FileName = Environment.SystemDirectory & "\rundll32.exe"
                        .StartInfo.Arguments = "shimgvw.dll,ImageView_Fullscreen " & res_path
                        .Start()
                    End With

                ElseIf MsgBox("파일을 열겠습니까?", MsgBoxStyle.YesNo, fName) = MsgBoxResult.Yes Then
                    System.Diagnostics.Process.Start("EXPLORER.EXE", String.Format(" /e,/root,/select,""{0}""", res_path))
                End If

                ' flg_msgbox is set on every exit after the index check: on success, on error and
                ' when no row is found.
                Me.flg_msgbox = True

            Catch ex As Exception
                Me.flg_msgbox = True
                MsgBox(ex.Message & " - 첨부파일 오류")
            End Try

            dr = Nothing

        Else
            Me.flg_msgbox = True
            MsgBox("데이터가 존재하지 않습니다.")
        End If

    End Sub

    ''' <summary>
    ''' Recomputes each row's height from BBS_MEMO_VALUE_TYPE and then rebuilds the optional pinned
    ''' top pane. With the default height of 15, a "줄바뀜" row is 15*4+10 = 70, a "여백" row is 3, and
    ''' an attachment row with no file name stays at 15.
    ''' </summary>
    Private Sub fp_SizeChangedEX(sender As System.Object, e As System.EventArgs) Handles fp.SizeChanged

        Dim prefH As Integer
        Dim iRow As Integer
        Dim iRowActive As Integer
        Dim 첨부구분 As String
        Dim 첨부FN As String
        Dim iCount As Integer
        Dim 전체H As Integer

        If Me.flg_loading = False Or fpS.RowCount = 0 Then Exit Sub

        iRowActive = Me.fpS.ActiveRowIndex

        For iRow = 0 To Me.fpS.RowCount - 1
            첨부구분 = Me.fpS.Cells(iRow, fpUtil.pos("BBS_MEMO_VALUE_TYPE", True, True)).Text
            첨부FN = Me.fpS.Cells(iRow, fpUtil.pos("이미지파일명", True, True)).Text
            Select Case 첨부구분
                Case "첨부"
                    If 첨부FN = "" Then
                        Me.fpS.Rows(iRow).Height = fpS.Rows.Default.Height
                    Else
                        Me.fpS.Rows(iRow).Height = Me.fpS.Rows(iRow).GetPreferredHeight
                    End If
                Case "줄바뀜"
                    Me.fpS.Rows(iRow).Height = fpS.Rows.Default.Height * 4 + 10
                Case "여백"
                    Me.fpS.Rows(iRow).Height = 3
                Case Else
                    Me.fpS.Rows(iRow).Height = fpS.Rows.Default.Height
            End Select
        Next

        ' Removes the extra pane that an earlier pass may have added, so each resize starts from a
        ' single pane. If the pin option is off, that single pane, viewport 0, is used.
        fp.RemoveViewport(1, 2)
        Me.nViewport = 0

        If Me.ctm본문공지글상단고정.Checked Then

            ' Five leading rows are pinned, or six when 이미지_본문 is set. For example, six rows of 15
            ' give prefH 90. On a form 150 high this is capped at 75, half the form.
            iCount = 5
            If Me.이미지_본문 IsNot Nothing Then iCount += 1
            For iRow = 0 To Me.fpS.RowCount - 1
                전체H += Me.fpS.Rows(iRow).Height
                If iRow < iCount Then prefH += Me.fpS.Rows(iRow).Height
            Next

            If prefH > Me.Height / 2 Then prefH = CInt(Me.Height / 2)

            ' The split is only made when the full content is taller than the control. Otherwise
            ' everything fits and no pane is pinned.
            If 전체H > Me.fp.Height Then
                Me.fp.AddViewport(1, 2)
                Me.nViewport = 1

                Me.fp.SetViewportPreferredHeight(0, prefH)
                Me.fp.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Center)
            Else
                Me.nViewport = 0
            End If

            Me.fpS.SetActiveCell(iRowActive, fpUtil.pos("VA", True, True))

        End If

        ' Scrolls the previously active row to the centre of the viewport chosen above.
        Me.fp.ShowRow(Me.nViewport, iRowActive, FarPoint.Win.Spread.VerticalPosition.Center)

    End Sub

    Private Sub bt닫기_ClickEx(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt팝업닫기.Click

        ' Hides the popup and sets both flg_msgbox and flg_close.
        Me.pn팝업.Visible = False

        Me.flg_msgbox = True
        Me.flg_close = True

    End Sub

    ''' <summary>
    ''' Reports through its ByRef arguments. The bottom flag is True when either viewport's bottom
    ''' row equals RowCount - 1. The top flag is True when viewport 1's bottom row is 0 or less.
    ''' </summary>
    Private Sub fp_비활성상태일때_제외(ByRef flg_하단으로이동 As Boolean, ByRef flg_상단으로이동 As Boolean)

        If Me.fp.GetViewportBottomRow(0) = Me.fpS.RowCount - 1 Or Me.fp.GetViewportBottomRow(1) = Me.fpS.RowCount - 1 Then
            flg_하단으로이동 = True
        Else
            flg_하단으로이동 = False
        End If
        If Me.fp.GetViewportBottomRow(1) > 0 Then flg_상단으로이동 = False Else flg_상단으로이동 = True

    End Sub

    Private Sub bt수정_Click(sender As System.Object, e As System.EventArgs)

        ' The flag is set first so that it is already True while EDITCHECK runs.
        Me.flg_보내려고 = True
        Call EDITCHECK()

    End Sub

End Class
