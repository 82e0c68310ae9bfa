Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Public Class DeskWinFaq
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Id of the chosen entry, handed back to the caller: negated by bt선택, positive after bt세부내용보기,
    ''' and 0 on cancel.
    ''' </summary>
    Public cid As Integer '리턴 Id
    Public c제목 As String
    Public a메뉴모음() As String
    ''' <summary>
    ''' hF3 is the settings key for the saved layout, hF6 is the fallback layout used when nothing
    ''' is stored, and hF5 is the layout actually applied, which FarPoint_Save compares against
    ''' before writing.
    ''' </summary>
    Dim hF3 As String = "DeskWinFaq"
    Dim hF5 As String
    Dim hF6 As String = ""
    Dim _Tag As String
    Dim p유일 As Boolean
    Dim p성형 As Boolean
    Dim spread As fp유틸
    Dim ga_Adpt As OleDbDataAdapter
    Dim gv_Data As DataView
    Dim gc_Cmb As OleDbCommandBuilder
    Dim gr_Row As DataRow

    ''' <summary>
    ''' True while tb검색 has focus, set and cleared by its GotFocus and LostFocus handlers.
    ''' </summary>
    Dim loading As Boolean
    ''' <summary>
    ''' Local reference to the shared cached table; search and category filtering read only this and
    ''' never call the web service.
    ''' </summary>
    Dim dtDoctorWinHelp As DataTable

    Private Sub DeskWinFaq_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' The layout string holds fixed-width fields: chars 1-4 are height, 5-8 width, 9-13 top
        ' and 14-18 left. From char 19 on, each column width takes 3 chars, matching what
        ' FarPoint_Save writes.
        hF5 = cfgRead(hF3, hF6, "")
        ' A blank stored value falls back to the default layout in hF6.
        If hF5.Trim = "" Then
            hF5 = hF6
        End If
        MainUt.F폼조정_독립(Me, CInt(drVAL(SUBS(hF5, 9, 5), True)), CInt(drVAL(SUBS(hF5, 14, 5), True)), CInt(drVAL(SUBS(hF5, 5, 4), True)), CInt(drVAL(SUBS(hF5, 1, 4), True)), False)
        ' Everything from char 19 on is the run of column widths that 홈페이지가변창크기재설정 consumes.
        _Tag = SUBS(hF5, 19, 10000000)

        Me.lstPart.OperationMode = OperationMode.SingleSelect
        Me.lstPart.Rows.Default.Resizable = False
        Me.lstPart.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
        Me.lstPart.DefaultStyle.CellType = TxtCell
        FpPart.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both

        spread = New fp유틸(fp)
        spread.spFIELD = {{"no", "", ""},
                       {"등록번호", "", ""},
                       {"환자명", "", ""},
                       {"회원번호", "", ""},
                        {"조회수", "90", ""},
                       {"생일", "", ""}}
        spread.spEXTEND = New String(-1, -1) {}
        spread.fp정의(False, True)

        fpS.OperationMode = OperationMode.SingleSelect
        fpS.Rows.Default.Resizable = False

        ' A cfgFCOLOR of 0 keeps the plain black skin; any other value switches to the yellow skin
        ' plus the configured background, which the buttons are recoloured to match.
        If cfgFCOLOR = 0 Then
            Me.lstPart.ActiveSkin = BlackSkin
            fpS.ActiveSkin = BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            Me.lstPart.ActiveSkin = YellowSkin
            fpS.ActiveSkin = YellowSkin
            Me.BackColor = cfg가변창바탕색
            F버튼색상처리(Me.BackColor, bt검색, bt다시읽기, bt선택, bt세부내용보기, bt취소)
        End If
        Me.lstPart.RowHeaderVisible = False

        Dim i As Integer
        ' With user sorting allowed, grid row order can differ from table order. The buttons
        ' therefore read the visible active row, not a table index.
        For i = 0 To fpS.ColumnCount - 1
            fpS.Columns(i).AllowAutoSort = True
        Next

        홈페이지가변창크기재설정()

        Me.p유일 = True

        ' The FAQ table is cached in config and shared across openings, so only the first opening,
        ' or bt다시읽기, hits the web service.
        If config.dt직원답변Win도움말 Is Nothing Then
            직원답변Win도움말조회()
        Else
            직원답변Win도움말화면보여주기()
        End If
    End Sub

    ''' <summary>
    ''' Applies the stored column widths, 3 chars per column. For example, column 2 reads chars 7-9
    ''' of _Tag, and a width of 0, from a missing or short entry, falls back to 50.
    ''' </summary>
    Private Sub 홈페이지가변창크기재설정()
        Dim i As Integer
        Dim W As Integer, L As Integer
        L = 0
        With fpS
            For i = 0 To fpS.Columns.Count - 1
                W = CInt(drVAL(SUBS(_Tag, i * 3 + 1, 3), True))
                .Columns(i).Width = IIf(W = 0, 50, W)
            Next
            L = L + fpS.Columns.Count * 3
        End With
    End Sub
    ''' <summary>
    ''' Fetches the whole FAQ table into the shared cache, then redraws. An optional id reselects
    ''' that entry afterwards.
    ''' </summary>
    Private Sub 직원답변Win도움말조회(Optional a등록번호 As String = "")

        Cursor = Cursors.WaitCursor
        Try
            Dim q As String = "SELECT * FROM HOMEPAGE_FAQ "

            config.dt직원답변Win도움말 = UtilWebService.QryHome(q, True)

        Catch ex As Exception
            MsgBox(ex.Message)
            Cursor = Cursors.Arrow
            Exit Sub
        End Try
        직원답변Win도움말화면보여주기(a등록번호)

        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Fills the grid from the cache and rebuilds the category list from the distinct AREA values
    ''' found while filling.
    ''' </summary>
    Private Sub 직원답변Win도움말화면보여주기(Optional a등록번호 As String = "")
        dtDoctorWinHelp = config.dt직원답변Win도움말
        Dim i As Integer, j As Integer
        Dim ar As New ArrayList
        Dim sTmp As String

        With fpS
            .RowCount = 0
            .RowCount = dtDoctorWinHelp.Rows.Count
            For i = 0 To dtDoctorWinHelp.Rows.Count - 1
                With dtDoctorWinHelp.Rows(i)
                    fpS.Cells(i, spread.pos("등록번호", True, True)).Text = TRA(.Item("FAQ_ID"), "0000000", "-", -1, -1)
                    fpS.Cells(i, spread.pos("환자명", True, True)).Text = .Item("QUESTIONER")
                    fpS.Cells(i, spread.pos("회원번호", True, True)).Text = .Item("MOBILE")
                    fpS.Cells(i, spread.pos("생일", True, True)).Text = DTOC4(.Item("BONEN_DATE"), False)
                    fpS.Cells(i, spread.pos("조회수", True, True)).Text = TRA(.Item("HIT"), "", "", -1, -1)
                    sTmp = NullToStr(.Item("AREA"))
                    ' Collects each AREA once; a null AREA is gathered through NullToStr.
                    If ar.IndexOf(sTmp) = -1 Then ar.Add(sTmp)
                End With
            Next

            ' With no id given, the first row is selected. Otherwise the row whose id text matches
            ' is selected and scrolled to the centre; if none matches, j stays 0 and the first row
            ' is used.
            If fpS.RowCount > 0 Then
                If a등록번호 = "" Then
                    fpS.SetActiveCell(0, 0)
                    fpS.AddSelection(0, 0, 1, 1)
                Else
                    j = 0
                    For i = 0 To fpS.RowCount - 1
                        If fpS.Cells(i, spread.pos("등록번호", True, True)).Text = a등록번호 Then
                            j = i
                            Exit For
                        End If
                    Next
                    fpS.SetActiveCell(j, 0)
                    fpS.AddSelection(j, 0, 1, 1)
                    fp.ShowRow(0, j, VerticalPosition.Center)
                End If
            End If
        End With
        With lstPart
            .RowCount = 0
            ' Row 0 is the red "전체" entry meaning no filter, so the categories are shifted down by
            ' one. For example, areas B and A become rows 1 and 2 after sorting, as A and B.
            .RowCount = ar.Count + 1
            .Cells(0, 1).Text = "전체"
            .Cells(0, 1).ForeColor = Color.Red
            ar.Sort()
            For i = 0 To ar.Count - 1
                .Cells(i + 1, 1).Text = ar.Item(i)

                ' An empty area name gets red text like "전체", so the blank category stays visible.
                If ar.Item(i) = "" Then
                    .Cells(i + 1, 1).ForeColor = Color.Red
                End If
            Next
            .SetActiveCell(0, 0)
            .AddSelection(0, 0, 1, 1)
        End With
    End Sub

    ''' <summary>
    ''' Returns the active row's id negated together with its title, and closes with OK. For
    ''' example, an id whose text reads as 123 comes back as cid = -123.
    ''' </summary>
    Private Sub bt선택_Click(sender As Object, e As EventArgs) Handles bt선택.Click

        Dim r As Integer
        r = fpS.ActiveRowIndex
        ' An empty grid leaves cid and c제목 untouched and keeps the window open.
        If fpS.RowCount = 0 Then Exit Sub
        cid = drVAL(fpS.Cells(r, spread.pos("등록번호", True, True)).Text, True) * -1
        c제목 = fpS.Cells(r, spread.pos("제목", True, True)).Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt세부내용보기_Click(sender As Object, e As EventArgs) Handles bt세부내용보기.Click

        Dim r As Integer
        r = fpS.ActiveRowIndex
        If fpS.RowCount = 0 Then Exit Sub
        ' Unlike bt선택, the id stays positive here, and the window stays open while the detail page
        ' opens non-modally.
        cid = drVAL(fpS.Cells(r, spread.pos("등록번호", True, True)).Text, True)
        Dim 등록번호 As String, 회원번호 As String, 환자명 As String, 번호 As Integer
        등록번호 = fpS.Cells(r, spread.pos("등록번호", True, True)).Text
        회원번호 = fpS.Cells(r, spread.pos("회원번호", True, True)).Text
        환자명 = fpS.Cells(r, spread.pos("환자명", True, True)).Text
        번호 = CInt(drVAL(fpS.Cells(r, spread.pos("no", True, True)).Text, True))
        Dim tmp As QNAhelp = New QNAhelp
        tmp.url = "http://qna.example/" & cid
        tmp.Show()
    End Sub

    ''' <summary>
    ''' Rebuilds the layout string in the same order and widths that DeskWinFaq_Load reads. It
    ''' writes to settings only when the string differs from the one applied at load.
    ''' </summary>
    Private Sub FarPoint_Save(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim i As Integer
        Dim s As String
        s = ""
        s = s + drSTR(Me.Height, 4)
        s = s + drSTR(Me.Width, 4)
        s = s + drSTR(Me.Top, 5)
        s = s + drSTR(Me.Left, 5)
        With fpS
            For i = 0 To fpS.Columns.Count - 1
                s = s + drSTR(.Columns(i).Width, 3)
            Next
        End With
        If hF5 <> s Then cfg(hF3, s)
    End Sub

    Private Sub bt검색_Click(sender As Object, e As EventArgs) Handles bt검색.Click
        직원답변Win도움말검색()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the whole cached table one matching row at a time, ignoring the
    ''' selected category. The keywords are looked for in the questioner and mobile shown in the
    ''' grid, and ckOR decides whether any keyword or all keywords must match.
    ''' </summary>
    Private Sub 직원답변Win도움말검색()
        Dim i As Integer
        Dim r As Integer
        fpS.RowCount = 0
        For i = 0 To dtDoctorWinHelp.Rows.Count - 1
            With dtDoctorWinHelp.Rows(i)
                If F멀티조건검색(.Item("QUESTIONER") & " " & .Item("MOBILE"), tb검색.Text, ckOR.Checked) Then
                    fpS.RowCount = fpS.RowCount + 1
                    r = fpS.RowCount - 1
                    fpS.Cells(r, spread.pos("등록번호", True, True)).Text = TRA(.Item("FAQ_ID"), "0000000", "-", -1, -1)
                    fpS.Cells(r, spread.pos("환자명", True, True)).Text = .Item("QUESTIONER")
                    fpS.Cells(r, spread.pos("회원번호", True, True)).Text = .Item("MOBILE")
                    fpS.Cells(r, spread.pos("생일", True, True)).Text = DTOC4(.Item("BONEN_DATE"), False)
                    fpS.Cells(r, spread.pos("조회수", True, True)).Text = TRA(.Item("HIT"), "", "", -1, -1)
                End If
            End With
        Next
        fp.Focus()
    End Sub

    ''' <summary>
    ''' Clears both return values so that a cancelled dialog never hands back a stale selection.
    ''' </summary>
    Private Sub bt취소_Click(sender As Object, e As EventArgs) Handles bt취소.Click
        cid = 0
        c제목 = ""
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FpPart_EnterCell(sender As Object, e As EnterCellEventArgs) Handles FpPart.EnterCell
        분류별목록보기()
    End Sub

    ''' <summary>
    ''' Shows the rows of the chosen category. Row 0 shows everything, and any other row filters on
    ''' that exact AREA text.
    ''' </summary>
    Private Sub 분류별목록보기()
        Dim i As Integer
        Dim r As Integer, s As String
        r = lstPart.ActiveRowIndex
        ' The active row is read before this check, but it is used only once the list is known to
        ' have rows.
        If lstPart.RowCount = 0 Then Exit Sub
        gv_Data = New DataView(dtDoctorWinHelp)
        ' CurrentRows skips rows deleted from the cached table.
        gv_Data.RowStateFilter = DataViewRowState.CurrentRows
        If r > 0 Then
            s = lstPart.Cells(r, 1).Text
            ' Single quotes are doubled for the filter syntax, so an area named O'Neil becomes
            ' 'O''Neil'.
            gv_Data.RowFilter = "ISNULL(AREA, '') = '" & s.Replace("'", "''") & "'"
        End If
        With fpS
            .RowCount = 0
            .RowCount = gv_Data.Count
            For i = 0 To gv_Data.Count - 1
                With gv_Data(i)
                    fpS.Cells(i, spread.pos("등록번호", True, True)).Text = TRA(.Item("FAQ_ID"), "0000000", "-", -1, -1)
                    fpS.Cells(i, spread.pos("환자명", True, True)).Text = .Item("QUESTIONER")
                    fpS.Cells(i, spread.pos("회원번호", True, True)).Text = .Item("MOBILE")
                    fpS.Cells(i, spread.pos("생일", True, True)).Text = DTOC4(.Item("BONEN_DATE"), False)
                    fpS.Cells(i, spread.pos("조회수", True, True)).Text = TRA(.Item("HIT"), "", "", -1, -1)
                End With
            Next
            If fpS.RowCount > 0 Then
                fpS.SetActiveCell(0, 0)
                fpS.AddSelection(0, 0, 1, 1)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Enter in the search box runs the same search as the search button.
    ''' </summary>
    Private Sub tb검색_KeyUp(sender As Object, e As KeyEventArgs) Handles tb검색.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            bt검색_Click(sender, e)
        End If
    End Sub

    Private Sub tb검색_KeyUpQQQ(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Space And loading = False
                e.Handled = True
                Me.tb검색.Focus()
            Case Keys.Enter And loading = False
                e.Handled = True
                bt검색_Click(sender, e)
            Case Keys.F2
                Me.tb검색.Focus()
        End Select
    End Sub

    Private Sub fpc_KeyUp(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub tb검색_GotFocus(sender As Object, e As EventArgs) Handles tb검색.GotFocus
        loading = True
    End Sub

    Private Sub tb검색_LostFocus(sender As Object, e As EventArgs) Handles tb검색.LostFocus
        loading = False
    End Sub

    ''' <summary>
    ''' A double-click on any cell behaves like pressing the select button on the active row.
    ''' </summary>
    Private Sub fp_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles fp.CellDoubleClick
        bt선택_Click(sender, e)
    End Sub

    Private Sub fp_KeyUp(sender As Object, e As KeyEventArgs) Handles fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Space And loading = False
                tb검색.Focus()
            Case Keys.Enter
        End Select
    End Sub

    ''' <summary>
    ''' Forces a fresh fetch and replaces the shared cache for every later opening as well.
    ''' </summary>
    Private Sub bt다시읽기_Click(sender As Object, e As EventArgs) Handles bt다시읽기.Click
        직원답변Win도움말조회()
    End Sub

    ''' <summary>
    ''' Toggling between any and all reruns the search straight away with the current keywords.
    ''' </summary>
    Private Sub ck검색_CheckedChanged(sender As Object, e As EventArgs) Handles ckOR.CheckedChanged
        직원답변Win도움말검색()
    End Sub
End Class
