Imports System.Data.OleDb
Partial Public Class BackupSQL
    Inherits System.Windows.Forms.Form

    Private zx As String
    ''' <summary>
    ''' Count of rows handled so far in the current table, set after every row, whether its insert
    ''' succeeded or failed.
    ''' </summary>
    Private 처리행수 As Integer

    Private Sub 테이블CreateInsert()
        lb테이블.Text = ""
        lb퍼센트.Text = ""
        ' The bar ends at aaa.Count, one short of Maximum, so with 4 tables it stops at 80% before
        ' being reset to 0.
        pBar.Maximum = aaa.Count + 1
        pBar.Value = 0
        pbarSUB.Value = 0

        'DBNEW
        백업MDB연결 = New OleDbConnection(백업MDB연결문)
        백업MDB연결.Open()

        Dim cmdINSERT As OleDbCommand = Nothing
        Dim i, j As Integer
        Dim apos_IN, TNAME, tname_SELECT, CREATE_SQL, FNAME As String
        Dim err_YN As Boolean
        For i = 0 To aaa.Count - 1
            lb테이블.Text = aaa(i)(0)
            tname_SELECT = aaa(i)(0)
            TNAME = aaa(i)(1)

            ' The create text is only searched for the asFld.C marker, which decides whether a
            ' percentrat column is added.
            CREATE_SQL = DBCreate1(TNAME, True)
            apos_IN = DBInsert1(TNAME)

            ' The insert text is cut at the drAT position of asInsert to add the percentrat
            ' column, then cut again at awVALUES to add a placeholder for its value.
            If drAT(asFld.C.ToUpper, CREATE_SQL.ToUpper, False) > 0 Then '의료급여일 경우
                j = drAT(asInsert, apos_IN, False)
                apos_IN = SUBS(apos_IN, 1, j) & CR & "(percentrat," & SUBS(apos_IN, j + 1, 10000000)

                j = drAT(awVALUES, apos_IN, False)
                apos_IN = SUBS(apos_IN, 1, j) & CR & "(?," & SUBS(apos_IN, j + 1, 10000000)
            End If

            cmdINSERT = 백업MDB연결.CreateCommand

            cmdINSERT.CommandText = STRT(apos_IN, TNAME.ToLower, tname_SELECT)

            cmdINSERT.Parameters.Clear()
            If drAT(asFld.C.ToUpper, CREATE_SQL.ToUpper, False) > 0 Then '의료급여일 경우
                cmdINSERT.Parameters.Add("@PERCENTRAT", OleDbType.Double, 7, 0).Value = 100
            End If

            MDBParaAdd(TNAME, cmdINSERT)

            ' Names are trimmed and uppercased so the lookup built from uppercased column captions
            ' below can find them.
            For j = 0 To cmdINSERT.Parameters.Count - 1
                cmdINSERT.Parameters(j).ParameterName = cmdINSERT.Parameters(j).ParameterName.Trim().ToUpper
            Next

            If is부분백업 Then '전체백업
                ' Every table starts with a full SELECT, so a branch below only matters when it
                ' swaps in a WHERE clause: OCSCUSTOMER__POINT without isID권한백업, and OCSCUSTOMER and
                ' OCSCUSTOMER__NUMBER without is품목백업.
                zx = "SELECT * FROM " & tname_SELECT
                If tname_SELECT = "OCSCUSTOMER__POINT" Then
                    If isID권한백업 Then
                        zx = "SELECT * FROM " & tname_SELECT
                    Else
                        zx = "SELECT * FROM " & tname_SELECT & " WHERE MEMORYKEY<>''"
                    End If
                ElseIf tname_SELECT = "OMRREPORTPIC" Then
                    If is거래처백업 Then
                        zx = "SELECT * FROM " & tname_SELECT
                    End If
                ElseIf tname_SELECT = "OCSCUSTOMER" Then
                    If is품목백업 Then
                        zx = "SELECT * FROM " & tname_SELECT
                    Else
                        zx = "SELECT * FROM " & tname_SELECT & " WHERE ISNULL(id,'')<>''"
                    End If
                ElseIf tname_SELECT = "OBADEBTBINDING" Then
                    If is사원백업 Then
                        zx = "SELECT * FROM " & tname_SELECT
                    End If
                ElseIf tname_SELECT = "OCSDEPTCODE" Then
                    If is명함백업 Then
                        zx = "SELECT * FROM " & tname_SELECT
                    End If
                ElseIf tname_SELECT = "OCSCUSTOMER__NUMBER" Then
                    If is품목백업 Then
                        zx = "SELECT * FROM " & tname_SELECT
                    Else
                        ' Keeps only number rows whose OCSCUSTOMER owner has a non-empty ID.
                        zx = "SELECT * FROM " & tname_SELECT & " WHERE EXISTS(SELECT * FROM OCSCUSTOMER WHERE ID=OCSCUSTOMER__NUMBER.PID AND ISNULL(ID,'')<>'')"
                    End If
                ElseIf tname_SELECT = "OCSSYSTEM__CODE" Or tname_SELECT = "OCSDOCTOR__CODE" Then
                    zx = "SELECT * FROM " & tname_SELECT
                End If
            Else
                zx = "SELECT * FROM " & tname_SELECT
            End If

            Dim adp_NEW As OleDbDataAdapter

            Dim dt_NEW As DataTable
            ' If the source can't be read, the user is warned, the error is logged, and the whole
            ' backup stops at this table.
            Try
                adp_NEW = New OleDbDataAdapter(zx, 서버연결문)
                dt_NEW = New DataTable

                adp_NEW.Fill(dt_NEW)
            Catch EX As Exception
                MsgBox(EX.Message & " " & "CONS_MDB 오류, 환경설정의 백업및복원경로를 통상DB가 있는 경로로 변경 바랍니다", MsgBoxStyle.OkOnly)
                백업폴더생성임시(True)
                F에러리포트(EX.Message & vbCrLf & "백업디비경로오류")

                ck클라우드백업.Checked = False

                cmdINSERT.Dispose()
                백업MDB연결.Close()
                백업MDB연결.Dispose()
                Exit Sub
            End Try

            ' Each table sets its own sub-bar range. For a table with 0 rows, the row loop below
            ' does nothing.
            pbarSUB.Maximum = dt_NEW.Rows.Count

            For j = 0 To dt_NEW.Rows.Count - 1
                For i1 As Integer = 0 To dt_NEW.Columns.Count - 1
                    FNAME = dt_NEW.Columns(i1).Caption

                    ' Columns with no matching parameter are skipped, so source columns the target
                    ' lacks are not copied.
                    If cmdINSERT.Parameters.IndexOf("@" & FNAME.ToUpper) <> -1 Then
                        cmdINSERT.Parameters("@" & FNAME).Value = dt_NEW.Rows(j).Item(FNAME)
                    End If
                Next

                ' Checks the target name, not the source name. It runs after the copy loop, so the
                ' copied memorykey is always replaced by 0 for these tables.
                If is부분백업 AndAlso (
                    TNAME = "OCSCUSTOMER__POINT" Or
                    TNAME = "OMRREPORTPIC" Or
                    TNAME = "OCSCUSTOMER" Or
                    TNAME = "OBADEBTBINDING" Or
                    TNAME = "OCSCUSTOMER__NUMBER" Or
                    TNAME = "OCSDEPTCODE") Then
                    cmdINSERT.Parameters("@memorykey").Value = 0
                End If

                Try
                    cmdINSERT.ExecuteNonQuery()
                Catch EX As Exception
                    ' A failed row is reported, and copying goes on with the next row; the flag
                    ' only triggers one message at the end.
                    err_YN = True
                    util.F에러리포트("명칭: DBNEW > " & tname_SELECT & vbCrLf & "순번: " & j & vbCrLf & "오류키워드:" & EX.Message & vbCrLf & "sql:" & cmdINSERT.CommandText, "", False)
                End Try

                처리행수 = j + 1
            Next

            pBar.Value = i + 1
            ' With 4 tables the Maximum is 5, so after the first table the label shows 1/5*100,
            ' which is 20%.
            lb퍼센트.Text = TRA(pBar.Value / pBar.Maximum * 100, "0", "%", -1, -1)
        Next
        cmdINSERT.Dispose()
        백업MDB연결.Close()
        백업MDB연결.Dispose()

        If err_YN Then
            MsgBox("오류가 발생하였습니다", MsgBoxStyle.OkOnly)
        End If

        lb테이블.Text = ""
        ' Runs only after every table has been copied and the connection closed. Without the
        ' archive there is no backup to announce.
        If BACKUP1(New Object, New EventArgs) = False Then
            tmBar.Enabled = False
            백업폴더생성임시(True)
            ck클라우드백업.Checked = False
            Exit Sub
        End If

        tmBar.Enabled = False
        pbarSUB.Maximum = 100
        lb테이블.Text = "DBNEW 백업파일이 생성되었습니다"
        ' A full backup confirms the result and opens the folder only if the checkbox is ticked;
        ' any other backup always opens the backup folder.
        If is부분백업 Then
            MsgBox("DBNEW 백업이완료되었습니다", MsgBoxStyle.OkOnly)
            If ck백업후저장폴더열기.Checked Then Process.Start(conS_폴더, XDIR임시MDB)
        Else
            백업폴더열기()
        End If

        pBar.Value = 0
        pbarSUB.Value = 0
        lb테이블.Text = ""
        lb퍼센트.Text = ""

        백업폴더생성임시(True)
        ck클라우드백업.Checked = False
    End Sub
End Class
