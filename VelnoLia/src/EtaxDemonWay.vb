Imports System.Data.OleDb

''' <summary>
''' Shows and changes how one supplier account's electronic tax invoices are sent to the tax
''' service. Load fills the two-entry method list and the account list, then calls f시스템액세스패스워드,
''' which runs again on every account change. That routine reads the account's access password from
''' geo_acct into tax_pwd and its stored method from setTWay, then enables the change button. The
''' button click checks the typed password against tax_pwd, writes the selected index to setTWay,
''' reloads the display through the same routine and writes a work log entry.
''' </summary>
Public Class EtaxDemonWay
    ''' <summary>
    ''' Stays False until Load has filled and preselected the account list, so the selection event
    ''' raised during Load does not query the database.
    ''' </summary>
    Private clk_done As Boolean = False
    ''' <summary>
    ''' Is reset to blank before every lookup and only filled from a geo_acct row, so the password
    ''' check in the click handler always fails after a failed lookup.
    ''' </summary>
    Private tax_pwd As String = ""

    Private Sub bt도움말_Click(sender As System.Object, e As System.EventArgs) Handles bt도움말.Click
        Dim helpForm As QNAhelp
        helpForm = New QNAhelp
        helpForm.url = UtilWebService.url_Help(1815)
        helpForm.Show()

    End Sub


    Private Sub EtaxDemonWay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If mdi.bkFlag(6356) Then Exit Sub

        If config.cfgFCOLOR = 0 Then
            BackColor = System.Drawing.SystemColors.Control
        Else
            BackColor = config.cfg가변창바탕색
            Call util.F버튼색상처리(BackColor, Me.bt전송방법변경)
        End If

        ' The position of each entry is the number stored in setTWay's 전송방법 column: 0 for web
        ' upload, 1 for the free solution.
        cb전송방법.Items.Clear()
        cb전송방법.Items.Add("00웹(WEB) 에서 xml문서 파일을 업로드 하여 발송")
        cb전송방법.Items.Add("01무료솔루션(ActiveX) 프로그램을 사용하여 발송")

        Dim i As Integer

        Call VatUtil.F복수공급자배열작성()
        For i = 0 To config.xl복수공급자.Count - 1
            ' Entries whose element 0 is empty are skipped. Each item's text is element 1, four
            ' spaces, then element 0, and f시스템액세스패스워드 relies on this layout to parse it.
            If config.xl복수공급자.Item(i)(0) <> "" Then
                cb복수사용자.Items.Add(config.xl복수공급자.Item(i)(1) & "    " & config.xl복수공급자.Item(i)(0))
            End If
        Next i
        ' This fires SelectedIndexChanged while clk_done is still False, so the lookup runs once,
        ' from the explicit call below.
        cb복수사용자.Text = cb복수사용자.Items.Item(0)
        clk_done = True

        Call f시스템액세스패스워드()
    End Sub

    Private Sub cb복수사용자_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb복수사용자.SelectedIndexChanged
        If clk_done = False Then Exit Sub
        Call f시스템액세스패스워드()
    End Sub
    Private Sub f시스템액세스패스워드()
        If mdi.bkFlag(6360) Then Exit Sub

        lb국세청전송방법.Text = ""
        ' The button is enabled again only at the end, after both queries succeed, so any early
        ' exit leaves changes blocked.
        bt전송방법변경.Enabled = False
        tax_pwd = ""

        ' The integration code comes from the first 12 characters and the tax id from position 14
        ' onward, with underscores removed from both.
        Dim integ_cd As String = util.STRT(util.drLEFT(cb복수사용자.Text, 12), "_", "")
        Dim tax_id As String = util.STRT(util.SUBS(cb복수사용자.Text, 14, 10000000), "_", "")

        Dim dta As OleDbDataAdapter
        Dim dt As DataTable
        Dim integ_pwd_sql As String = "select * from geo_acct where acct_id=? and integ_cd=? "
        Dim con As New OleDb.OleDbConnection(config.HostConnStr)

        Try
            con.Open()
            dta = New OleDbDataAdapter(integ_pwd_sql, con)
            dta.SelectCommand.Parameters.AddWithValue("@acct_id", tax_id)
            dta.SelectCommand.Parameters.AddWithValue("@integ_cd", integ_cd)
            dt = New DataTable
            dta.Fill(dt)
        Catch ddd As Exception
            con.Close()
            MsgBox("좌시스템액세스패스워드 조회중 오류가 발생했습니다", MsgBoxStyle.Critical, "eTaxDemonWay_Load")
            Exit Sub
        End Try

        If dt.Rows.Count = 0 Then
            con.Close()
            MsgBox("좌시스템액세스패스워드를 조회하는데 실패했습니다.", MsgBoxStyle.Critical, "")
            Exit Sub
        End If


        tax_pwd = util.NullToStr(dt.Rows(0)("integ_pwd"))

        integ_pwd_sql = "select Top 1 * from setTWay where integ_cd=? " ' 전송방법  

        dta = New OleDbDataAdapter(integ_pwd_sql, con)
        dta.SelectCommand.Parameters.AddWithValue("@integ_cd", util.STRT(integ_cd, "_", ""))
        dt = New DataTable

        Try
            dta.Fill(dt)
        Catch ddd As Exception
            MsgBox("전송방법조회 중 오류가 발생했습니다", MsgBoxStyle.Critical, "eTaxDemonWay_Load")
            Exit Sub
        Finally
            con.Close()
        End Try

        Dim tax_t_way As Integer
        ' With no setTWay row, the index stays 0 and the form shows web upload.
        If dt.Rows.Count > 0 Then
            tax_t_way = Convert.ToInt32(util.NullToNum(dt.Rows(0)("전송방법")))
        End If
        cb전송방법.SelectedIndex = tax_t_way
        lb국세청전송방법.Text = cb전송방법.Text
        bt전송방법변경.Enabled = True
    End Sub

    Private Sub bt전송방법변경_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전송방법변경.Click
        If mdi.bkFlag(6364) Then Exit Sub

        If tb패스워드.Text.Trim = "" Or (tb패스워드.Text <> tax_pwd) Then
            MsgBox("좌시스템액세스패스워드가 올바르지 않습니다.")
            tb패스워드.Focus()
            Exit Sub
        End If


        Dim integ_cd As String = util.STRT(util.drLEFT(cb복수사용자.Text, 12), "_", "")
        Dim tax_id As String = util.STRT(util.SUBS(cb복수사용자.Text, 14, 10000000), "_", "")

        integ_cd = util.STRT(integ_cd, "_", "")

        Dim dta As OleDbDataAdapter
        Dim dt As DataTable

        Dim con As New OleDb.OleDbConnection(config.HostConnStr)

        Dim tWay_sql As String = "select * from setTWay where integ_cd=? "

        dta = New OleDbDataAdapter(tWay_sql, con)
        dta.SelectCommand.Parameters.AddWithValue("@integ_cd", integ_cd)
        ' The builder derives insert and update commands from the select, which Update below uses.
        Dim du = New OleDbCommandBuilder(dta)
        dt = New DataTable
        Try
            dta.Fill(dt)
        Catch ddd As Exception
            MsgBox("전송방법 INSERT중 오류가 발생했습니다", MsgBoxStyle.Critical, "eTaxDemonWay_Load")
            Exit Sub
        End Try

        Dim nRow As DataRow

        ' Inserts a row on the first change for this integration code and otherwise overwrites the
        ' first row found.
        If dt.Rows.Count = 0 Then
            nRow = dt.NewRow()
            nRow("integ_cd") = integ_cd
            nRow("tax_id") = tax_id
            nRow("전송방법") = cb전송방법.SelectedIndex
            dt.Rows.Add(nRow)
        Else
            dt.Rows(0)("tax_id") = tax_id
            dt.Rows(0)("전송방법") = cb전송방법.SelectedIndex
        End If

        dta.Update(dt)

        ' Reloads the stored value so the label shows what was actually saved.
        Call f시스템액세스패스워드()

        ' The log uses config.ConnStr, not the HostConnStr used for setTWay. The fields are joined
        ' with full-width commas.
        Dim con2 = New OleDbConnection(config.ConnStr)
        con2.Open()
        Call MainUt.F작업로그기록(con2, integ_cd & "，" & tax_id & "，" & cb전송방법.Text, "eTaxDemonWay", False, "", 0)
        con2.Close()

    End Sub

End Class
