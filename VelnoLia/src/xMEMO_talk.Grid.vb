' Keeps the FarPoint grid that lists memo rows and handles its buttons, clicks and file downloads.
' fp정의 has to run before the other members, because it creates dr회원자료 and the fp유틸_ helper that
' every column lookup goes through. 덧글행추가 then appends rows to that table. The grid's events act
' on the active row or the clicked cell: they scroll to the top, save an attached file under the
' startup folder, or capture a URL. Most methods return at once unless config.운영실제 is True, and a
' double-click hands its column to the EditModeOn handler through 심사코드.
Imports System.Threading
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports System.IO
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType

Partial Public Class xMEMO_talk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by Timer조회_Click just before Timer조회 runs.
    ''' </summary>
    Dim Timer실행 As Boolean
    ''' <summary>
    ''' Set to True on every path through fp조회 that gets past the zero file-number check, and when
    ''' the popup panel is closed.
    ''' </summary>
    Dim bt보기_Click실행 As Boolean
    Dim Timer실행중 As Boolean

    ''' <summary>
    ''' Viewport index passed to ShowRow whenever the grid scrolls back to its first row.
    ''' </summary>
    Dim fp뷰포트 As Integer

    ''' <summary>
    ''' Holds the bytes of the CON column of the last file row that fp조회 read.
    ''' </summary>
    Dim byt본문내용() As Byte

    ''' <summary>
    ''' Cleared on every cell click and double-click; fp_CellClick refills it only when a link is
    ''' found.
    ''' </summary>
    Dim 클릭URL As String

    ''' <summary>
    ''' Created in fp정의 with six columns; 덧글행추가 fails if it runs before that.
    ''' </summary>
    Dim dr회원자료 As DataTable

    ''' <summary>
    ''' The resize handler does nothing while this is False.
    ''' </summary>
    Dim fp파악 As Boolean
    Dim fp유틸_ As fp유틸

    ''' <summary>
    ''' Column of the last double-click, read and then reset to 0 by fp_EditModeOn.
    ''' </summary>
    Dim 심사코드 As Integer

    ''' <summary>
    ''' Moves NO to the next row and adds one grid row when NO passes the last row. Example: with
    ''' RowCount 5 and NO 4, NO becomes 5, which is beyond the last row, so RowCount becomes 6 and
    ''' NO stays 5. With an empty grid, NO always ends at 0.
    ''' </summary>
    Private Sub 다음행확보(ByRef NO As Integer)
        If config.운영실제 = False Then Exit Sub

        NO = NO + 1


        If fpS.RowCount = 0 Then
            fpS.RowCount += 1
            NO = fpS.RowCount - 1
        Else
            If NO > fpS.RowCount - 1 Then
                fpS.RowCount += 1
                NO = fpS.RowCount - 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' "푼문제" reads the 번호/제목/구분 columns of dr, and any other mode reads FNO/TTLE/GUBN. sang goes to
    ''' 접수시간, NALJJA goes to 시간내용, and 작성자 is always left blank.
    ''' </summary>
    Private Sub 덧글행추가(ByVal dr As DataRow, ByVal mode As String, ByVal sang As String, ByVal NALJJA As String)
        If config.운영실제 = False Then Exit Sub

        Dim DROW As DataRow

        Select Case mode
            Case "푼문제"
                DROW = dr회원자료.NewRow
                DROW("번호") = dr("번호")
                DROW("제목") = dr("제목")
                DROW("구분") = dr("구분")
                DROW("접수시간") = sang
                DROW("시간내용") = NALJJA
                DROW("작성자") = ""
                dr회원자료.Rows.Add(DROW)

            Case Else
                DROW = dr회원자료.NewRow
                DROW("번호") = dr("FNO")
                DROW("제목") = dr("TTLE")
                DROW("구분") = dr("GUBN")
                DROW("접수시간") = sang
                DROW("시간내용") = NALJJA
                DROW("작성자") = ""
                dr회원자료.Rows.Add(DROW)
        End Select


    End Sub

    Private Sub pn덧글_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pn덧글.SizeChanged
        If Not fp파악 Then Exit Sub

        ' Subtracts the column's current width and a 20-pixel margin from the grid width. Example:
        ' a grid 400 wide and a column 300 wide give 80, which is applied; a result of 20 or less
        ' leaves the width unchanged.
        Dim no As Integer = CInt(fp.Width - fpS.Columns(fp유틸_.pos("덧글창", True, True)).Width - 20)

        If no > 20 Then
            fpS.Columns(fp유틸_.pos("덧글창", True, True)).Width = no
        End If
    End Sub

    Private Sub fp정의()
        If config.운영실제 = False Then Exit Sub

        dr회원자료 = New DataTable
        dr회원자료.TableName = "회원"
        ' The six columns here define the row shape that 덧글행추가 fills.
        Dim c0 = New DataColumn With {.DataType = Type.GetType("System.Int32"), .ColumnName = "번호"}
        dr회원자료.Columns.Add(c0)
        Dim c1 = New DataColumn With {.DataType = Type.GetType("System.String"), .ColumnName = "제목"}
        dr회원자료.Columns.Add(c1)
        Dim c3 = New DataColumn With {.DataType = Type.GetType("System.String"), .ColumnName = "구분"}
        dr회원자료.Columns.Add(c3)
        Dim c4 = New DataColumn With {.DataType = Type.GetType("System.String"), .ColumnName = "접수시간"}
        dr회원자료.Columns.Add(c4)
        Dim c5 = New DataColumn With {.DataType = Type.GetType("System.String"), .ColumnName = "시간내용"}
        dr회원자료.Columns.Add(c5)
        Dim c6 = New DataColumn With {.DataType = Type.GetType("System.String"), .ColumnName = "작성자"}
        dr회원자료.Columns.Add(c6)

        fp유틸_ = New fp유틸(fp)

        fp유틸_.spFIELD = New String(,) {{"번호", "", ""}, {"제목", "", ""}, {"FLGE", "", ""}, {"구분", "", ""}}
        fp유틸_.spEXTEND = New String(,) {{"번호", "번호"}, {"접수시간", ""}, {"시간내용", ""}}
        fp유틸_.fp정의(False, True)

        fpS.OperationMode = OperationMode.Normal
        fpS.Rows.Default.Resizable = False
        fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        fpS.RowCount = 0

        ' Hides the columns from 번호 through FLGE and from 제목 to the last column, then lets only 제목
        ' be resized.
        fpS.Columns(fp유틸_.pos("번호", True, True), fp유틸_.pos("FLGE", True, True)).Visible = False
        fpS.Columns(fp유틸_.pos("제목", True, True), fpS.ColumnCount - 1).Visible = False
        fpS.Columns(fp유틸_.pos("", True, True), fp유틸_.pos("", True, True)).Resizable = False
        fpS.Columns(fp유틸_.pos("제목", True, True)).Resizable = True


        fpS.Columns(fp유틸_.pos("덧글", True, True)).Width = 80
        fpS.Columns(fp유틸_.pos("번호", True, True)).Resizable = False

        ' Cells stay unlocked under Protect, so they can enter edit mode. The shared read-only
        ' word-wrap cell type, limited to 4000 characters, keeps their text from changing.
        util_Farpoint.TxtCellWordwrap.WordWrap = True
        util_Farpoint.TxtCellWordwrap.Multiline = True

        util_Farpoint.TxtCellWordwrap.MaxLength = 4000

        util_Farpoint.TxtCellWordwrap.ReadOnly = True
        fpS.DefaultStyle.CellType = util_Farpoint.TxtCellWordwrap
        fpS.DefaultStyle.Locked = False
        fpS.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Top

        fpS.Rows.Default.Height = 15
        fpS.ColumnHeader.Visible = False
        fpS.RowHeader.Visible = False
        fpS.HorizontalGridLine = New GridLine(GridLineType.None)
        fpS.VerticalGridLine = New GridLine(GridLineType.None)
        fpS.Protect = True

        fp.HorizontalScrollBarPolicy = ScrollBarPolicy.Always
        fp.VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded


        fp.EditMode = True

        fp.SetCursor(CursorType.Normal, Cursors.IBeam)
        fp.TextTipPolicy = TextTipPolicy.Off


        fpS.RowCount = 0

    End Sub

    ''' <summary>
    ''' Reads the file number from the active row's fine column, and a value of 0 stops here.
    ''' Otherwise it marks the row as saving in red, loads the matching tblMEMO_FILE row and writes
    ''' its bytes to the FILE folder under the row's FLGE명.
    ''' </summary>
    Private Sub fp조회(ByVal C25 As Boolean)
        If config.운영실제 = False Then Exit Sub

        Dim ROWS As Integer = fpS.ActiveRowIndex
        Dim 파일FLGE As Integer = util.drVAL(fpS.Cells(ROWS, fp유틸_.pos("fine", True, True)).Text, True)
        Dim FLGE_name As String = fpS.Cells(ROWS, fp유틸_.pos("FLGE명", True, True)).Text

        If 파일FLGE = 0 Then Exit Sub

        fpS.Cells(ROWS, fp유틸_.pos("다운로드여부", True, True)).Text = "저장중"
        fpS.Cells(ROWS, fp유틸_.pos("다운로드여부", True, True)).ForeColor = Color.Red

        Dim cn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim Sql As String = "select * from tblMEMO_FILE  where NO = " & 파일FLGE

        Dim da As New OleDbDataAdapter(Sql, cn)
        Dim dt As New DataTable

        ' Fill opens and closes the connection itself, because it is given a closed one.
        da.Fill(dt)

        If dt.Rows.Count > 0 Then
            Dim dr As DataRow
            dr = dt.Rows(0)
            Try
                byt본문내용 = dr("CON")

                Using ms As New MemoryStream(byt본문내용, 0, byt본문내용.Length)
                    ms.Write(byt본문내용, 0, byt본문내용.Length)
                End Using

                Dim dir As DirectoryInfo
                Dim FLE As String

                dir = New DirectoryInfo(Application.StartupPath + "\FILE")
                If dir.Exists = False Then
                    dir.Create()
                End If

                FLE = Application.StartupPath + "\FILE\" + FLGE_name

                ' Adding a trailing separator keeps a sibling folder such as FILE2 from matching
                ' the prefix. A name that resolves outside the folder throws, and the Catch below
                ' shows the message.
                Dim 기준경로 As String = dir.FullName.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
                If Not Path.GetFullPath(FLE).StartsWith(기준경로, StringComparison.OrdinalIgnoreCase) Then
                    Throw New IOException("잘못된 파일 이름입니다: " & FLGE_name)
                End If

                IO.File.WriteAllBytes(FLE, byt본문내용)

                ' With C25 True, explorer opens the saved file at once; otherwise the user is
                ' asked first.
                If C25 Then

                    Dim PROC As New Process

                    '아래 3줄이 있으면 파일이 실행되고, 없으면 파일저장후 폴더만 열림.
                    PROC.StartInfo.UseShellExecute = True
                    PROC.StartInfo.FileName = "explorer.exe"
                    PROC.StartInfo.Arguments = """" & FLE & """"
                    PROC.Start()


                Else

                    If MsgBox("실행하시겠습니까?", MsgBoxStyle.YesNo, FLGE_name) = MsgBoxResult.Yes Then
                        System.Diagnostics.Process.Start("explorer.exe", String.Format("{0}", Application.StartupPath + "\File\" + FLGE_name))
                    End If
                End If

                bt보기_Click실행 = True
            Catch ex As System.Exception
                bt보기_Click실행 = True
                MsgBox(ex.Message + "")

            End Try

            dr = Nothing

        Else
            bt보기_Click실행 = True
            MsgBox("다운로드 할 파일이 없습니다.")
        End If

    End Sub

    Private Sub bt팝업닫기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt팝업닫기.Click
        pn팝업.Visible = False
        bt보기_Click실행 = True
        Timer실행중 = True
    End Sub

    ''' <summary>
    ''' 끝도달 is True when the bottom row of viewport 0 or 1 is the grid's last row; for example, with
    ''' 10 rows and a bottom row of 9 it is True. xM덧글_talk로드 uses it to decide whether to defer
    ''' scrolling. 뷰포트비어있음 is True when viewport 1's bottom row is 0 or less.
    ''' </summary>
    Private Sub 스크롤상태확인(ByRef 끝도달 As Boolean, ByRef 뷰포트비어있음 As Boolean)
        If fp.GetViewportBottomRow(0) = fpS.RowCount - 1 Or fp.GetViewportBottomRow(1) = fpS.RowCount - 1 Then
            끝도달 = True
        Else
            끝도달 = False
        End If

        If fp.GetViewportBottomRow(1) > 0 Then
            뷰포트비어있음 = False
        Else
            뷰포트비어있음 = True
        End If
    End Sub

    ''' <summary>
    ''' Two menu items share this handler, and it does nothing on an empty grid.
    ''' </summary>
    Private Sub ctm덧글_본문게시자_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm덧글_본문게시자.Click, ctm덧글_본문게시자2.Click
        If fpS.RowCount > 0 Then
            fpS.SetActiveCell(0, fp유틸_.pos("번호", True, True))
            fp.ShowRow(fp뷰포트, 0, VerticalPosition.Top)
        End If
    End Sub

    Private Sub Timer조회_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Timer실행 = True
        Timer조회()
    End Sub

    Private Sub ScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub fp_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub fp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label6_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub Label7_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub pn알림_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Flips the check mark and saves the new state as the text "True" or "False".
    ''' </summary>
    Private Sub ctm알림창_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm알림창.Click
        ctm알림창.Checked = Not ctm알림창.Checked


        If ctm알림창.Checked Then
            util.cfg("게시물클릭시알림창팝업여부", "True")
        Else
            util.cfg("게시물클릭시알림창팝업여부", "False")
        End If
    End Sub

    Private Sub ctm다운로드폴더열기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm다운로드폴더열기.Click
        System.Diagnostics.Process.Start("explorer.exe", String.Format("{0}", Application.StartupPath + "\File\"))

    End Sub

    Private Sub ctm본문공지글상단고정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm본문공지글상단고정.Click
        ctm본문공지글상단고정.Checked = Not ctm본문공지글상단고정.Checked


        If ctm본문공지글상단고정.Checked Then
            util.cfg("본문공지글상단고정", "True")
        Else
            util.cfg("본문공지글상단고정", "False")
        End If


        ' The body view is reloaded after the setting is saved.
        fp본문조회_본문조회(sender, e)
    End Sub

    ''' <summary>
    ''' The action comes from the Note of the active row's btn cell, not from the clicked cell.
    ''' Unknown notes do nothing.
    ''' </summary>
    Private Sub fp_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.ButtonClicked
        If config.운영실제 = False Then Exit Sub

        Dim R As Integer = fpS.ActiveRowIndex
        Dim buttonname As String = fpS.Cells(R, fp유틸_.pos("btn", True, True)).Note
        Dim fleg명 As String = fpS.Cells(R, fp유틸_.pos("FLGE명", True, True)).Text

        Select Case buttonname
            Case "맨위로"
                fpS.SetActiveCell(0, fp유틸_.pos("번호", True, True))
                fp.ShowRow(fp뷰포트, 0, VerticalPosition.Top)
            Case "연속파일확인"
                fp연속파일확인()
            Case "다운로드"
                fp조회(True)
            Case "TORENTDOWN"

                ' This download runs on a new thread with False as its argument, so the handler
                ' returns without waiting.
                Dim thread As New Thread(AddressOf fp조회다운로드)
                thread.Start(False)
            Case "맞춤법검사"

                Dim LLE As String = util.STRT(fleg명, "FLGE:", "")


                System.Diagnostics.Process.Start("hwpframe.exe", String.Format("{0}", Application.StartupPath + "\FILE\" & LLE))
        End Select
    End Sub

    Private Sub fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        If config.운영실제 = False Then Exit Sub

        클릭URL = ""

        If fpS.RowCount = 0 Then Exit Sub

        Dim rowno As Integer = e.Row
        Dim colno As Integer = e.Column
        Dim txtlen As Integer
        Dim txt As String
        Dim i As Integer
        Dim Dream() As String

        txt = fpS.Cells(rowno, colno).Text
        txtlen = util.drAT("http://", txt, False)


        Dream = New String() {"<", "'", ",", ";", ")", "(", Chr(10)}

        If txtlen > 0 And colno = fp유틸_.pos("덧글창", True, True) Then
            txt = util.SUBS(txt, txtlen, 10000000)

            For i = 1 To txt.Length
                txtlen = Array.IndexOf(Dream, util.SUBS(txt, i, 1))

                If txtlen > -1 Then
                    클릭URL = util.SUBS(txt, 1, i - 1)
                    Exit For
                End If
            Next

            If 클릭URL = "" Then 클릭URL = txt
        End If


    End Sub


    ''' <summary>
    ''' Stores the column so the EditModeOn event that follows can tell a double-click into 덧글창.
    ''' </summary>
    Private Sub fp_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellDoubleClick
        클릭URL = ""


        Dim rowno As Integer = e.Row
        Dim colno As Integer = e.Column


        심사코드 = e.Column


    End Sub

    ''' <summary>
    ''' Puts the caret at the end of the text when the double-clicked column is 덧글창, and ignores any
    ''' error from the editor cast. It then resets 심사코드 so the next edit mode entry starts fresh.
    ''' </summary>
    Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn


        If 심사코드 = fp유틸_.pos("덧글창", True, True) Then
            Try
                Dim gge As GeneralEditor
                gge = fp.EditingControl
                gge.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.End
            Catch myerror As Exception
            End Try
        End If


        심사코드 = 0
    End Sub

    Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell

    End Sub
End Class
