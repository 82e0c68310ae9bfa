' Sets up the card-company view of the form and drives account loading. Checking rb카드사 clears the
' grid and totals, defines the columns through zrt, and fills the card list via zuj. zuk shows the
' branch's user ID from A05역경레이아웃, and zul updates and runs JDATANET0430 before calling zuk again.
' zum checks that ID or the chosen card, then calls Call_다운로드 or zur, with zun resetting progress
' around the work. Each method but zun returns at once when config.DB종류 is MSSQL.
Imports System.IO

Imports System.Web
Imports System.Web.Security
Imports System.Security.Cryptography


Partial Public Class J_LandefenCard1906
    Inherits Form

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking. The grid and label reset therefore
    ''' runs either way, while the layout below is built only when rb카드사 ends up checked.
    ''' </summary>
    Private Sub zui(ByVal a As Object, ByVal b As EventArgs) Handles rb카드사.CheckedChanged
        If config.DB종류 = "MSSQL" Then Exit Sub

        fpS.RowCount = 0
        lb총금액.Text = ""
        lb총_건수.Text = ""
        lb총매입금액.Text = ""
        lb총매입_건수.Text = ""
        lb총취소금액.Text = ""
        lb총취소_건수.Text = ""
        lb총가수금.Text = ""
        lb총가수금_건수.Text = ""
        lb총건수.Text = ""
        chk수수료반영여부.Visible = False
        btn받을카드매칭.Visible = False
        btn거래처자동매칭.Visible = True

        lb거래처중복.Text = "거래처중복"
        lb가수금.Text = "가수금"
        Me.Label5.Text = "입고매칭"

        Me.lbColor거래처중복.Visible = False
        Me.lb거래처중복.Visible = False

        If zts Then set조회기간금액표시()

        If rb카드사.Checked = True Then
            cb검색.Items.Clear()
            cb검색.Items.Add("접수번호")
            cb검색.Items.Add("처리번호")
            cb검색.SelectedIndex = 0


            lb카드내역안내.Visible = True
            lb카드내역안내.Text = "금전신용에서 엑셀로 내역 저장후 사용 하세요."

            bt계좌거래내역.Enabled = ChkPass("us0", 87, "")
            bt저장된계좌조회.Enabled = ChkPass("us01", 87, "")
            btDB검색.Enabled = ChkPass("us02", 87, "")
            btn카드등록.Enabled = ChkPass("us03", 90, "")


            Button1.Text = "데이타 쉬트에서 카드내역 붙여넣기(CTRL+V)함"
            pn여신.Visible = False : pn카드사.Visible = True

            zrt = New fp유틸(fp)

            ' There are twenty field rows, the first with an empty name. The header spans below
            ' cover columns 0–11 under 처리내역 and 12–19 under 거래처, so changing this list means
            ' adjusting zsf, the span width 8 and the zs* indexes too.
            zrt.spFIELD = New String(,) {
           {"", "", ""}, _
           {"접수번호", "", ""}, _
           {"처리번호", "", ""}, _
           {"처리날자", "", ""}, _
           {"처리내역", "", ""}, _
           {"입금금액", config.xxPICGUM, ""}, _
           {"출금금액", config.xxPICGUM, ""}, _
           {"잔  고", "", ""}, _
           {"사업자번호", "", ""}, _
           {"거래처명", "", ""}, _
           {"거래처코드", "", ""}, _
           {"전화번호", "", ""}, _
           {"주  소", "", ""}, _
           {"매칭/매입마진", "", ""}, _
           {"입고매칭", "", ""}, _
           {"입고가별도", "", ""}, _
           {"입고과금금액", "", ""}, _
           {"입고면세", "", ""}, _
           {"연결아이템", "", ""}, _
           {"처리완료", "", ""}}

            zrt.spEXTEND = New String(,) {
            {"생성일시", ""}, _
           {"접수번호", "@{type:tb}@{char:44}@{tab:s19,1,BLUE}@{tab:s20,4,RED}@ @id{e41}@|수수료 매칭||nn||[n]||||"}, _
           {"처리날자", "[dd,15]@{backcolor:Transparent}@ @id{f41}@ @d41+e41{f1}@| | |t |"}, _
           {"입금금액", "[뒤15,e11][s][뒤15,e12]@ @id{f30}@ @c30+f30{f1}@| | |t |"}, _
           {"출금금액", "[뒤15,f11][s][뒤15,f12]@ @id{g8}@ @c8+g8{f1}@| | |t |"}, _
           {"잔  고", "[뒤15,h11][s][뒤15,h12][s]@ @id{ef4}@ @c4+ef4{tp_행은계좌전금액} @d4+ef4{tp_행은계좌후금액}@|-| |s |머니 잔고내역|"}, _
           {"사업자번호", ""}, _
           {"거래처명", ""}, _
           {"거래처코드", ""}, _
           {"전화번호", ""}, _
           {"주  소", ""}, _
           {"매칭/매입마진", ""}, _
           {"입고매칭", ""}, _
           {"입고가별도", ""}}


            zrt.fp정의(False, True)

            ' zsf through zsn are fixed column indexes into that layout: zsg to zsj are unlocked
            ' for editing below and zsn gets the border.
            zsf = 12

            zsg = 13
            zsh = 14
            zsi = 15
            zsj = 16
            zsm = 19
            zsn = 11


            ' The arguments are row, column, row count and column count, so the first span takes
            ' zsf columns from 0 and the second the next 8.
            fpS.AddColumnHeaderSpanCell(0, 0, 1, zsf)
            fpS.AddColumnHeaderSpanCell(0, zsf, 1, 8)

            fpS.ColumnHeader.Cells(0, 0).CellType = zsq
            fpS.ColumnHeader.Cells(0, 0).Text = "처리내역"

            fpS.ColumnHeader.Cells(0, zsf).Text = "거래처"

            fpS.ColumnHeader.Cells(0, 0).BackColor = ColorTranslator.FromHtml("#E9BA68")
            fpS.ColumnHeader.Cells(0, zsf).BackColor = ColorTranslator.FromHtml("#F4D486")
            fpS.RowCount = 0


            For i As Integer = 0 To zsn
                For j As Integer = 0 To fpS.RowCount - 1
                    fpS.Cells(j, i).BackColor = ColorTranslator.FromHtml("#FFFFE1")
                Next
            Next

            ' Only the right edge is drawn, 1 pixel wide, on column zsn, the last 처리내역 column;
            ' column 10's border is cleared.
            Dim bd As New FarPoint.Win.LineBorder(ColorTranslator.FromHtml("#E9BA68"), 1, False, False, True, False)
            fp.ActiveSheet.Columns(10).Border = Nothing
            fp.ActiveSheet.Columns(zsn).Border = bd


            fpS.Columns(zrt.pos("", True, True)).CellType = zso
            fpS.Columns(zrt.pos("", True, True)).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center


            Dim da() As String = {"선택하세요 ", "금전신용", "행은"}
            zsp.Items = da
            fpS.Columns(zrt.pos("처리완료", True, True)).CellType = zsp

            fpS.Columns(zrt.pos("거래처코드", True, True)).Locked = False
            fpS.Columns(zrt.pos("전화번호", True, True)).Locked = False

            fpS.Columns(zsh).Locked = False
            fpS.Columns(zsg).Locked = False
            fpS.Columns(zsj).Locked = False
            fpS.Columns(zsi).Locked = False
            fpS.Columns(zrt.pos("주  소", True, True)).Locked = False
            fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
            CType(fpS.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False

            fpS.DefaultStyle.CellType = TxtCell
            fpS.ColumnHeader.Columns(0, fpS.ColumnCount - 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            fpS.ColumnHeader.Columns(1, fpS.ColumnCount - 1).CellType = TxtCell

            fpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
            ' Column 0 is left out of auto-sort.
            For i As Integer = 1 To fpS.ColumnCount - 1
                fpS.Columns(i).AllowAutoSort = True
            Next

            ' Columns from 입고매칭 through the last are shown only for two fixed user IDs.
            If config.xID = "boss" Or config.xID = "eltadex" Then
                fpS.Columns(zrt.pos("입고매칭", True, True), fpS.Columns.Count - 1).Visible = True
            Else
                fpS.Columns(zrt.pos("입고매칭", True, True), fpS.Columns.Count - 1).Visible = False
            End If



            zuj()
            zud()

        End If


    End Sub
    ''' <summary>
    ''' Index 0 is always the 선택하세요 prompt, which zum treats as no card chosen.
    ''' </summary>
    Private Sub zuj()
        If config.DB종류 = "MSSQL" Then Exit Sub


        cb카드명.Items.Clear()

        cb카드명.Items.Add("선택하세요")

        Dim da11 As New System.Data.OleDb.OleDbDataAdapter
        Dim cb11 As System.Data.OleDb.OleDbCommandBuilder
        Dim conn11 As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim dt11 As DataTable
        Dim sql11 As String

        ' One fixed ID sees every layout of branch zry; others are filtered by 사용자ID through a ?
        ' placeholder. OleDb binds it by position, not by the name given to AddWithValue.
        If config.xID = "elrelin" Then

            sql11 = "select * from A05역경레이아웃 where 지점코드=" & zry & " "
        Else
            sql11 = "select * from A05역경레이아웃 where 지점코드=" & zry & " and 사용자ID=?"
        End If

        da11 = New System.Data.OleDb.OleDbDataAdapter(sql11, conn11)
        If config.xID <> "elrelin" Then da11.SelectCommand.Parameters.AddWithValue("@사용자ID", config.xID)
        cb11 = New System.Data.OleDb.OleDbCommandBuilder(da11)


        dt11 = New DataTable
        da11.Fill(dt11)

        If dt11.DefaultView.Count > 0 Then

            For j As Integer = 0 To dt11.DefaultView.Count - 1
                Dim r As DataRowView = dt11.DefaultView.Item(j)

                cb카드명.Items.Add(NullToStr(r.Item("거래계좌식별명")) & ":" & NullToStr(r.Item("카드사")))

                r = Nothing
            Next

            ' The saved index is what SUBS(zqs, 1, 3) returns, read as a number. Any failure,
            ' including an index past the list's end, falls back to the prompt at 0.
            zqs = cfgRead(zqr, zqq, "")
            Try
                cb카드명.SelectedIndex = CInt(drVAL(SUBS(zqs, 1, 3), True))

            Catch ex As Exception
                cb카드명.SelectedIndex = 0
            End Try

        Else
            cb카드명.SelectedIndex = 0
        End If


    End Sub

    ''' <summary>
    ''' Only the first row for branch zry is read; with none, the label gets 미등록.., the exact text
    ''' zum tests for.
    ''' </summary>
    Private Sub zuk()
        If config.DB종류 = "MSSQL" Then Exit Sub


        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim cb1 As System.Data.OleDb.OleDbCommandBuilder
        Dim conn1 As New System.Data.OleDb.OleDbConnection(config.ConnStr)
        Dim dt1 As DataTable
        Dim sql1 As String

        sql1 = "select * from A05역경레이아웃 where 지점코드=" & zry & " "


        da = New System.Data.OleDb.OleDbDataAdapter(sql1, conn1)
        cb1 = New System.Data.OleDb.OleDbCommandBuilder(da)


        dt1 = New DataTable
        da.Fill(dt1)

        If dt1.DefaultView.Count > 0 Then
            Dim r As DataRowView = dt1.DefaultView.Item(0)

            lb여신아이디.Text = NullToStr(r.Item("사용자ID"))
            r = Nothing

        Else
            lb여신아이디.Text = "미등록.."

        End If

    End Sub
    Private Sub zul(ByVal a As Object, ByVal b As EventArgs) Handles btn아이디등록.Click
        If config.DB종류 = "MSSQL" Then Exit Sub
        Dim f파일사이즈 As Boolean
        Dim p1 As String = zrw & "\JDATANET0430.EXE"

        Dim prs As Process = Nothing
        Dim prs1() As Process = Process.GetProcessesByName("JDATANET0430")

        ' If the program is already running, any answer but Yes cancels.
        If prs1.Length > 0 Then

            If MsgBox("[제로페이 엑셀]가 실행중입니다.." & vbCrLf & "완료후 업데이트 하시겠습니까?", MsgBoxStyle.YesNo, "초대전") <> MsgBoxResult.Yes Then Exit Sub

        End If

        Try

            ' Download errors are only shown; the file checks below decide whether to go on, and
            ' f파일사이즈 decides the copy into zrw\download.
            F유틸다운로드("JDATANET0430.exe", 387848, f파일사이즈, "", False)
            F유틸다운로드("JDataNet0431.TXT", 1, False, "", True)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        If Not Directory.Exists(zrw & "\maxValue") Then Directory.CreateDirectory(zrw & "\maxValue")

        Dim str업데이트파일 As String = "JDATANET0430.exe"

        If Not File.Exists(zrw & "\" & str업데이트파일) Then

            MsgBox("업데이트 실행파일에서 오류 발생" & vbCrLf & "다시 실행 하시기 바랍니다.", MsgBoxStyle.Critical, "초대전!")
            Exit Sub

        Else
            If f파일사이즈 Then File.Copy(zrw & "\" & str업데이트파일, zrw & "\download\" & str업데이트파일, True)
        End If


        If Not File.Exists(p1) Then

            MsgBox("파일에서 오류 발생" & vbCrLf & "다시 실행 하시기 바랍니다.", MsgBoxStyle.Critical, "초대전!")
            Exit Sub

        End If

        '생성자 본사, 지점, 아이디, 비번, 관리자여부 
        Dim str = config.ConnStr & "|" & zry.ToString & "|" & config.xID & "|" & config.x사원고정.ToString & "|" & ChkPass("us14", 88, "").ToString & "|" & ChkPass("us08", 90, "").ToString & "|" & ChkPass("us17", 89, "").ToString

        ' The argument is the pipe-joined connection string, zry, user ID, x사원고정 and three ChkPass
        ' results, passed through F암호걸기. WaitForExit blocks the form until the program ends, and
        ' only then does zuk reload the ID label.
        Dim prs실행 As Object = Process.Start(My.Application.Info.DirectoryPath & "\JDATANET0430.exe", F암호걸기(str, False))
        prs실행.WaitForExit()

        zuk()
        Me.lbColor거래처중복.Visible = False
        Me.lb거래처중복.Visible = False

    End Sub
    ''' <summary>
    ''' chk_JFuncVer is tested before the cursor changes, and every exit after zug(True) also calls
    ''' zun and zug(False).
    ''' </summary>
    Private Sub zum(ByVal a As Object, ByVal b As EventArgs) Handles bt계좌거래내역.Click
        If config.DB종류 = "MSSQL" Then Exit Sub


        If chk_JFuncVer() = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        zug(True)
        zun()

        JProgressBar.Value = 10

        ' The flag is cleared before the work and again after it, so no error flag set by
        ' Call_다운로드 or zur survives this handler.
        J_config.isErrorExist = False
        If rb여신.Checked = True Then

            If lb여신아이디.Text = "미등록.." Then
                MsgBox("사용자ID 아이디 등록부터 하세요.")
                zun()
                zug(False)
                Exit Sub
            End If
            Call_다운로드()
            J_config.isErrorExist = False
            zun()
        Else
            If cb카드명.Text = "선택하세요" Then
                MsgBox("카드명을 확인 해 주세요.")
                zun()
                zug(False)
                Exit Sub
            End If
            zur()
            J_config.isErrorExist = False
            zun()
        End If

        zug(False)

    End Sub
    ''' <summary>
    ''' Value is zeroed before Maximum returns to 100, leaving an empty bar on a 0–100 scale and a
    ''' blank percent label.
    ''' </summary>
    Private Sub zun()
        JProgressBar.Value = 0
        lbPer.Text = ""
        JProgressBar.Maximum = 100


    End Sub
End Class
