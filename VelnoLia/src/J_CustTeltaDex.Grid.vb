' Loads and edits the deposit grids. fp가수금_S fills fp가수금S with bank deposits that have no memo.
' Clicks on fp copy a cell's text, look up the partner of a deposit row, and let the header of
' column 0 tick or clear every row. A chain of grid events handles editing: EnterCell records the
' column, EditModeOn highlights the money editors, EditChange marks the row's 수식 cell "Edit" and
' sets zb_EditMode, and leaving a cell or the grid calls z_fpUpdate, which saves the marked rows
' to 거래. bt엑셀출력 copies the grid into a separate sheet for export.
Imports VelnoLia.DBUtil
Imports System.Data.oledb
Imports FarPoint.Win
Imports FarPoint.Win.Spread

Partial Public Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form

    Dim zb_open As Boolean
    Dim zd_선택상호 As String
    Dim zp_Now As DateTime

    Dim z_fpUtil As fp유틸
    Dim zb_CmdYN As Boolean

    Dim za_display() As String
    Dim zd_거래처 As String
    Dim zd_거래처코드 As String

    Dim zd_테이블명 As String
    Dim zd_주문상태 As String

    ''' <summary>
    ''' Reloads fp가수금S through the given open connection. The query is built from dt1, dt2, cb은행명,
    ''' zd_주문상태 and zd_테이블명, so all of these must be set before the call.
    ''' </summary>
    Private Sub fp가수금_S(conn As System.Data.OleDb.OleDbConnection)

        Dim dpt As OleDbDataAdapter
        Dim dt As DataTable
        Dim ez, sql As String
        Dim i As Integer
        Dim 금액 As Decimal

        Dim ed1 As String = J_config.J_DTOC(dt1.Value, True, 0)
        Dim ed2 As String = J_config.J_DTOC(dt2.Value, True, 0)
        ' The table name is taken from the combo text through After with "광". It is placed
        ' directly in front of the alias 거래 in the FROM clause.
        Dim 은행명 As String = After(cb은행명.Text, "광")
        ez = ""

        ' 전체 keeps only dates on or after the second picker, while 출금후 keeps dates from the first
        ' picker to the second with both ends included.
        If zd_주문상태 = "전체" Then
            sql = "and " & "    거래.일자 >= '" & ed2 & "'"
        ElseIf zd_주문상태 = "출금후" Then
            sql = "and " & "   '" & ed1 & "' <=거래.일자  and  거래.일자 <= '" & ed2 & "'"
        Else
            sql = "and " & "    거래.일자 =" & zd_주문상태 & "    거래.일자 >= '" & ed2 & "'    거래.일자 =" & zd_주문상태 & "'"
        End If

        ' Lists only deposits (입출 = 입금) that have an empty 적요 and a nonzero amount, oldest first
        ' by date and then by 순번. zd_테이블명 is spliced in after the column list, so it must be empty
        ' or begin with a comma.
        ez = " SELECT " &
              " 거래.일자, 거래.순번, 거래.금액, " &
              " 거래.적요, 거래.가수금, 거래.거래처 " &
              zd_테이블명 &
              " FROM " &
              은행명 &
              " 거래  " &
              " where 거래.적요='' and 거래.입출='입금' and 거래.금액<>0 " &
              sql & " " &
              " order by 거래.일자 , 거래.순번 asc"
        dpt = New OleDbDataAdapter(ez, conn)
        dt = New DataTable

        ' If the query fails, the grid keeps its old rows and lb안내 shows the error text in red.
        Try
            dpt.Fill(dt)
        Catch ex As Exception
            lb안내.Text = "오류내용: " + ex.Message
            lb안내.ForeColor = Color.Red
            Exit Sub
        End Try

        ' Setting RowCount to 0 first drops every old row before the new count is applied.
        fp가수금S.RowCount = 0
        fp가수금S.RowCount = dt.DefaultView.Count
        For i = 0 To dt.DefaultView.Count - 1
            Dim cs As DataRowView = dt.DefaultView.Item(i)
            Dim Od1 As String = ""
            Dim DD1 As Date

            Od1 = NullToStr(cs.Item("일자"))
            ' SUBS cuts the stored date into year, month and day pieces, which are joined with
            ' dashes so Date.Parse can read them. For display, the dashes become dots and the
            ' weekday from YOIL follows. This step is outside the Try, so an unparsable date
            ' raises out of the method.
            Od1 = SUBS(Od1, 0, 4) + "-" + SUBS(Od1, 5, 2) + "-" + SUBS(Od1, 7, 2)
            DD1 = Date.Parse(Od1)

            fp가수금S.Cells(i, z_fpUtil.pos("일자", True, True)).Value = Od1.Replace("-", ".") + "   " + YOIL(DD1, False) + "   "
            fp가수금S.Cells(i, z_fpUtil.pos("순번", True, True)).Value = NullToNum(cs.Item("순번"))
            fp가수금S.Cells(i, z_fpUtil.pos("적요", True, True)).Value = NullToStr(cs.Item("적요"))
            fp가수금S.Cells(i, z_fpUtil.pos("거래처", True, True)).Value = NullToStr(cs.Item("거래처"))
            금액 = NullToNum(cs.Item("금액"))
            fp가수금S.Cells(i, z_fpUtil.pos("입금", True, True)).Value = TRA(drVAL(NullToStr(cs.Item("금액")), True), "#,##0", "0", 0, -1)
            ' Only deposits are queried, so 출금 is always written as zero.
            fp가수금S.Cells(i, z_fpUtil.pos("출금", True, True)).Value = TRA(0, "#,##0", "0", 0, -1)
            fp가수금S.Cells(i, z_fpUtil.pos("잔액", True, True)).Value = TRA(drVAL(NullToStr(cs.Item("잔액")), True), "#,##0", "0", 0, -1)

            fp가수금S.Cells(i, z_fpUtil.pos("대여가수금", True, True)).Text = NullToStr(cs.Item("가수금"))


            If fp가수금S.Cells(i, z_fpUtil.pos("출금", True, True)).Value > 0 Then
                fp가수금S.Cells(i, z_fpUtil.pos("입출", True, True)).Text = "출금"
                fp가수금S.Cells(i, z_fpUtil.pos("출금", True, True)).ForeColor = Color.OrangeRed
                fp가수금S.Cells(i, z_fpUtil.pos("입출", True, True)).ForeColor = Color.OrangeRed
            End If

            ' A positive deposit labels the row 입금 and turns both its amount and its label blue.
            If fp가수금S.Cells(i, z_fpUtil.pos("입금", True, True)).Value > 0 Then
                fp가수금S.Cells(i, z_fpUtil.pos("입출", True, True)).Text = "입금"
                fp가수금S.Cells(i, z_fpUtil.pos("입금", True, True)).ForeColor = Color.Blue
                fp가수금S.Cells(i, z_fpUtil.pos("입출", True, True)).ForeColor = Color.Blue
            End If
            ' Both fields receive the same 거래처 text, and after the loop they hold the last row's
            ' value.
            zd_거래처 = NullToStr(cs.Item("거래처"))
            zd_거래처코드 = NullToStr(cs.Item("거래처"))

            fp가수금S.Cells(i, z_fpUtil.pos("거래처", True, True)).Text = zd_거래처코드
            fp명표시(fp가수금S, i, zd_거래처)
            cs = Nothing
        Next
    End Sub
    Private Sub fp계좌번호표시()
        Dim i, j As Integer

        Dim Grl, hpl As Integer
        Dim Gk, hk As String

        Dim Trl As String = ""
        Dim Ftl As String = ""
        Dim Tk As String = ""
        Dim Fk As String = ""

        For i = 0 To fpS.RowCount - 1
            Grl = drVAL(fpS.Cells(i, z_fpUtil.pos("순번", True, True)).Text, True)
            Tk = drLEFT(fpS.Cells(i, z_fpUtil.pos("거래처", True, True)).Text, 10)
            Trl = drLEFT(fpS.Cells(i, z_fpUtil.pos("업체코드", True, True)).Text, 10)

            Gk = fpS.Cells(i, z_fpUtil.pos("직원명", True, True)).Text

            For j = i + 1 To fpS.RowCount - 1
                hpl = drVAL(fpS.Cells(j, z_fpUtil.pos("순번", True, True)).Text, True)
                Fk = fpS.Cells(j, z_fpUtil.pos("직원명", True, True)).Text

                Ftl = drLEFT(fpS.Cells(j, z_fpUtil.pos("거래처", True, True)).Text, 10)
                If Grl > 0 Then
                    If Gk <> Fk Then
                        If Trl <> "" Then
                            If Tk = Ftl Then
                                If Grl = hpl Then
                                End If
                            End If
                        End If
                    End If

                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Runs on every single click on fp, not only on double clicks.
    ''' </summary>
    Private Sub fp더블클릭(sender As Object, e As CellClickEventArgs) Handles fp.CellClick
        zp_Now = Now
        If fpS.RowCount = 0 Then Exit Sub
        Dim col, row As Integer
        Dim dt1 As String = ""
        Dim dc1 As Integer
        Dim dc2 As Integer
        Dim ko상호 As String
        Dim kn상호 As String

        row = e.Row
        col = e.Column
        ko상호 = fpS.Cells(row, e.Column).Text
        dt1 = fpS.Cells(row, z_fpUtil.pos("순번", True, True)).Text
        kn상호 = fpS.Cells(row, z_fpUtil.pos("업체코드", True, True)).Text
        dc1 = drVAL(fpS.Cells(row, z_fpUtil.pos("입금", True, True)).Text, True)

        dc2 = drVAL(fpS.Cells(row, z_fpUtil.pos("출금", True, True)).Text, True)

        ' The length test keeps Clipboard.SetText away from an empty string. Column 0 is skipped
        ' because it holds the tick box.
        If ko상호.Length > 0 And col <> 0 Then

            If fpS.ColumnHeader.Cells(0, col).Value = "거래처" Then

                tb거래처.Text = ko상호
            End If
            Clipboard.SetText(ko상호)

            zd_선택상호 = ko상호

            lb안내.Text = "거래처 복사 <Ctrl+ V>  " + ko상호
            lb안내.ForeColor = Color.Green
        End If

        ' A positive 입금 value is the key for four GuraeReadFast lookups on a short-lived
        ' connection, so za_display must already hold at least four slots. Errors are shown in
        ' lb안내 instead of being raised.
        If dc1 > 0 Then
            Try
                Using conn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
                conn.Open()
                za_display(0) = (GuraeReadFast(conn, "일자", dc1, True, False)).ToString
                za_display(1) = (GuraeReadFast(conn, "거래처", dc1, False, False)).ToString
                za_display(2) = (GuraeReadFast(conn, "구분", dc1, False, False)).ToString
                za_display(3) = (GuraeReadFast(conn, "거래처코드", dc1, False, False)).ToString
                End Using

                tb거래처.Text = za_display(1)
                lb거래처코드.Text = ASPACE(za_display(3), 12) + "       " + za_display(1)

            Catch ex As Exception
                lb안내.Text = "오류내용: " + ex.Message
                lb안내.ForeColor = Color.Red
            End Try

        End If

        ' An unset header value counts as unticked, so the first click on the header ticks every
        ' row and the next click clears them all.
        Dim chks As Boolean = fpS.ColumnHeader.Cells(0, 0).Value IsNot Nothing AndAlso CBool(fpS.ColumnHeader.Cells(0, 0).Value)
        If e.Column <> 0 Then Exit Sub

        If e.ColumnHeader Then
            Dim i As Integer
            If chks = True Then
                fpS.ColumnHeader.Cells(0, 0).Value = False

                For i = 0 To fpS.RowCount - 1
                    fpS.Cells(i, 0).Value = False
                Next

            Else
                fpS.ColumnHeader.Cells(0, 0).Value = True

                For i = 0 To fpS.RowCount - 1
                    fpS.Cells(i, 0).Value = True
                Next
            End If
        End If
    End Sub

    Dim zi_entercol As Integer
    Dim zb_EditMode As Boolean
    ''' <summary>
    ''' Stores the entered column because EditModeOn receives no column in its arguments and needs
    ''' it to decide whether to style the editor.
    ''' </summary>
    Private Sub fp편집모드_들어가기전에(sender As Object, e As EnterCellEventArgs) Handles fp.EnterCell
        zi_entercol = e.Column
        fp.EditMode = True
    End Sub

    Private Sub fp편집모드_나가기전에(sender As Object, e As LeaveCellEventArgs) Handles fp.LeaveCell
        '나가기 전에 수정요청한걸 양식에 업데이트 저장 필드에 업데이트
        z_fpUpdate(True)
    End Sub
    Private Sub fp편집모드_나가기전에018(sender As Object, e As EventArgs) Handles fp.Leave
        z_fpUpdate(True)
    End Sub

    Private Sub fp편집모드_들어가면(sender As Object, e As EventArgs) Handles fp.EditModeOn
        Dim ts As String
        Dim ed16 As CellType.GeneralEditor
        Try
            ' Only the 입금 and 출금 editors are highlighted and have all their text selected. The
            ' stored column is reset to 0 after use, and a failed editor cast is swallowed.
            Select Case zi_entercol
                Case z_fpUtil.pos("입금", True, True), z_fpUtil.pos("출금", True, True)
                    ed16 = fp.EditingControl
                    ed16.BackColor = Color.GreenYellow
                    ed16.EditModeCursorPosition = EditModeCursorPosition.SelectAll
            End Select
            zi_entercol = 0
        Catch ex As Exception
            ts = "fp편집모드_들어가면 중 오류"
        End Try
    End Sub

    ''' <summary>
    ''' Marking 수식 with "Edit" and setting zb_EditMode is what gives z_fpUpdate anything to save.
    ''' </summary>
    Private Sub fp편집모드_값바뀌면(sender As Object, e As EditorNotifyEventArgs) Handles fp.EditChange

        Dim row, col As Integer
        row = fpS.ActiveRowIndex
        col = fpS.ActiveColumnIndex

        Select Case col
            Case z_fpUtil.pos("입금", True, True), z_fpUtil.pos("출금", True, True)
                fpS.Cells(row, z_fpUtil.pos("수식", True, True)).Text = "Edit"
                zb_EditMode = True
        End Select
    End Sub

    ''' <summary>
    ''' Saves every row marked "Edit" by fetching it again by 일자 and 순번 and replacing its 금액. OleDb
    ''' binds the two ? parameters by position, so their order must match the WHERE clause. The
    ''' adapter opens and closes conn by itself.
    ''' </summary>
    Private Sub z_fpUpdate(Optional cz As Boolean = True)
        If zb_EditMode = False Then Exit Sub

        Dim ad As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim conn As New OleDbConnection(config.ConnStr)

        Dim dt As DataTable
        Dim i As Integer
        Dim 일자 As String
        Dim sql1 As String = ""
        일자 = ""

        For i = 0 To fpS.RowCount - 1

            If fpS.Cells(i, z_fpUtil.pos("수식", True, True)).Text = "Edit" Then
                일자 = fpS.Cells(i, z_fpUtil.pos("일자", True, True)).Text
                sql1 = "SELECT * FROM 거래 WHERE 일자 = ? AND 순번 = ?"
                ad = New OleDbDataAdapter(sql1, conn)
                ad.SelectCommand.Parameters.AddWithValue("?", 일자)
                ad.SelectCommand.Parameters.AddWithValue("?", drVAL(fpS.Cells(i, z_fpUtil.pos("순번", True, True)).Text, True))
                cb = New OleDbCommandBuilder(ad)
                dt = New DataTable
                ad.Fill(dt)
                ' Rows with a blank 일자 or no matching record are skipped. zb_EditMode is cleared
                ' on the first saved row, but the loop still saves the rest, and the rows' "Edit"
                ' marks stay in place.
                If 일자.Trim <> "" AndAlso dt.Rows.Count > 0 Then
                    With dt.Rows(0)
                        ' A positive 출금 wins over 입금. For example, with 출금 "0" and 입금 "12000", the
                        ' 입금 text "12000" is stored as the amount.
                        If drVAL(fpS.Cells(i, z_fpUtil.pos("출금", True, True)).Text, True) > 0 Then
                            .Item("금액") = fpS.Cells(i, z_fpUtil.pos("출금", True, True)).Text
                        Else
                            .Item("금액") = fpS.Cells(i, z_fpUtil.pos("입금", True, True)).Text
                        End If
                    End With
                    ad.Update(dt)
                    zb_EditMode = False
                End If
            End If
        Next

    End Sub

    Private Sub fp클릭버튼_클릭됨(sender As Object, e As EventArgs)
        fpS.RowCount = 0
    End Sub

    Private Sub fp자료삭제_클릭됨(sender As Object, e As EventArgs)

    End Sub

    Private Sub fp미결제1_클릭됨(sender As Object, e As EventArgs)

    End Sub

    Private Sub fpTot금액개산(sender As Object, e As EventArgs)
        zp_Now = Now
    End Sub

    Private Sub cb입출금_선택됨(sender As Object, e As EventArgs) Handles cb입출금.SelectedIndexChanged

        If zb_open = False Then Exit Sub

    End Sub

    ''' <summary>
    ''' Builds the export copy in fpCopyS on a new spread. Cells are copied by matching index, so
    ''' fpCopyS must use the same column order as fpS. 입금 is copied only when ChkPass("94", 92, "")
    ''' returns true, and 출금 is always left blank.
    ''' </summary>
    Private Sub bt엑셀출력(sender As Object, e As EventArgs) Handles bt액셀출력.Click
        zp_Now = Now

        Dim 출력폴더 As String = F엑셀파일저장폴더()
        Dim fpCopy As New FarPoint.Win.Spread.FpSpread
        fpCopy.Sheets.Add(fpCopyS)

        fpCopyS.RowCount = 0
        fpCopyS.RowCount = fpS.RowCount

        fpCopyS.Protect = False

        Dim i, j As Integer
        For i = 0 To fpS.RowCount - 1
            For j = 0 To fpCopyS.Columns.Count - 1
                If fpCopyS.ColumnHeader.Columns(j).Label = "입금" Then
                    If config.ChkPass("94", 92, "") Then

                        fpCopyS.Cells(i, j).Text = fpS.Cells(i, j).Text
                    End If

                ElseIf fpCopyS.ColumnHeader.Columns(j).Label = "출금" Then  '출금
                Else
                    fpCopyS.Cells(i, j).Text = fpS.Cells(i, j).Text
                End If
            Next
        Next

        ' The two count columns are hidden only while the save dialog runs. Because the error is
        ' caught, they are shown again afterwards even when saving fails.
        fpCopyS.Columns(z_fpUtil.pos("입금건수", True, True)).Visible = False
        fpCopyS.Columns(z_fpUtil.pos("출가건수", True, True)).Visible = False

        Try
            FileSaveSetDialog()

        Catch ex As Exception
            MsgBox("오류내용: " + ex.Message)
        End Try
        fpCopyS.Columns(z_fpUtil.pos("입금건수", True, True)).Visible = True
        fpCopyS.Columns(z_fpUtil.pos("출가건수", True, True)).Visible = True
    End Sub
    ''' <summary>
    ''' Handles KeyUp despite its name. On Enter it clears zb_CmdYN and moves focus to bt더미, then
    ''' runs the same lookup as the 거래처 button.
    ''' </summary>
    Private Sub tb거래처_KeyDown(sender As Object, e As KeyEventArgs) Handles tb거래처.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            zb_CmdYN = False
            bt더미.Focus()

            bt거래처_Click(sender, e)
        End If
    End Sub
End Class
