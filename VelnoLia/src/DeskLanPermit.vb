' Manages license registration rows held in the remote zdb_ln_reg table. Load sets up two grids
' from one shared field list, restores the saved layout and fills the top grid through
' read_listview; Closing writes the layout back only when it changed. Approve, cancel and delete
' act on the top grid's active row through UtilWebService.NoneQryHome and then reload. Clicking a
' row fills the lower grid with other rows sharing its company, business number or user count.
' Editing 사용자수 marks rows with Y in 동시사용 and sets bMODifying; ssave writes those rows to
' KTPHONEMANAGER over OleDb and reloads.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Public Class DeskLanPermit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public so a caller can set it before showing the form. Any value above 0 makes Load prefill
    ''' the search box from GuraeRead. The first read_listview that finds rows resets it to 0, so
    ''' its user-count prefill happens only once.
    ''' </summary>
    Public p거래처코드 As Int32

    ''' <summary>
    ''' sBASENO and sGRIP_NO are filled from GuraeRead in Load when p거래처코드 is set. Fps_CellClick
    ''' declares its own local sBASENO, which hides this field there.
    ''' </summary>
    Dim sBASENO, sGRIP_NO, sQRY, sBALUP, sChongongu As String
    Dim aCFG As String()
    Dim nGRID As Integer
    ''' <summary>
    ''' Layout persistence. sCFGWID is the first argument to cfgRead and cfg, and sCFGSTR is both
    ''' key and default. sCFGVALUE is the string loaded at startup and compared at close, and
    ''' sCFGCFG is its tail from position 19.
    ''' </summary>
    Dim sCFGWID, sCFGVALUE, sCFGCFG, sCFGSTR As String
    ''' <summary>
    ''' bQryLOCK stays False until the end of Load, so cb사용기한 changes during setup leave dt1 alone.
    ''' bMODifying is set by an edit in the 사용자수 column and tells ssave there is work.
    ''' </summary>
    Dim bQryLOCK, bMODifying As Boolean
    Dim fu1, fu2 As fp유틸

    Private Sub DeskLanPermit_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Restoring the window first makes the saved Height, Width, Top and Left the normal bounds
        ' rather than those of a maximised or minimised window.
        WindowState = FormWindowState.Normal

        Dim i As Integer
        Dim row1 As String = ""
        ' Fixed-width layout string: 4 chars height, 4 width, 5 top, 5 left, 3 panel height, then
        ' 3 per column of Fps and then Fps2. With 12 columns per grid that is 18+3+36+36 = 93
        ' characters, and 화면설정읽기 reads it back with the same offsets.
        row1 = row1 & drSTR(Me.Height, 4) 'XL 0
        row1 = row1 & drSTR(Me.Width, 4) 'XW 4
        row1 = row1 & drSTR(Me.Top, 5) 'YT 8
        row1 = row1 & drSTR(Me.Left, 5) 'YL 13
        row1 = row1 & drSTR(Me.Panel1.Height, 3) 'G1H 18
        For i = 0 To Me.Fps.Columns.Count - 1
            row1 = row1 & drSTR(Me.Fps.Columns(i).Width, 3) '컬럼폭   21
        Next i
        For i = 0 To Me.Fps2.Columns.Count - 1
            row1 = row1 & drSTR(Me.Fps2.Columns(i).Width, 3) '컬럼폭
        Next i

        ' Writes only when the layout differs from the string loaded at startup, so an unchanged
        ' window makes no cfg call.
        If sCFGVALUE <> row1 Then
            cfg(sCFGWID, row1)
        End If

    End Sub

    Private Sub DeskLanPermit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form see keys before its child controls, which DeskLanPermit_KeyUp needs to
        ' close on Escape from any control.
        Me.KeyPreview = True

        If p거래처코드 > 0 Then
            Me.tb상호.Text = GuraeRead("SANGHO", p거래처코드, True, False).Trim
            Me.sBASENO = GuraeRead("BASENO", p거래처코드, True, False).Trim
            Me.sGRIP_NO = GuraeRead("GRIP_NO", p거래처코드, False, False).Trim
        End If
        Me.cb사용기한.DataSource = aCFG

        ' Sets the user-count ceiling and delete button by branch. Branch "0" and the three listed
        ' branch names get 99 and keep 삭제. Branch 47 gets 20 and keeps it. Any other branch keeps
        ' the designer maximum and loses the delete button.
        If config.xJIGWON = "0" Then
            Me.up사용자수.Maximum = 99
        Else
            If config.xJIGWON명 = "지사가" OrElse config.xJIGWON명 = "branch01" OrElse config.xJIGWON명 = "지사나" Then
                Me.up사용자수.Maximum = 99
                ' Jumps past the branch 47 check, so these names keep the 99 ceiling and the
                ' delete button.
                GoTo LLL
            End If
            If config.xJIGWON = "47" Then
                Me.up사용자수.Maximum = 20
            Else
                Me.bt삭제.Visible = False
            End If
        End If
LLL:
        Me.up사용자수.Value = 3
        ' Compares the server clock, formatted by DTOC4, with config.KEYLIMIT. When the clock is
        ' past it, the form closes before any grid is built.
        If util.DTOC4(config.x서버시계, False) > config.KEYLIMIT Then
            MsgBox("서버 시스템시간이 지원가능 시간을 초과하였습니다." & vbCrLf & _
            "서버 시스템시계를 복구하시면 사용 가능합니다.", MsgBoxStyle.Critical, "확인")
            Me.Close()
            Exit Sub
        End If
        fu1 = New fp유틸(Me.Fp)
        fu2 = New fp유틸(Me.Fp2)

        ' Twelve columns, addressed everywhere by name through fu1.pos. fu2 reuses the same array,
        ' so both grids share one column order and fu1.pos also indexes Fps2 cells.
        fu1.spFIELD = {{"번호", "", ""},
                    {"라이센스", "", ""},
                    {"키", "", ""},
                    {"상호", "", ""},
                    {"사업자번호", "", ""},
                    {"기간", "", ""},
                    {"사용일", "", ""},
                    {"사용자수", "", ""},
                    {"동시사용", "", ""},
                    {"지원종료일", "", ""},
                    {"승인시계", "", ""},
                    {"승인여부", "", ""}}
        fu1.spEXTEND = New String(,) {}
        fu1.fp정의(False, True)

        fu2.spFIELD = fu1.spFIELD
        fu2.spEXTEND = New String(,) {}
        fu2.fp정의(False, True)

        Me.Fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        Me.Fps.DefaultStyle.CellType = util_Farpoint.TxtCell
        Me.Fps.SelectionPolicy = Model.SelectionPolicy.Single
        Me.Fps.SelectionUnit = Model.SelectionUnit.Row

        Me.Fp2.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both
        Me.Fps2.DefaultStyle.CellType = util_Farpoint.TxtCell
        Me.Fps2.SelectionPolicy = Model.SelectionPolicy.Single
        Me.Fps2.SelectionUnit = Model.SelectionUnit.Row

        If config.cfgFCOLOR = 0 Then
            Me.Fps.ActiveSkin = util_Farpoint.BlackSkin
            Me.Fps2.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            Me.Fps.ActiveSkin = util_Farpoint.YellowSkin
            Me.Fps2.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            util.F버튼색상처리(Me.BackColor, bt검색, bt다시읽기, bt삭제, bt승인, bt승인취소, bt종료)

        End If

        ' The loop bound comes from Fps but also indexes Fps2, which works only because both grids
        ' were defined from the same spFIELD. Every Fps2 column is locked, and in Fps every column
        ' except 번호 is locked.
        For nCOL As Integer = 0 To Me.Fps.ColumnCount - 1
            Me.Fps.Columns(nCOL).AllowAutoSort = True '자동소트기능 적용
            Me.Fps2.Columns(nCOL).AllowAutoSort = True '자동소트기능 적용

            Me.Fps2.Columns(nCOL).Locked = True
            If nCOL <> fu1.pos("번호", True, True) Then
                Me.Fps.Columns(nCOL).Locked = True
            End If
        Next

        ' Outside branch "0", the 지원종료일 and 승인시계 columns are hidden in both grids, though their
        ' cells are still filled.
        If config.xJIGWON <> "0" Then
            Me.Fps.Columns(fu1.pos("지원종료일", True, True)).Visible = False
            Me.Fps.Columns(fu1.pos("승인시계", True, True)).Visible = False
            Me.Fps2.Columns(fu1.pos("지원종료일", True, True)).Visible = False
            Me.Fps2.Columns(fu1.pos("승인시계", True, True)).Visible = False
        End If

        화면설정읽기()

        ' A name prefilled from p거래처코드 starts a search; otherwise the full list is loaded.
        If Me.tb상호.Text.Trim <> "" Then
            Me.bt검색_Click(sender, e)
        Else
            read_listview()
        End If

        ' Unlocking before setting the index lets this assignment fire
        ' cb사용기한_SelectedIndexChanged. dt1 therefore starts at the server clock plus the years in
        ' the sixth item.
        bQryLOCK = True
        Me.cb사용기한.SelectedIndex = 5
    End Sub
    Private Sub 화면설정읽기()
        sCFGSTR = "XZPOSICFG"
        sCFGWID = "DeskLanPermit.CFG"
        ' Reads the saved layout; an empty result falls back to sCFGSTR.
        sCFGVALUE = cfgRead(sCFGWID, sCFGSTR, "") '화면구성 문자열read
        If sCFGVALUE.Trim = "" Then sCFGVALUE = sCFGSTR
        '------------------
        MainUt.F폼조정_독립(Me, drVAL(SUBS(sCFGVALUE, 9, 5), True), drVAL(SUBS(sCFGVALUE, 14, 5), True), drVAL(SUBS(sCFGVALUE, 5, 4), True), _
                            drVAL(SUBS(sCFGVALUE, 1, 4), True), False)
        '------------------
        sCFGCFG = SUBS(sCFGVALUE, 19, 10000000)
        '------------
        Dim CFGTEMP As String
        CFGTEMP = sCFGCFG
        ' SUBS positions are 1-based here. The window fields were read from positions 1, 5, 9 and
        ' 14, and sCFGCFG starts at 19, so its first three characters are the panel height.
        Me.Panel1.Height = CInt(drVAL(SUBS(sCFGCFG, 1, 3), True))
        Dim nCol, nCOLWIDTH As Integer '컬럼폭   21
        ' Widths start at position 4 of sCFGCFG, three characters each, so column 2 reads CFGTEMP
        ' positions 7 to 9. The Fps widths are applied to both grids, and a width that reads as 0
        ' becomes 2.
        CFGTEMP = SUBS(CFGTEMP, 4, 10000000)
        For nCol = 0 To Me.Fps.Columns.Count - 1
            nCOLWIDTH = drVAL(SUBS(CFGTEMP, nCol * 3 + 1, 3), True)
            Me.Fps.Columns(nCol).Width = IIf(nCOLWIDTH = 0, 2, nCOLWIDTH)
            Me.Fps2.Columns(nCol).Width = IIf(nCOLWIDTH = 0, 2, nCOLWIDTH)
        Next

    End Sub
    Private Sub read_listview(Optional ByVal a상호 As String = "")
        Dim ds As DataTable
        Dim xROW As Integer
        Dim sSANGHO1, sJijum, sSANGHO면허 As String

        '-------------------------------
        Me.Cursor = Cursors.WaitCursor

        Dim sLAST, temp As String
        ' With no search text, the filter includes prg_code2 like '%%', which SQL matches for
        ' every non-null prg_code2. Nearly the whole table is listed in License_nam order.
        If Me.tb상호.Text.Trim = "" Then
            sQRY = "SELECT LICENSE_NAM,dname1,reg_status,input_code1,prg_code2,gripss_no,basedoc_id,need_date,sangho2,dname2" & vbCrLf & _
            " From zdb_ln_reg" & vbCrLf & _
            " WHERE gripss_no like 'X' or prg_code2 like '%%'" & vbCrLf & _
            " ORDER BY License_nam"
        Else
            ' Search text is matched anywhere in gripss_no, prg_code2 or dname1, with single
            ' quotes doubled. The gripss_no comparison uses the text after STRT(…, "-", "").
            sQRY = "SELECT LICENSE_NAM,dname1,reg_status,input_code1,prg_code2,gripss_no,basedoc_id,need_date,sangho2,dname2" & vbCrLf & _
            " From zdb_ln_reg" & vbCrLf & _
            " WHERE gripss_no like '%" & STRT(Me.tb상호.Text.Replace("'", "''"), "-", "") & "%' or prg_code2 like '%" & Me.tb상호.Text.Replace("'", "''") & _
            "%' or dname1 like '%" & Me.tb상호.Text.Replace("'", "''") & "%'" & vbCrLf & _
            " ORDER BY License_nam"
        End If

        ds = UtilWebService.QryHome(sQRY, True)

        ' Setting RowCount to 0 first discards all old cells. Fps2 is emptied because its rows
        ' belong to an earlier click.
        Me.Fps.RowCount = 0
        Me.Fps.RowCount = ds.Rows.Count
        Me.Fps2.RowCount = 0
        For xROW = 0 To ds.Rows.Count - 1
            '라이센스버전	대표자명	구분	LICENSE_KEY	상호	사업자번호	설치기간	사용자수	동시사용자	BASENO	
            Dim dr As DataRow = ds.Rows(xROW)
            Me.Fps.Cells(xROW, fu1.pos("라이센스", True, True)).Text = dr.Item("LICENSE_NAM")
            Me.Fps.Cells(xROW, fu1.pos("상호", True, True)).Text = NullToStr(dr.Item("dname1"))
            sLAST = dr.Item("input_code1")

            ' An empty input_code1 shows 무제한. Otherwise the F디코드 result is read by position:
            ' characters 1-2 give the year via YEAR4, 3-4 the month and 5-6 the day of the end
            ' date, and 7-8 give the month count shown in 사용일.
            If sLAST = "" Then
                Me.Fps.Cells(xROW, fu1.pos("지원종료일", True, True)).Text = "무제한"
            Else
                sLAST = F디코드(sLAST)
                sSANGHO1 = YEAR4(SUBS(sLAST, 1, 2)) + "-" + SUBS(sLAST, 3, 2) + "-" + SUBS(sLAST, 5, 2)
                sSANGHO면허 = SUBS(sLAST, 7, 2)
                sJijum = SUBS(sLAST, 9, 12)
                Me.Fps.Cells(xROW, fu1.pos("사용일", True, True)).Text = drVAL(sSANGHO면허, True) & "개월"
                Me.Fps.Cells(xROW, fu1.pos("지원종료일", True, True)).Text = sSANGHO1
                ' The end date is compared as text with the DTOC4 form of the server clock. A date
                ' not later than today turns red, and one earlier than ten days ahead turns blue.
                ' A date exactly ten days ahead keeps its default colour.
                If sSANGHO1 <= util.DTOC4(config.x서버시계, False) Then
                    Me.Fps.Cells(xROW, fu1.pos("지원종료일", True, True)).ForeColor = Color.Red
                Else
                    If sSANGHO1 < util.DTOC4(config.x서버시계.AddDays(10), False) Then
                        Me.Fps.Cells(xROW, fu1.pos("지원종료일", True, True)).ForeColor = Color.Blue
                    End If
                End If
            End If
            Me.Fps.Cells(xROW, fu1.pos("기간", True, True)).Text = dr.Item("reg_status")
            Me.Fps.Cells(xROW, fu1.pos("사용자수", True, True)).Text = dr.Item("sangho2")
            Me.Fps.Cells(xROW, fu1.pos("사업자번호", True, True)).Text = dr.Item("prg_code2")
            Me.Fps.Cells(xROW, fu1.pos("키", True, True)).Text = dr.Item("gripss_no")
            Me.Fps.Cells(xROW, fu1.pos("번호", True, True)).Text = dr.Item("basedoc_id")
            ' 동시사용 is cleared on every load, so a reload drops any pending Y marks from edits.
            Me.Fps.Cells(xROW, fu1.pos("동시사용", True, True)).Text = ""
            Me.Fps.Cells(xROW, fu1.pos("승인시계", True, True)).Text = dr.Item("need_date")
            temp = dr.Item("dname2")
            ' A 12-character dname2 is replaced by its match in config.aJigwon through ASCAN값;
            ' other values are shown as stored.
            If temp.Length = 12 Then
                temp = util.ASCAN값(config.aJigwon, temp, 0, 1)
            End If

            Me.Fps.Cells(xROW, fu1.pos("승인여부", True, True)).Text = temp
        Next
        If Me.Fps.RowCount > 0 Then
            Me.Fps.SetActiveCell(0, 0)
            Me.Fps.AddSelection(0, 0, 1, 1)

            ' Applies only on the first load after the form opened for a customer. sSANGHO면허 holds
            ' the month count of the last row that had an input_code1, and a value of 3 or more
            ' becomes the default user count.
            If p거래처코드 > 0 Then
                p거래처코드 = 0
                If drVAL(sSANGHO면허, True) >= 3 Then
                    Me.up사용자수.Value = CDec(drVAL(sSANGHO면허, True))
                End If
            End If
        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub bt승인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt승인.Click
        '-------
        Dim nROW As Integer = Me.Fps.ActiveRowIndex
        Dim req_sosok As String = Me.Fps.Cells(nROW, fu1.pos("상호", True, True)).Text
        Dim sCU년도 As Integer = Convert.ToInt32(Me.up사용자수.Value)
        If Me.Fps.RowCount = 0 Then Exit Sub

        ' The confirmation shows the chosen user count and uses the company cell as its caption.
        If MsgBox(sCU년도 & "명으로 승인을 하시겠습니까?", MsgBoxStyle.YesNo, req_sosok) = MsgBoxResult.No Then Exit Sub

        If config.xJIGWON <> "0" And Me.Fps.Cells(nROW, fu1.pos("승인여부", True, True)).Text <> "승인" Then
            MsgBox("이미 승인되어 있습니다.", MsgBoxStyle.Critical)
            Exit Sub
        End If


        Dim BASENO As Integer = CInt(Me.Fps.Cells(nROW, fu1.pos("번호", True, True)).Text)
        Dim sSNDKEY As String = Me.Fps.Cells(nROW, fu1.pos("키", True, True)).Text
        Dim sKEYstr, sKEYSKEY, strQRY As String

        ' A row without a key goes to SIGN instead of an update.
        If sSNDKEY = "" Then
            SIGN("SIGN", 2, "", True, False, True)
        Else
            ' Builds the approval string from the dt1 date digits, the user count made two
            ' characters by STRZERO, and the row key. It is encoded by F인코드 and stored in dname2,
            ' with the branch name in dname3 and the virtual clock in sdate2.
            sKEYstr = STRT(DTOC(Me.dt1.Value, False, 0), "-", "") & STRZERO(Me.up사용자수.Value, 2) & sSNDKEY
            sKEYSKEY = F인코드(sKEYstr)

            strQRY = "UPDATE zdb_ln_reg SET dname2='" & sKEYSKEY.Replace("'", "''") & "',dname3='" & config.xJIGWON명.Replace("'", "''") & "',sdate2='" & Format(config.x가상시계, "yyyy-MM-dd HH:mm:ss") & "'" & _
            " where basedoc_id = " & CStr(BASENO)

            Dim rows As String = ""
            Dim bOK As Boolean = UtilWebService.NoneQryHome(strQRY, rows)
            '-------
            If bOK = False Then
                ' On failure the grid is left as it is and nothing is reloaded.
                MsgBox("웹서버에 승인 명령이 전달되지 않았습니다.")
                Exit Sub
            End If
            '-------
            read_listview()
        End If

    End Sub

    Private Sub bt승인취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt승인취소.Click
        Dim sSANGHO면허, strQRY As String
        Dim nROW, BASENO As Integer
        nROW = Me.Fps.ActiveRowIndex
        If Me.Fps.RowCount = 0 Then Exit Sub

        If MsgBox("승인을 취소 하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        BASENO = CInt(Me.Fps.Cells(nROW, fu1.pos("번호", True, True)).Text)
        sSANGHO면허 = Me.Fps.Cells(nROW, fu1.pos("승인여부", True, True)).Text

        ' Cancelling here is allowed only while 승인여부 is empty; any shown value sends the user to
        ' the separate removal screen.
        If sSANGHO면허 <> "" Then
            MsgBox("사용자 퇴출에서 내보내 주십시오.")
            Exit Sub
        End If

        If MsgBox("승인을 정말로 취소 하시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        MsgBox("단말기측에서 강제로 퇴출후 하셔야 되며, 취소후 약 3분이내에 단말기에서 퇴출됩니다.")


        ' Cancellation only writes 취소: plus the branch name to dname3 and stamps sdate2; dname2 is
        ' left unchanged.
        strQRY = "UPDATE zdb_ln_reg SET dname3='" & "취소:" & config.xJIGWON명.Replace("'", "''") & "',sdate2='" & Format(config.x가상시계, "yyyy-MM-dd HH:mm:ss") & "'" & _
        " where basedoc_id = " & CStr(BASENO)

        Dim rows As String = ""
        Dim bOK As Boolean = UtilWebService.NoneQryHome(strQRY, rows)

        If Not bOK Then
            MsgBox("웹서버에 승인취소 명령이 전달되지 않았습니다.")
            Exit Sub
        End If

        read_listview()
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        read_listview()
    End Sub

    Private Sub bt삭제_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt삭제.Click
        Dim strQRY As String
        Dim nROW, BASENO As Integer
        nROW = Me.Fps.ActiveRowIndex
        If Me.Fps.RowCount = 0 Then Exit Sub

        If MsgBox("삭제 하시겠습니까?", MsgBoxStyle.YesNo, Me.Fps.Cells(nROW, fu1.pos("상호", True, True)).Text) = MsgBoxResult.No Then Exit Sub

        BASENO = CInt(Me.Fps.Cells(nROW, fu1.pos("번호", True, True)).Text)

        ' Deletes by basedoc_id, taken from the 번호 cell. Load hides this button for branches
        ' without delete rights.
        strQRY = "delete from zdb_ln_reg WHERE basedoc_id=" & BASENO

        Dim rows As String = ""
        Dim bOK As Boolean = UtilWebService.NoneQryHome(strQRY, rows)

        If Not bOK Then
            MsgBox("웹서버에 삭제 명령이 전달되지 않았습니다.")
            Exit Sub
        End If

        read_listview()
    End Sub

    Private Sub cb사용기한_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb사용기한.SelectedIndexChanged
        If Not Me.bQryLOCK Then Return
        ' Runs only after Load unlocks it. The combo text must convert with CInt, and that number
        ' of years is added to the server clock to give dt1.
        Me.dt1.Value = config.x서버시계.AddYears(CInt(Me.cb사용기한.Text))

    End Sub
    '-------------------------------------
    Private Sub Fps_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles Fp.EditChange
        Dim nROW, nCOL As Integer
        nROW = Me.Fps.ActiveRowIndex
        nCOL = Fps.ActiveColumnIndex
        ' Only edits in the 사용자수 column mark the row with Y in 동시사용, and that mark is how ssave
        ' finds the rows to write.
        If nCOL = fu1.pos("사용자수", True, True) Then
            Me.Fps.Cells(nROW, fu1.pos("동시사용", True, True)).Text = "Y"
            bMODifying = True
        End If
    End Sub

    Private Sub fps_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles Fp.EnterCell
        ' Enters edit mode as soon as a cell is entered, so typing goes straight into the cell.
        Fp.EditMode = True
    End Sub

    Private Sub Fp_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles Fp.LeaveCell

        ' Leaving a cell and leaving the grid both call ssave, which returns at once unless an
        ' edit set bMODifying.
        ssave()
    End Sub
    Private Sub Fp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp.Leave
        ssave()
    End Sub
    Private Sub Fps_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles Fp.EditModeOn
        ' Treats the active editor as a GeneralEditor, gives it a highlight colour and puts the
        ' caret before the first character.
        Dim c As CellType.GeneralEditor = CType(Me.Fp.EditingControl, CellType.GeneralEditor)
        c.BackColor = Color.GreenYellow
        c.EditModeCursorPosition = EditModeCursorPosition.FirstCharacter
    End Sub
    '--------------------------------------
    Private Sub ssave()
        Dim da As OleDbDataAdapter
        Dim nBASENO As Integer
        Dim cb As OleDbCommandBuilder
        Dim dt As DataTable
        If bMODifying = False Then Exit Sub

        Dim connstr As OleDbConnection
        ' The data adapter opens and closes this connection itself during Fill and Update.
        connstr = New OleDbConnection(config.HostConnStr)

        Dim i As Integer
        Dim strQRY As String = ""
        For i = 0 To Me.Fps.RowCount - 1
            ' Each Y-marked row loads its KTPHONEMANAGER record where BASENO equals the 번호 cell.
            ' The command builder supplies the UPDATE that da.Update runs, and rows with no
            ' matching record are skipped.
            If Me.Fps.Cells(i, fu1.pos("동시사용", True, True)).Text = "Y" Then
                nBASENO = CInt(Me.Fps.Cells(i, fu1.pos("번호", True, True)).Text)
                strQRY = "select * from KTPHONEMANAGER WHERE BASENO=" & nBASENO
                da = New OleDbDataAdapter(strQRY, connstr)
                cb = New OleDbCommandBuilder(da)
                dt = New DataTable
                da.Fill(dt)
                If dt.Rows.Count > 0 Then
                    With dt.Rows(0)
                        .Item("사용자수") = Me.Fps.Cells(i, fu1.pos("사용자수", True, True)).Text
                        ' Records who made the change as the branch name, an @ and the
                        ' virtual-clock date.
                        .Item("동시사용") = config.xJIGWON명 & "@" & Format(config.x가상시계, "yyyy-MM-dd")
                    End With

                    da.Update(dt)
                End If
            End If
        Next
        '----------------

        da.Update(dt)
        ' Clears the flag, then read_listview reloads and resets every 동시사용 cell, so the same rows
        ' are not written again.
        bMODifying = False
        '----------------------
        read_listview()
        '----------------------
    End Sub

    Private Sub DeskLanPermit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        ' Runs the common reload; the rows shown depend on the current text of tb상호 as read inside
        ' read_listview.
        Me.read_listview(" WHERE gripss_no like '%" & Me.tb상호.Text & "%' or prg_code2 like '%" & Me.tb상호.Text & "%' or dname1 like '%" & Me.tb상호.Text & "%'")
    End Sub

    Private Sub Fps_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        Dim nROW As Integer = e.Row
        Dim sBASENO As Integer
        Dim sBALUP, sCHO사용자 As String
        Dim sSANGHO, sDTOC4, sLAST, sSANGHO면허, sJijum, temp As String
        Dim ds As DataTable
        Dim xROW As Integer
        ' The clicked row's 번호, company, business number and user count become the filter: rows
        ' other than this one in which any of the three texts appears. An empty cell gives like
        ' '%%', which matches every row with a non-null value in that column.
        sBASENO = CInt(Me.Fps.Cells(nROW, fu1.pos("번호", True, True)).Text)
        sSANGHO = Me.Fps.Cells(nROW, fu1.pos("상호", True, True)).Text
        sBALUP = Me.Fps.Cells(nROW, fu1.pos("사업자번호", True, True)).Text
        sCHO사용자 = Me.Fps.Cells(nROW, fu1.pos("사용자수", True, True)).Text

        Dim strQRY As String = "select LICENSE_NAM,dname1,reg_status,input_code1,prg_code2,gripss_no,basedoc_id,need_date,sangho2,dname2" & vbCrLf & _
        " From zdb_ln_reg" & vbCrLf & _
        " WHERE basedoc_id <> " & CStr(sBASENO) & " and (dname1 like '%" & sSANGHO.Replace("'", "''") & "%' or prg_code2 like '%" & sBALUP.Replace("'", "''") & _
        "%' or sangho2 like '%" & sCHO사용자.Replace("'", "''") & "%')" & vbCrLf & _
        " ORDER BY License_nam"

        ds = UtilWebService.QryHome(strQRY, True)

        ' Fps2 is rebuilt with the same cell and colour rules as read_listview, except that 사용일 is
        ' computed with Val.
        Me.Fps2.RowCount = 0
        Me.Fps2.RowCount = ds.Rows.Count
        For xROW = 0 To ds.Rows.Count - 1
            '라이센스버전	대표자명	구분	LICENSE_KEY	상호	사업자번호	설치기간	사용자수	동시사용자	BASENO	
            Dim dr As DataRow = ds.Rows(xROW)
            Me.Fps2.Cells(xROW, fu1.pos("라이센스", True, True)).Text = dr.Item("LICENSE_NAM")
            Me.Fps2.Cells(xROW, fu1.pos("상호", True, True)).Text = NullToStr(dr.Item("dname1"))
            sLAST = dr.Item("input_code1")

            If sLAST = "" Then
                Me.Fps2.Cells(xROW, fu1.pos("지원종료일", True, True)).Text = "무제한"
            Else
                sLAST = F디코드(sLAST)
                sDTOC4 = YEAR4(SUBS(sLAST, 1, 2)) + "-" + SUBS(sLAST, 3, 2) + "-" + SUBS(sLAST, 5, 2)
                sSANGHO면허 = SUBS(sLAST, 7, 2)
                sJijum = SUBS(sLAST, 9, 12)
                Me.Fps2.Cells(xROW, fu1.pos("사용일", True, True)).Text = Val(sSANGHO면허) & "개월"
                Me.Fps2.Cells(xROW, fu1.pos("지원종료일", True, True)).Text = sDTOC4
                If sDTOC4 <= util.DTOC4(config.x서버시계, False) Then
                    Me.Fps2.Cells(xROW, fu1.pos("지원종료일", True, True)).ForeColor = Color.Red
                Else
                    If sDTOC4 < util.DTOC4(config.x서버시계.AddDays(10), False) Then
                        Me.Fps2.Cells(xROW, fu1.pos("지원종료일", True, True)).ForeColor = Color.Blue
                    End If
                End If
            End If
            Me.Fps2.Cells(xROW, fu1.pos("기간", True, True)).Text = dr.Item("reg_status")
            Me.Fps2.Cells(xROW, fu1.pos("사용자수", True, True)).Text = dr.Item("sangho2")
            Me.Fps2.Cells(xROW, fu1.pos("사업자번호", True, True)).Text = dr.Item("prg_code2")
            Me.Fps2.Cells(xROW, fu1.pos("키", True, True)).Text = dr.Item("gripss_no")
            Me.Fps2.Cells(xROW, fu1.pos("번호", True, True)).Text = dr.Item("basedoc_id")
            Me.Fps2.Cells(xROW, fu1.pos("동시사용", True, True)).Text = ""
            Me.Fps2.Cells(xROW, fu1.pos("승인시계", True, True)).Text = dr.Item("need_date")
            temp = dr.Item("dname2")
            If temp.Length = 12 Then
                temp = util.ASCAN값(config.aJigwon, temp, 0, 1)
            End If
            Me.Fps2.Cells(xROW, fu1.pos("승인여부", True, True)).Text = temp
        Next
    End Sub

    Private Sub bt다시읽기_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다시읽기.Click
        read_listview()
    End Sub

    Private Sub tb상호_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb상호.KeyUp
        ' Enter in the search box runs the same search as the 검색 button.
        If e.KeyCode = Keys.Enter Then
            Me.bt검색_Click(sender, e)
        End If
    End Sub

End Class
