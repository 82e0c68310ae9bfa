Option Strict Off
Option Explicit On

Public Class WebUserCount
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reset to an empty array after every reload; nothing in this form reads it afterwards.
    ''' </summary>
    Private sMMCT As Integer() = New Integer() {}  '//메모리변수
    ''' <summary>
    ''' Set to True only after Load has finished building and filling the grid.
    ''' </summary>
    Private sMMCT수정불가 As Boolean = False
    Private fp유틸 As fp유틸
    Private sWIDTH As String
    ''' <summary>
    ''' Layout string as read from the configuration store at Load; Closing compares against it so
    ''' an unchanged layout is not written back.
    ''' </summary>
    Private cfgPFM As String = ""
    ''' <summary>
    ''' Key and user value passed to cfgRead; the layout is saved under sPFM.
    ''' </summary>
    Private UserID As String = CStr("4013171")
    Private sPFM As String = CStr("4013170")
    Private cMSG As String

    ''' <summary>
    ''' Not used by this form; data_query fills dt2.
    ''' </summary>
    Private dt As New DataTable
    Private dt2 As New DataTable

    ''============================================================================== [Form 개체 선언]

    Private frm인쇄 As frmPRINT

    ''============================================================================== [Form S-Sub/F-Function]

    '===============================================================[SUB, FUNCTION]

    Private Sub WebUserCount_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Layout string: height (4 chars), width (4), top (5), left (5), then 3 chars per column
        ' width, matching the offsets Load reads back (1, 5, 9, 14 and 19 onward).
        Dim cCFG As String = ""

        cCFG &= drSTR(Me.Height, 4)
        cCFG &= drSTR(Me.Width, 4)
        cCFG &= drSTR(Me.Top, 5)
        cCFG &= drSTR(Me.Left, 5)

        Dim i As Integer
        ' Each column takes a fixed 3-character slot, so cMMCT can find column y at offset y*3+1
        ' of the width part.
        For i = 0 To fpS.Columns.Count - 1
            cCFG &= drSTR(fpS.Columns(i).Width, 3)
        Next

        ' Writing only on change avoids touching the store when the user neither moved, resized
        ' nor changed a column.
        If Not (cfgPFM = cCFG) Then
            cfg(sPFM, cCFG)
        End If

    End Sub

    Private Sub WebUserCount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '/////////////////////////////////////////////////////////////////////
        'GRID_BEFORE
        '/////////////////////////////////////////////////////////////////////

        If (config.xJIGWON = "evviren") Or (config.xJIGWON = "fendeto") Then
            Me.bt삭제.Visible = True
        Else
            Me.bt삭제.Visible = False
        End If

        fp유틸 = New fp유틸(Me.fp)
        ' Each row is one column definition; an empty second field keeps the first name as the
        ' header, while DATA_TYPE gets a two-line header.
        fp유틸.spFIELD = New String(,) {
                                        {"No", "", ""},
                                        {"SYSCD", "", ""},
                                        {"USERID", "", ""},
                                        {"LC_NAME", "", ""},
                                        {"CHKTIME", "", ""},
                                        {"ADR", "", ""},
                                        {"WebDbNm", "", ""},
                                        {"DATA_TYPE", "DB TYPE" & ChrW(13) & ChrW(10) & "(txt, mdb, mssql)", ""},
                                        {"COMMENTS", "", ""},
                                        {"RecNum", "", ""}}

        fp유틸.spEXTEND = New String(,) {}
        fp유틸.fp정의(False, True)

        ' Two-state checkbox whose checked text is "1" and unchecked text is empty.
        Dim cbox As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        cbox.ThreeState = False
        cbox.TextTrue = "1"
        cbox.TextFalse = ""
        Me.fpS.Columns(0).CellType = cbox

        Me.fpS.Columns(fp유틸.pos("HptsECOD", True, True)).Locked = False
        Me.fpS.Columns(fp유틸.pos("HptsECOD", True, True)).Visible = Me.bt삭제.Visible

        Me.fpS.Columns(fp유틸.pos("SPECNAM", True, True), fp유틸.pos("SPECMMCT", True, True)).Visible = False

        Dim x As Integer
        ' Starts at 1, so column 0, which holds each row's check mark, is never auto-sorted.
        For x = 1 To Me.fpS.Columns.Count - 1
            Me.fpS.Columns(x).AllowAutoSort = True
        Next x

        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
        '==============RowHeight 변경 못하게 막기==============
        Me.fpS.Rows.Default.Resizable = False
        '=============================================================================================== [화면칼라]
        If cfgFCOLOR = 0 Then
            Me.fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = cfg가변창바탕색
        End If
        '/////////////////////////////////////////////////////////////////////
        '//화면 속성
        '/////////////////////////////////////////////////////////////////////
        Me.fpS.Protect = True

        ' The sheet is protected with every cell locked by default, so only columns unlocked
        ' explicitly (as above) accept input.
        Me.fpS.OperationMode = FarPoint.Win.Spread.OperationMode.Normal

        Me.fpS.DefaultStyle.Locked = True
        Me.fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        Me.cfgPFM = cfgRead(Me.sPFM, Me.UserID, "")
        ' Arguments are taken from the layout string as top (9,5), left (14,5), width (5,4) and
        ' height (1,4), in that order.
        F폼조정_독립(Me, drVAL(SUBS(Me.cfgPFM, 9, 5), True), drVAL(SUBS(Me.cfgPFM, 14, 5), True), drVAL(SUBS(Me.cfgPFM, 5, 4), True), drVAL(SUBS(Me.cfgPFM, 1, 4), True), False)

        ' Everything from position 19 on is the column-width part written by Closing.
        Me.sWIDTH = SUBS(Me.cfgPFM, 19, 10000000)

        ' Widths must be applied after fp정의 has built the columns, and before rows are loaded.
        cMMCT()

        data_query()

        Me.sMMCT수정불가 = True
    End Sub

    ''' <summary>
    ''' Applies saved widths column by column from the 3-character slots in sWIDTH.
    ''' </summary>
    Private Sub cMMCT()
        Dim y As Integer
        Dim iWidth As Integer
        For y = 0 To Me.fpS.Columns.Count - 1
            ' For example, with sWIDTH = "080120", column 1 reads characters 4 to 6, giving 120.
            iWidth = drVAL(SUBS(Me.sWIDTH, y * 3 + 1, 3), True)
            ' A missing or zero slot, such as when no layout was saved or new columns were added,
            ' falls back to a width of 50.
            Me.fpS.Columns(y).Width = IIf(iWidth = 0, 50, iWidth)
        Next y
    End Sub
    '___________________________________________________________________________________________________
    ' ** 폼조정
    '___________________________________________________________________________________________________
    Private Sub fm조정(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '………………………………………………………………………………………………………………………………………………………………
        Call data_query()
        '………………………………………………………………………………………………………………………………………………………………
    End Sub

    '___________________________________________________________________________________________________
    Private Sub data_query()
        ' The wait cursor is restored at the end of the method, and also inside the Catch branch.
        Me.Cursor = Cursors.WaitCursor

        ' Query    : 사용자 접속(콜업) 현황

        Dim str_sql As String = "SELECT * FROM WebUserCount ORDER BY RecNum DESC"

        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim conn As System.Data.OleDb.OleDbConnection

        Dim iROW As Integer

        conn = New System.Data.OleDb.OleDbConnection(config.SMARTconnStr)

        da = New System.Data.OleDb.OleDbDataAdapter(str_sql, conn)
        ' dt2 is replaced before Fill, so after a failed query the grid is rebuilt only from rows
        ' Fill managed to add, not from the previous list.
        dt2 = New DataTable

        Try
            da.Fill(dt2)
        Catch ee As Exception
            MsgBox(ee.Message, MsgBoxStyle.Critical, "Dr.Client")
            Me.Cursor = Cursors.Arrow
        End Try

        'fp 지우기
        fpS.RowCount = 0
        ' Clearing to 0 before setting the new count drops any cell values left from the previous
        ' load.
        fpS.RowCount = dt2.Rows.Count

        For iROW = 0 To dt2.Rows.Count - 1
            With dt2.Rows(iROW)
                ' Column 0 is the per-row check mark; every reload starts with nothing checked.
                fpS.Cells(iROW, 0).Value = False

                fpS.Cells(iROW, fp유틸.pos("SYSCD", True, True)).Text = NullToStr(.Item("SYSCD"))
                fpS.Cells(iROW, fp유틸.pos("USERID", True, True)).Text = NullToStr(.Item("USERID"))
                fpS.Cells(iROW, fp유틸.pos("LC_NAME", True, True)).Text = NullToStr(.Item("LC_NAME"))
                fpS.Cells(iROW, fp유틸.pos("CHKTIME", True, True)).Text = NullToStr(.Item("CHKTIME"))
                fpS.Cells(iROW, fp유틸.pos("ADR", True, True)).Text = NullToStr(.Item("ADR"))
                fpS.Cells(iROW, fp유틸.pos("DATA_TYPE", True, True)).Text = NullToStr(.Item("DATA_TYPE"))
                fpS.Cells(iROW, fp유틸.pos("COMMENTS", True, True)).Value = NullToNum(.Item("COMMENTS"))
                fpS.Cells(iROW, fp유틸.pos("RecNum", True, True)).Value = NullToNum(.Item("RecNum"))
                fpS.Cells(iROW, fp유틸.pos("UPDDT", True, True)).Text = .Item("UPDDT")

            End With
        Next iROW

        ' The title shows the number of rows loaded, for example "WEB접속로그기록-25건".
        Me.Text = "WEB접속로그기록-" & fpS.RowCount & "건"

        ReDim sMMCT(-1)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        ' Nothing to delete on an empty grid, and the confirmation prompt is skipped.
        If fpS.RowCount = 0 Then Return

        Dim icol As Integer
        Dim i As Integer

        icol = fpS.ActiveRowIndex

        If MsgBox("삭제 하시겠습니까?", vbYesNo, "Dr.Client") = vbNo Then Return

        Dim conn As New System.Data.OleDb.OleDbConnection(config.SMARTconnStr)
        conn.Open()
        Dim cmd As System.Data.OleDb.OleDbCommand = conn.CreateCommand

        ' One DELETE is issued per checked row, keyed by the RecNum value held in that row, on a
        ' single open connection.
        For i = 0 To (fpS.RowCount - 1)
            If fpS.Cells(i, 0).Value = True Then
                Dim Num As Integer = fpS.Cells(i, fp유틸.pos("RecNum", True, True)).Value

                cmd.CommandText = "DELETE FROM WebUserCount WHERE RecNum=" & Num
                cmd.ExecuteNonQuery()
            End If
        Next i
        conn.Close()
        ' Reloading afterwards removes the deleted rows from the grid and clears all check marks.
        data_query()
    End Sub

    '__________________________________________________________________________________
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    Private Sub fp_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        ' Only a click on the header of column 0 acts here; clicks on ordinary cells fall through
        ' unchanged.
        If fpS.RowCount > 0 And e.ColumnHeader = True And e.Column = 0 Then
            Dim i As Integer
            Dim sTF As Boolean
            ' The new state is the inverse of row 0, so if row 0 is checked every row is
            ' unchecked, otherwise every row is checked.
            sTF = CBool(Not fpS.Cells(0, 0).Value)
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, 0).Value = sTF
            Next i
        End If
    End Sub

    Private Sub bt새로고침_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt새로고침.Click
        data_query()
    End Sub

    Private Sub btWEBID_Click(sender As Object, e As EventArgs) Handles btWEBID.Click
        Dim f As Form
        ' An already open WEBID screen is reused instead of opening a second one.
        f = F폼존재("WEBID", "")
        If f Is Nothing Then f = New WEBID()
        ' The window is placed inside the main MDI form only when the WebDebug setting is 0; any
        ' other value leaves it as a separate window.
        If cfg숫자("WebDebug", "W", "") = 0 Then f.MdiParent = n메인폼
        f.Show()
    End Sub
End Class
