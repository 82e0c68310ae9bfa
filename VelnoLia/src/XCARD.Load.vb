Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing
Imports WRN2008
Imports System.Web
Imports System.Net.JSON

Partial Public Class XCARD
    Inherits System.Windows.Forms.Form

#Region " Windows 폼 디자이너에서 생성한 코드 "

#End Region

    ''' <summary>
    ''' Set only when mDate is non-empty, so opening for a specific entry is the only case that
    ''' triggers the selection and 후처리 calls.
    ''' </summary>
    Dim IsShow후처리 As Boolean
    ''' <summary>
    ''' cfg keeps the settings string as read at load, or cfg파일초기값 when the stored one is blank.
    ''' Closing compares against it and writes only when something changed.
    ''' </summary>
    Dim cfg파일명, cfg, cfg파일초기값 As String

    ''' <summary>
    ''' Everything from position 19 of cfg: three characters per column width, then a 2-digit sort
    ''' index, a 20-character date block and a one-character flag.
    ''' </summary>
    Dim p가로 As String

    Dim b초기자료적용 As Boolean
    Dim fp설정 As fp유틸

    Private Sub XCARD_폼언로드_시점(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not StringPool.IsSet(20244) Then Return
        ' Restores the window before measuring, so the stored size and position are the normal
        ' bounds rather than maximized or minimized ones.
        WindowState = FormWindowState.Normal

        Dim i As Int32
        Dim cfg_chk As String

        ' The layout must match the reader: height at positions 1-4, width at 5-8, top at 9-13,
        ' left at 14-18, then the column widths.
        cfg_chk = ""
        cfg_chk = cfg_chk & util.drSTR(Height, 4)
        cfg_chk = cfg_chk & util.drSTR(Width, 4)
        cfg_chk = cfg_chk & util.drSTR(Top, 5)
        cfg_chk = cfg_chk & util.drSTR(Left, 5)
        For i = 0 To fpS.Columns.Count - 1
            cfg_chk = cfg_chk & util.drSTR(fpS.Columns(i).Width, 3)
        Next
        cfg_chk = cfg_chk & util.STRZERO(cb정렬.SelectedIndex, 2)
        cfg_chk = cfg_chk & util.DTOC4(dt1.Value, False) & util.DTOC4(dt1.Value, False)
        cfg_chk = cfg_chk & util.StrIF(ck추가시공백으로초기화.Checked, StringPool.Get(3776544), StringPool.Get(3776550))

        ' Layout is written before the save prompt, so it persists even if the user cancels the
        ' close.
        If cfg <> cfg_chk Then util.cfg(cfg파일명, cfg_chk)

        If bt저장.Enabled = True Then
            Select Case MsgBox(StringPool.Get(3776556), MsgBoxStyle.YesNoCancel, StringPool.Get(3776588))
                Case MsgBoxResult.Yes : 저장(sender, e)
                Case MsgBoxResult.No
                ' Cancel keeps the form open. Yes saves and then lets the close continue. No
                ' closes without saving.
                Case Else : e.Cancel = True : Exit Sub
            End Select
        End If

    End Sub

    Private Sub XCARD_폼로드_시점(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If StringPool.IsSet(20248) Then Return

        Me.KeyPreview = True
        Call KiccDLL.카드단말기Dll다운로드()

        cb정렬.DataSource = New String() {StringPool.Get(3776612), StringPool.Get(3776624), StringPool.Get(3776640), StringPool.Get(3776652), StringPool.Get(3776662), StringPool.Get(3776674), StringPool.Get(3776686)}
        cb매입용카드구분.DataSource = New String() {StringPool.Get(3776698), StringPool.Get(3776710), StringPool.Get(3776724), StringPool.Get(3776746)}

        ' Columns must exist before XCARD_폼로드_선택시점 applies stored widths, because it loops over
        ' the current column count.
        Call fpSetColumn목록()
        If config.cfgFCOLOR = 0 Then
            fpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = SystemColors.Control
        Else
            fpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            util.F버튼색상처리(Me.BackColor, bt추가, bt수정, bt삭제, bt승인일이후읽기, bt검색, bt저장, bt카드대장인쇄, bt종료)
        End If

        fp.ContextMenu = ContextMenu1
        With fpS
            For i As Int32 = 0 To fpS.ColumnCount - 1
                fpS.Columns.Item(i).AllowAutoSort = True
            Next
            ' The two-index Item call selects a column range, hiding every column from the
            ' looked-up position through the last one.
            .Columns.Item(fp설정.pos(StringPool.Get(3776764), True, True), fpS.Columns.Count - 1).Visible = False
        End With
        Call XCARD_폼로드_선택시점()

        b초기자료적용 = True
        cb정렬.SelectedIndex = 0
        dt1.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) & StringPool.Get(3776782))
        dt승인일.Value = config.x가상시계
        dt승인취소일.Value = config.x가상시계

        bt추가.Visible = util.is데모용량범위내(StringPool.Get(3776798), "")
        bt양식변경.Enabled = config.ChkPass(StringPool.Get(3776806), 70, "")

        ' One connection serves both the lookup and fp자료읽기, and it is closed only after both
        ' finish.
        Dim cn As New OleDbConnection(config.ConnStr) : cn.Open()
        Try
        If mDate <> "" Then
            Dim str As String, da As OleDbDataAdapter, dt As DataTable

            IsShow후처리 = True

            ' Single quotes in the approval number are doubled so it can sit inside a quoted SQL
            ' literal. A Nothing value becomes an empty string.
            str = StringPool.Get(3776814) & util.YEAR4(mDate) & StringPool.Get(3776938) & mJunNo & StringPool.Get(3776962) & p거래처코드 & StringPool.Get(3776986) & If(p승인번호, "").Replace("'", "''") & StringPool.Get(3777024)
            da = New OleDbDataAdapter(str, cn)
            dt = New DataTable : da.Fill(dt)
            If dt.Rows.Count > 0 Then p수정코드 = CInt(dt.Rows(0)(0))
        End If

        Call fp자료읽기(cn, "")

        Finally
            cn.Close()
        End Try

        If IsShow후처리 Then
            If p수정코드 > 0 Then
                Dim wh As Int32 = -1
                Dim wl As Int32 = 0
                ' Searches only the column span between the two looked-up positions for the text
                ' of p수정코드. wh stays -1 when no row matches, and then nothing is selected or
                ' processed.
                fp.Search(0, CStr(p수정코드), False, True, True, False, 0, fp설정.pos(StringPool.Get(3777030), True, True), fpS.RowCount - 1, fp설정.pos(StringPool.Get(3777048), True, True), wh, wl)
                If wh > -1 Then
                    fpS.SetActiveCell(wh, 0) : fpS.AddSelection(wh, 0, 1, 1) : fp.ShowRow(0, wh, VerticalPosition.Center)
                    Call bt수정_Click(sender, e)
                End If
            Else : Call bt추가_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub XCARD_폼로드_선택시점()
        If StringPool.IsSet(20252) Then Return

        cfg = util.cfgRead(cfg파일명, cfg파일초기값, "")
        If cfg.Trim = "" Then cfg = cfg파일초기값

        ' Arguments are taken from the fixed offsets as top, left, width and height.
        Call F폼조정_독립(Me, CInt(util.drVAL(util.SUBS(cfg, 9, 5), True)), CInt(util.drVAL(util.SUBS(cfg, 14, 5), True)), CInt(util.drVAL(util.SUBS(cfg, 5, 4), True)), CInt(util.drVAL(util.SUBS(cfg, 1, 4), True)), False)
        p가로 = util.SUBS(cfg, 19, 10000000)
        If p가로.Trim.Length = 0 Then p가로 = util.SUBS(cfg파일초기값, 19, 10000000)

        For i As Int32 = 0 To fpS.Columns.Count - 1
            ' Column i reads characters i*3+1 to i*3+3. For example, column 2 uses positions 7-9.
            ' A zero or missing width becomes 30.
            Dim g As Int32 = CInt(util.drVAL(util.SUBS(p가로, i * 3 + 1, 3), True))
            fpS.Columns(i).Width = CSng(IIf(g <= 0, 30, g))
        Next
        ' With 5 columns, r starts at position 16 of p가로, just past the 15 width characters.
        Dim r As String = util.SUBS(p가로, fpS.Columns.Count * 3 + 1, 10000000)
        ' A stored index is applied only if the combo has that many items. A blank value yields 0
        ' through Val.
        If Val(util.SUBS(r, 1, 2)) < CInt(cb정렬.Items.Count) Then cb정렬.SelectedIndex = CInt(Val(util.SUBS(r, 1, 2)))

        ' This local hides the mDate field, so reading the stored date leaves the caller's entry
        ' date untouched.
        Dim mDate As String
        mDate = util.SUBS(r, 3, 20)

        dt1.MinDate = util.CTOD(util.drSTR(config.svSTARTYEAR, 4) & StringPool.Get(3777066))
        If util.EMPTY(mDate) Then
            ' With no stored date, the default is built from the first six characters of the
            ' virtual-clock date plus a fixed suffix.
            dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 6) & StringPool.Get(3777082))
        Else
            ' An unparsable stored date falls back to the same default instead of failing the
            ' load.
            Try
                dt1.Value = util.CTOD(util.SUBS(mDate, 1, 10))
            Catch ex As Exception
                dt1.Value = util.CTOD(util.drLEFT(util.DTOC(config.x가상시계, False, 0), 6) & StringPool.Get(3777090))
            End Try
        End If

        ' Position 23 of r follows the 2-character sort index and the 20-character date block.
        ck추가시공백으로초기화.Checked = util.BooIF(util.SUBS(r, 23, 1) = StringPool.Get(3777098), False, True)
        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = StringPool.Get(3777104)
    End Sub

End Class
