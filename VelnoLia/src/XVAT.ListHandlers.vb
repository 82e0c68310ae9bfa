#Region "IMPORTS"
Imports System.Data.OleDb
Imports JRO
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.CalcEngine
Imports VelnoLia.MainUt
Imports System.Data.SqlClient
Imports BarcodeLib
Imports System.Drawing.Imaging
#End Region


Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

#Region "DECLARES"
    ''' <summary>
    ''' Holds the 거래번호 of the grid's active row. fpS_SelectionChanged refreshes it each time the
    ''' selection moves.
    ''' </summary>
    Private x_거래번호 As Integer
    ''' <summary>
    ''' Gates cb정렬_SelectedIndexChanged, which returns at once while this is False. bt추가_Click
    ''' clears it around the four dt거래 assignments and sets it back afterwards.
    ''' </summary>
    Private is_in As Boolean
    ''' <summary>
    ''' Set to "입력" by bt추가_Click and to "수정" by bt수정_Click before x수정 runs.
    ''' </summary>
    Private 자료상태 As String
    ''' <summary>
    ''' Index of the first ticked row found by the bt삭제_Click validation pass.
    ''' </summary>
    Private x현재행 As Integer
    ''' <summary>
    ''' Remembered defaults, read by bt추가_Click only when ck최근설정기억 is ticked. The slices SUBS takes
    ''' are: offset 1 for 영수/청구, offset 2 for the tax type, offset 3 for the 작성 date, and offsets 11
    ''' and 19 for the two search dates, each date 8 long.
    ''' </summary>
    Private s거래형태재설정값 As String
    ''' <summary>
    ''' bt삭제_Click searches its DefaultView by 거래번호. DataView.Find needs the view's Sort key to hold
    ''' those values, and it returns -1 when none matches.
    ''' </summary>
    Private xVatBaseTable As DataTable
    ''' <summary>
    ''' Result of the latest DefaultView.Find in bt삭제_Click; -1 aborts the whole delete.
    ''' </summary>
    Private x_compopos As Integer
    Private is_복사 As Boolean

#End Region

#Region "EVENTS"
    ''' <summary>
    ''' Sorts every row ascending, first by the column named by cb정렬.Text, then by a fixed second
    ''' column chosen by the list index. For example, index 3 sorts by the selected column and then
    ''' by 작성일자.
    ''' </summary>
    Private Sub cb정렬_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb정렬.SelectedIndexChanged
        If Not is_in Then Exit Sub
        tb검색.Size = New Size(96, 21)
        tb검색2.Visible = False
        Dim p(1) As SortInfo
        p(0) = New SortInfo(f.pos(cb정렬.Text, True, True), True, System.Collections.Comparer.Default)
        With cb정렬
            Select Case .SelectedIndex
                Case 0
                    p(1) = New SortInfo(f.pos("거래처", True, True), True, System.Collections.Comparer.Default)
                Case 1
                    p(1) = New SortInfo(f.pos("자료일자", True, True), True, System.Collections.Comparer.Default)
                Case 2
                    ' Index 2 is the only choice that shows the second search box. It narrows both
                    ' boxes to 48 pixels; every other choice restores tb검색 to 96 and hides tb검색2.
                    tb검색.Size = New Size(48, 21)
                    tb검색2.Size = New Size(48, 21)
                    tb검색2.Visible = True
                    p(1) = New SortInfo(f.pos("과세구분", True, True), True, System.Collections.Comparer.Default)
                Case 3
                    p(1) = New SortInfo(f.pos("작성일자", True, True), True, System.Collections.Comparer.Default)
                Case 4
                    p(1) = New SortInfo(f.pos("수정사유", True, True), True, System.Collections.Comparer.Default)
                Case 5
                    p(1) = New SortInfo(f.pos("사업장번호", True, True), True, System.Collections.Comparer.Default)
                Case 6
                    p(1) = New SortInfo(f.pos("관리번호", True, True), True, System.Collections.Comparer.Default)
                Case 7
                    p(1) = New SortInfo(f.pos("메모", True, True), True, System.Collections.Comparer.Default)
                Case 8
                    p(1) = New SortInfo(f.pos("승인번호", True, True), True, System.Collections.Comparer.Default)
                Case 9
                    p(1) = New SortInfo(f.pos("내용", True, True), True, System.Collections.Comparer.Default)
                Case 10
                    p(1) = New SortInfo(f.pos("수정차수", True, True), True, System.Collections.Comparer.Default)
            End Select
        End With
        fpS.SortRows(0, fpS.RowCount, p)
    End Sub



    ''' <summary>
    ''' Turns the reload button red with white text, so the user can see the list no longer matches
    ''' the chosen dates.
    ''' </summary>
    Private Sub dt1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        bt불러오기.BackColor = Color.Red : bt불러오기.ForeColor = Color.White
    End Sub

    Private Sub dt2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dt2.ValueChanged
        bt불러오기.BackColor = Color.Red : bt불러오기.ForeColor = Color.White
    End Sub



    Private Sub fp_EnterCell(ByVal sender As Object, ByVal e As EnterCellEventArgs) Handles fp.EnterCell
        Dim row As Integer = FpS매출.ActiveRowIndex
    End Sub

    Private Sub fpS_SelectionChanged(ByVal sender As Object, ByVal e As SelectionChangedEventArgs) Handles fp.SelectionChanged
        Dim row As Integer = fpS.ActiveRowIndex
        ' Keeps tb거래처 and x_거래번호 in step with whichever row becomes active.
        tb거래처.Text = fpS.Cells(row, f.pos("사업장명", True, True)).Text
        x_거래번호 = CInt(fpS.Cells(row, f.pos("거래번호", True, True)).Text)

    End Sub
    ''' <summary>
    ''' Spreads a width change to related columns. Columns with equal spFIELD(c, 1) values share one
    ''' width. For example, if spFIELD(2, 1) and spFIELD(5, 1) match, resizing column 2 also resizes
    ''' column 5. Columns beyond spFIELD's upper bound all take the width of the one just resized.
    ''' </summary>
    Private Sub fp_ColumnWidthChanged(ByVal sender As Object, ByVal e As ColumnWidthChangedEventArgs) Handles fp.ColumnWidthChanged
        Dim r As Integer = fpS.ColumnHeader.RowCount - 1
        Dim c As Integer = e.ColumnList(0).Index
        Dim tgt As Integer
        If Me.f.spFIELD.GetUpperBound(0) > -1 Then
            If Me.f.spFIELD.GetUpperBound(0) >= c AndAlso Me.f.spFIELD(c, 1) <> "" Then
                For tgt = 0 To Me.f.spFIELD.GetUpperBound(0)
                    If tgt <> c AndAlso Me.f.spFIELD(c, 1) = Me.f.spFIELD(tgt, 1) Then
                        fpS.ColumnHeader.Cells(r, tgt).Column.Width = fpS.ColumnHeader.Cells(r, c).Column.Width
                    End If
                Next
            ElseIf c > Me.f.spFIELD.GetUpperBound(0) Then
                For tgt = Me.f.spFIELD.GetUpperBound(0) + 1 To fpS.ColumnCount - 1
                    If tgt <> c Then
                        fpS.ColumnHeader.Cells(r, tgt).Column.Width = fpS.ColumnHeader.Cells(r, c).Column.Width
                    End If
                Next
            End If
        End If
        ' Finally copies each column width of sheet 0 onto fpS, column by column, over sheet 0's
        ' column count.
        Dim tg As Integer
        Dim x_Sheet_Index As Integer
        For tg = 0 To fp.Sheets(x_Sheet_Index).ColumnCount - 1
            fpS.Columns.Get(tg).Width = fp.Sheets(0).Columns.Get(tg).Width
        Next

    End Sub


    ''' <summary>
    ''' Prepares a blank invoice. After the guard, the order is: set up the grid, clear the form,
    ''' limit the date pickers, apply the remembered or fresh defaults, then switch to the editing
    ''' tab.
    ''' </summary>
    Private Sub bt추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt추가.Click
        is_복사 = False

        ' Leaves without changing anything when util.is데모용량범위내 returns False.
        If util.is데모용량범위내("", "") = False Then Return
        자료상태 = "입력"

        '그리드칼럼초기화
        Call 거래열기(FpS매출)
        Call fpS칼럼재설정(FpS매출)
        Call fp양식에쓰기(FpS매출, "", True)

        ck작성일자인쇄생략.Checked = False
        Call 모두클리어()
        rd공란.Checked = True
        tb당초승인번호.Text = ""
        Try
            ' Lowest allowed date is the first four characters of svSTARTYEAR followed by 0101. If
            ' that fails, the Try leaves the pickers' earlier limits in place.
            dt작성.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "01" & "01")
            dt거래1.MinDate = dt작성.MinDate : dt거래2.MinDate = dt작성.MinDate : dt거래3.MinDate = dt작성.MinDate : dt거래4.MinDate = dt작성.MinDate
        Catch ex As Exception

        End Try
        '-재설정에 관한 코드
        If ck최근설정기억.Checked Then
            '-1 영수/청구
            Select Case SUBS(s거래형태재설정값, 1, 1)
                ' Code 3 and any unrecognised character both fall back to 공란.
                Case "1" : rd영수.Checked = True
                Case "2" : rd청구.Checked = True
                Case "3" : rd공란.Checked = True
                Case Else : rd공란.Checked = True
            End Select
            '-2 과세/면세구분
            rd과세.Checked = True
            ' rd과세 is checked first, so an empty or unknown second character still leaves 과세
            ' selected.
            Select Case SUBS(s거래형태재설정값, 2, 1)
                Case "1" : rd과세.Checked = True
                Case "2" : rd면세.Checked = True
                Case "3" : rd비과세.Checked = True
                Case "4" : rd영세.Checked = True
                Case Else : rd과세.Checked = True
            End Select
            '-3 자료일자
            Try : dt작성.Value = CTOD(SUBS(s거래형태재설정값, 3, 8)) : Catch : End Try
            '-4 거래기간
            dt거래검색1.Value = CTOD(SUBS(s거래형태재설정값, 11, 8))
            dt거래검색2.Value = CTOD(SUBS(s거래형태재설정값, 19, 8))
        Else
            ' Without remembered settings, 공란 and 과세 are selected and every date starts at x서버시계.
            rd공란.Checked = True : rd과세.Checked = True
            dt작성.Value = x서버시계 : dt거래검색1.Value = x서버시계 : dt거래검색2.Value = x서버시계
        End If
        ' The 수정사유 date resets to x서버시계 on every new invoice, whatever was remembered.
        dt수정사유.Value = x서버시계

        '//작성자칸에 현재 컴퓨터에 설정된 대표자를 기억시킨다.
        If rd매출.Checked Then
            ' Only for sales invoices: cell (13, 2) of the form gets the VATBaseInfo configuration
            ' value, with trailing spaces removed.
            FpS매출.Cells(13, 2).Text = (util.cfgRead("VATBaseInfo", "", "")).TrimEnd

        End If
        ' Cleared so that handlers checking is_in, such as cb정렬's, skip their work while the four
        ' dates are set.
        is_in = False
        Try
            dt거래1.Value = x서버시계 : dt거래2.Value = x서버시계 : dt거래3.Value = x서버시계 : dt거래4.Value = x서버시계
        Catch ex As Exception

        End Try
        is_in = True
        ' Runs x작업지시 with the same sender and arguments once the form is filled.
        x작업지시(sender, e)

        ' Locks the list tab and opens tab index 1 for entry until 탭컨트롤수정 is called again.
        TabPage1.Enabled = False : 탭컨트롤수정(False)
        TabPage2.Enabled = True : TabControl1.SelectedIndex = 1
        tb거래처.Focus()

    End Sub

    Private Sub bt수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt수정.Click
        자료상태 = "수정"
        x수정()
    End Sub

    ''' <summary>
    ''' First pass only validates; nothing is deleted here. Any ticked row whose 거래번호 is not in
    ''' xVatBaseTable's view stops the whole delete. So does a row with 사업장번호 1 and non-blank 거래종류
    ''' and 면세구분 where StrASCAN gives -1 for 거래종류 against 면세 and 과세. For example, 거래종류 "영세" on such
    ''' a row stops the delete.
    ''' </summary>
    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        If fpS.RowCount = 0 Then Exit Sub

        Dim n거래수 As Integer = 0
        Dim r As Integer
        Dim x거래번호 As Integer
        Dim x사업장번호 As Integer
        Dim 거래종류 As String : Dim 면세구분 As String : Dim k_is임의로거래번호입력 As Boolean = False
        Dim cn As New System.Data.OleDb.OleDbConnection(ConnStr)
        Call DBConn(cn, True, False)
        For r = 0 To fpS.RowCount - 1
            If fpS.Cells(r, 0).Value = True Then
                x거래번호 = drVAL(fpS.Cells(r, f.pos("거래번호", True, True)).Text, True)
                x사업장번호 = drVAL(fpS.Cells(r, f.pos("사업장번호(*-)", True, True)).Text, True)
                x_compopos = xVatBaseTable.DefaultView.Find(x거래번호)
                ' The row number shown to the user is r + 1, counting from one.
                If x_compopos = -1 Then Me.Cursor = Cursors.Arrow : MsgBox("삭제시도한 행에서" & "거래정보를 찾지못하였습니다." & vbCrLf & " 행번호 : " & r + 1, MsgBoxStyle.Critical, "프로그램 오류") : Exit Sub
                If n거래수 = 0 Then x현재행 = r
                n거래수 = n거래수 + 1

                거래종류 = fpS.Cells(r, f.pos("거래종류", True, True)).Text : 면세구분 = fpS.Cells(r, f.pos("면세구분", True, True)).Text
                If x사업장번호 = 1 AndAlso 거래종류.Trim <> "" AndAlso 면세구분.Trim <> "" Then
                    If StrASCAN({"면세", "과세"}, 거래종류) = -1 Then
                        MsgBox("매입건중 구분이 애매한 건은 " & vbCrLf & "계산서 발행건에 대해서 정확한 매입구분을 요합니다. 매입구분을 잡아주십시요. " & vbCrLf & "매출건은 영세율 여부를 조사해, 매입건은 과세 면세 여부를 조사해주십시오.", MsgBoxStyle.Information, "데이터 삭제불가 행번호 : " & r + 1) : Exit Sub
                    End If

                End If
            End If
        Next r

        ' With no ticked rows the user is told and nothing is deleted.
        If n거래수 = 0 Then Me.Cursor = Cursors.Arrow : Call SIGN("선택된 자료행이 없습니다.", 2, "삭제행지정오류", True, False, True) : Exit Sub
        ' The confirmation shows how many rows passed validation, and deletion runs only on Yes.
        If MsgBox(n거래수 & "건 거래자료를 삭제하시겠습니까?", MsgBoxStyle.YesNo, "거래삭제") = MsgBoxResult.Yes Then
            Call afterVAT삭제()

        End If

    End Sub
    ''' <summary>
    ''' Second pass over the same ticked rows. For each row it deletes the records matching the
    ''' row's 거래번호 from A and then A부실, and writes one log entry. The grid is reloaded only after
    ''' the loop, so row indices stay valid throughout.
    ''' </summary>
    Private Sub afterVAT삭제()
        '거래번호에 의한 것으로 삭제
        Dim cn As New OleDbConnection(ConnStr)
        cn.Open()
        Dim cm As OleDbCommand = cn.CreateCommand

        For r As Integer = 0 To fpS.RowCount - 1
            If fpS.Cells(r, 0).Value = True Then
                Dim x전표, x일련 As String
                Dim x거래번호 As Integer

                x전표 = fpS.Cells(r, f.pos("전표번호", True, True)).Text
                x일련 = fpS.Cells(r, f.pos("일련번호", True, True)).Text

                '거래번호 얻자
                x거래번호 = fpS.Cells(r, f.pos("거래번호", True, True)).Value

                ' The same VATID value keys both tables, so one 거래번호 removes the matching rows of
                ' each.
                cm.CommandText = "DELETE FROM A WHERE VATID=" & x거래번호
                cm.ExecuteNonQuery()

                cm.CommandText = "DELETE FROM A부실  WHERE VATID=" & x거래번호
                cm.ExecuteNonQuery()

                ' The log line records 거래번호, 전표번호 and 일련번호 joined by a dot, 거래종류 and 사업장명, filed
                ' under 세금계산서.
                MainUt.F작업로그기록(cn, "삭제자료 거래번호 : " & x거래번호 & " 전표 : " & fpS.Cells(r, f.pos("전표번호", True, True)).Text & "." & fpS.Cells(r, f.pos("일련번호", True, True)).Text & " 거래 : " & fpS.Cells(r, f.pos("거래종류", True, True)).Text & " 공급받는자 : " & fpS.Cells(r, f.pos("사업장명", True, True)).Text, "", False, "", 0, "세금계산서")

            End If
        Next
        cn.Close()
        ' Reloads the list after the connection closes, which drops the deleted rows from the
        ' grid.
        F읽기("")

    End Sub
    Private Sub VAT라이트()
    End Sub
#End Region
#Region "COMBOES"
#End Region
#Region "PARTS"



#End Region


End Class
