Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports LormeLia.Logic
Imports LormeLia.Common
Partial Public Class Schedule
    Inherits System.Windows.Forms.Form

#Region " 변수 "
    Dim DTA, DTA2, DTA3 As DataTable
    Dim aty날짜() As String
    ''' <summary>
    ''' Acts as the gate for F데이터저장, which returns at once while this is False; that method resets
    ''' it to False after it saves or after the user declines to save.
    ''' </summary>
    Dim bEdit As Boolean
    ''' <summary>
    ''' F데이터저장 compares this to iCol일정 to decide whether to ask for confirmation before writing.
    ''' </summary>
    Dim iEditR As Integer
    Dim bstart As Boolean
    Dim iCol만기어음 As Integer
    Dim iCol주문관리 As Integer
    Dim iCol반복주기 As Integer
    Dim iCol알람 As Integer
    Dim iCol일정 As Integer
    ''' <summary>
    ''' Column whose text marks a grid row's state; F데이터저장 writes back only rows whose text here is
    ''' "추가".
    ''' </summary>
    Dim iCol상태 As Integer
    ''' <summary>
    ''' Column holding the 순번 key that links a grid row to its 달력일정 record for both update and
    ''' delete.
    ''' </summary>
    Dim iCol순번 As Integer
    ''' <summary>
    ''' Parallel to aty분류코드: the index found in the code array picks the matching entry here.
    ''' </summary>
    Dim aty분류() As String
    Dim aty분류코드() As String
    Dim sch As CSchedule
#End Region

#Region " 데이터 저장 "
    ''' <summary>
    ''' The optional argument is passed unchanged to F데이터출력 when the grid is refreshed, on both the
    ''' decline and the save path.
    ''' </summary>
    Private Sub F데이터저장(Optional ByVal a As Integer = -1)
        If bEdit = False Then Exit Sub

        Dim oDA As OleDbDataAdapter
        Dim key As Integer
        Dim oCB As OleDbCommandBuilder
        Dim conn As OleDbConnection
        Dim sSQL2 As String
        Dim DT As DataTable
        Dim r2, ii As Integer
        Dim fld9 As String

        ' When iEditR equals the 일정 column index, the user must confirm. Answering No clears every
        ' row's state text, so nothing is left marked for a later save, and then reloads the grid.
        If iEditR = iCol일정 Then
            If MsgBox("신규로 입력하신 데이터를 " & vbCrLf & " 저장하시겠습니까?", MsgBoxStyle.YesNo, "자료저장확인") = MsgBoxResult.No Then
                For r2 = 0 To FpDayS.RowCount - 1
                    FpDayS.Cells(r2, iCol상태).Text = ""
                Next
                bEdit = False
                F데이터출력(a)
                Exit Sub
            End If
        End If

        ' One connection serves every row's adapter and the work-log call, and it is closed only
        ' after the loop.
        conn = New OleDbConnection(config.ConnStr)
        sSQL2 = ""
        fld9 = ""
        conn.Open()

        For r2 = 0 To FpDayS.RowCount - 1
            If FpDayS.Cells(r2, iCol상태).Text = "추가" Then
                ' CInt throws if the 순번 text is empty or not numeric.
                key = CInt(FpDayS.Cells(r2, iCol순번).Text)

                sSQL2 = "SELECT * FROM 달력일정 WHERE 순번=" & key
                oDA = New OleDbDataAdapter(sSQL2, conn)
                ' The command builder derives the UPDATE that oDA.Update later runs from this
                ' single-table SELECT *.
                oCB = New OleDbCommandBuilder(oDA)
                DT = New DataTable
                oDA.Fill(DT)
                ' A row marked "추가" with no matching record is skipped without notice.
                If DT.Rows.Count > 0 Then
                    With DT.Rows(0)
                        ' The note is cut to its first 250 units by util.drLEFT before it is
                        ' stored.
                        .Item("비고") = util.drLEFT(FpDayS.Cells(r2, iCol일정).Text, 250)

                        If FpDayS.Cells(r2, iCol만기어음).Value = True Then
                            .Item("만기어음") = 1
                        Else
                            .Item("만기어음") = 0
                        End If

                        If FpDayS.Cells(r2, iCol주문관리).Value = True Then
                            .Item("주문관리") = 1
                        Else
                            .Item("주문관리") = 0
                        End If


                        fld9 = "일간"
                        ' A checked repeat cell gives "주간", otherwise "월간". A stored 반복횟수 is set
                        ' to 4 only if it is already above zero, so a zero count stays zero.
                        If FpDayS.Cells(r2, iCol반복주기).Value = True Then
                            fld9 = "주간"
                            If .Item("반복횟수") > 0 Then
                                .Item("반복횟수") = 4
                            End If
                        Else
                            fld9 = "월간"
                        End If

                        ' IndexOf returns -1 when the cell value is not among the codes, and the
                        ' branch below then writes a single space in place of a classification
                        ' name.
                        ii = Array.IndexOf(aty분류코드, Me.FpDayS.Cells(r2, iCol알람).Value)

                        If ii = -1 Then
                            ' 자료입력 is rebuilt from the period word, a space or the classification
                            ' name, the start time, and the one character that util.SUBS takes at
                            ' position 33 of the old value.
                            .Item("자료입력") = fld9 & " " & F시작시간() & util.SUBS(.Item("자료입력"), 33, 1)
                        Else
                            .Item("자료입력") = fld9 & aty분류(ii) & F시작시간() & util.SUBS(.Item("자료입력"), 33, 1)
                        End If


                        ' 휴일 takes precedence for the text colour. Otherwise the 만기어음 flag, just
                        ' set above from the checkbox, decides between silver and black.
                        If .Item("휴일") = 1 Then
                            FpDayS.Cells(r2, iCol일정).ForeColor = Config.color휴일
                        Else
                            If .Item("만기어음") = 1 Then
                                FpDayS.Cells(r2, iCol일정).ForeColor = Color.Silver
                            Else
                                FpDayS.Cells(r2, iCol일정).ForeColor = Color.Black
                            End If
                        End If

                        ' The log entry, built from 칸번호, the truncated 비고 and the key, is written
                        ' on the shared connection before the row update runs.
                        MainUt.F작업로그기록(conn, .Item("칸번호") & " " & .Item("비고") & ",   일정순번:" & key, "", False, "", 0, "")
                    End With

                    oDA.Update(DT)

                End If

            End If
        Next


        conn.Close()
        bEdit = False
        F데이터출력(a)
    End Sub
#End Region


#Region " 자료추가 btn추가_Click "
    Private Sub btn추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt추가.Click
        ' A new entry starts on the date currently chosen in dt1.
        dtEdit.Value = dt1.Value
        ' The start time is seeded from Config.x가상시계 and padded to two digits by util.STRZERO, so
        ' an hour of 9 shows as "09".
        cb시작시.Text = util.STRZERO(Config.x가상시계.Hour, 2)
        cb시작분.Text = util.STRZERO(Config.x가상시계.Minute, 2)
        cb반복주기.SelectedIndex = 0
        cb알람.SelectedIndex = 0
        tb비고.Text = ""
        bstart = True
        ' While adding, only save and font stay enabled, and the exit button is relabelled as
        ' cancel.
        bt추가.Enabled = False
        bt수정.Enabled = False
        bt삭제.Enabled = False
        bt저장.Enabled = True
        bt폰트.Enabled = True
        bt종료.Text = "취소"
        F필드입력(False)
        tb비고.Focus()
    End Sub

#End Region

#Region " 자료삭제 btn삭제_Click "

    Private Sub btn삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim oCmd As OleDbCommand
        Dim iRow As Integer
        Dim key As Integer
        Dim conn As OleDbConnection

        ' The active row is read before the empty-grid check below. It is used only after that
        ' check passes.
        iRow = FpDayS.ActiveRowIndex

        If FpDayS.RowCount = 0 Then Exit Sub

        ' The 일정 text of the row to delete is shown as the caption of the confirmation box.
        If MsgBox("선택하신 행을 삭제하시겠습니까?", MsgBoxStyle.YesNo, FpDayS.Cells(iRow, iCol일정).Text) = MsgBoxResult.No Then Exit Sub

        key = CInt(FpDayS.Cells(iRow, iCol순번).Text)

        conn = New OleDbConnection(config.ConnStr)
        conn.Open()


        oCmd = conn.CreateCommand
        oCmd.CommandText = "DELETE FROM 달력일정 WHERE 순번=" & key

        ' On a database error the message is shown and the method returns without refreshing the
        ' grid.
        Try
            oCmd.ExecuteNonQuery()

        Catch ex As System.Exception
            MsgBox(ex.Message)
            conn.Close()
            Exit Sub
        End Try
        conn.Close()
        ' Called with no argument, so F데이터출력 gets its default.
        F데이터출력()
    End Sub
#End Region

#Region " 자료수정 btn수정_Click "


#End Region

#Region " form_load 초기설정 "


#End Region

#Region " 필드길이변경 F필드길이변경 "
#End Region

#Region " 필드내용 기존자료입력 F필드내용 "


#End Region

#Region " 다른프로젝트로부터 복사한 필드길이변경,값불러오기"


#End Region

#Region " DB파일을 dataset로 불러오기 F데이터출력"

#End Region

#Region " 날짜변경시 F데이터출력 dt1_ValueChanged "

#End Region

#Region " cb만기어음_CheckedChanged, cb주문관리_CheckedChanged "

#End Region


#Region " 자료추출 F기간내역취득 "

    ''' <summary>
    ''' Fills DTA with due bills, and DTA2 and DTA3 with order data, for the period bounded by the
    ''' first and last elements of aty날짜. It uses the caller's connection.
    ''' </summary>
    Private Sub F기간내역취득(ByVal conn As OleDbConnection)
        Dim oDA As OleDbDataAdapter
        Dim dDate As Date
        Dim i As Integer
        Dim sSQL As String = ""

        If ck만기어음.Checked Then
            sSQL = "" & aty날짜(0) & "" & aty날짜(aty날짜.Length - 1) & ""
            oDA = New OleDbDataAdapter(sSQL, conn)
            DTA = New DataTable
            oDA.Fill(DTA)
            ' Bill dates are moved past holidays only when this setting is 1 or 3. The order
            ' branch below tests for 2 or 3, so a value of 3 shifts both.
            If util.cfg숫자("", "", "") = 1 Or util.cfg숫자("", "", "") = 3 Then
                For i = 0 To DTA.Rows.Count - 1
                    With DTA.Rows(i)
                        dDate = util.CTOD(.Item(""))
                        ' Each date is parsed by util.CTOD, shifted by sch.F휴일넘김처리, and written
                        ' back through util.DTOC4.
                        .Item("") = util.DTOC4(sch.F휴일넘김처리(dDate, True), False)
                    End With
                Next
            End If
        End If

        If ck주문관리.Checked Then
            DTA2 = New DataTable
            ' Order queries take the first and last date strings from position 3 on, as util.SUBS
            ' returns them.
            sSQL = "" & util.SUBS(aty날짜(0), 3, 10000000) & "" & util.SUBS(aty날짜(aty날짜.Length - 1), 3, 10000000) & ""
            oDA = New OleDbDataAdapter(sSQL, conn)
            oDA.Fill(DTA2)

            DTA3 = New DataTable
            sSQL = "" & util.SUBS(aty날짜(0), 3, 10000000) & "" & util.SUBS(aty날짜(aty날짜.Length - 1), 3, 10000000) & ""
            oDA = New OleDbDataAdapter(sSQL, conn)
            oDA.Fill(DTA3)

            If util.cfg숫자("", "", "") = 2 Or util.cfg숫자("", "", "") = 3 Then
                For i = 0 To DTA2.Rows.Count - 1
                    With DTA2.Rows(i)
                        dDate = util.CTOD(.Item(""))
                        ' Shifted order dates are written back with util.DTOC rather than the
                        ' util.DTOC4 used for bills.
                        .Item("") = util.DTOC(sch.F휴일넘김처리(dDate, True), False, 0)
                    End With
                Next

                For i = 0 To DTA3.Rows.Count - 1
                    With DTA3.Rows(i)
                        dDate = util.CTOD(.Item(""))
                        .Item("") = util.DTOC(sch.F휴일넘김처리(dDate, True), False, 0)
                    End With
                Next
            End If
        End If
    End Sub

#End Region


#Region " 추가,수정작업 F필드입력 "

#End Region



#Region " 필드색변경 F필드색변경 "

#End Region


#Region " conmbo 항목선택 "

#End Region

#Region "textbox택스트 변경"

#End Region


#Region " 일정작성필드색 "


#End Region

#Region " FpDayS "


#End Region


#Region " 데이터출력 F데이터출력 "

#End Region


#Region " 날짜변경 dt1_ValueChanged "


#End Region

#Region " useday "


#End Region

#Region " 추가 btn추가_Click"


#End Region


#Region " 폰트변경 btn폰트_Click"


#End Region


#Region " cb주기_CheckedChanged"

#End Region


#Region " btn저장_Click "

#End Region


#Region " btn수정_Click "

#End Region

#Region " btn종료_Click "

#End Region

#Region " ck주문관리_CheckedChanged "

#End Region

#Region " tb비고_TextChanged "

#End Region

#Region " time "



#End Region

#Region " 금액을 콤마처리하여 return "


#End Region


#Region "일정입력 및 수정 "


#End Region

End Class
