Imports System.Data.OleDb

Partial Public Class DB등록
    Inherits System.Windows.Forms.Form

#Region "거래처연결"
    ''' <summary>
    ''' Registers every tracked input in four lists before reading data, because the snapshot built
    ''' at the end of 거래처자료읽기 stores starting values by index in this same order, and each index
    ''' must point to the same control.
    ''' </summary>
    Private Sub DB등록_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        arrID.Add(tb패스워드)
        arrID.Add(tbIDlocal)
        arrID.Add(tbDB이름local)
        arrID.Add(tb서버이름local)
        arrID.Add(tbWEBID최근접속)
        arrID.Add(tbWEBID등록)
        arrID.Add(tbWEBIDDB패스워드)
        arrID.Add(tbWEBID데이타베이스)
        arrID.Add(tbWEBID데이타소스)
        arrID.Add(tbWEBIDDB아이디)
        arrID.Add(tbWEBID사업번호)
        arrID.Add(tbWEBID상호)
        arrID.Add(tbWEBID)
        arrID.Add(tb호스팅승인자)
        arrID.Add(tb호스팅등록)
        arrID.Add(tb호스팅최초등록)
        arrID.Add(tb호스팅PWD)
        arrID.Add(tb호스팅ID)
        arrID.Add(tb호스팅비고)
        arrID.Add(tb호스팅입금액)
        arrID.Add(tb호스팅사업번호)
        arrID.Add(tb호스팅상호)
        arrID.Add(tb호스팅DB이름)
        arrID.Add(tb구분)
        arrID.Add(tb관리코드)
        arrID.Add(tb거래처기타번호)
        arrID.Add(tb거래처사업번호)
        arrID.Add(tb특수업종웹아이디)
        arrID.Add(tb거래처상호)
        arrID.Add(tbEmail)
        arrID.Add(tbPWD수정후)
        arrID.Add(tbDB이름수정후)
        arrID.Add(tbID수정후)
        arrID.Add(tbPWD수정전)
        arrID.Add(tbDB이름수정전)
        arrID.Add(tbID수정전)
        arrCB.Add(cb호스팅DB서버)
        arrCB.Add(cb특수업종웹아이디)
        arrCB.Add(cb특수업종)
        arrCB.Add(cbDB서버수정후)
        arrCB.Add(cbDB서버수정전)
        arrNUD.Add(nud호스팅사용자수)
        arrNUD.Add(nud웹주문수)
        arrNUD.Add(nud웹사용자수)
        arrDTP.Add(dtp호스팅시작일)
        arrDTP.Add(dtp호스팅종료일)

        거래처자료읽기()

        ' Set only after the customer data is read and the starting values are recorded.
        g_init = True

    End Sub

    ''' <summary>
    ''' Reads from two databases in a fixed order: the customer record from config.ConnStr, then the
    ''' unexpired web IDs and hosting data from config.HostConnStr. It then records every tracked
    ''' input's value.
    ''' </summary>
    Private Sub 거래처자료읽기()
        Dim ADAPTER As OleDbDataAdapter
        Dim conn As OleDbConnection = New OleDbConnection(config.ConnStr)

        conn.Open()

        tb관리코드.Text = CStr(DBUtil.GuraeReadFast(conn, "", p거래처코드, False, False))
        tb거래처상호.Text = CStr(DBUtil.GuraeReadFast(conn, "", p거래처코드, False, False))
        tb거래처사업번호.Text = CStr(DBUtil.GuraeReadFast(conn, "", p거래처코드, False, False))
        tb거래처기타번호.Text = CStr(DBUtil.GuraeReadFast(conn, "", p거래처코드, False, False))
        m회사구분 = CInt(DBUtil.GuraeReadFast(conn, "거래처.회사구분", p거래처코드, False, False))


        ' Out-of-range company types fall back to 1 before indexing GURARR, so 0 or a value above
        ' config.x계정최대인덱스 shows entry 1 instead of failing.
        If m회사구분 < 1 Or m회사구분 > config.x계정최대인덱스 Then

            m회사구분 = 1
        End If

        tb구분.Text = config.GURARR(m회사구분)


        conn.Close()

        Dim conn2 As OleDbConnection = New OleDbConnection(config.HostConnStr)

        conn2.Open()

        ' The list is bound before SelectedIndex is set to 0 below, so that assignment has items
        ' to select.
        cb특수업종.DataSource = config.aFWORK

        Dim SELECTCMD As String = ""
        ' The ID stays empty unless the query below returns at least one row.
        dlo = ""

        '//한개도 없을경우 처리.
        tb특수업종웹아이디.Text = ""
        ' These defaults are set first, so a customer with no web IDs still shows zeroed counts
        ' and the first business type.
        nud웹사용자수.Value = 0
        nud웹주문수.Value = 0
        cb특수업종.SelectedIndex = 0

        ' Trailing apostrophes are cut from the base query so that a ? placeholder stands in for a
        ' quoted value. The query keeps IDs that match the customer code and business number, have
        ' not yet expired, and are sorted by ID.
        SELECTCMD = MyLibrary.WEBID_SELECT.TrimEnd("'"c) & "? and 사업자번호=? and 만료일>?" & " ORDER BY ID"

        Dim selectCommand As OleDbCommand = New OleDbCommand(SELECTCMD, conn2)
        ' OleDb binds ? placeholders by position, not by name, so these three values must be added
        ' in the same order as the placeholders.
        selectCommand.Parameters.AddWithValue("@거래처코드", p거래처코드)
        selectCommand.Parameters.AddWithValue("@사업자번호", tb거래처사업번호.Text)
        ' The cutoff is the server clock, formatted by util.DTOC4. Only IDs whose expiry value
        ' compares greater than it are listed.
        selectCommand.Parameters.AddWithValue("@만료일", util.DTOC4(config.x서버시계, False))

        ADAPTER = New OleDbDataAdapter(selectCommand)
        table = New DataTable
        ADAPTER.Fill(table)
        cb특수업종웹아이디.Items.Clear()
        For mIdx = 0 To table.Rows.Count - 1
            With table.Rows(mIdx)
                ' Null IDs become strings, and padding is trimmed before they are listed.
                cb특수업종웹아이디.Items.Add(util.NullToStr(.Item("ID")).Trim)
            End With
        Next

        ' When IDs exist, the first one in ID order is selected and becomes dlo.
        ' Otherwise the box is disabled and the master ID stays empty.
        If cb특수업종웹아이디.Items.Count > 0 Then
            cb특수업종웹아이디.Enabled = True
            cb특수업종웹아이디.SelectedIndex = 0
            dlo = cb특수업종웹아이디.Text
        Else
            cb특수업종웹아이디.Enabled = False

        End If

        ' Runs while conn2 is still open and before the snapshot, so whatever it fills is recorded
        ' as a starting value.
        l거래처정보세팅(conn2)

        ' Each snapshot list lines up by index with its control list, so g_arrOri_IDs(i) holds the
        ' text that arrID(i) had after loading.
        g_arrOri_IDs = New Collections.ArrayList


        For mIdx = 0 To arrID.Count - 1
            g_arrOri_IDs.Add(CType(arrID(mIdx), TextBox).Text)
        Next


        g_arrOri_cb = New Collections.ArrayList


        For mIdx = 0 To arrCB.Count - 1
            g_arrOri_cb.Add(CType(arrCB(mIdx), ComboBox).Text)
        Next


        g_arrOri_nud = New Collections.ArrayList


        For mIdx = 0 To arrNUD.Count - 1
            g_arrOri_nud.Add(CType(arrNUD(mIdx), NumericUpDown).Value)
        Next

        g_arrOri_dtp = New Collections.ArrayList


        For mIdx = 0 To arrDTP.Count - 1
            ' Dates are stored as text formatted by util.DTOC, so later checks compare that
            ' formatted text rather than DateTime values.
            g_arrOri_dtp.Add(util.DTOC(CType(arrDTP(mIdx), DateTimePicker).Value, False, 0))
        Next

    End Sub

#End Region
End Class
