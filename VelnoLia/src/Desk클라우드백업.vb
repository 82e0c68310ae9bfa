Public Class Desk클라우드백업


    Public p검색 As String = ""

    ''' <summary>
    ''' Filled by FTP읽기, which splits the server's directory listing into lines on LF, and read by
    ''' sp출력, so a reload must come before a redraw to show fresh data.
    ''' </summary>
    Dim fiS() As String = New String() {} 'FTP의 파일리스트(id+주소+file)


    Dim CFG파일 As String = "desk클라우드백업.cfg"

    ''' <summary>
    ''' Used whenever the saved config is empty; its tail from position 19 onward also supplies the
    ''' default column widths.
    ''' </summary>
    Dim DefaultValue As String = "0140001000005000000060000000200000030000004000000500000006000000"
    Dim cfg_Value As String = ""
    ''' <summary>
    ''' Holds the config from position 19 onward, three characters per column width.
    ''' </summary>
    Dim s16 As String = ""

    Dim fp유틸1 As fp유틸

    Public Sub New(ByVal p검색 As String)
        InitializeComponent()
        Me.p검색 = p검색
    End Sub

    Public Function FTP읽기() As String()

        'OK
        Dim req As System.Net.FtpWebRequest
        Dim res As System.Net.FtpWebResponse
        Dim data As String

        ' Empties the list first, so a failed request leaves no old entries behind before the
        ' exception is thrown on to the caller.
        ReDim fiS(-1)

        Try

            req = CType(System.Net.FtpWebRequest.Create(config.FTP.클라우드백업), System.Net.FtpWebRequest)

            req.Credentials = New System.Net.NetworkCredential("<ftp-user>", "<ftp-password>")

            req.Method = System.Net.WebRequestMethods.Ftp.ListDirectoryDetails

            res = CType(req.GetResponse(), System.Net.FtpWebResponse)

            Dim sr As New System.IO.StreamReader(res.GetResponseStream())

            data = sr.ReadToEnd()

            fiS = util.drSPLIT(data, vbLf, 0, 20000)
            sr.Close()

            res.Close()

            Return fiS

        Catch err As Exception

            Throw err

        End Try
    End Function

    Private Sub Desk클라우드백업_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If dr실행가능(코드네임) = False Then Exit Sub

        Dim cfg As String = ""
        Dim i As Int32

        ' The layout is height (4 characters), width (4), top (5) and left (5), which take 18
        ' characters, then three characters per column, so column widths start at position 19.
        cfg &= util.drSTR(Me.Height, 4)
        cfg &= util.drSTR(Me.Width, 4)
        cfg &= util.drSTR(Me.Top, 5)
        cfg &= util.drSTR(Me.Left, 5)

        For i = 0 To fpS.Columns.Count - 1
            cfg &= util.drSTR(fpS.Columns(i).Width, 3)
        Next

        ' Skips writing when nothing changed since cfg_F읽기 loaded the value.
        If cfg_Value = cfg Then Exit Sub

        util.cfg(CFG파일, cfg)

    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If dr실행가능(코드네임) = False Then Exit Sub

        fp유틸1 = New fp유틸(fp)

        fp유틸1.spFIELD = New String(,) {{"파일명", "", ""}}
        fp유틸1.spEXTEND = New String(,) {}

        fp유틸1.fp정의(False, True)

        fpS.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect

        fpS.Rows.Default.Resizable = False

        ' The saved layout is applied first, then the listing is fetched, and any search term
        ' passed to the constructor is placed before sp출력 so the first display is already
        ' filtered.
        cfg_F읽기()

        FTP읽기()

        If Me.p검색.Length > 0 Then
            Me.tb검색.Text = p검색
        End If
        sp출력()

    End Sub
    Private Sub cfg_F읽기()

        If dr실행가능(코드네임) = False Then Exit Sub

        Dim fW, fH As Int32
        Dim fT, fL As Int32

        cfg_Value = util.cfgRead(CFG파일, DefaultValue, "")
        If cfg_Value.Trim() = "" Then cfg_Value = DefaultValue

        fH = util.drVAL(util.SUBS(cfg_Value, 9, 5), True)
        fW = util.drVAL(util.SUBS(cfg_Value, 14, 5), True)
        fT = util.drVAL(util.SUBS(cfg_Value, 1 + 4, 4), True)
        fL = util.drVAL(util.SUBS(cfg_Value, 1, 4), True)

        MainUt.F폼조정_독립(Me, fH, fW, fT, fL, False)

        '[17] Column 조정

        Dim colN, cW As Int32

        ' Column widths are read from position 19 onward, matching what FormClosing writes after
        ' its 18 characters of size and position.
        s16 = util.SUBS(cfg_Value, 1 + 18, 10000000) '1+15+3

        If s16.Trim.Length = 0 Then s16 = util.SUBS(DefaultValue, 1 + 18, 10000000)

        For colN = 0 To fpS.Columns.Count - 1
            ' Column n is read from position n*3+1 of s16; for example, column 2 is read from
            ' positions 7–9, and zero or an unreadable value falls back to a width of 30.
            cW = util.drVAL(util.SUBS(s16, colN * 3 + 1, 3), True)
            fpS.Columns(colN).Width = IIf(cW <= 0, 30, cW)
        Next

        '[18] 기타
        Dim s17 As String = util.SUBS(s16, fpS.Columns.Count * 3 + 1, 10000000)

    End Sub

    Private Sub sp출력()

        If dr실행가능(코드네임) = False Then Exit Sub

        ' Clears the rows first; the filter branch then adds one row per match, so the row count
        ' equals the number of matches.
        fpS.RowCount = 0

        Dim ix As Int32


        If tb검색.Text.Trim.Length = 0 Then

            fpS.RowCount = fiS.Length
            For ix = 0 To fiS.Length - 1

                fpS.Cells(ix, 0).Text = fiS(ix)

            Next

        Else


            For ix = 0 To fiS.Length - 1

                ' A positive util.drAT result counts as a match; the second test applies util.STRT
                ' with "|" and "" to the term, and a row is shown if either test finds it.
                If util.drAT(tb검색.Text.Trim(), fiS(ix), False) > 0 OrElse util.drAT(util.STRT(tb검색.Text.Trim(), "|", ""), fiS(ix), False) > 0 Then

                    fpS.RowCount += 1

                    fpS.Cells(fpS.RowCount - 1, 0).Text = fiS(ix)

                End If

            Next


        End If

        ' The title shows how many rows are listed after filtering.
        Me.Text = "클라우드 백업 (" & fpS.RowCount & ")"

    End Sub

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        FTP읽기()
        sp출력()
    End Sub

    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        ' Key value 13 is Enter, so pressing it re-fetches the listing from the server and filters
        ' again.
        If e.KeyValue = Keys.Enter Then bt검색_Click(sender, e)
    End Sub

    Private Sub bt다운로드_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다운로드.Click

        ' 다운로드
        If dr실행가능(코드네임) = False Then Exit Sub


        Dim R1 As Int32 = fpS.ActiveRowIndex

        Dim F파일 As String = fpS.Cells(R1, 0).Text

        Dim ix As Int32


        ' Only rows containing "|" can be downloaded; the file name is the text from that position
        ' onward, trimmed.
        ix = util.drAT("|", F파일, False)

        If ix <= 0 Then Exit Sub

        F파일 = util.SUBS(F파일, ix, 10000000).Trim

        Me.Cursor = Cursors.WaitCursor
        Dim di가장뒤 As frmSIGN = util.SIGN("", 0, F파일, False, False, True)
        ' Hides the dialog's buttons, and DoEvents lets it paint before the blocking download
        ' starts.
        di가장뒤.btPause.Visible = False
        di가장뒤.bt확인.Visible = False
        Application.DoEvents()

        Dim Xpath As String = "비밀방/기관담당/*백업/클라우드백업"
        Dim k_FTP As k_FTP

        k_FTP = New k_FTP

        ' Connects, changes into Xpath, then downloads, in that order.
        k_FTP.FTP클라우드백업()
        k_FTP.ChangeDirectory(Xpath)

        k_FTP.DownloadFile(F파일)
        di가장뒤.Dispose()
        Me.Cursor = Cursors.Arrow
        ' Answering Yes starts 이탐색기 with config.XDIR.
        If MsgBox("다운로드 D:\\MIGOWIN \\DATAS 폴더에 다운로드가 완료되었습니다." & vbCrLf & "닫으시겠습니까?", MsgBoxStyle.YesNo, F파일) = vbYes Then
            System.Diagnostics.Process.Start("이탐색기", config.XDIR)
        End If

    End Sub

End Class
