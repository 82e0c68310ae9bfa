Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class BackupSQL
    Inherits System.Windows.Forms.Form

    ' ====== 인터페이스부분 =================================================

    Private Sub BackupSQL_KeyDown(ByVal a As System.Object, ByVal b As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case b.KeyCode
            Case Keys.Escape : Me.Close()
        End Select
    End Sub

    ' ====== 백업폴더라벨 (실행) ================================================

    Private Sub bt백업폴더_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt백업폴더.Click
        Dim BackupName As String

        If dlg백업폴더.ShowDialog() = DialogResult.OK Then
            BackupName = dlg백업폴더.SelectedPath

            ' Keeps a trailing backslash so later path concatenation works: "D:\" stays as is,
            ' "D:\Backup" becomes "D:\Backup\".
            If util.drRIGHT(BackupName, 1) = "\" Then
                lb백업폴더.Text = BackupName
            Else
                lb백업폴더.Text = BackupName + "\"
            End If
        End If
    End Sub

    ' ====== 프로그래스바 틱 (실행) ================================================

    Private Sub tmBar_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmBar.Tick
        ' Share of tables finished: with 3 of 8 tables done the value passed to util.TRA is 37.5.
        lb퍼센트.Text = util.TRA(CDec(pBar.Value / pBar.Maximum * 100), "#,##0.0%")
        ' The worker resets pbarSUB.Maximum per table, so 처리행수 can briefly exceed it; setting Value
        ' above Maximum would throw.
        If pbarSUB.Maximum >= 처리행수 Then pbarSUB.Value = 처리행수
    End Sub

    ' ====== 마우스 메인백업 (실행) ================================================

    Private Sub bt복구_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt복구.Click
        Dim Ret As Integer
        Dim f As FileInfo

        ' With is도장사용 set, the form only shows a notice and never restores.
        If config.is도장사용 Then
            MsgBox("본 프로그램이 도장 설치된 경우 도장의 데이타 백업으로 복구되었습니다." + _
               Chr(13) + "더존그룹웨어의 전자결재에서 문서를 회수하신 뒤 그 문서를 다시 등록해주시기 바랍니다.", MsgBoxStyle.Information, "백업복구 안내")
            Exit Sub
        End If

        ' Buttons stay disabled for the whole restore; each early exit below turns them back on.
        Call F버튼비활성화(False)
        ' 압축해제 및 정상화일확인
        If F압축풀기() = False Then
            F버튼비활성화(True)
            Exit Sub
        End If

        ' 백업MDB파일 names the file expected after unpacking; without it there is nothing to restore.
        If File.Exists(백업MDB파일) = False Then
            MsgBox(백업MDB파일 + "  화일을 찾을수 없습니다.")
            F버튼비활성화(True)
            Exit Sub
        End If

        If File.Exists(config.XDIR & "\" & config.VER_NO_SUB & "\백업복구사용.txt") Then
            File.Delete(config.XDIR & "\" & config.VER_NO_SUB & "\백업복구사용.txt")
        End If

        If F화일전송() = False Then
            F버튼비활성화(True)
            Exit Sub
        End If

        Dim cn As New System.Data.OleDb.OleDbConnection(백업MDB연결문)
        Dim dt전체, dt As DataTable
        Dim ii, n As Integer
        Dim s, TB, QRY, S2, S5 As String

        cn.Open()
        ' The table list is read again after the structure and year updates so that tables those
        ' calls add are included too.
        dt전체 = DBUtil.F전체테이블(cn)
        MainUt.DB구조업데이트(cn)
        MainUt.YEAR_Extender(cn)
        MainUt.YEAR_미수감축(cn, False) ''20070227
        dt전체 = DBUtil.F전체테이블(cn)
        cn.Close()

        재생성테이블목록 = New System.Collections.ArrayList

        ' Column 2 of each table row is the name. A four-character name starting with 단가 maps to
        ' 단가년월 and a five-character one to 단가년월01. A four-character 마감 name maps to 마감년월. Names
        ' with an empty mapping are never added, so they are not restored.
        For ii = 0 To dt전체.Rows.Count - 1
            S = dt전체.Rows(ii).ItemArray(2)
            n = util.StrASCAN(zz, S)

            S2 = ""
            If n > -1 Then
                S2 = S

            ElseIf util.drLEFT(S, 2) = "단가" Then
                If util.LEN(S) = 4 Then
                    S2 = "단가년월"
                ElseIf util.LEN(S) = 5 Then
                    S2 = "단가년월01"
                Else
                    S2 = "단가년월02"
                    S2 = ""
                End If
            ElseIf util.drLEFT(S, 2) = "거래" Then
                S2 = "거래처업데이트"
            ElseIf util.drLEFT(S, 4) = "YEAR" Then
                S2 = "YEAR"
            ElseIf util.drLEFT(S, 2) = "마감" And util.LEN(S) = 4 Then
                S2 = "마감년월"
            ElseIf util.drLEFT(S, 3) = "온라인" Then
                S2 = "온라인기본정보"
            End If

            If S2 <> "" Then 재생성테이블목록.Add(New String() {S, S2})

        Next


        진행단계문 = ""

        Try
            진행단계문 = "T_CONTROL"
            F사전처리쿼리적용()
        Catch ex As Exception
            MessageBox.Show("사전처리쿼리적용" + ex.Message)
            F버튼비활성화(True)
            Exit Sub
        End Try
        ' The copy runs on its own thread so the form and the timer keep updating while rows are
        ' inserted.
        백업스레드 = New System.Threading.Thread(AddressOf DOBACKUP)
        백업스레드.Start()

        tmBar.Interval = 300
        tmBar.Enabled = True

    End Sub

    Private Sub DOBACKUP()
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim dt As System.Data.DataTable
        Dim CO, s, TB, QRY, DBF As String

        CO = ""

        Me.Invoke(New MethodInvoker(AddressOf F진행초기화))

        Dim i, ii As Integer
        Dim j As Integer
        Dim cmd As System.Data.SqlClient.SqlCommand
        Dim F_Exist As Boolean
        Dim cn As New System.Data.SqlClient.SqlConnection(zu)
        Dim sql, S2 As String
        ' The main form's timer is held off for the whole copy and turned back on once the
        ' connection is closed.
        config.is메인폼타이머 = False
        cn.Open()

        Dim 순서리스트 As New System.Collections.ArrayList   'bigint 순서변환용

        For ii = 0 To 재생성테이블목록.Count - 1
            Me.Invoke(New System.Action(Of String)(AddressOf F테이블표시), CStr(재생성테이블목록(ii)(0)))

            TB = 재생성테이블목록(ii)(0)
            DBF = 재생성테이블목록(ii)(1)

            ' Each source table is read fully into memory before inserting; a read failure ends
            ' the application through End.
            da = New System.Data.OleDb.OleDbDataAdapter("select * from " & TB, 백업MDB연결문)
            Try
                dt = New DataTable()
                da.Fill(dt)
            Catch ex As Exception
                MsgBox(ex.Message)
                End
            End Try

            Me.Invoke(New System.Action(Of Integer)(AddressOf F하위최대설정), dt.Rows.Count)
            F_Exist = False

            ' S2 is the definition text for DBF. If it contains the TB_NAME marker, the server
            ' table is dropped and F_Exist is set so ROWD is reset after the rows are inserted.
            S2 = DBCreate.DBCreate1(DBF, False)
            If util.drAT(FB_T_CONTROL.TB_NAME.ToUpper, S2.ToUpper, False) > 0 Then
                cmd = cn.CreateCommand()
                cmd.CommandType = CommandType.Text
                cmd.CommandText = "DROP TABLE " + TB
                cmd.ExecuteNonQuery()
                cmd.CommandText = util.STRT(DBCreate.DBCreate1(DBF, True), DBF.ToLower, TB)
                cmd.ExecuteNonQuery()
                F_Exist = True
            End If
            cmd = cn.CreateCommand()

            sql = DBInsert.DBInsert1(DBF)
            ' Definitions carrying the TB_ORDER marker get an extra column and an :ORDER value
            ' spliced in after "values", matched by a Decimal ORDER parameter of size 7.
            If util.drAT(FB_T_CONTROL.TB_ORDER.ToUpper, S2.ToUpper, False) > 0 Then
                Dim m As Integer
                m = util.drAT("values", sql, False)
                sql = util.SUBS(sql, 1, m) + ",char('',0)" + util.SUBS(sql, m + 1, 10000000)

                m = util.drAT("VALUES", sql, False)
                sql = util.SUBS(sql, 1, m) + ", :ORDER" + util.SUBS(sql, m + 1, 10000000)
            End If
            cmd.CommandType = CommandType.Text
            ' The lowercase definition name in the insert text is replaced by the real table name,
            ' so one definition serves every table mapped to it.
            cmd.CommandText = util.STRT(sql, DBF.ToLower, TB)

            cmd.Parameters.Clear()
            If util.drAT(FB_T_CONTROL.TB_ORDER.ToUpper, S2.ToUpper, False) > 0 Then cmd.Parameters.Add("ORDER", SqlDbType.Decimal, 7, 0)

            DBParaAddsql.SQLParaAdd(DBF, cmd)
            ' Parameter names are trimmed and uppercased so the "@"-plus-uppercase caption lookup
            ' below finds them.
            For j = 0 To cmd.Parameters.Count - 1
                cmd.Parameters(j).ParameterName = cmd.Parameters(j).ParameterName.Trim.ToUpper
            Next

            Dim s_key As String = ""
            For i = 0 To dt.Rows.Count - 1
                For j = 0 To dt.Columns.Count - 1
                    s_key = dt.Columns(j).Caption
                    ' Columns with no matching parameter are skipped; the last one is kept in CO
                    ' for the error message.
                    If cmd.Parameters.IndexOf("@" & s_key.ToUpper) > -1 Then
                        cmd.Parameters("@" & s_key).Value = dt.Rows(i)(s_key)
                    Else
                        CO = s_key
                    End If
                Next

                ' A failed row is reported and the user asked. Yes continues with the next row; No
                ' ends the application at once.
                Try
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                    Call util.F에러리포트(ex.Message, "F에러리포트_insertSQL디버깅", False)
                    If MsgBox(TB & " 테이블의" & i & "번째 라인 데이터를 처리하는 중에 에러가 발생하였습니다" + Chr(13) + _
                              "에러라인번호" & s_key & Chr(13) + "차수:" & dt.Rows(i)(0) & Chr(13) & _
                              "지금 진행중인 전체 콜럼수=" & cmd.Parameters.Count & Chr(13) & _
                              "콜럼번호 " + "번에서" + "컬럼수" & dt.Columns.Count & Chr(13) & _
                              CO & "콜럼의 콜럼명을 확인하고" + "SQL에 문의바랍니다." & Chr(13) & _
                              "계속진행하시겠습니까?" + Chr(13), MsgBoxStyle.YesNo, ex.Message) = MsgBoxResult.No Then

                        End

                    End If

                End Try
                ' Published after every row, even a failed one, so the sub bar always reaches the
                ' row count.
                처리행수 = i + 1
            Next

            If F_Exist Then

                cmd = cn.CreateCommand()
                cmd.CommandText = "UPDATE " + TB + " SET ROWD = 1"
                cmd.ExecuteNonQuery()

            End If

            Me.Invoke(New System.Action(Of Integer)(AddressOf F전체값설정), ii + 1)
        Next
        cn.Close()
        config.is메인폼타이머 = True

        ' One last tick shows the final percentage before the timer stops.
        Me.Invoke(New MethodInvoker(AddressOf F진행마감))
        Dim cnn As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        cnn.Open()
        MainUt.F작업로그기록(cnn, 43, "", False, "", 0, "백업데이타 복구")
        cnn.Close()

        ' Invoice data is restored for the span from the backup file's last write time up to now.
        If ck전자계산서복구포함.Checked Then

            config.ini.F공통처리초기화읽기("", True)
            Initial.LoadCfg(True)
            Dim s_전자계산서복원 As New frm자료초기화
            s_전자계산서복원.F전자계산서자료복원(util.DTOC4(백업파일정보.LastWriteTime, False), util.DTOC4(Now, False))

        End If


        ' Either answer sets the normal-exit flag and is복구완료; only Yes also queues activ.exe to be
        ' run after the program exits.
        If MsgBox("자료복구가 완료되었습니다." + vbCrLf + "프로그램을 다시 실행하시겠습니까?", MsgBoxStyle.YesNo, "자료복구완료후처리작업") = MsgBoxResult.Yes Then
            Call MainUt.F정상종료플래그(True)
            config.x메인종료및외부실행요청문 = "\activ.exe" ''종료후 재실행하라는 명령문 가동
            is복구완료 = True
        Else
            Call MainUt.F정상종료플래그(True)
            is복구완료 = True
        End If
        Me.Invoke(New MethodInvoker(AddressOf F복구종료))

    End Sub

    Private Sub F진행초기화()
        lb테이블.Text = ""
        lb퍼센트.Text = ""
        pBar.Maximum = 재생성테이블목록.Count
        pBar.Value = 0
        pbarSUB.Value = 0
    End Sub

    Private Sub F테이블표시(ByVal 테이블 As String)
        lb테이블.Text = 테이블
    End Sub

    Private Sub F하위최대설정(ByVal 최대 As Integer)
        pbarSUB.Maximum = 최대
    End Sub

    Private Sub F전체값설정(ByVal 값 As Integer)
        pBar.Value = 값
    End Sub

    Private Sub F진행마감()
        Call tmBar_Tick(New Object(), New EventArgs())
        tmBar.Enabled = False
    End Sub

    Private Sub F복구종료()
        Me.Close()

        pBar.Value = 0
        pbarSUB.Value = 0
        lb테이블.Text = ""
        lb퍼센트.Text = ""
        F버튼비활성화(True)
    End Sub

    ''' <summary>
    ''' Zip and unzip progress goes to pbarSUB, and aae is returned as the status flag each time.
    ''' </summary>
    Private Sub S묶음파일상태(ByVal strFileName As String, _
                                   ByVal iPercentProcessed As Integer, _
                                   ByRef lStatusFlag As Integer)
        pbarSUB.Value = iPercentProcessed
        lStatusFlag = CInt(aae)
    End Sub

    ' ====== Form_Progress_CallBack 배치체크 (보조루틴) =================================================

    Private Sub CDZipCallBack(ByVal MsgID As CDZipNET.MSGID, _
                                ByVal ulProcessed As UInt32, _
                                ByVal iPercentProcessed As Integer, _
                                ByVal iAmountProcessed As Integer, _
                                ByRef strMessage1 As String, _
                                ByRef strMessage2 As String, _
                                ByRef lStatusFlag As Integer)

        Select Case Convert.ToInt32(CUInt(MsgID))
            Case 11
                lStatusFlag = 1
            Case Else
                lStatusFlag = 0
        End Select

    End Sub

    Private Sub CDUnZipCallBack(ByVal MsgID As CDUnZipNET.MSGID, _
                               ByVal ulProcessed As UInt32, _
                               ByVal iPercentProcessed As Integer, _
                               ByVal iAmountProcessed As Integer, _
                               ByRef strMessage1 As String, _
                               ByRef strMessage2 As String, _
                               ByRef lStatusFlag As Integer)

        Select Case Convert.ToInt32(CInt(MsgID))
            Case 11
                lStatusFlag = 1
            Case Else
                lStatusFlag = 0
        End Select
    End Sub

    ''' <summary>
    ''' a enables or disables the controls; the three backup buttons also stay disabled whenever
    ''' is긴급복구 is set, while restore follows a alone.
    ''' </summary>
    Private Sub F버튼비활성화(ByVal a As Boolean)
        bt백업.Enabled = a And (Not is긴급복구)
        bt클라우드안전백업.Enabled = a And (Not is긴급복구)
        bt고속백업.Enabled = a And (Not is긴급복구)
        bt복구.Enabled = a
        tb암호.Enabled = a
        tb암호확인.Enabled = a
        bt백업폴더.Enabled = a
    End Sub


    Private Sub cb드라이브_SelectedIndexChanged(ByVal a As Object, ByVal b As EventArgs) Handles cb드라이브.SelectedIndexChanged
        ' Swaps the first two characters, the drive letter and colon, of both paths: "C:\Backup\"
        ' with drive "D:" becomes "D:\Backup\".
        If Not is화면준비완료 Then Exit Sub
        lb백업폴더.Text = util.drLEFT(cb드라이브.Text, 2) + util.SUBS(lb백업폴더.Text, 3, 10000000)
        dlg백업폴더.SelectedPath = util.drLEFT(cb드라이브.Text, 2) + util.SUBS(dlg백업폴더.SelectedPath, 3, 10000000)
    End Sub

End Class
