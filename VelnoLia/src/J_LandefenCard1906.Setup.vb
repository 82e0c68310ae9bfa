Imports System
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Oledb
Imports Microsoft.Win32
Imports System.Drawing.Printing

Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Imports System.Runtime.InteropServices.ComTypes
Imports System.ServiceProcess


Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    Dim zqd As String
    Dim zqj As String
    Dim zrr As String
    Dim zrw As String
    Dim zry As Integer
    Dim zrz As String
    Dim zsa As String

    ''' <summary>
    ''' Both branches follow the same steps with different settings keys: layout string, column
    ''' widths, date default, then the combo list in zrg.
    ''' </summary>
    Private Sub zud()   '콤보박스 기존값을 불러온다

        Dim colIndex As Integer
        Dim colWidth As Integer
        Dim layoutText As String
        Dim restText As String
        Dim dateParts As String()
        Dim restText2 As String
        Dim dateParts2 As String()

        ' When rb여신 is checked, the zqa/zpz/zqd/zrb/zrc/zri/zrh keys are used; otherwise their
        ' zqg/zqf/zqj/zqy/zqz/zre/zrd counterparts.
        If Me.rb여신.Checked = True Then
            If zqd <> "" Then
                layoutText = zrr & zqd
            Else
                layoutText = util.cfgRead(zqa, zpz, "")
            End If
            ' A blank saved layout falls back to the built-in default zpz, and a blank width
            ' section falls back again to zpz's own section.
            If layoutText.Trim = "" Then
                layoutText = zpz
            End If

            ' Column widths start at position 19 of the layout string; everything before that is
            ' skipped.
            zqc = util.SUBS(layoutText, 19, 10000000)
            If zqc.Trim.Length = 0 Then
                zqc = util.SUBS(zpz, 19, 10000000)
            End If
            For colIndex = 0 To fpS.Columns.Count - 1
                ' Each column takes three characters in order, so a section starting "080120000"
                ' gives column 0 width 80 and column 1 width 120, and column 2 reads 0, which
                ' becomes 30 on the next line.
                colWidth = CInt(util.drVAL(util.SUBS(zqc, (colIndex * 3) + 1, 3), True))
                fpS.Columns(colIndex).Width = CType(IIf(colWidth <= 0, 30, colWidth), Single)
            Next
            restText = util.SUBS(zqc, (fpS.Columns.Count * 3) + 1, 10000000)
            '지난 주 최근 한달 최근 6달 최근 1년
            zqv = util.cfgRead(zrc, zrb, "")
            Try
                ' Only settings containing the 기본값 marker turn on zra and produce a computed start
                ' date; otherwise zqv keeps the raw setting text.
                If zqv.Contains("기본값") = True Then
                    zra = True
                    dateParts = util.drSPLIT(zqv, "기본값=", 2, 1000)
                    zqv = dateParts(1)

                    ' The 오늘 case uses the system date, while every other case counts back from
                    ' config.x가상시계.
                    If zqv = "오늘" Then ' 조건날짜={프로그램전체기간}	기본값={오늘}	기본선택={False}
                        zqv = J_config.J_DTOC(Today(), True, 0)    '기본선택
                    ElseIf zqv = "지난주(7일)" Then
                        zqv = J_config.J_DTOC(config.x가상시계.AddDays(-7), True, 0)    '기본선택
                    ElseIf zqv = "지난한달" Then
                        zqv = J_config.J_DTOC(config.x가상시계.AddMonths(-1), True, 0)    '기본선택
                    ElseIf zqv = "3달" Then
                        zqv = J_config.J_DTOC(config.x가상시계.AddMonths(-3), True, 0)    '기본선택
                    ElseIf zqv = "6달" Then
                        zqv = J_config.J_DTOC(config.x가상시계.AddMonths(-6), True, 0)    '기본선택
                    Else '지난일년 
                        zqv = J_config.J_DTOC(config.x가상시계.AddYears(-1), True, 0)    '기본선택
                    End If
                Else
                    zra = False
                End If
            Catch ex As Exception
                zqv = zrb
            End Try

            '카드현황 콤보

            zrj = util.cfgRead(zri, zrh, "")
            ' This branch splits the card status list into 6 pieces, while the other branch uses
            ' 5.
            zrg = util.drSPLIT(zrj, "{}", 6, 1000)

        Else
            If zqj <> "" Then
                layoutText = zrr & zqj
            Else
                layoutText = util.cfgRead(zqg, zqf, "")
            End If
            If layoutText.Trim = "" Then
                layoutText = zqf
            End If
            zqc = util.SUBS(layoutText, 19, 10000000)
            If zqc.Trim.Length = 0 Then
                zqc = util.SUBS(zqf, 19, 10000000)
            End If
            For colIndex = 0 To fpS.Columns.Count - 1
                colWidth = CInt(util.drVAL(util.SUBS(zqc, (colIndex * 3) + 1, 3), True))
                fpS.Columns(colIndex).Width = CType(IIf(colWidth <= 0, 30, colWidth), Single)
            Next
            restText2 = util.SUBS(zqc, (fpS.Columns.Count * 3) + 1, 10000000)

            '지난 주 최근 한달 최근 6달 최근 1년
            zqv = util.cfgRead(zqz, zqy, "")

            Try
                If zqv.Contains("기본값") = True Then
                    zra = True
                    dateParts2 = util.drSPLIT(zqv, "기본값=", 2, 1000)
                    zqv = dateParts2(1)

                    If zqv = "오늘" Then ' 조건날짜={프로그램전체기간}	기본값={오늘}	기본선택={False}
                        zqv = J_config.J_DTOC(Today(), True, 0)    '기본선택
                    ElseIf zqv = "지난주(7일)" Then
                        zqv = J_config.J_DTOC(config.x가상시계.AddDays(-7), True, 0)    '기본선택
                    ElseIf zqv = "지난한달" Then
                        zqv = J_config.J_DTOC(config.x가상시계.AddMonths(-1), True, 0)    '기본선택
                    ElseIf zqv = "3달" Then
                        zqv = J_config.J_DTOC(config.x가상시계.AddMonths(-3), True, 0)    '기본선택
                    ElseIf zqv = "6달" Then
                        zqv = J_config.J_DTOC(config.x가상시계.AddMonths(-6), True, 0)    '기본선택
                    Else  '지난일년 
                        zqv = J_config.J_DTOC(config.x가상시계.AddYears(-1), True, 0)    '기본선택
                    End If
                Else
                    zra = False
                End If
            Catch ex As Exception
                zqv = zqy
            End Try
            zrf = util.cfgRead(zre, zrd, "")
            zrg = util.drSPLIT(zrf, "{}", 5, 1000)
        End If

    End Sub

    ''' <summary>
    ''' Every 업체정보 row is scanned, and each 항목 name picks which value it stores; a missing 사업자번호
    ''' leaves zrz as Nothing, which the If(..., "") guards below turn into an empty id.
    ''' </summary>
    Private Sub zue()

        Dim sql As String
        Dim da As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim conn As OleDbConnection
        Dim dt As DataTable
        Dim x As Integer
        Dim cm As OleDbCommand
        Dim m회사정보 As String
        Dim m대표자 As String

        m회사정보 = ""

        da = New OleDbDataAdapter
        conn = New OleDbConnection(config.ConnStr)

        sql = "SELECT * FROM 업체정보"
        da = New OleDbDataAdapter(sql, conn)
        cb = New OleDbCommandBuilder(da)
        dt = New DataTable
        da.Fill(dt) '객체 닫는다
        If dt.DefaultView.Count > 0 Then
            For x = 0 To dt.DefaultView.Count - 1
                With dt.DefaultView.Item(x)
                    If util.NullToStr(.Item("항목")) = "회사전화" Then
                        m회사정보 = util.NullToStr(.Item("값"))
                        zsa = util.NullToStr(.Item("지정"))
                    ElseIf util.NullToStr(.Item("항목")) = "사업자번호" Then
                        zrz = util.NullToStr(.Item("값"))
                        zrz = zrz.Replace("-", "")   ' 하이픈 제거
                    ElseIf util.NullToStr(.Item("항목")) = "대표자" Then
                        m대표자 = util.NullToStr(.Item("값"))
                    End If
                End With
            Next
        End If
        sql = "SELECT * FROM g_DR회사리스트 where id=?"
        da = New OleDbDataAdapter(sql, conn)
        ' OleDb binds ? placeholders by position, so the parameter name does not matter, only that
        ' there is one value.
        da.SelectCommand.Parameters.AddWithValue("@id", If(zrz, ""))
        cb = New OleDbCommandBuilder(da)
        dt = New DataTable
        da.Fill(dt) '객체 닫는다
        ' The insert runs only when no row with this id exists, so repeated clicks do not add
        ' duplicates. Fill opens and closes the connection itself, but ExecuteNonQuery needs the
        ' explicit Open.
        If dt.DefaultView.Count = 0 Then
            conn.Open()
            cm = conn.CreateCommand
            cm.CommandText = "INSERT INTO g_DR회사리스트 ([회사명]	    ,[id]	    ,[대표자명]	,[지코드]	,[활성]	)" & " VALUES (?, ?, ?, 1, 1)"
            ' The parameters must be added in the order of the column list, because OleDb binds
            ' them by position; 지코드 and 활성 are fixed at 1.
            cm.Parameters.AddWithValue("@회사명", If(m회사정보, ""))
            cm.Parameters.AddWithValue("@id", If(zrz, ""))
            cm.Parameters.AddWithValue("@대표자명", If(m대표자, ""))
            cm.ExecuteNonQuery()
            conn.Close()
        End If
        zry = 1 '설정값 인덱스 0한개 회사번호  설정가능
        ' The label shows the phone value, then the business number split into three groups joined
        ' by dash characters.
        lb회사정보.Text = m회사정보 & "/" & util.SUBS(zrz, 0, 3) & "−" & util.SUBS(zrz, 4, 2) & "−" & util.SUBS(zrz, 6, 5)

    End Sub

    ''' <summary>
    ''' If the card program is already running, the user must confirm before the updater runs.
    ''' Download errors are only shown, and the handler continues.
    ''' </summary>
    Private Sub zuf(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn카드등록.Click

        Dim exeName As String
        Dim bExistsApplication As Boolean = False

        Dim emptyDbPath As String = zrw & "\빈파일.mdf"

        Dim _process As Diagnostics.Process
        _process = Nothing

        Dim runningProcs() As Process = Process.GetProcessesByName("KTPCBiz")

        If runningProcs.Length > 0 Then
            If MsgBox("LANDEFEN 프로그램이 실행중입니다" & Chr(13) & "그래도 업데이트 하시겠습니까?", MsgBoxStyle.YesNo, "") <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        Try

            'bExistsApplication -> ktpcExe 가 업데이트 되어야 함을 리턴한다
            MainUt.F유틸다운로드("update.exe", 387848, bExistsApplication, "", False)

            '업데이터가 업데이트 되었는지 체크하고 되었다면 다시 실행한다.
            MainUt.F유틸다운로드("확인", 1, False, "", True)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        ' The update folder is created before any copy into it; when bExistsApplication is set,
        ' the card executable is copied there, overwriting an older copy.
        If IO.Directory.Exists(zrw & "\업데이트") = False Then
            IO.Directory.CreateDirectory(zrw & "\업데이트")
        End If

        exeName = "KTPCBiz.exe"

        If IO.File.Exists(zrw & "\" & exeName) = False Then
            MsgBox("전표입력 프로그램 파일이 없습니다." & Chr(13) & "본사로 문의해주세요 (02-000-0000)", MsgBoxStyle.Critical, "에러")
            Exit Sub
        Else
            If bExistsApplication Then
                IO.File.Copy(zrw & "\" & exeName, zrw & "\업데이트\" & exeName, True)
            End If
        End If

        '요래서 다른폴더에 파일을 어떻게 갖게 할것인지 매우 필요하다...
        If IO.File.Exists(emptyDbPath) = False Then
            MsgBox("전표입력 프로그램 파일이 없습니다." & Chr(13) & "본사로 문의해주세요 (02-000-0000)", MsgBoxStyle.Critical, "에러")
            Exit Sub

        End If

        Dim argText As String

        ' Fields are joined in a fixed order: connection string, then x9, then zry, user ID,
        ' config.x사원고정 and three ChkPass results separated by x24. Reordering them changes what
        ' the launched program receives.
        argText = config.ConnStr & x9 & zry.ToString & x24 & config.xID & x24 & config.x사원고정.ToString & x24 & config.ChkPass("그린", 88, "").ToString & x24 & config.ChkPass("그린", 90, "").ToString & x24 & config.ChkPass("그린", 89, "").ToString

        Dim landefenProc As Object
        ' The whole argument string is encrypted before it reaches the command line, and the
        ' program is started from the application's own directory.
        landefenProc = System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\LandefenCP.exe", FEncry.F암호걸기(argText, False))

        ' WaitForExit blocks the form until the card program closes. Only then do zuj and the
        ' label resets run.
        landefenProc.WaitForExit()

        Call zuj()

        lbColor거래처중복.Visible = False
        lb거래처중복.Visible = False


    End Sub

    ''' <summary>
    ''' Shows or hides the pb시디 picture box and sets the cursor to WaitCursor when it is shown and
    ''' Default when it is hidden.
    ''' </summary>
    Private Sub zug(ByVal bShow As Boolean)

        pb시디.Visible = bShow
        If bShow Then
            Me.Cursor = Cursors.WaitCursor
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
