Option Explicit On

Public Class SAGT2new
    ''' <summary>
    ''' Target month of the record. Empty means the current record in 부양가족; any other value selects
    ''' the back-dated row in 부양가족_소급 for that month.
    ''' </summary>
    Public c년월 As String
    ''' <summary>
    ''' "U" opens the screen for viewing only: save and the grid are disabled, the boxes are
    ''' read-only and the cancel button becomes a confirm button.
    ''' </summary>
    Public pWORK As String
    Public c코드 As Integer
    Public c이름 As String

    ''' <summary>
    ''' These hold the single record being edited; after load, view1(0) is always the row on screen,
    ''' whether stored or newly added.
    ''' </summary>
    Dim ad1 As OleDb.OleDbDataAdapter
    Dim dt1 As DataTable
    Dim view1 As DataView
    Dim v공제금액 As String

    ''' <summary>
    ''' Set whenever a box or grid cell changes or a blank record is built. Save writes only when it
    ''' is True, and cancel asks for confirmation only when it is True.
    ''' </summary>
    Dim before_modify As Boolean

    ''' <summary>
    ''' Column-name lists for the 16 grid rows. p인적사항 names the field shown in column 1 of each row
    ''' and p건강보험료 the field in column 3. Save prefixes them with 한도_ and 인정_ to get parameter
    ''' names.
    ''' </summary>
    Dim p인적사항() As String
    Dim p건강보험료() As String

    ''' <summary>
    ''' The text boxes have no border of their own, so a one-pixel gray rectangle is drawn just
    ''' outside each one, one pixel larger than the box.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim p1 As Point
        Dim s1 As Size
        Dim pen1 As New Pen(Color.Gray, 1)
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Then
                p1 = New Point(ctl.Location.X - 1, ctl.Location.Y - 1)
                s1 = New Size(ctl.Size.Width + 1, ctl.Size.Height + 1)
                g.DrawRectangle(pen1, New Rectangle(p1, s1))
            End If
        Next
        pen1.Dispose()
    End Sub
    '-- form 로드 및 표시
    Private Sub SAGT2new_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form's KeyDown see Escape before the focused control does.
        Me.KeyPreview = True
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg가변창바탕색
            util.F버튼색상처리(Me.BackColor, bt저장, bt취소)
        End If

        Me.Text = c년월 & "월분  " & pWORK & "  " & c코드 & "번  " & c이름

        '-- 입력 가능 버튼
        If pWORK = "U" Then
            bt저장.Enabled = False
            Fp.Enabled = False
            bt취소.Text = "확인(&X)"

            Call F화면제어(True)
        End If

        '-- spread 기본값 설정
        Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpS.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpS.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        Me.FpS.DefaultStyle.CellType = util_Farpoint.TxtCell
        Me.FpS.Columns(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpS.Columns(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.FpS.Columns(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        ' Only columns 1 and 3 stay editable, plus cell (0,5), which is unlocked below for the
        ' prior-year payment. Rows 1 and 2 of column 5 and row 16 are filled by F현금영수증금액.
        Me.FpS.Columns(0).Locked = True
        Me.FpS.Columns(2).Locked = True
        Me.FpS.Columns(4, 5).Locked = True
        Me.FpS.Rows(16).Locked = True

        Me.FpS.Cells(0, 5).Locked = False

        '-- 인적사항 리스트
        Dim cn As New OleDb.OleDbConnection(config.ConnStr)
        ' One connection serves all the reads and is closed before the form appears; save opens
        ' its own connection.
        cn.Open()
        Try

        Dim ad0 As New OleDb.OleDbDataAdapter("SELECT 코드,성명,주민번호 FROM 미생물1 WHERE 코드 = " & c코드, cn)
        Dim dt0 As New DataTable
        ad0.Fill(dt0)
        Dim view0 As New DataView(dt0)
        view0.RowStateFilter = DataViewRowState.CurrentRows
        view0.Sort = "코드 ASC"

        Dim 성명str, 주민번호str As String
        Dim i, row As Integer

        '-- 부양가족 리스트
        Dim ad2 As OleDb.OleDbDataAdapter
        Dim dt2 As DataTable
        Dim view_before As DataView = Nothing

        Dim avgstr As String = ""

        row = view0.Find(c코드)
        성명str = util.NullToStr(view0(row)("성명"))
        row = view0.Find(c코드)
        주민번호str = util.NullToStr(view0(row)("주민번호"))
        ' Each row gets an 8-character slice of the value: row 0 starts at position 1, row 1 at 9
        ' and row 15 at 121.
        For i = 1 To 16
            FpS.Cells(i - 1, 0).Text = util.prtSUBS(성명str, (i - 1) * 8 + 1, 8).Trim
        Next
        For i = 1 To 16
            FpS.Cells(i - 1, 2).Text = util.prtSUBS(주민번호str, (i - 1) * 8 + 1, 8).Trim
        Next


        ' A back-dated record needs an existing current record, because a missing back-dated row
        ' is seeded from it below. With no current record the form closes.
        If c년월 <> "" Then
            ad2 = New OleDb.OleDbDataAdapter("SELECT * FROM 부양가족 WHERE 코드 = " & c코드, cn)
            dt2 = New DataTable
            ad2.Fill(dt2)
            view_before = New DataView(dt2)
            view_before.RowStateFilter = DataViewRowState.CurrentRows
            If view_before.Count = 0 Then
                MsgBox("부양가족정보가 없습니다. 입력 후 사용 가능합니다.", MsgBoxStyle.Critical, "부양가족 체크")
                Me.Close()
                Exit Sub
            End If

        End If
        If c년월 = "" Then
            ad1 = New OleDb.OleDbDataAdapter("SELECT * FROM 부양가족 WHERE 코드 = " & c코드, cn)
        Else
            ad1 = New OleDb.OleDbDataAdapter("SELECT * FROM 부양가족_소급 WHERE 코드 = " & c코드 & " AND 년월 = ?", cn)
            ad1.SelectCommand.Parameters.AddWithValue("년월", c년월)
        End If


        dt1 = New DataTable
        ad1.Fill(dt1)
        view1 = New DataView(dt1)
        view1.RowStateFilter = DataViewRowState.CurrentRows
        before_modify = False
        cn.Close()

        ' With no stored row, view-only mode closes. Otherwise a blank row is built so the boxes
        ' and grid have values, and before_modify is set so that save writes it.
        If view1.Count = 0 Then
            If pWORK = "U" Then
                MsgBox("부양가족 정보가 없습니다.", MsgBoxStyle.Critical, "부양가족 체크")
                Me.Close()
                Exit Sub
            End If
            Dim newrow As DataRow = dt1.NewRow
            Dim i1 As Integer
            For i1 = 0 To newrow.Table.Columns.Count - 1
                Dim s1 = newrow.Table.Columns(i1).ColumnName.ToUpper
                If s1 = "코드" Then
                    newrow("코드") = c코드
                ElseIf s1 = "년월" Then
                    If c년월 = "" Then
                        newrow(i1) = ""
                    Else
                        newrow(i1) = c년월
                    End If
                ElseIf c년월 = "" Then
                    newrow(i1) = 0
                Else
                    ' Copies by column position, so 부양가족 and 부양가족_소급 must keep their columns in
                    ' the same order.
                    newrow(i1) = view_before(0)(i1)
                End If
            Next
            dt1.Rows.Add(newrow)
            before_modify = True
        End If

        ' Assigning these texts raises TextChanged, which sets before_modify; it is put back
        ' afterwards so that only a newly built row counts as changed.
        tb경로우대.Text = view1(0)("경로우대")
        tb장애자.Text = view1(0)("장애자")
        tb부양자20.Text = view1(0)("부양자20")
        tb부양자60.Text = view1(0)("부양자60")
        tb배우자.Text = view1(0)("배우자")
        before_modify = (view1(0).Row.RowState = DataRowState.Added)

        FpS.Cells(0, 5).Text = util.TRG(CDec(view1(0)("전년도납부")), config.xxPICGUM)

        For i = 1 To 16
            FpS.Cells(i - 1, 1).Text = util.TRG(util.NullToNum(view1(0)(p인적사항(i - 1))), config.xxPICGUM)
        Next
        For i = 1 To 16
            FpS.Cells(i - 1, 3).Text = util.TRG(util.NullToNum(view1(0)(p건강보험료(i - 1))), config.xxPICGUM)
        Next

        ' Fills the totals row and column 5 from the values just loaded.
        Call F현금영수증금액()

        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes all totals from the grid text each time it runs. For example, a prior-year
    ''' payment of 100,000, a column 1 sum of 300,000 and a column 3 sum of 50,000 give row 16
    ''' column 5 = 100,000 + 300,000 − 50,000 = 350,000.
    ''' </summary>
    Private Sub F현금영수증금액()
        Dim i As Integer
        Dim 총인정금액, 총한도금액, 전년도납부액 As Decimal

        전년도납부액 = util.drVAL(FpS.Cells(0, 5).Text)

        For i = 1 To 16
            총한도금액 = 총한도금액 + util.drVAL(FpS.Cells(i - 1, 1).Text)
        Next
        For i = 1 To 16
            총인정금액 = 총인정금액 + util.drVAL(FpS.Cells(i - 1, 3).Text)
        Next
        FpS.Cells(16, 1).Text = util.TRG(총한도금액, config.xxPICGUM)
        FpS.Cells(16, 3).Text = util.TRG(총인정금액, config.xxPICGUM)
        FpS.Cells(16, 5).Text = util.TRG(전년도납부액 + 총한도금액 - 총인정금액, config.xxPICGUM)

        ' Repeats the two column totals in rows 1 and 2 of column 5, beside their labels.
        FpS.Cells(1, 5).Text = util.TRG(총한도금액, config.xxPICGUM)
        FpS.Cells(2, 5).Text = util.TRG(총인정금액, config.xxPICGUM)

    End Sub
    Private Sub F화면제어(ByVal Bol As Boolean)
        tb경로우대.ReadOnly = Bol
        tb장애자.ReadOnly = Bol
        tb부양자20.ReadOnly = Bol
        tb부양자60.ReadOnly = Bol
        tb배우자.ReadOnly = Bol
    End Sub

    '-- 저장
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Dim i As Integer

        ' When nothing changed, no write happens and no DialogResult is set before the form
        ' closes.
        If before_modify Then
            Dim cn As New OleDb.OleDbConnection(config.ConnStr)
            cn.Open()
            Dim Cmd As OleDb.OleDbCommand = cn.CreateCommand
            Dim tx As OleDb.OleDbTransaction = cn.BeginTransaction()
            Cmd.Transaction = tx
            Try

            ' Replaces rather than updates: the existing row for this code (and month) is deleted,
            ' then a full row is inserted.
            If c년월 = "" Then
                Cmd.CommandText = "DELETE FROM 부양가족 WHERE 코드=" & c코드
            Else
                Cmd.CommandText = "DELETE FROM 부양가족_소급 WHERE 코드=" & c코드 & " AND 년월 = ?"
                Cmd.Parameters.AddWithValue("년월", c년월)
            End If

            Cmd.ExecuteNonQuery()
            ' Cleared so the delete's 년월 parameter does not clash with the insert's parameter set,
            ' which is then addressed by name.
            Cmd.Parameters.Clear()

            ' Every named parameter assigned below must exist after this call, or the lookups by
            ' name fail.
            DBParaAdd.MDBParaAdd("InsertQry", Cmd)

            If c년월 = "" Then
                Cmd.Parameters("년월").Value = ""
            Else
                Cmd.Parameters("년월").Value = c년월
            End If
            Cmd.Parameters("코드").Value = c코드
            Cmd.Parameters("전년도납부").Value = util.drVAL(FpS.Cells(0, 5).Text)
            ' The totals are read back from row 16 as displayed, so F현금영수증금액 must have run after
            ' the last edit.
            Cmd.Parameters("총경감금액").Value = util.drVAL(FpS.Cells(16, 5).Text)
            Cmd.Parameters("총한도금액").Value = util.drVAL(FpS.Cells(16, 1).Text)
            Cmd.Parameters("총인정금액").Value = util.drVAL(FpS.Cells(16, 3).Text)

            Cmd.Parameters("경로우대").Value = util.drVAL(tb경로우대.Text)
            Cmd.Parameters("장애자").Value = util.drVAL(tb장애자.Text)
            Cmd.Parameters("부양자20").Value = util.drVAL(tb부양자20.Text)
            Cmd.Parameters("부양자60").Value = util.drVAL(tb부양자60.Text)
            Cmd.Parameters("배우자").Value = util.drVAL(tb배우자.Text)

            For i = 1 To 16
                Cmd.Parameters("한도_" & p인적사항(i - 1)).Value = util.drVAL(FpS.Cells(i - 1, 1).Text)
            Next

            For i = 1 To 16
                Cmd.Parameters("인정_" & p건강보험료(i - 1)).Value = util.drVAL(FpS.Cells(i - 1, 3).Text)
            Next
            ' The delete and the insert are kept together: either both are committed or neither is.
                Cmd.CommandText = "INSERT INTO " & If(c년월 = "", "부양가족", "부양가족_소급") & util.REPL("(@)", 42)
                Cmd.ExecuteNonQuery()
                tx.Commit()
                Me.DialogResult = DialogResult.OK
            Catch ex As Exception
                tx.Rollback()
                MsgBox(ex.Message)
                Me.DialogResult = DialogResult.Cancel
            Finally
                cn.Close()
            End Try

        End If

        ' Runs whether or not anything was saved.
        Me.Close()

    End Sub
    '-- 취소
    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        If before_modify Then
            If MsgBox("취소하시겠습니까?", MsgBoxStyle.YesNo, "종료") = MsgBoxResult.No Then Exit Sub
        End If
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    '-- 편집모드 들어가기
    Private Sub Fp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell
        Fp.EditMode = True
    End Sub
    '-- 한페이지에서 계산
    Private Sub Fp_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.EditChange
        ' Runs on each change in the cell editor, so the totals follow the text as it is typed.
        F현금영수증금액()
        before_modify = True
    End Sub
    Private Sub Fp_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp.EditModeOn
        ' Expects the active editor to be a GeneralEditor, matching the text cell type set at
        ' load.
        Dim TXT As FarPoint.Win.Spread.CellType.GeneralEditor = Fp.EditingControl
        TXT.BackColor = Color.GreenYellow
        TXT.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
    End Sub
    '-- 텍스트 박스 변경
    Private Sub tb배우자_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb경로우대.TextChanged, tb배우자.TextChanged, tb부양자60.TextChanged, tb부양자20.TextChanged, tb장애자.TextChanged
        before_modify = True
    End Sub

    '-- 키다운
    Private Sub SAGT2new_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                ' Goes through the cancel handler, so the confirmation prompt applies to Escape as
                ' well.
                bt취소_Click(sender, e)
        End Select
    End Sub

End Class
