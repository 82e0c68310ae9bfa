Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One command created from each connection opened in F재고이동저장 and passed to J_F신규번호 and 장부생성, so
    ''' both run on the same connection.
    ''' </summary>
    Private aane As OleDbCommand
    ''' <summary>
    ''' Selected outgoing warehouse; F재고이동저장 stops while it is 0.
    ''' </summary>
    Dim aank As Integer
    Private c관리번호 As String
    ''' <summary>
    ''' Working flags and counters that F재고이동저장 resets at the start of every run and sets again as it
    ''' goes through the entry.
    ''' </summary>
    Private aaql As Boolean
    Private aaqm As Boolean
    Private aaqn As Boolean
    Private aaqp As Integer
    Private aaqq As Integer
    Private aaqs As Integer
    Private aarb As Integer

    Private aark As Integer
    ''' <summary>
    ''' Running counts that F재고이동저장 raises on every accepted entry and never resets, so they add up
    ''' across calls.
    ''' </summary>
    Private aarl As Integer

    ''' <summary>
    ''' Validates the active row and, if every check passes, writes its stock movement: optional
    ''' deduction through aauv, a new number from J_F신규번호, then the record through 장부생성, then aave.
    ''' Any failed check shows a message and returns before a connection is opened.
    ''' </summary>
    Private Sub F재고이동저장()
        Dim conn As OleDbConnection
        ' Every check and write below works only on the active row.
        Dim rowIndex As Integer = fpS.ActiveRowIndex

        ' Clear the previous run's flags so a run that exits early leaves them false or zero.
        aaql = False : aaqm = False : aaqn = False
        aaqp = 0 : aaqq = 0 : aaqr = 0
        aaqo = "" : aaqs = 0

        '권한체크]
        If fpS.Cells(rowIndex, aapd.pos("구분", True, True)).Text = "출고" Then
            ' Both halves of the Or require 출고수량 > 0, so the checkbox does not change the branch:
            ' with 출고수량 5 the 3300 right is needed, with 0 the 3400 right.
            If drVAL(fpS.Cells(rowIndex, aapd.pos("출고수량", True, True)).Text, True) > 0 And chk반품처리.Checked = False Or _
            drVAL(fpS.Cells(rowIndex, aapd.pos("출고수량", True, True)).Text, True) > 0 And chk반품처리.Checked = True Then
                If ChkPass("3300", 3, "") = False Then MsgBox("출고권한이 없습니다.") : Exit Sub
            Else
                If ChkPass("3400", 4, "") = False Then MsgBox("출고반품권한이 없습니다.") : Exit Sub
            End If
        ElseIf fpS.Cells(rowIndex, aapd.pos("구분", True, True)).Text = "반품" Then
            '시행일자 8월
            If ChkPass("3300", 3, "") = False And drVAL(fpS.Cells(rowIndex, aapd.pos("출고수량", True, True)).Text, True) > 0 Then
                MsgBox("출고권한이 없습니다.") : Exit Sub
            Else
                ' When the outgoing right is present or nothing is shipped, the result of the
                ' right check is shown as text and execution continues.
                MsgBox(ChkPass("3300", 3, "").ToString)
            End If

        Else
            ' For any other 구분, each quantity needs its own right only when it is above zero: 출고수량
            ' needs 3300 and 반품수량 needs 3400.
            If ChkPass("3300", 3, "") = False And drVAL(fpS.Cells(rowIndex, aapd.pos("출고수량", True, True)).Text, True) > 0 Then MsgBox("출고권한이 없습니다.") : Exit Sub
            If ChkPass("3400", 4, "") = False And drVAL(fpS.Cells(rowIndex, aapd.pos("반품수량", True, True)).Text, True) > 0 Then MsgBox("입고권한이 없습니다.") : Exit Sub
        End If

        '구분코드]
        Dim code As String = SUBS(fpS.Cells(rowIndex, aapd.pos("구분코드", True, True)).Text, 3, 8)

        '빈값]
        If drVAL(fpS.Cells(rowIndex, aapd.pos("상태", True, True)).Text, True) = 1 Then MsgBox("확정분 수정불가") : Exit Sub
        ' A warehouse must be chosen before any record can be written.
        If aank = 0 Then MsgBox("출고창고(창고를 먼저 선택해주세요)") : Exit Sub
        ' At least one quantity must be non-zero; for example 0 and 0 stops here, 0 and 2 goes on.
        If drVAL(fpS.Cells(rowIndex, aapd.pos("출고수량", True, True)).Text, True) = 0 And _
           drVAL(fpS.Cells(rowIndex, aapd.pos("반품수량", True, True)).Text, True) = 0 Then MsgBox("출고수량,반품수량 둘다 0") : Exit Sub
        '출고기입력]
        If drVAL(fpS.Cells(rowIndex, aapd.pos("입력출고", True, True)).Text, True) > 0 Then MsgBox("출고미입력") : Exit Sub
        'classic,lcd,max,max+]
        '대상은 출고전체
        If fpS.Cells(rowIndex, aapd.pos("구분", True, True)).Text = "출고" And drVAL(fpS.Cells(rowIndex, aapd.pos("출고수량", True, True)).Text, True) > 0 And chk반품처리.Checked = False Then MsgBox("정상출고시 출고로 처리") : Exit Sub
        ' A 출고 row with a 반품수량 above zero is rejected while the return box is checked, and one
        ' with a 출고수량 above zero is rejected while it is unchecked.
        If fpS.Cells(rowIndex, aapd.pos("구분", True, True)).Text = "출고" And drVAL(fpS.Cells(rowIndex, aapd.pos("반품수량", True, True)).Text, True) > 0 And chk반품처리.Checked = True Then MsgBox("반품체크시 반품으로 처리") : Exit Sub

        ' For 출고 and 반품 rows, the cells at aaqx and aaqy must both be filled; the first empty one
        ' gets focus and selection before the message.
        If (fpS.Cells(rowIndex, aapd.pos("구분", True, True)).Text = "출고" Or fpS.Cells(rowIndex, aapd.pos("구분", True, True)).Text = "반품") Then

            '출고시 입력출고 빈칸이고 출고수량>0 일때 입력에 포커스 있고 입력출고블럭.
            If drVAL(fpS.Cells(rowIndex, aaqx).Text, True) = 0 Then
                ' F그리드다시칠하기 runs after the cell is activated and selected, so it works on that cell.
                fpS.SetActiveCell(rowIndex, aaqx) : fpS.AddSelection(rowIndex, aaqx, 1, 1) : F그리드다시칠하기()
                MsgBox("입력출고가 지정되지 않았습니다.")
                Exit Sub
            ElseIf fpS.Cells(rowIndex, aaqy).Text = "" Then
                fpS.SetActiveCell(rowIndex, aaqy) : fpS.AddSelection(rowIndex, aaqy, 1, 1) : F그리드다시칠하기()
                MsgBox("입력출고가 지정되지 않았습니다.")
                Exit Sub
            End If
        End If

        ' With no 수량입력 the cell is focused and nothing is written; otherwise the connection is
        ' opened and the write path below runs.
        If drVAL(fpS.Cells(rowIndex, aapd.pos("수량입력", True, True)).Text, True) = 0 Then
            fpS.SetActiveCell(rowIndex, aapd.pos("수량입력", True, True)) : fpS.AddSelection(rowIndex, aapd.pos("수량입력", True, True), 1, 1) : F그리드다시칠하기()
            MsgBox("수량미입력")
            Exit Sub
        Else
            ' The code saved in aaqo is the same 구분코드 part read before validation.
            aarl = aarl + 1 : aaqr = aaqr + 1 : aaqo = code
            ' The connection stays open through the deduction, the numbering and the record write,
            ' and is closed before aave runs.
            conn = New OleDbConnection(ConnStr) : conn.Open() : aane = conn.CreateCommand
            Try

            '/////////////////////////////////////////////////////////////////////////////////////////////////////////
            '재고]
            If drVAL(fpS.Cells(rowIndex, aaqx).Text, True) > 0 Then
                '재고차감(입력)가 있을경우 수불내역모듈, 출고기입력]
                aauv(fpS.Cells(rowIndex, aaqx).Text, fpS.Cells(rowIndex, aapd.pos("수불번호", True, True)).Text)
            End If

            '마지막 행에대하여 자동번호발생 후 마지막행에 대한 수불내역만 생성]
            aark = aark + 1
            ' Flags set around the numbering call; aaqm turns true and aaqs goes up only once
            ' J_F신규번호 has returned.
            aaql = True : aaqm = False : aaqs = 0 : aaqn = True
            code = SUBS(fpS.Cells(rowIndex, aapd.pos("구분코드", True, True)).Text, 3, 8)
            ' The new number is drawn for this code on the open connection and is then passed to
            ' 장부생성 with the row.
            Dim newNo As Integer = J_F신규번호(conn, code, aane)
            aaqm = True : aaqs = aaqs + 1

            '수불내역 생성]
            장부생성(rowIndex, newNo, conn, aane)

            '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////

            Finally
                conn.Close()
            End Try

            '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            '초과검수 취소]
            aave()
        End If
    End Sub

    ''' <summary>
    ''' Shows the first grid column only while multi-select is checked.
    ''' </summary>
    Private Sub chk다중선택_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk다중선택.CheckedChanged
        If chk다중선택.Checked = True Then
            fpS.Columns(0).Visible = True
        Else
            fpS.Columns(0).Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Clears the entry cells of a row and makes 수량입력 editable again, unless the row is skipped.
    ''' </summary>
    Private Sub F행입력초기화(ByVal rowIndex As Integer)
        Dim skip As Boolean = False

        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        If Not (fpS.Cells(rowIndex, aapd.pos("구분", True, True)).Text = "출고") And _
            Not (fpS.Cells(rowIndex, aapd.pos("구분", True, True)).Text = "반품") Or drVAL(fpS.Cells(rowIndex, aapd.pos("상태", True, True)).Text, True) = 1 Then skip = True

        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        If skip = False Then
            ' The 재고수량 cell's current background is taken as the colour to restore on the cleared
            ' cells.
            Dim baseColor As System.Drawing.Color = fpS.Cells(rowIndex, aapd.pos("재고수량", True, True)).BackColor
            fpS.Cells(rowIndex, aaqx).Text = "" : fpS.Cells(rowIndex, aaqy).Text = "" : fpS.Cells(rowIndex, aaqx).BackColor = baseColor : fpS.Cells(rowIndex, aaqy).BackColor = baseColor
            fpS.Cells(rowIndex, aaqz).Text = "" : fpS.Cells(rowIndex, aara).Text = "" : fpS.Cells(rowIndex, aapd.pos("입력출고", True, True)).Text = "" : fpS.Cells(rowIndex, aapd.pos("재고수량", True, True)).Text = "" : fpS.Cells(rowIndex, aapd.pos("구분", True, True)).Text = "" : fpS.Cells(rowIndex, aapd.pos("수량입력", True, True)).Text = ""
            fpS.Cells(rowIndex, aapd.pos("수량입력", True, True)).BackColor = baseColor : fpS.Cells(rowIndex, aapd.pos("수량입력", True, True)).Locked = False
        End If
    End Sub

    ''' <summary>
    ''' Sets J_stock.재고수량 for the row's 관리번호 to 0 when reserve is true or 1 otherwise, shows the
    ''' same value in the grid and recolours and locks the row. The flag argument is not read.
    ''' </summary>
    Private Sub F재고예약설정(ByVal rowIndex As Integer, ByVal flag As Boolean, ByVal reserve As Boolean)
        Dim conn As New OleDbConnection(ConnStr)
        Dim adapter As OleDbDataAdapter
        Dim builder As OleDbCommandBuilder
        Dim table As DataTable
        Dim sql As String = ""
        Dim key As String = ""
        key = fpS.Cells(rowIndex, aapd.pos("관리번호te", True, True)).Text
        sql = "SELECT * FROM J_stock WHERE 관리번호=?"

        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        adapter = New OleDbDataAdapter(sql, conn)
        ' The key is sent as a positional parameter, matching the single ? in the query.
        adapter.SelectCommand.Parameters.AddWithValue("@관리번호", key)
        ' The builder generates the UPDATE used by adapter.Update below, from the SELECT on
        ' J_stock.
        builder = New OleDbCommandBuilder(adapter)
        table = New DataTable
        ' Fill opens and closes the connection by itself, so no Open call is needed here.
        adapter.Fill(table)

        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        Dim col As Integer

        ' Nothing is written when the key is blank or no stock row matches; the query has still
        ' run.
        If key.Trim <> "" Then
            If table.Rows.Count > 0 Then
                With table.Rows(0)

                    If reserve = True Then
                        'Reserv
                        .Item("재고수량") = 0
                        ' Grid and table get the same value, so the row shows 0 while it is
                        ' reserved.
                        fpS.Cells(rowIndex, aapd.pos("재고수량", True, True)).Text = 0
                        For col = 0 To fpS.ColumnCount - 1
                            fpS.Cells(rowIndex, col).ForeColor = Color.Black
                        Next

                        ' Columns 10 onward become white and editable, while columns 0 to 9 get a
                        ' fixed yellow background.
                        For col = 10 To fpS.ColumnCount - 1
                            fpS.Cells(rowIndex, col).BackColor = Color.White : fpS.Cells(rowIndex, col).Locked = False
                        Next

                        For col = 0 To 9
                            fpS.Cells(rowIndex, col).BackColor = ColorTranslator.FromHtml("LemonChiffon")
                        Next
                        '색변경]
                        If drVAL(fpS.Cells(rowIndex, aapd.pos("입력출고", True, True)).Text, True) > 0 Then
                            fpS.Cells(rowIndex, aapd.pos("구분", True, True)).ForeColor = Color.OrangeRed : fpS.Cells(rowIndex, aapd.pos("입력출고", True, True)).ForeColor = Color.OrangeRed
                        ElseIf drVAL(fpS.Cells(rowIndex, aapd.pos("반품수량", True, True)).Text, True) > 0 Then
                            fpS.Cells(rowIndex, aapd.pos("구분", True, True)).ForeColor = Color.Blue : fpS.Cells(rowIndex, aapd.pos("입력출고", True, True)).ForeColor = Color.Blue
                        End If

                        ' In the reserved state the quantity and 입력출고 cells are locked with the
                        ' colour in aarg.
                        fpS.Cells(rowIndex, aapd.pos("수량입력", True, True)).BackColor = aarg : fpS.Cells(rowIndex, aapd.pos("수량입력", True, True)).Locked = True
                        fpS.Cells(rowIndex, aapd.pos("입력출고", True, True)).BackColor = aarg : fpS.Cells(rowIndex, aapd.pos("입력출고", True, True)).Locked = True


                    Else
                        '...Reserv상태에서 확정상태로 바뀜]
                        .Item("재고수량") = 1
                        ' Confirming sets 1, greys and locks every column but the first, then
                        ' clears the cells from column 11 up to aarb.
                        fpS.Cells(rowIndex, aapd.pos("재고수량", True, True)).Text = 1
                        For col = 1 To fpS.ColumnCount - 1
                            fpS.Cells(rowIndex, col).ForeColor = Color.Gray : fpS.Cells(rowIndex, col).Locked = True
                        Next
                        For col = 11 To aarb - 1
                            fpS.Cells(rowIndex, col).BackColor = aarf : fpS.Cells(rowIndex, col).Text = ""
                        Next
                        fpS.Cells(rowIndex, 10).BackColor = aarf

                        '배경]
                        For col = 0 To 9
                            fpS.Cells(rowIndex, col).BackColor = ColorTranslator.FromHtml("WhiteSmoke")
                        Next
                        ' After the lock loop, 수량입력 alone is unlocked again so a quantity can
                        ' still be entered on a confirmed row.
                        fpS.Cells(rowIndex, aapd.pos("수량입력", True, True)).BackColor = Color.White : fpS.Cells(rowIndex, aapd.pos("수량입력", True, True)).ForeColor = Color.Black : fpS.Cells(rowIndex, aapd.pos("수량입력", True, True)).Locked = False

                    End If
                End With
                ' Writes the changed 재고수량 back through the generated UPDATE command.
                adapter.Update(table)
                aapk = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancels the stock state of a row: J_stock.재고수량 becomes 0 and 입력출고 empty, then 구분 is set
    ''' again from the grid quantities, F행채우기 is called with an empty status and the row is made
    ''' editable.
    ''' </summary>
    Private Sub F재고상태취소(ByVal rowIndex As Integer)
        Dim conn As New OleDbConnection(ConnStr) : conn.Open()
        Dim adapter As OleDbDataAdapter
        Dim builder As OleDbCommandBuilder
        Dim table As DataTable
        Dim status As String
        Dim sql As String = ""

        ' The 관리번호 is kept in a field, so it holds the last row cancelled after this method
        ' returns.
        c관리번호 = fpS.Cells(rowIndex, aapd.pos("관리번호te", True, True)).Text

        '재고생성]
        sql = "SELECT * FROM J_stock WHERE 관리번호=?;"

        adapter = New OleDbDataAdapter(sql, conn)
        adapter.SelectCommand.Parameters.AddWithValue("@관리번호", c관리번호)
        builder = New OleDbCommandBuilder(adapter)

        table = New DataTable
        adapter.Fill(table)


        If table.Rows.Count > 0 Then
            Dim cancelled As Boolean = False
            With table.Rows(0)

                If cancelled = False Then
                    .Item("재고수량") = 0
                    .Item("입력출고") = ""
                    status = ""
                    Try
                        ' If the update fails, the method returns at once and the grid keeps its
                        ' earlier 구분, colours and 재고수량 cell.
                        adapter.Update(table)
                    Catch ex As Exception
                        conn.Close() : MsgBox(ex.Message)
                        Exit Sub
                    End Try
                    fpS.Cells(rowIndex, aapd.pos("재고수량", True, True)).Text = ""

                    ' 구분 is set from the grid: a 입력출고 above zero gives 출고, otherwise a 반품수량 above
                    ' zero gives 반품, and with both at zero it is left as it is.
                    If drVAL(fpS.Cells(rowIndex, aapd.pos("입력출고", True, True)).Text, True) > 0 Then
                        fpS.Cells(rowIndex, aapd.pos("구분", True, True)).Text = "출고"
                    ElseIf drVAL(fpS.Cells(rowIndex, aapd.pos("반품수량", True, True)).Text, True) > 0 Then
                        fpS.Cells(rowIndex, aapd.pos("구분", True, True)).Text = "반품"
                    End If
                    F행채우기(fpS, rowIndex, status)

                End If
            End With
            If cancelled = False Then

                '배경]
                Dim col As Integer
                For col = 0 To 9
                    fpS.Cells(rowIndex, col).BackColor = ColorTranslator.FromHtml("WhiteSmoke")
                Next

                Dim col2 As Integer
                For col2 = 10 To fpS.ColumnCount - 1
                    fpS.Cells(rowIndex, col2).BackColor = Color.White : fpS.Cells(rowIndex, col2).Locked = False
                Next

                ' 재고수량 stays locked, and 입력출고 is locked again only when it holds a value above
                ' zero.
                fpS.Cells(rowIndex, aapd.pos("재고수량", True, True)).BackColor = aarg : fpS.Cells(rowIndex, aapd.pos("재고수량", True, True)).Locked = True
                If drVAL(fpS.Cells(rowIndex, aapd.pos("입력출고", True, True)).Text, True) > 0 Then fpS.Cells(rowIndex, aapd.pos("입력출고", True, True)).BackColor = aarg : fpS.Cells(rowIndex, aapd.pos("입력출고", True, True)).Locked = True

            End If

        End If
        conn.Close()

    End Sub
End Class
