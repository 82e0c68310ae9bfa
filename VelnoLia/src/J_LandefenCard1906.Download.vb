Option Strict Off
Option Explicit On

Imports System.Text
Imports System.IO
Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    Private zsc As String
    Private zsd As String

    Private Sub Call_다운로드()
        JTimerPer.Start()
        JProgressBar.Value = 10

        Dim LANDEFEN_ID, LANDEFEN_PWD As String
        Dim LANDEFEN_IP As String
        Dim tmp_sql As String = ""
        Dim CAR_adapter As New OleDb.OleDbDataAdapter
        Dim car_Conn As OleDb.OleDbConnection
        car_Conn = New OleDb.OleDbConnection(config.ConnStr)

        Dim car_select As String = ""
        ' Only rows with code '1' are read, and only the first match is used below.
        car_select = "select SAUPJA,AK_PWD from SAUPJA where code='1' and SAUPJANO='" & zry & "' "
        CAR_adapter = New OleDb.OleDbDataAdapter(car_select, car_Conn)
        Dim cb1 As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(CAR_adapter)
        Dim dt4 As New DataTable
        CAR_adapter.Fill(dt4)

        ' With no matching row the user is told, isErrorExist is set and the method stops, so no
        ' request file is written.
        If dt4.DefaultView.Count > 0 Then
            Dim drvDeatil3 As DataRowView = dt4.DefaultView.Item(0)
            LANDEFEN_IP = zrz
            LANDEFEN_ID = NullToStr(drvDeatil3.Item("SAUPJA"))
            LANDEFEN_PWD = FEncry.F암호풀기(NullToStr(drvDeatil3.Item("AK_PWD")))
            drvDeatil3 = Nothing
        Else
            MsgBox("거래처 업체사항을 확인해 주세요")
            isErrorExist = True
            Exit Sub
        End If
        ' An empty stored password is asked for in a dialog. Closing it unsaved sets isErrorExist
        ' and stops; otherwise the typed value is used for this run.
        If LANDEFEN_PWD = "" Then
            Dim w As New 자동수집_카드통장등록_비밀번호
            w.ShowDialog()
            If w.isSaved = False Then
                isErrorExist = True
                Exit Sub
            Else
                LANDEFEN_PWD = w.비밀번호
            End If
        End If

        '카드수집
        알디스업데이트_체크("카드조회")

        ' Both picker dates are converted with the same arguments and kept in zsc and zsd before
        ' they are quoted into the request text.
        zsc = J_DTOC(dt1.Value, True, 0)
        zsd = J_DTOC(dt2.Value, True, 0)

        ' Builds one comma-joined line in a fixed order: ID, password, '21', zrz, start, end, zrz
        ' again (LANDEFEN_IP equals zrz), '1', '1'. Every value passes through QuoteSqlText, so an
        ' embedded quote cannot end its literal.
        tmp_sql = "SELECT '" & QuoteSqlText(LANDEFEN_ID) & "' || ',' ||" & _
                  " '" & QuoteSqlText(LANDEFEN_PWD) & "' || ',' ||" & _
                  " '21' || ',' ||" & _
                  " '" & QuoteSqlText(LANDEFEN_IP) & "' || ',' ||" & _
                  " '" & QuoteSqlText(zsc) & "' || ',' ||" & _
                  " '" & QuoteSqlText(zsd) & "' || ',' ||" & _
                  " '" & QuoteSqlText(zrz) & "' || ',' ||" & _
                  " '1' ||','||" & _
                  " '1' " & _
                  " FROM DUAL"

        Dim IniFile As String = junmunFilePath
        Try
            ' Code page 949 encodes Korean text, and False overwrites any earlier request file.
            Dim enc As Encoding = System.Text.Encoding.GetEncoding(949)
            Dim sw As New StreamWriter(IniFile, False, enc)
            sw.Write(tmp_sql)
            sw.Close()
            JProgressBar.Value = 20
        Catch e As FileNotFoundException
            isErrorExist = True
            MessageBox.Show(IniFile & " not found.", "INI 파일 Error")
            Exit Sub
        Catch e As DirectoryNotFoundException
            isErrorExist = True
            MessageBox.Show(IniFile & " not found.", "INI 파일 Error")
            Exit Sub
        Catch e As IOException
            isErrorExist = True
            MessageBox.Show(e.Message, "JUNMUN ERROR")
            Exit Sub
        Finally

        End Try

        ' Reached only when the file was written, because each caught IO error exits first.
        JProgressBar.Value = 50

        result파일생성()

        up_Job()
    End Sub

    ''' <summary>
    ''' Returns "" for Nothing and doubles single quotes, so "O'K" becomes "O''K", which reads back
    ''' as O'K inside a quoted literal.
    ''' </summary>
    Private Shared Function QuoteSqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function

End Class
