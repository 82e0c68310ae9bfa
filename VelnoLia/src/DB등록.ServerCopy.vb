#Region " Imports "

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports dznet

#End Region

''' <summary>
''' DB등록 
''' </summary>
Partial Public Class DB등록
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each item is indexed twice: (0) is the source table name used in the SELECT, in both
    ''' TRUNCATE statements and in lb테이블, and (1) is the name given to DBCreate1, DBInsert1 and
    ''' SQLParaAdd.
    ''' </summary>
    Private dmm As System.Collections.ArrayList
    ''' <summary>
    ''' Number of rows sent so far for the current table. dov sets it after each row and dox copies
    ''' it into pbarSUB; it is not reset when the next table starts.
    ''' </summary>
    Private dmo As Integer
    ''' <summary>
    ''' dmq is the OleDb connection string the source tables are read through; dmr is the
    ''' SqlConnection string the rows are inserted through.
    ''' </summary>
    Private dmq, dmr As String


#Region " personalData "

    ''' <summary>
    ''' Copies every table listed in dmm row by row into SQL Server over one open connection, then
    ''' calls dow to move the backups, and finally resets both bars and labels.
    ''' </summary>
    Private Sub dov()

        Dim i As Integer
        Dim bSub, strsub, strtable As String

        '보조 오류 메세지-특정 컬럼 이름 지정
        Dim strMSGSUB As String = ""

        '프로세서 티키기
        Dim adapt As OleDbDataAdapter
        Dim DT As DataTable = Nothing
        Dim bSubMax As Boolean
        Dim zzSubMax As Integer

        lb테이블.Text = ""
        lb퍼센트.Text = ""


        '프로그레스 바를 재설정한다
        pBar.Maximum = dmm.Count
        ' pBar counts tables rather than rows, so after table i finishes its Value is i + 1.
        pBar.Value = 0
        pbarSUB.Value = 0


        Dim com As SqlCommand
        Dim cn As New SqlConnection(dmr)
        ' The flag stays False for the whole copy and is set back to True only after dow returns;
        ' an exception rethrown by dow leaves it False.
        config.is메인폼타이머 = False

        cn.Open()

        Dim strSQL, strcnstr As String
        Dim alReversKeys As New System.Collections.ArrayList()

        ' 테이블을 추가한다
        For i = 0 To dmm.Count - 1
            lb테이블.Text = dmm.Item(i)(0)
            strsub = dmm.Item(i)(0)
            strtable = dmm.Item(i)(1)

            ' The table name is joined into the query text as it stands.
            adapt = New OleDbDataAdapter("SELECT * FROM " & strsub, dmq)

            Try
                DT = New DataTable
                adapt.Fill(DT)
            Catch ex As Exception
                ' A read failure shows the message and End stops the whole application, so no
                ' later table is copied.
                MsgBox(ex.Message)
                End
            End Try

            ' The sub bar is rescaled per table; a table with no rows gives Maximum 0.
            pbarSUB.Maximum = DT.Rows.Count

            bSubMax = False


            strcnstr = DBCreate.DBCreate1(strtable, False)
            ' When drAT finds "SCType=0" in the DBCreate1 text, the target is emptied before the
            ' insert; bSubMax empties it again after the insert only when the source had no rows, so
            ' the copied rows stay.
            If drAT("SCType=0", strcnstr, False) > 0 Then

                '테이블을 초기화한다
                com = cn.CreateCommand
                com.CommandType = CommandType.Text
                com.CommandText = "TRUNCATE TABLE " & strsub & ""
                com.ExecuteNonQuery()
                bSubMax = True
            End If


            com = cn.CreateCommand

            strSQL = DBInsert.DBInsert1(strtable)
            ' For "SCType=2", "ON;" is spliced in after the position drAT returns for "FROM", then
            ' after the position of "INTO" in the already changed text; SUBS takes the prefix
            ' 1..pos and the rest from pos + 1.
            If drAT("SCType=2", strcnstr, False) > 0 Then
                zzSubMax = drAT("FROM", strSQL, False)
                strSQL = SUBS(strSQL, 1, zzSubMax) & "ON;" & SUBS(strSQL, zzSubMax + 1, 10000000)
                zzSubMax = drAT("INTO", strSQL, False)
                strSQL = SUBS(strSQL, 1, zzSubMax) & "ON; " & SUBS(strSQL, zzSubMax + 1, 10000000)
            End If

            ' Set the command text on the new command.
            com.CommandType = CommandType.Text
            com.CommandText = STRT(strSQL, strtable.ToLower, strsub)

            ' Clearing first means the parameters come only from the optional @SerialKey and from
            ' SQLParaAdd.
            com.Parameters.Clear()

            If drAT("SCType=9", strcnstr, False) > 0 Then
                com.Parameters.Add("@SerialKey", SqlDbType.Decimal, 7, 0)
            End If


            DBParaAddsql.SQLParaAdd(strtable, com)


            bSub = ""

            For k = 0 To DT.Rows.Count - 1

                For s = 0 To DT.Columns.Count - 1
                    ' The same drLEFT result names the parameter and reads the row's column, so a
                    ' caption is matched only if it survives the 13-character cut unchanged.
                    bSub = drLEFT(DT.Columns(s).Caption, 13)

                    ' A column with no matching parameter is skipped and its name is kept in
                    ' strMSGSUB for the error text. Parameters are not reset per row, so one with
                    ' no matching column keeps the value set by the last row that had one.
                    If com.Parameters.IndexOf("@" & bSub) > -1 Then
                        com.Parameters.Item("@" & bSub).Value = DT.Rows(k).Item(bSub)
                    Else
                        strMSGSUB = bSub
                    End If
                Next
                Try
                    com.ExecuteNonQuery()
                Catch ex As Exception
                    ' Each failed row is logged, then the user picks No to end the application or
                    ' Yes to skip to the next row.
                    F에러리포트(ex.Message, "", False)

                    If MsgBox(strsub & "[" & CStr(k) & "][" & bSub & "] Error1: " & DT.Rows(k).Item(0) & _
                    vbCrLf & "[com.Parameters.Count : " & com.Parameters.Count _
                    & "]" & "[DT.Columns.Count : " & DT.Columns.Count & "]" & " FOXCOL-D064 " & strMSGSUB & " " _
                    & vbCrLf & "이 나타났습니다, 그다음을 진행하겠습니까?", MsgBoxStyle.YesNo, ex.Message) = MsgBoxResult.No Then
                        End
                    End If
                End Try

                ' For example, after the third row of a table dmo is 3, and the next timer tick
                ' moves pbarSUB to 3.
                dmo = k + 1
            Next

            If bSubMax AndAlso DT.Rows.Count = 0 Then
                '테이블을 초기화한다

                com = cn.CreateCommand
                com.CommandText = "TRUNCATE TABLE " & strsub & ""
                com.ExecuteNonQuery()
            End If


            pBar.Value = i + 1
        Next
        cn.Close()
        ' dow runs once, after the last table and with the SQL connection already closed.
        dow()
        config.is메인폼타이머 = True


        ' A direct call writes the final percentage before the timer is turned off.
        dox(New System.Object(), New System.EventArgs())

        tmBar.Enabled = False

        MsgBox("모두 일괄로 등록되었습니다.")
        pBar.Value = 0
        pbarSUB.Value = 0
        lb테이블.Text = ""
        lb퍼센트.Text = ""


    End Sub


    ''' <summary>
    ''' Backs up the local database, hands a copy on with UploadDbFile, restores it with doz, runs GetRestoreSql
    ''' against the hosted server and checks the result with FtpFileExists. A failure in the first, second or
    ''' last step is rethrown; a failure in doz only ends this method, and a failure in GetRestoreSql only
    ''' shows a message before carrying on.
    ''' </summary>
    Private Sub dow()

        Try
            ' The file name is the local database name, "_", the time as yyyy-MM-dd-HH-mm-ss-ffff,
            ' then ".bak". Now is read again in each step, so names built in different steps can
            ' differ.
            ExecuteSql(GetBackupSql(tbDB이름local.Text, "C:\FTP\DrBackup\", tbDB이름local.Text & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-ffff") & ".bak"), GetConnectionString(tb서버이름local.Text, tbDB이름local.Text, tbIDlocal.Text, tb패스워드.Text))
        Catch ex As Exception
            MsgBox("백업 다운로드 안됐음 : " & ex.ToString)
            Throw ex
        End Try

        Try
            ' SelectedItem.ToString throws when no server is selected; that exception is caught
            ' below and rethrown.
            UploadDbFile(cb호스팅DB서버.SelectedItem.ToString(), "", _
                         tb호스팅DB이름.Text & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-ffff") & ".bak", _
                         "RESTORE DATABASE [" + tbDB이름local.Text + "] FROM DISK = 'C:\Backup\" & Now.ToString("yyyy-MM-dd") & "'")
        Catch ex As Exception
            MsgBox("백업 업데이트 안됐음" & ex.ToString)
            Throw ex
        End Try

        Try
            ' Passing an empty last argument makes doz look up LastLFN itself.
            doz(cb호스팅DB서버.Text, tb호스팅DB이름.Text, "C:\FTP\DrBackup\", tbDB이름local.Text & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-ffff") & ".bak", "")
            MsgBox("서버 이름: " & cb호스팅DB서버.SelectedItem.ToString _
                  & "--- DatabasenName : " & tb호스팅DB이름.Text & "--- ID : " & tb호스팅ID.Text & "--- Pwd : " & tb호스팅PWD.Text & "")
        Catch ex As Exception
            MsgBox("FTP 업데이트 안됐음" & ex.ToString)
            Exit Sub
        End Try

        Try

            ExecuteSql(GetRestoreSql(tbDB이름local.Text, tb호스팅ID.Text), config.ConnStr(cb호스팅DB서버.Text))
        Catch ex As Exception
            MsgBox("백업 업데이트 안됐음" & ex.ToString)
        End Try
        Try
            ' A True result from FtpFileExists only shows a warning; the method still ends normally.
            If FtpFileExists(cb호스팅DB서버.SelectedItem.ToString, "", tb호스팅DB이름.Text & "_" & Now.ToString("yyyy-MM-dd-HH-mm-ss-ffff") & ".bak") Then
                MsgBox("서버에 반영되지않음 확인요망")
            End If
        Catch ex As Exception
            MsgBox("서비스 리스타트 안됐음" & ex.ToString)
            Throw ex
        End Try

    End Sub

#End Region


#Region " 프로그레스 바 "



    Private Sub dox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmBar.Tick
        ' The percentage is taken from the table bar, not the row bar.
        lb퍼센트.Text = TRA(CDec((pBar.Value / pBar.Maximum) * 100), "0.#", "%", -1, -1)

        '메인 로ㅓㅡ에 따른 서브 프로그레스 증가 
        If pbarSUB.Maximum >= dmo Then
            pbarSUB.Value = dmo
        End If
    End Sub

#End Region


#Region " dDB "

    ''' <summary>
    ''' dDB : 데이터 베이스 백업
    ''' </summary>
    ''' <param name="strSERVER"></param>
    Private Sub 대장DB백업(ByVal strSERVER As String, ByVal strDB As String, Optional ByVal strDIR As String = "C:\FTP\DrBackup\", Optional ByVal strfn As String = "")

        ' Backs up strDB into strDIR & strfn with a fixed account; any failure is shown and
        ' rethrown.
        Try
            ' SQL 서버의 백업 구현
            ExecuteSql(GetBackupSql(strDB, strDIR, strfn), GetConnectionString(strSERVER, "", "dbAdmin", "<db-password>"))
        Catch ex As Exception
            MsgBox("dDB : " & ex.ToString)
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' doz : 데이터 베이스 업데이트
    ''' </summary>
    '''<param name="strSERVER"></param>
    '''<param name="strDB"></param>
    '''<param name="strDIR"></param>
    '''<param name="strfn"></param>
    '''<param name="strLFN"></param>
    '''<remarks></remarks>
    Private Sub doz(ByVal strSERVER As String, ByVal strDB As String, ByVal strDIR As String, ByVal strfn As String, Optional ByVal strLFN As String = "")

        '빈문자열 체크후 로컬 DB의 최신 데이타베이스로 복원
        Try
            ' When no strLFN is given, the first row's LastLFN is read from the backup file; an
            ' empty result throws at Rows(0) and is rethrown below.
            If strLFN.Trim = "" Then
                Dim mDT As New DataTable
                GetTableAdapter(strSERVER, strDIR & strfn).Fill(mDT)
                strLFN = mDT.Rows(0)("LastLFN").ToString
                mDT.Dispose()
            End If


            '데이터 로드
            ExecuteSql(GetBackupAndShrinkSql(strDB, strDIR, strfn, strLFN), GetConnectionString(strSERVER, "", "dbAdmin", "<db-password>"))

            '로그 적용
            If strLFN <> strDB Then ExecuteSql(GetDropIfExistsSql(strDB, strLFN, strDB), GetConnectionString(strSERVER, "", "dbAdmin", "<db-password>"))
        Catch ex As Exception
            ' GetDropIfExistsSql runs only when strLFN differs from strDB; any failure in either step lands here.
            MsgBox("doz : " & ex.ToString)
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' dpa DB복구 및 연결전용
    ''' </summary>
    ''' <param name="mServer">연결서버IP</param>
    ''' <param name="mDB">추가할 DB이름</param>
    ''' <param name="bakPath">BAK파일위치</param>
    ''' <param name="ldfPath">LDF파일위치</param>
    ''' <param name="mDir">mDB이름/DATA/mDB이름</param>
    ''' <param name="mLDir">mDB이름/LOG/mDB이름_LOG</param>
    ''' <remarks></remarks>
    Private Sub dpa(ByVal mServer As String, ByVal mDB As String, ByVal bakPath As String, ByVal ldfPath As String, Optional ByVal mDir As String = "", Optional ByVal mLDir As String = "")

        'DB가 존재하는지 확인
        Try
            ' A nonzero CountTypistNotViewed result refuses an existing database. The exception is thrown inside
            ' its own Try, so it is shown a second time and then rethrown.
            If CountTypistNotViewed(mServer, mDB) <> 0 Then
                MsgBox("dpa메소드 Look!")
                Throw New System.ApplicationException("이미 있는 데이터베이스입니다.")
            End If
        Catch ex As Exception
            MsgBox("doz : " & ex.ToString)
            Throw ex
        End Try

        '파일 존재하는지 확인 (test 메소드 호출)
        Try
            ' A nonzero CountTypistViewed result stops dpa before any database is created.
            If CountTypistViewed(mServer, bakPath) <> 0 Then
                MsgBox("dpa메소드 Look!")
                Throw New System.ApplicationException("BAK파일이 존재하지않습니다")
            End If
        Catch ex As Exception
            MsgBox("dpt : " & ex.ToString)
            Throw ex
        End Try

        ' A blank mDir takes the GetCreateDatabaseSql path; otherwise mDir is the backup file name and mLDir is
        ' passed to doz as strLFN, where blank means look it up.
        If mDir.Trim = "" Then
            'mDir가 비어있을 경우 그냥 붙임
            Try
                ExecuteSql(GetCreateDatabaseSql(mDB), GetConnectionString(mServer, "", "dbAdmin", "<db-password>"))
            Catch ex As Exception
                MsgBox("dpd : " & ex.ToString)
                Throw ex
            End Try
        Else
            '저장경로가 지정된 경우 복원
            Try
                If mLDir.Trim = "" Then
                    doz(mServer, mDB, "C:\FTP\DrBackup\", mDir, "")
                Else
                    doz(mServer, mDB, "C:\FTP\DrBackup\", mDir, mLDir)
                End If
            Catch ex As Exception
                MsgBox("doz : " & ex.ToString)
                Throw ex
            End Try
        End If

        Try
            ' GetTrustedConnectionString, GetRestoreSql and GetRestoreFromFileSql run in this order, and the first failure stops the ones after it.
            ExecuteSql(GetTrustedConnectionString(bakPath, ldfPath), GetConnectionString(mServer, "", "dbAdmin", "<db-password>"))
        Catch ex As Exception
            MsgBox("dpc : " & ex.ToString)
            Throw ex
        End Try

        Try
            ExecuteSql(GetRestoreSql(mDB, bakPath), GetConnectionString(mServer, "", "dbAdmin", "<db-password>"))
        Catch ex As Exception
            MsgBox("dpg : " & ex.ToString)
            Throw ex
        End Try

        Try
            ExecuteSql(GetRestoreFromFileSql(mDB, bakPath), GetConnectionString(mServer, "", "dbAdmin", "<db-password>"))
        Catch ex As Exception
            MsgBox("dph : " & ex.ToString)
            Throw ex
        End Try

    End Sub

#End Region

End Class
