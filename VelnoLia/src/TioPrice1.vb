Option Strict Off
Option Explicit On 

Imports System.Data.SqlClient
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType


''' <summary>
''' Grid editor for the supplier price records held in config.svRCOMPxx; it loads them into fpS,
''' writes edits back to shared settings and records which supplier is current.
''' </summary>
Public Class TioPrice1

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()
    End Sub

    Private col숨김 As Boolean = False
    ''' <summary>
    ''' Settings key for the column widths, built in Load from the window caption and reused by the
    ''' closing handler.
    ''' </summary>
    Private pubCFGFILE As String
    ''' <summary>
    ''' Width string read at load, compared at close so the settings are only rewritten when a
    ''' column was resized.
    ''' </summary>
    Private w_cfgR As String
    Private 수량변경가능 As Boolean = True
    Private 거래처별단가표_실행중 As Boolean = False
    Private 새로운행삽입방식 As Boolean = True
    Private m_현재행 As Integer
    ''' <summary>
    ''' Set only by fp_EditChange and cleared only after a successful save; it gates both saving and
    ''' the close prompt.
    ''' </summary>
    Private m_변경있음 As Boolean = False

    Private w_exVAL() As Integer = {}

    Private pubfp As fp유틸

    Private Sub TioPrice1_Closing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = FormWindowState.Normal
        ' If the save is refused during the code check, closing is cancelled so the edits stay on
        ' screen; answering No discards them and the form closes.
        If m_변경있음 Then
            Select Case MsgBox("변경된 내용을 자장하시겠습니까?", MsgBoxStyle.YesNo, "자료저장")
                Case MsgBoxResult.Yes
                    If 직접디비저장_단가DB반영() = False Then
                        e.Cancel = True
                        Return
                    End If
            End Select
        End If

        Dim w_colW As String = ""
        Dim i As Integer
        ' Each width becomes a 3-character field, matching the 3-character slices Load reads at
        ' i*3+1.
        For i = 0 To fpS.ColumnCount - 1
            w_colW = w_colW & util.drSTR(fpS.Columns(i).Width, 3)
        Next

        If w_colW <> w_cfgR Then util.cfg(pubCFGFILE, w_colW)

    End Sub

    Private Sub 거래처별단가표_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True


        pubfp = New fp유틸(fp)
        With pubfp
            ' Field order here is also the position order of the 14 record fields that Load splits
            ' and the save function rebuilds.
            .spFIELD = {{"숨김1", "", ""}, _
                        {"숨김2", "", ""}, _
                        {"거래처코드", "", ""}, _
                        {"거래처명칭", "", ""}, _
                        {"세율", "", ""}, _
                        {"단가", "", ""}, _
                        {"단가1", "", ""}, _
                        {"비고", "", ""}, _
                        {"forCRUD", "", ""}, _
                        {"커서이동", "", ""}, _
                        {"마지막수정일시", "", ""}, _
                        {"최근수정ID", "", ""}, _
                        {"코드ID", "", ""}, _
                        {"바코드번호", "", ""}}

            .spEXTEND = New String(-1, -1) {}
            .fp정의(False, True)
        End With

        ' Row-wise single selection over unlocked cells makes every cell editable while
        ' ActiveRowIndex still names one supplier row.
        fpS.OperationMode = OperationMode.Normal
        fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        fpS.Rows.Default.Resizable = False
        fpS.DefaultStyle.Locked = False

        ' A zero colour setting keeps the dark skin and system colour; any other value switches to
        ' the yellow skin and recolours the buttons to match the background.
        If cfgFCOLOR = 0 Then
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
            util.F버튼색상처리(BackColor, bt거래처, bt기본상호선택, bt현재상호선택)
        End If

        Dim cfgR As String = "COLUMN"

        pubCFGFILE = "거래처단가." & util.STRT(Me.Text, ".", "")
        pubCFGFILE = util.STRT(pubCFGFILE, ".", "")
        pubCFGFILE = util.STRT(pubCFGFILE, ".", "")

        ' An empty result leaves every column at the 30-pixel fallback below.
        w_cfgR = util.cfgRead(pubCFGFILE, cfgR, "")

        Dim i As Integer
        Dim ix As Integer
        For i = 0 To fpS.ColumnCount - 1
            ' Column i reads characters i*3+1 to i*3+3, so column 2 uses characters 7 to 9; a
            ' missing or non-positive value becomes 30.
            ix = util.drVAL(util.SUBS(w_cfgR, i * 3 + 1, 3), True)
            If ix <= 0 Then ix = 30
            fpS.Columns(i).Width = ix
        Next

        ' Entry 0 of svRCOMPxx is not shown; grid row i holds entry i+1, so an array of length 4
        ' gives 3 rows.
        fpS.RowCount = config.svRCOMPxx.Length - 1

        Dim w_vsplit() As String
        For i = 0 To fpS.RowCount - 1
            ' Chr(27) separates fields, and ReDim Preserve to 14 slots pads short records with
            ' empty fields and drops any extras.
            w_vsplit = Split(config.svRCOMPxx(i + 1), Chr(27))
            ReDim Preserve w_vsplit(13)    '14개

            fpS.Cells(i, pubfp.pos("숨김1", True, True)).Text = w_vsplit(0)
            fpS.Cells(i, pubfp.pos("숨김2", True, True)).Text = w_vsplit(1)
            fpS.Cells(i, pubfp.pos("거래처코드", True, True)).Text = w_vsplit(2)
            fpS.Cells(i, pubfp.pos("거래처명칭", True, True)).Text = w_vsplit(3)
            fpS.Cells(i, pubfp.pos("세율", True, True)).Text = w_vsplit(4)
            fpS.Cells(i, pubfp.pos("단가", True, True)).Text = w_vsplit(5)
            fpS.Cells(i, pubfp.pos("단가1", True, True)).Text = w_vsplit(6)
            fpS.Cells(i, pubfp.pos("비고", True, True)).Text = w_vsplit(7)
            fpS.Cells(i, pubfp.pos("forCRUD", True, True)).Text = w_vsplit(8)
            fpS.Cells(i, pubfp.pos("커서이동", True, True)).Text = w_vsplit(9)
            fpS.Cells(i, pubfp.pos("마지막수정일시", True, True)).Text = w_vsplit(10)
            fpS.Cells(i, pubfp.pos("최근수정ID", True, True)).Text = w_vsplit(11)
            fpS.Cells(i, pubfp.pos("코드ID", True, True)).Text = w_vsplit(12)
            fpS.Cells(i, pubfp.pos("바코드번호", True, True)).Text = w_vsplit(13)
        Next

        tb기본상호.Text = config.svCOMPANY

        fp.EditMode = True

        거래처별단가표_실행중 = True

    End Sub


    ''' <summary>
    ''' Stores 0 as the current supplier, meaning the default company shown in tb기본상호, but only
    ''' after pending edits are saved.
    ''' </summary>
    Private Sub 선택btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt기본상호선택.Click
        If 직접디비저장_단가DB반영() = False Then Return
        util.cfg("Mellaza.거래처단가", 0)
        config.n메인로고폼.lb사용회사엄마_표시()
        Me.Close()
    End Sub

    Private Sub bt현재상호_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt현재상호선택.Click
        If 직접디비저장_단가DB반영() = False Then Return
        ' Rows are 0-based but records 1-based, so the third grid row stores 3, matching
        ' svRCOMPxx(3).
        util.cfg("Mellaza.거래처단가", fpS.ActiveRowIndex + 1)
        config.n메인로고폼.lb사용회사엄마_표시()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True without writing when nothing changed; returns False only when the user stops at
    ''' an invalid supplier code, before anything has been written.
    ''' </summary>
    Private Function 직접디비저장_단가DB반영() As Boolean
        If m_변경있음 = False Then
            Return True
        End If

        Dim i As Integer

        For i = 0 To fpS.RowCount - 1

            Dim sVal As String = fpS.Cells(i, pubfp.pos("거래처코드", True, True)).Text
            ' Blank codes are skipped, so empty rows never prompt; each invalid code asks once
            ' whether to continue.
            If sVal.Trim.Length > 0 AndAlso util.IDCHECK("거래처", sVal, False) = False Then
                If MsgBox("선택테거래처 코드가 잘못되었습니다." & vbCrLf & "이행은 체크할 수 없습니다." & vbCrLf & "계속 진행하시겠습니까?", MsgBoxStyle.YesNo, "자료저장 " & i + 1 & "행  거래처" & "'" & sVal) = MsgBoxResult.No Then
                    Return False
                End If
            End If
        Next
        Me.Cursor = Cursors.WaitCursor


        Dim mySQL As String

        For i = 0 To fpS.RowCount - 1

            mySQL = ""

            ' Chr(27) is stripped from every cell because it is the field separator; a stray one
            ' would shift every later field on reload.
            mySQL = mySQL & util.STRT(fpS.Cells(i, pubfp.pos("숨김1", True, True)).Text, Chr(27), "") & Chr(27)
            mySQL = mySQL & util.STRT(util.STRT(fpS.Cells(i, pubfp.pos("숨김2", True, True)).Text, Chr(27), ""), Chr(27), "") & Chr(27)
            mySQL = mySQL & util.STRT(fpS.Cells(i, pubfp.pos("거래처코드", True, True)).Text, Chr(27), "") & Chr(27)
            mySQL = mySQL & util.STRT(fpS.Cells(i, pubfp.pos("거래처명칭", True, True)).Text, Chr(27), "") & Chr(27)
            mySQL = mySQL & util.STRT(fpS.Cells(i, pubfp.pos("세율", True, True)).Text, Chr(27), "") & Chr(27)
            mySQL = mySQL & util.STRT(fpS.Cells(i, pubfp.pos("단가", True, True)).Text, Chr(27), "")
            ' Each row is stored as four settings entries keyed by a group name, Chr(27) and the
            ' 1-based row number, each cut to 255 characters.
            Initial.svWrite("거래처단가" & Chr(27) & CStr(i + 1), util.drLEFT(mySQL, 255), False, "")

            Dim w_sql1, w_sql2, w_sql3 As String
            w_sql1 = ""
            w_sql1 = w_sql1 & util.STRT(fpS.Cells(i, pubfp.pos("단가1", True, True)).Text, Chr(27), "") & Chr(27)
            w_sql1 = w_sql1 & util.STRT(fpS.Cells(i, pubfp.pos("비고", True, True)).Text, Chr(27), "") & Chr(27)
            w_sql1 = w_sql1 & util.STRT(fpS.Cells(i, pubfp.pos("forCRUD", True, True)).Text, Chr(27), "") & Chr(27)
            w_sql1 = w_sql1 & util.STRT(fpS.Cells(i, pubfp.pos("커서이동", True, True)).Text, Chr(27), "")
            Initial.svWrite("거래처단가의단가" & Chr(27) & CStr(i + 1), util.drLEFT(w_sql1, 255), False, "")

            w_sql2 = ""
            w_sql2 = w_sql2 & util.STRT(fpS.Cells(i, pubfp.pos("마지막수정일시", True, True)).Text, Chr(27), "") & Chr(27)
            w_sql2 = w_sql2 & util.STRT(fpS.Cells(i, pubfp.pos("최근수정ID", True, True)).Text, Chr(27), "")
            Initial.svWrite("거래처단가의거래처" & Chr(27) & CStr(i + 1), util.drLEFT(w_sql2, 255), False, "")
            w_sql3 = ""
            w_sql3 = w_sql3 & util.STRT(fpS.Cells(i, pubfp.pos("코드ID", True, True)).Text, Chr(27), "") & Chr(27)
            w_sql3 = w_sql3 & util.STRT(fpS.Cells(i, pubfp.pos("바코드번호", True, True)).Text, Chr(27), "")
            Initial.svWrite("거래처단가의비고" & Chr(27) & CStr(i + 1), util.drLEFT(w_sql3, 255), False, "")

            ' The four groups hold 6, 4, 2 and 2 fields, joined with Chr(27) into the 14 fields
            ' Load expects.
            config.svRCOMPxx(i + 1) = mySQL.Trim & Chr(27) & w_sql1.Trim & Chr(27) & w_sql2.Trim & Chr(27) & w_sql3.Trim
        Next

        ' The update notice goes out only after every row has been written.
        Call DBUtil.Make전체명령하달("거래처단가", "UPDATE")

        ' Clearing the flag keeps the closing handler and the select buttons from saving the same
        ' rows again.
        m_변경있음 = False
        Me.Cursor = Cursors.Arrow

        Return True
    End Function

    Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        ' Entering any cell opens its editor at once, so typing goes straight into the cell.
        fp.EditMode = True
    End Sub

    Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.EditModeOn
        Dim tCELL As GeneralEditor = fp.EditingControl
        tCELL.BackColor = System.Drawing.Color.GreenYellow
        ' Selecting all the text means the first keystroke replaces the old value instead of
        ' appending to it.
        tCELL.EditModeCursorPosition = FarPoint.Win.EditModeCursorPosition.SelectAll
    End Sub

    Private Sub fp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.TextChanged

    End Sub

    Private Sub fp_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        ' Any keystroke in an editor marks the grid changed, even if the value ends up the same.
        m_변경있음 = True
    End Sub

   End Class
