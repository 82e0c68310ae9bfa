Imports System.Data.OleDb
Imports System.IO

Public Class frm복수공급자등록선택
    Public Sub New()
        InitializeComponent()
    End Sub
    Dim bs내용변경 As Boolean = False
    ''' <summary>
    ''' Config key under which the grid's column widths are kept; Load builds it and FormClosing
    ''' writes to it.
    ''' </summary>
    Dim sv폼폭저장파일명 As String
    ''' <summary>
    ''' The width string as it was read at load; FormClosing compares against it so that widths are
    ''' written back only when they changed.
    ''' </summary>
    Dim sv폼폭 As String
    Dim bs조건클리어ing As Boolean = True
    Dim bs초기화 As Boolean = False
    Dim bs조건클리어 As Boolean = True
    Dim n행번호 As Integer
    ''' <summary>
    ''' Set by fp_EditChange and cleared only after a successful save; it decides whether closing
    ''' prompts and whether F내용변경에따른파일처리 does any work.
    ''' </summary>
    Dim bs변경됨 As Boolean = False
    Dim bt내용변경 As Integer() = New Integer() {}
    Dim fp유틸 As fp유틸


    ''' <summary>
    ''' On close, unsaved edits are offered for saving. Answering Yes and then having the save stop
    ''' (the user answers No to a validation prompt) cancels the close, so the edits stay on screen.
    ''' Answering No closes and discards them.
    ''' </summary>
    Private Sub frm복수공급자등록선택_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.WindowState = FormWindowState.Normal

        If bs변경됨 Then
            If MsgBox("변경된 내역이 있습니다 ! " & vbCrLf & _
                      "변경된 내역을 저장하시겠습니까 ?", MsgBoxStyle.YesNo, "선택!") = MsgBoxResult.Yes Then
                If Not F내용변경에따른파일처리() Then
                    e.Cancel = True
                    Exit Sub
                End If

            End If
        End If

        Dim L As Integer
        Dim str폭 As String = ""
        ' Each column width becomes a fixed three-character chunk, so Load can slice the string
        ' back by position.
        For L = 0 To fpS.ColumnCount - 1
            str폭 = str폭 & drSTR(fpS.Columns(L).Width, 3)
        Next
        ' Widths are written only when they differ from the string read at load.
        If str폭 <> sv폼폭 Then
            cfg(sv폼폭저장파일명, str폭)
        End If

    End Sub

    ''' <summary>
    ''' Load builds the grid, restores saved column widths, and fills it. Row 0 comes from the
    ''' svCOMP globals and the other rows from svRCOMPxx. It then marks the remembered default row
    ''' and loads the seal preview for it.
    ''' </summary>
    Private Sub frm복수공급자등록선택_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.KeyPreview = True
        fp유틸 = New fp유틸(Me.fp)

        With fp유틸
            .spFIELD = New String(,) {{"위치선택", "", ""}, _
                                 {"시설", "", ""}, _
                                 {"시설ID", "", ""}, _
                     {"거래처명", "", ""}, _
                     {"사업자번호", "", ""}, _
                     {"대표자", "", ""}, _
                     {"업태", "", ""}, _
                     {"종목", "", ""}, _
                     {"주소", "", ""}, _
                     {"전화번호", "", ""}, _
                     {"팩스번호", "", ""}, _
                     {"주소2", "", ""}, _
                     {"보조척도", "", ""}, _
                     {"X좌표", "", ""}, _
                     {"Y좌표", "", ""}, _
                     {"파트", "", ""}, _
                     {"지점명", "", ""}}
            .spEXTEND = New String(,) {}
            .fp정의(False, True)
        End With

        With Me.fpS
            .OperationMode = FarPoint.Win.Spread.OperationMode.Normal
            .SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            .SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        End With
        fpS.Rows.Default.Resizable = False
        fpS.DefaultStyle.Locked = False
        ' Column indexes are looked up by name through fp유틸.pos rather than being fixed numbers.
        fpS.ColumnHeader.Cells(0, fp유틸.pos("위치선택", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        fpS.ColumnHeader.Cells(0, fp유틸.pos("대표자", True, True)).CellType = util_Farpoint.TxtCellNoWordwrap

        fpS.Columns(fp유틸.pos("품목ID", True, True)).Locked = True
        fpS.Columns(fp유틸.pos("금액", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        fpS.Columns(fp유틸.pos("품목명", True, True)).Locked = True
        ' Row 0 holds the primary identity taken from the globals; it is locked, and the save loop
        ' starts at row 1, so it is never written back from here.
        fpS.Rows(0).Locked = True
        ' The first three columns stay in view while the sheet scrolls sideways.
        fpS.FrozenColumnCount = 3

        ' A cfgFCOLOR of 0 selects the black skin with the system background; any other value uses
        ' the yellow skin, the configured background colour, and matching button colours.
        If cfgFCOLOR = 0 Then
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = cfg가변창바탕색
            F버튼색상처리(Me.BackColor, bt거래처, bt기본상호선택, bt확인)

        End If

        ' Width string used by cfgRead when nothing has been saved yet.
        Dim sv기본 As String = "500400200200200300200300300300300300300300300300300300300300300"
        sv폼폭저장파일명 = "e:\mim\config\frm복수공급자등록선택"
        sv폼폭저장파일명 = STRT(sv폼폭저장파일명, "frm", "")
        sv폼폭저장파일명 = STRT(sv폼폭저장파일명, ".vb", "")
        sv폼폭 = cfgRead(sv폼폭저장파일명, sv기본, "")
        Dim L As Integer
        Dim n폭 As Integer
        ' Example: column 2 reads characters 7 to 9 of the width string (SUBS(sv폼폭, 7, 3)); a
        ' blank or non-positive chunk falls back to a width of 30.
        For L = 0 To fpS.ColumnCount - 1
            n폭 = drVAL(SUBS(sv폼폭, L * 3 + 1, 3), True)
            If n폭 <= 0 Then n폭 = 30
            fpS.Columns(L).Width = n폭
        Next

        ' Index of the default identity row; 0 means the primary identity in row 0. bt확인 and
        ' bt기본상호선택 write this setting.
        Dim nLine줄번호 As Integer = Convert.ToInt32(cfg숫자("공통", "거래처선택줄번호", ""))
        ' One grid row per svRCOMPxx entry; entry 0 is not read, because row 0 is filled from the
        ' globals instead.
        fpS.RowCount = svRCOMPxx.Length

        L = 0
        ' Row 0's header reads "목록"; the other rows are numbered from 1 in the loop below.
        fpS.RowHeader.Cells(0, 0).Text = "목록"
        fpS.Cells(L, fp유틸.pos("거래처명", True, True)).Text = svCOMPANY
        fpS.Cells(L, fp유틸.pos("사업자번호", True, True)).Text = svCOMPNO
        fpS.Cells(L, fp유틸.pos("대표자", True, True)).Text = svCOMPMAN
        fpS.Cells(L, fp유틸.pos("업태", True, True)).Text = svCOMPUP
        fpS.Cells(L, fp유틸.pos("종목", True, True)).Text = svCOMPJONG
        fpS.Cells(L, fp유틸.pos("주소", True, True)).Text = svCOMPJUSO
        fpS.Cells(L, fp유틸.pos("전화번호", True, True)).Text = svCOMPTEL
        fpS.Cells(L, fp유틸.pos("팩스번호", True, True)).Text = svCOMPFAX
        fpS.Cells(L, fp유틸.pos("주소2", True, True)).Text = svCOMPJUSO2
        fpS.Cells(L, fp유틸.pos("보조척도", True, True)).Text = svCOMPCELL
        fpS.Cells(L, fp유틸.pos("X좌표", True, True)).Text = svCOMPB5
        fpS.Cells(L, fp유틸.pos("Y좌표", True, True)).Text = svCOMPB4
        fpS.Cells(L, fp유틸.pos("파트", True, True)).Text = svCOMPB1
        fpS.Cells(L, fp유틸.pos("지점명", True, True)).Text = svCOMPB2

        ' Row 0's 사업자번호체크 comes from its own config entry, while the other rows take it from field
        ' 14 of their svRCOMPxx entry.
        fpS.Cells(L, fp유틸.pos("사업자번호체크", True, True)).Text = cfgRead("사업자번호체크", "", "")

        ' The "●" in 위치선택 marks the default identity, and that identity's seal is loaded into the
        ' preview.
        If nLine줄번호 = 0 Then
            fpS.Cells(L, fp유틸.pos("위치선택", True, True)).Text = "●"
            기본상호찾기(svCOMPNO)
        End If
        For L = 1 To fpS.RowCount - 1
            fpS.RowHeader.Cells(L, 0).Text = L
            ' Each entry is split on commas into 15 fields, indexes 0 to 14, which map in order
            ' onto the columns below.
            Dim aa() As String = drSPLIT(svRCOMPxx(L), ",", 15, 1000)
            fpS.Cells(L, fp유틸.pos("거래처명", True, True)).Text = aa(0)
            fpS.Cells(L, fp유틸.pos("사업자번호", True, True)).Text = aa(1)
            fpS.Cells(L, fp유틸.pos("대표자", True, True)).Text = aa(2)
            fpS.Cells(L, fp유틸.pos("업태", True, True)).Text = aa(3)
            fpS.Cells(L, fp유틸.pos("종목", True, True)).Text = aa(4)
            fpS.Cells(L, fp유틸.pos("주소", True, True)).Text = aa(5)
            fpS.Cells(L, fp유틸.pos("전화번호", True, True)).Text = aa(6)
            fpS.Cells(L, fp유틸.pos("팩스번호", True, True)).Text = aa(7)
            fpS.Cells(L, fp유틸.pos("주소2", True, True)).Text = aa(8)
            fpS.Cells(L, fp유틸.pos("보조척도", True, True)).Text = aa(9)
            fpS.Cells(L, fp유틸.pos("X좌표", True, True)).Text = aa(10)
            fpS.Cells(L, fp유틸.pos("Y좌표", True, True)).Text = aa(11)
            fpS.Cells(L, fp유틸.pos("파트", True, True)).Text = aa(12)
            fpS.Cells(L, fp유틸.pos("지점명", True, True)).Text = aa(13)
            fpS.Cells(L, fp유틸.pos("사업자번호체크", True, True)).Text = aa(14)

            If L = nLine줄번호 Then
                fpS.Cells(L, fp유틸.pos("위치선택", True, True)).Text = "●"
                기본상호찾기(aa(1))
            End If
        Next

        ' Puts the cursor on the remembered default row and selects that whole row.
        fpS.SetActiveCell(nLine줄번호, 0)
        fpS.AddSelection(nLine줄번호, 0, 1, fpS.ColumnCount)

        도장등록처리()
        ' The read-only text box shows the primary company name, whichever row is marked.
        tb기본상호.Text = svCOMPANY
        fp.EditMode = True
        bs초기화 = True

    End Sub

    ''' <summary>
    ''' Marks each row whose seal is stored. All rows of images are loaded once, and each row's key
    ''' is looked up in memory instead of querying the database per row.
    ''' </summary>
    Private Sub 도장등록처리()


        Dim cn As New OleDbConnection(ConnStr)
        cn.Open()
        Dim cmd As OleDbCommand = cn.CreateCommand
        Dim da As New OleDbDataAdapter("SELECT * FROM images", cn)
        Dim dt As New DataTable

        da.Fill(dt)
        ' DataView.Find searches the sort column, so sorting by NUMS is what lets the lookup below
        ' work.
        dt.DefaultView.Sort = "NUMS"
        cn.Close()

        Dim str사업자번호 As String
        Dim str저장명령 As String
        Dim nLINE As Integer
        For L As Integer = 0 To fpS.RowCount - 1
            ' The key is "NUMS_" followed by the number with its dashes removed, the same form the
            ' capture and file registration use.
            str사업자번호 = STRT(fpS.Cells(L, fp유틸.pos("사업자번호", True, True)).Text, "-", "")
            str저장명령 = "NUMS_" & str사업자번호
            ' Find returns -1 when no stored image has this key.
            nLINE = dt.DefaultView.Find(str저장명령)
            If nLINE > -1 Then
                ' A match replaces the cell text with "●".
                fpS.Cells(L, fp유틸.pos("사업자번호", True, True)).Text = "●"
            End If
        Next

    End Sub
    ''' <summary>
    ''' Refreshes the seal preview and the delete button for one registration number. Dashes are
    ''' removed before the lookup, and only the first matching row is shown.
    ''' </summary>
    Private Sub 기본상호찾기(ByVal as사업자번호 As String)
        as사업자번호 = STRT(as사업자번호, "-", "")
        Dim da As OleDbDataAdapter
        Dim cn As New OleDbConnection(ConnStr)
        da = New OleDbDataAdapter("SELECT * FROM images WHERE NUMS = ?", cn)
        da.SelectCommand.Parameters.AddWithValue("@NUMS", "NUMS_" & as사업자번호)
        Dim dt As New DataTable
        da.Fill(dt)

        ' With no stored row, the preview is cleared and deleting is disabled.
        If dt.Rows.Count = 0 Then
            pb도장.Image = Nothing
            bt도장삭제.Enabled = False
        Else

            bt도장등록.Text = "도장변경"
            ' Image data that cannot be decoded is ignored, leaving the preview and the delete
            ' button as they were.
            Try
                Dim ImgBinary() As Byte
                ImgBinary = dt.Rows(0).Item("ImageData")
                Dim TheMemoryStream As New MemoryStream(ImgBinary)
                pb도장.Image = System.Drawing.Image.FromStream(TheMemoryStream)
                bt도장삭제.Enabled = True

            Catch ex As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Saves any edits first; if the save stops, the default choice is not changed and the form
    ''' stays open.
    ''' </summary>
    Private Sub bt기본상호선택_Click(sender As Object, e As EventArgs) Handles bt기본상호선택.Click
        If Not F내용변경에따른파일처리() Then Exit Sub

        ' Selects the primary identity in row 0 as the default.
        cfg("거래처선택줄번호", 0)

        n메인로고폼.lb사용회사엄마_표시()
        Me.Close()

    End Sub
    Private Sub bt확인_Click(sender As Object, e As EventArgs) Handles bt확인.Click
        If Not F내용변경에따른파일처리() Then Exit Sub

        ' The active row becomes the default identity; row 0 means the primary one.
        cfg("거래처선택줄번호", fpS.ActiveRowIndex)
        n메인로고폼.lb사용회사엄마_표시()
        Me.Close()

    End Sub
    ''' <summary>
    ''' Validates and then persists rows 1 and up. It returns False only when the user declines a
    ''' warning. All warnings are asked before anything is written, so declining leaves the stored
    ''' settings untouched.
    ''' </summary>
    Private Function F내용변경에따른파일처리() As Boolean

        ' With no editor changes, there is nothing to save and callers go on.
        If Not bs변경됨 Then Return True
        Dim i As Integer
        For i = 1 To fpS.RowCount - 1
            ' The name is captured before the commas are removed, so validation sees the text as
            ' typed.
            Dim 새로운거래처명 As String = fpS.Cells(i, fp유틸.pos("거래처명", True, True)).Text
            fpS.Cells(i, fp유틸.pos("거래처명", True, True)).Text = STRT(fpS.Cells(i, fp유틸.pos("거래처명", True, True)).Text, ",", "")
            Dim str분류 As String = fpS.Cells(i, fp유틸.pos("거래처분류", True, True)).Text

            ' A non-empty name that IDCHECK does not accept is only a warning; answering No aborts
            ' the save.
            If 새로운거래처명.Trim.Length > 0 AndAlso Not IDCHECK("거래처명", 새로운거래처명, False) AndAlso _
                MsgBox("거래처명이 초기 정보에 없습니다 !" & vbCrLf & _
                       "이대로 진행하시겠습니까 ?", MsgBoxStyle.YesNo, "거래처명(" & i + 1 & "번째 행) - " & 새로운거래처명) = MsgBoxResult.No Then

                Return False
            End If

            ' The 거래처분류 column is checked as an e-mail address, and an invalid one is likewise
            ' only a warning.
            If str분류.Trim.Length > 0 AndAlso Not EmailAddressCheck(str분류, False) AndAlso _
                MsgBox("이메일(" & i + 1 & "번째 행) 이 정확하지 않습니다 !" & vbCrLf & _
                       "이대로 진행하시겠습니까 ?", MsgBoxStyle.YesNo, str분류) = MsgBoxResult.No Then
                Return False
            End If
        Next

        Me.Cursor = Cursors.WaitCursor

        ' Each row is written as four settings (거래처, 거래처추가, 거래처코드, 시설ID, each followed by the row
        ' number). Fields have their commas removed, are joined with chr(125), and each setting is
        ' capped at 255 characters by drLEFT.
        For L As Integer = 1 To fpS.RowCount - 1
            Dim str문자열 As String = ""
            str문자열 = str문자열 & STRT(fpS.Cells(L, fp유틸.pos("거래처명", True, True)).Text, ",", "") & chr(125)
            ' The registration number is stored without dashes, matching the form used for seal
            ' keys.
            str문자열 = str문자열 & STRT(STRT(fpS.Cells(L, fp유틸.pos("사업자번호", True, True)).Text, "-", ""), ",", "") & chr(125)
            str문자열 = str문자열 & STRT(fpS.Cells(L, fp유틸.pos("대표자", True, True)).Text, ",", "") & chr(125)
            str문자열 = str문자열 & STRT(fpS.Cells(L, fp유틸.pos("업태", True, True)).Text, ",", "") & chr(125)
            str문자열 = str문자열 & STRT(fpS.Cells(L, fp유틸.pos("종목", True, True)).Text, ",", "") & chr(125)
            str문자열 = str문자열 & STRT(fpS.Cells(L, fp유틸.pos("주소", True, True)).Text, ",", "")
            svWrite("거래처" & L, drLEFT(str문자열, 255), False, "")

            Dim str문자열_2 As String = ""
            str문자열_2 = str문자열_2 & STRT(fpS.Cells(L, fp유틸.pos("X좌표", True, True)).Text, ",", "") & chr(125)
            str문자열_2 = str문자열_2 & STRT(fpS.Cells(L, fp유틸.pos("Y좌표", True, True)).Text, ",", "") & chr(125)
            str문자열_2 = str문자열_2 & STRT(fpS.Cells(L, fp유틸.pos("거래처분류", True, True)).Text, ",", "") & chr(125)
            str문자열_2 = str문자열_2 & STRT(fpS.Cells(L, fp유틸.pos("사업자번호체크", True, True)).Text, ",", "")
            svWrite("거래처추가" & L, drLEFT(str문자열_2, 255), False, "")

            Dim str문자열_3 As String = ""
            str문자열_3 = str문자열_3 & STRT(fpS.Cells(L, fp유틸.pos("시설", True, True)).Text, ",", "") & chr(125)
            str문자열_3 = str문자열_3 & STRT(fpS.Cells(L, fp유틸.pos("대표자", True, True)).Text, ",", "")
            svWrite("거래처코드" & L, drLEFT(str문자열_3, 255), False, "")

            Dim str문자열_4 As String = ""
            str문자열_4 = str문자열_4 & STRT(fpS.Cells(L, fp유틸.pos("시설ID", True, True)).Text, ",", "") & chr(125)
            str문자열_4 = str문자열_4 & STRT(fpS.Cells(L, fp유틸.pos("보조척도", True, True)).Text, ",", "") & chr(125)
            str문자열_4 = str문자열_4 & STRT(fpS.Cells(L, fp유틸.pos("지점명", True, True)).Text, ",", "")
            svWrite("시설ID" & L, drLEFT(str문자열_4, 255), False, "")

            ' The in-memory copy is updated too, so reopening the form shows the saved values.
            svRCOMPxx(L) = str문자열.Trim & chr(125) & str문자열_2.Trim & chr(125) & str문자열_3.Trim & chr(125) & str문자열_4.Trim
        Next


        ' Sends the DR_사용회사-Edit command through Make전체명령하달 once all rows are stored.
        Make전체명령하달("명령", "DR_사용회사-Edit")


        bs변경됨 = False
        Me.Cursor = Cursors.Arrow
        Return True
    End Function
    Private Sub fp_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick

    End Sub
    ''' <summary>
    ''' Entering any cell moves the "●" marker to that row and shows that row's seal. This does not
    ''' set bs변경됨; the default is stored only by the buttons.
    ''' </summary>
    Private Sub fp_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        fp.EditMode = True
        Dim L As Integer
        Dim n행 As Integer = e.Row
        Dim str사업자번호 As String = STRT(fpS.Cells(n행, fp유틸.pos("사업자번호", True, True)).Text, "-", "")
        기본상호찾기(str사업자번호)
        ' Every row's marker is cleared first, so exactly one row carries it.
        For L = 0 To fpS.RowCount - 1
            fpS.Cells(L, fp유틸.pos("위치선택", True, True)).Text = ""
        Next
        fpS.Cells(n행, fp유틸.pos("위치선택", True, True)).Text = "●"
    End Sub

    ''' <summary>
    ''' Colours the editor the grid has just opened, taking EditingControl as a GeneralEditor.
    ''' </summary>
    Private Sub fp_EditModeOn(sender As Object, e As EventArgs) Handles fp.EditModeOn
        Dim gen As FarPoint.Win.Spread.CellType.GeneralEditor = fp.EditingControl
        gen.BackColor = Color.GreenYellow
        gen.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)

    End Sub

    Private Sub fp_TextChanged(sender As Object, e As EventArgs) Handles fp.TextChanged
    End Sub

    ''' <summary>
    ''' Any text edit in a cell editor counts as an unsaved change.
    ''' </summary>
    Private Sub fp_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        bs변경됨 = True

    End Sub
    ''' <summary>
    ''' Opens the menu offering capture or file registration, 15 pixels inside the button.
    ''' </summary>
    Private Sub bt도장등록_Click(sender As Object, e As EventArgs) Handles bt도장등록.Click
        Me.ContextMenuStrip1.Show(bt도장등록, New Point(15, 15))
    End Sub

    ''' <summary>
    ''' Deletes every images row whose NUMS equals the active row's "NUMS_" key, then
    ''' refreshes the preview. Database errors are shown as a message.
    ''' </summary>
    Private Sub bt도장삭제_Click(sender As Object, e As EventArgs) Handles bt도장삭제.Click
        If Not MSGNOYES("도장을 삭제하시겠습니까 ?", "도장삭제") Then Exit Sub


        Dim n행 As Integer = fpS.ActiveRowIndex
        Dim str사업자번호 As String = STRT(fpS.Cells(n행, fp유틸.pos("사업자번호", True, True)).Text, "-", "")

        Dim cn As New OleDbConnection(ConnStr)
        cn.Open()
        Dim cmd As OleDbCommand = cn.CreateCommand

        Try
            cmd.CommandText = "DELETE FROM images WHERE NUMS = ?"
            cmd.Parameters.AddWithValue("@NUMS", "NUMS_" & str사업자번호)

            cmd.ExecuteNonQuery()
            cn.Close()

            기본상호찾기(str사업자번호)
            MsgBox("도장이 삭제되었습니다 !")

        Catch ex As Exception
            cn.Close()
            MsgBox(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the capture form modally for the active row, giving it the "NUMS_" key, then refreshes
    ''' the markers and the preview once it closes.
    ''' </summary>
    Private Sub ctm캡쳐등록_Click(sender As Object, e As EventArgs) Handles ctm캡쳐등록.Click
        Dim n행 As Integer = fpS.ActiveRowIndex
        Dim str사업자번호 As String = STRT(fpS.Cells(n행, fp유틸.pos("사업자번호", True, True)).Text, "-", "")

        Dim F캡쳐 As 화면캡쳐 = New 화면캡쳐
        F캡쳐.Text = fpS.Cells(n행, fp유틸.pos("거래처명", True, True)).Text & " 의 도장을 캡쳐합니다 !"
        F캡쳐.sv필드 = "NUMS_" & str사업자번호
        F캡쳐.ShowDialog()

        도장등록처리()

        기본상호찾기(str사업자번호)

    End Sub

    ''' <summary>
    ''' Reads the chosen image file whole and stores its bytes under the active row's "NUMS_" key.
    ''' An existing row is updated and a missing one is inserted. Read or database failures show a
    ''' message and skip the refresh.
    ''' </summary>
    Private Sub ctm파일등록_Click(sender As Object, e As EventArgs) Handles ctm파일등록.Click
        Dim imgbi As Byte() 'imgbi 변수는 바이너리 변수 이미지를 바이너리 형태로 변환한 배열
        Dim fs As FileStream

        Dim ofd As OpenFileDialog = New OpenFileDialog()

        With ofd
            .InitialDirectory = XDIR
            .Filter = "JPEG(*.jpg)|*.jpg|BMP(*.bmp)|*.bmp|GIF(*.gif)|*.gif"
        End With


        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then


            Dim strName As String = ofd.FileName


            Try
                If File.Exists(strName) Then
                    'StreamReader로 파일을 읽어들입니다.
                    fs = New FileStream(strName, FileMode.Open, FileAccess.Read, FileShare.Read)
                    Dim reader As New StreamReader(fs)

                    ' The upper bound is the length minus 1, so the array holds exactly fs.Length
                    ' bytes.
                    ReDim imgbi(fs.Length - 1) '바이너리 배열 변수는 이미지 파일을 바이너리형태로 변환한 값이 -1되어 정의 되어 있음
                    fs.Read(imgbi, 0, fs.Length) 'fs로 읽은 파일을 imgbi배열에 읽어들임
                    reader.Close()

                Else
                    MsgBox("선택한 이미지파일이 없습니다.")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("이미지 변환 실패")
                Exit Sub
            End Try

            Dim n행 As Integer = fpS.ActiveRowIndex
            Dim str사업자번호 As String = STRT(fpS.Cells(n행, fp유틸.pos("사업자번호", True, True)).Text, "-", "")
            Dim str필드 As String = "NUMS_" & str사업자번호
            Dim str저장명령 As String

            Try
                Using cn As New OleDbConnection(ConnStr)
                cn.Open()
                Dim cmd As OleDbCommand = cn.CreateCommand
                Dim da As OleDbDataAdapter = New OleDbDataAdapter("SELECT * FROM images WHERE NUMS = ?", cn)
                da.SelectCommand.Parameters.AddWithValue("@NUMS", str필드)
                Dim dt As New DataTable
                da.Fill(dt)
                cmd.Parameters.Clear()
                ' OleDb binds ? placeholders by position, so the parameters must be added in the
                ' order the SQL lists them: ImageData before NUMS for UPDATE, and NUMS before
                ' ImageData for INSERT.
                If dt.Rows.Count > 0 Then
                    str저장명령 = "UPDATE images SET ImageData = ? WHERE NUMS = ?"
                    cmd.Parameters.Add("@ImageData", OleDbType.VarBinary).Value = imgbi    '입력값 설정 - 이미지이므로!
                    cmd.Parameters.AddWithValue("@NUMS", dt.Rows(0).Item("NUMS"))
                Else
                    str저장명령 = "INSERT INTO images(NUMS, ImageData) VALUES(?, ?)"
                    cmd.Parameters.AddWithValue("@NUMS", str필드)
                    cmd.Parameters.Add("@ImageData", OleDbType.VarBinary).Value = imgbi    '입력값 설정 - 이미지이므로!
                End If
                cmd.CommandText = str저장명령

                cmd.ExecuteNonQuery()
                End Using

            Catch ex As Exception
                MsgBox("DB 변환 실패")
                Exit Sub
            End Try
            도장등록처리()
            기본상호찾기(str사업자번호)
        End If
    End Sub
End Class
