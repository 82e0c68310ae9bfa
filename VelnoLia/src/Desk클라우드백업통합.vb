''' <summary>
''' Shows a searchable grid of cloud backup entries and starts a download for the selected entry. On
''' load, the grid columns are defined through fp유틸, and the form and column sizes are restored from
''' a CFG string that the Closing handler writes back. PDS목록보기 fills the grid from a UtilWebService
''' query filtered by the search box. The download button picks a path from the row's
''' backup-software cell: one launches an agent executable, the other fetches the file over k_FTP.
''' FTP읽기 and GET백업목록보기 share spFTPLIST: the first fills it from an FTP directory listing, and the
''' second filters it into the grid.
''' </summary>
Public Class Desk클라우드백업통합

    Public p검색 As String = ""
    ''' <summary>
    ''' Holds the FTP directory listing that FTP읽기 writes and GET백업목록보기 reads; it starts empty, so
    ''' the grid shows nothing until FTP읽기 has run.
    ''' </summary>
    Dim spFTPLIST() As String = {}
    Dim spDEFAULT_SIZE As String = "LID_위치:0=17855LID_높이:1=08055LID_크기:2=05253LID_폭위치:3=00000LID_넓이:4=00000"

    Dim SP_CFG As String = "C:\nDOCTOR\CFG\DESK클라우드백업통합관리_NAME.CFG"
    Dim spSIZE As String = "", spWIDTHSIZE As String = ""

    Dim fu As fp유틸

    Public Sub New(ByVal p검색 As String)

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        Me.p검색 = p검색
    End Sub

    Public Function FTP읽기() As String()
        ' Resetting the list first means it stays empty if the request below throws.
        spFTPLIST = New String() {}

        Try
            Dim xWebRequest As Net.FtpWebRequest
            Dim xs As String

            xWebRequest = Net.WebRequest.Create("ftp://203.0.113.15:16115/BACKUP/")

            xWebRequest.Credentials = New Net.NetworkCredential("FTP_USER", "FTP_PASSWORD")
            xWebRequest.Method = Net.WebRequestMethods.Ftp.ListDirectory
            Dim response As Net.FtpWebResponse = xWebRequest.GetResponse

            Try
                With New IO.StreamReader(response.GetResponseStream)
                    Try
                        xs = .ReadToEnd
                        ' The listing is split on CRLF into one name per entry, with 20000 passed
                        ' as the limit argument to util.drSPLIT.
                        spFTPLIST = util.drSPLIT(xs, Chr(13) + Chr(10), 0, 20000)
                    Finally
                        .Close()
                    End Try
                End With
            Finally
                response.Close()
            End Try

            Return spFTPLIST

        Catch ex As Exception
            ' Errors are not handled here; they reach the caller.
            Throw ex
        End Try

    End Function

    Private Sub 마디_Closing(ByVal a As Object, ByVal b As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' The layout is fixed-width so sizeControl can read it back by position: height in 4
        ' characters, width in 4, top in 5, left in 5, then 3 characters per column width.
        Dim xs = ""
        xs = xs & util.drSTR(Me.Height, 4)
        xs = xs & util.drSTR(Me.Width, 4)
        xs = xs & util.drSTR(Me.Top, 5)
        xs = xs & util.drSTR(Me.Left, 5)
        For J = 0 To fpS.Columns.Count - 1
            xs = xs & util.drSTR(fpS.Columns(J).Width, 3)
        Next
        ' The file is rewritten only when the layout differs from what sizeControl loaded.
        If spSIZE <> xs Then util.cfg(SP_CFG, xs)

    End Sub

    Private Sub 마디_Load(ByVal a As Object, ByVal B As System.EventArgs) Handles MyBase.Load
        fu = New fp유틸(fp)

        fu.spFIELD = New String(,) { _
        {"파일명", "", ""}, _
         {"파일사이즈", "", ""}, _
        {"수정일", "", ""}, _
        {"경로", "", ""}, _
        {"백업소프트웨어", "", ""}, _
        {"백업날짜", "", ""}, _
         {"힌트", "", ""}}

        fu.spEXTEND = New String(,) {}
        ' Columns must be defined before sizeControl, because its loop and later fu.pos lookups
        ' depend on the column count and names set here.
        fu.fp정의(False, True)

        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        fpS.Rows.Default.Resizable = False '행크기 조절방지
        fpS.DefaultStyle.CellType = util_Farpoint.TxtCell

        sizeControl()
        '검색어 있을때 검색후 보여줌
        If p검색.Length > 0 And p검색 <> "*" Then
            tb검색.Text = p검색
        End If
        PDS목록보기()

    End Sub

    Private Sub sizeControl()
        ' The saved string is read back with the positions used by the Closing handler: characters
        ' 1–4 are height, 5–8 width, 9–13 top, 14–18 left, and column widths start at character
        ' 19.
        spSIZE = util.cfgRead(SP_CFG, spDEFAULT_SIZE, "")
        If spSIZE.Trim = "" Then spSIZE = spDEFAULT_SIZE

        MainUt.F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(spSIZE, 9, 5), True)), CInt(util.drVAL(util.SUBS(spSIZE, 14, 5), True)), CInt(util.drVAL(util.SUBS(spSIZE, 5, 4), True)), CInt(util.drVAL(util.SUBS(spSIZE, 1, 4), True)), False)

        spWIDTHSIZE = util.SUBS(spSIZE, 19, 10000000)
        If spWIDTHSIZE.Trim.Length = 0 Then
            spWIDTHSIZE = util.SUBS(spDEFAULT_SIZE, 19, 10000000)
        End If
        Dim I As Integer
        Dim J As Integer
        Dim S As String

        For J = 0 To fpS.Columns.Count - 1
            I = CInt(util.drVAL(util.SUBS(spWIDTHSIZE, J * 3 + 1, 3), True))
            ' Each column takes 3 characters, so column 2 reads characters 7–9; a value of zero or
            ' less falls back to width 30.
            fpS.Columns(J).Width = IIf(I <= 0, 30, I)
        Next
        S = util.SUBS(spWIDTHSIZE, fpS.Columns.Count * 3 + 1, 10000000)

    End Sub

    Private Sub PDS목록보기()
        Dim I As Integer, XSQL As String = ""

        If tb검색.Text.Trim.Length > 0 Then
            ' Single quotes are doubled so the search text stays inside the SQL string literal.
            XSQL = " WHERE H_PAT_NAME LIKE '%" & tb검색.Text.Replace("'", "''") & "%'"
        Else
            ' With no search text, the condition uses only '%' patterns, so every row with
            ' non-null values in those columns is returned.
            XSQL = " WHERE H_PAT_NAME LIKE '%' OR H_PIDN LIKE '%' OR H_CHARTNO LIKE '%'"
        End If
        Dim dt As DataTable = UtilWebService.QryHome(XSQL, True)

        fpS.RowCount = 0
        fpS.RowCount = dt.Rows.Count

        For I = 0 To dt.Rows.Count - 1
            With dt.Rows(I)
                ' Cells are placed by column name through fu.pos, so the DataTable must contain
                ' columns with these exact names.
                fpS.Cells(I, fu.pos("파일명", True, True)).Text = util.NullToStr(.Item("파일명"))
                fpS.Cells(I, fu.pos("파일사이즈", True, True)).Text = util.NullToStr(.Item("파일사이즈"))
                fpS.Cells(I, fu.pos("수정일", True, True)).Text = util.NullToStr(.Item("수정일"))
                fpS.Cells(I, fu.pos("경로", True, True)).Text = util.NullToStr(.Item("경로"))
                fpS.Cells(I, fu.pos("백업소프트웨어", True, True)).Text = util.NullToStr(.Item("백업소프트웨어"))
                fpS.Cells(I, fu.pos("백업날짜", True, True)).Text = util.NullToStr(.Item("백업날짜"))
                fpS.Cells(I, fu.pos("힌트", True, True)).Text = util.NullToStr(.Item("힌트"))
            End With
        Next

        ' The first row is selected so the download button has an active row right after a search.
        If fpS.RowCount > 0 Then
            fpS.SetActiveCell(0, 0)
            fpS.AddSelection(0, 0, 1, 1)
        End If
        Me.Text = "클라우드 백업 통합관리 : " & CStr(fpS.RowCount) & "건"
    End Sub

    Private Sub GET백업목록보기()
        fpS.RowCount = 0

        Dim I As Integer
        If tb검색.Text.Trim.Length = 0 Then
            fpS.RowCount = spFTPLIST.Length

            For I = 0 To spFTPLIST.Length - 1
                fpS.Cells(I, 0).Text = spFTPLIST(I)
            Next
        Else
            For I = 0 To spFTPLIST.Length - 1
                ' A row matches if util.drAT returns a positive result for the search text, or for
                ' that text after util.STRT with "_" and "".
                If util.drAT(tb검색.Text.Trim, spFTPLIST(I), False) > 0 OrElse util.drAT(util.STRT(tb검색.Text.Trim, "_", ""), spFTPLIST(I), False) > 0 Then
                    fpS.RowCount += 1
                    fpS.Cells(fpS.RowCount - 1, 0).Text = spFTPLIST(I)
                End If
            Next
        End If

        Me.Text = "FTP 클라우드 백업 통합관리 : " & CStr(fpS.RowCount) & "건"
    End Sub

    Private Sub bt검색_Click(ByVal a As Object, ByVal B As System.EventArgs) Handles bt검색.Click
        PDS목록보기()
    End Sub

    Private Sub tb검색_KeyUP(ByVal a As Object, ByVal B As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        If B.KeyValue = Keys.Enter Then bt검색_Click(a, B)
    End Sub

    Private Sub bt다운로드_Click(ByVal a As Object, ByVal B As System.EventArgs) Handles bt다운로드.Click

        Dim IX = fpS.ActiveRowIndex
        Dim xs As String = fpS.Cells(IX, fu.pos("백업소프트웨어", True, True)).Text

        ' Only the exact text "이지백업" takes the agent path; every other value, including an empty
        ' cell, goes to SADRIVE_DOWN.
        If xs = "이지백업" Then
            EZBACKUP_DOWN()
        Else
            SADRIVE_DOWN()
        End If

    End Sub

    Private Sub EZBACKUP_DOWN()
        Dim IX = fpS.ActiveRowIndex
        Dim xpath_EzBackup As String, xARG As String
        Dim xFILE_NAME As String = fpS.Cells(IX, fu.pos("파일명", True, True)).Text

        xpath_EzBackup = config.XDIR & "\EZBACKUP\EzBackupAgent.exe"

        ' Both utilities are downloaded before the agent is started, because the agent is run from
        ' the EZBACKUP folder under config.XDIR.
        MainUt.F유틸다운로드("EZBACKUP_UTIL", 1, False, "", True)
        MainUt.F유틸다운로드("EZBACKUP_AGENT", 1190000, False, "", False)

        ' The argument joins a fixed prefix, the install directory, and the file name twice around
        ' "_". It is passed through FEncry.F암호걸기 before being handed to the agent.
        xARG = FEncry.F암호걸기("EZBACKUP_ARG" & config.XDIR & xFILE_NAME & "_" & xFILE_NAME, False)

        System.Diagnostics.Process.Start(xpath_EzBackup, xARG)

    End Sub

    Private Sub SADRIVE_DOWN()
        Dim IX = fpS.ActiveRowIndex
        Dim I As Integer
        Dim xFILE_NAME As String = fpS.Cells(IX, fu.pos("파일명", True, True)).Text

        ' The grid text must contain "::", and the FTP file name is the trimmed text after it. For
        ' example, in "x :: a.zip" util.drAT returns 3 and the name starts at character 5. Rows
        ' without "::" do nothing.
        I = util.drAT("::", xFILE_NAME, False)
        If I > 0 Then
            xFILE_NAME = util.SUBS(xFILE_NAME, I + 2, 10000000).Trim

            Me.Cursor = Cursors.WaitCursor
            Dim xPATH As String
            Dim fm = util.SIGN("클라우드 백업 다운로드 중입니다.", 0, xFILE_NAME, False, False, True)
            fm.btPause.Visible = False
            fm.bt확인.Visible = False
            ' DoEvents lets the progress form and wait cursor paint before the FTP download blocks
            ' the UI thread.
            Application.DoEvents()
            xPATH = "3. PDS 백업 자료실/09. SA-DRIVE"

            With New k_FTP
                .FTP클라우드백업()
                .ChangeDirectory(xPATH)
                .DownloadFile(xFILE_NAME)
            End With
            fm.Dispose()
            Me.Cursor = Cursors.Arrow
            If MsgBox("프로그램 설치하시겠습니까?", MsgBoxStyle.YesNo, xFILE_NAME) = MsgBoxResult.Yes Then
                ' Instead of running an installer, this opens Explorer on config.XDIR.
                System.Diagnostics.Process.Start("explorer", config.XDIR)
            End If
        End If
    End Sub

End Class
