' Builds the request file that hands one bank account's query to an external collector, after the
' user picks the account from a combo box. Get은행리스트 fills cb은행명 from the database. J은행데이타파일가져오기
' later parses the selected text, reloads that account's row, asks for a missing password where
' needed, and writes the content to J_config.junmunFilePath. It then calls result파일생성, xml파일생성 and
' e금융XML, in that order. Any failure sets J_config.isErrorExist and stops before those calls.
' c조회시작일 and c조회종료일 carry the dt1/dt2 period into the content.
Imports System.Data.OleDb
Imports System.Text
Imports System.IO
Imports Microsoft.Win32
Imports ed6Ijd6V48tSg9p6EG

Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from dt1 through J_config.J_DTOC just before the file content is built; it is
    ''' overwritten on each export.
    ''' </summary>
    Private c조회시작일 As String
    Private c조회종료일 As String
    ''' <summary>
    ''' Concatenated near the end of the request content, after the period dates.
    ''' </summary>
    Private aaqi As String

#Region "itemEvent"

    Private Sub ctm도움말_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm도움말.Click

    End Sub

    ''' <summary>
    ''' Counts the subkeys under a LocalMachine registry key whose looked-up value begins with a
    ''' fixed four-character prefix, and collects those values in strPro. When more than one key
    ''' matches, the user sees the count and the list and can cancel before Process.Start runs.
    ''' </summary>
    Private Sub ctmJavaCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctmJavaCheck.Click
        Dim cnt As Integer
        Dim strPro As String = "", strVal As String, strSubKeyName As String
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(12296) Then Exit Sub
        Using parentKey As RegistryKey = Registry.LocalMachine.OpenSubKey(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242296))
        For Each strSubKeyName In parentKey.GetSubKeyNames
            Using subKey As RegistryKey = Registry.LocalMachine.OpenSubKey(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242402) & strSubKeyName)
                ' GetValue returns Nothing for a missing value, and Left$ treats Nothing as an
                ' empty string, so the comparison below still runs.
                strVal = subKey.GetValue(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242510))
            End Using
            If Microsoft.VisualBasic.Left$(strVal, 4) = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242536) Then
                strPro = strPro & strVal & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242548)
                cnt = cnt + 1
            End If
        Next
        End Using
        ' With zero or one match the process is started without asking.
        If cnt > 1 Then
            If MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242556) & cnt.ToString & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242606) & strPro & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242648), MsgBoxStyle.YesNo, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242704)) = MsgBoxResult.No Then Exit Sub
        End If
        Process.Start(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242728), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242756))
    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the combo with one fixed first entry, then one entry per row that joins two columns
    ''' between fixed markers. J은행데이타파일가져오기 later splits cb은행명.Text on those markers, so the entry
    ''' format and the parsing must change together.
    ''' </summary>
    Private Sub Get은행리스트()
        If Not enOkNhWuVuCNOPbMVj.e6EgGHlmH(12300) Then Exit Sub

        cb은행명.Items.Clear()
        cb은행명.Items.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242818))

        Dim oData As New OleDbDataAdapter
        Dim settings As OleDbCommandBuilder
        Dim oConn As New OleDbConnection(config.ConnStr)
        Dim oTable As DataTable
        Dim sql As String
        Dim j As Integer

        ' One specific xID filters only on aapx. Every other ID also filters on config.x사원고정 and
        ' xID. Single quotes in aapx and xID are doubled so they stay inside the SQL literals.
        If config.xID = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242830) Then
            sql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2242844) & Replace(aapx, "'", "''") & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243092)
        Else
            sql = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243190) & Replace(aapx, "'", "''") & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243438) & config.x사원고정 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243648) & Replace(config.xID, "'", "''") & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243778)
        End If
        oData = New OleDbDataAdapter(sql, oConn)
        settings = New OleDbCommandBuilder(oData)
        oTable = New DataTable
        ' Fill opens the closed connection itself and closes it again afterwards.
        oData.Fill(oTable)
        If oTable.DefaultView.Count > 0 Then
            With oTable.DefaultView
                For j = 0 To oTable.DefaultView.Count - 1
                    With .Item(j)
                        cb은행명.Items.Add(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243790) & util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243796))) & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243808) & util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243816))))
                    End With
                Next
            End With
        End If

        ' Index 0 always exists because the fixed entry is added before the query, even when no
        ' rows come back.
        cb은행명.SelectedIndex = 0

    End Sub

    Private Sub J은행데이타파일가져오기()
        If enOkNhWuVuCNOPbMVj.e6EgGHlmH(12304) Then Exit Sub

        Dim GetCust As String
        Dim arr은행 As String()

        Dim temp전금비밀번호 As 자동수집_카드통장등록_비밀번호

        Dim lstren As Integer
        Dim contender선용 As DataTable
        Dim adaptorH이전비밀번호 As OleDbDataAdapter
        Dim cmdBuilder As OleDbCommandBuilder
        Dim oConn As OleDbConnection

        Dim sPath As String


        JTimerPer.Start()
        JProgressBar.Value = 10

        Dim strContent As String = ""
        Dim k은행코드, k은행명, k계좌번호, k계좌비밀번호, k전자금융사용자, k전자금융비밀번호 As String
        Dim k계좌별명, str전자금융비밀번호2, str암호 As String

        ' The code is the text between two markers in the combo text, and the name is the text
        ' after a marker. Both are only first guesses: a matching database row replaces them
        ' below.
        k은행코드 = util.After(util.Before(cb은행명.Text, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243834)), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243840))

        k은행명 = util.After(cb은행명.Text, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243846))

        adaptorH이전비밀번호 = New OleDbDataAdapter
        oConn = New OleDbConnection(config.ConnStr)
        GetCust = ""
        ' Only the first matching row is used, and it supplies every account field. The account
        ' password and the previous password are passed through FEncry.F암호풀기, while the other
        ' fields are taken as stored.
        GetCust = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243854) & Replace(k은행명, "'", "''") & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243934) & Replace(aapx, "'", "''") & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2243996)
        adaptorH이전비밀번호 = New OleDbDataAdapter(GetCust, oConn)
        cmdBuilder = New OleDbCommandBuilder(adaptorH이전비밀번호)
        contender선용 = New DataTable
        adaptorH이전비밀번호.Fill(contender선용)

        If contender선용.DefaultView.Count > 0 Then
            With contender선용.DefaultView.Item(0)
                k은행명 = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244030)))
                k은행코드 = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244044)))
                k계좌번호 = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244058)))
                k계좌비밀번호 = FEncry.F암호풀기(util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244076))))
                k계좌별명 = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244088)))
                k전자금융사용자 = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244102)))
                str전자금융비밀번호2 = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244114)))
                k전자금융비밀번호 = util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244130)))
                str암호 = FEncry.F암호풀기(util.NullToStr(.Item(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244146)))) '이전비밀번호
            End With
        Else
            ' Without a matching row no file is written and none of the three follow-up calls run.
            MsgBox(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244160))
            J_config.isErrorExist = True
            Exit Sub
        End If

        ' Three bank names need the previous password. If the stored value is blank, a dialog asks
        ' for it, and closing the dialog without saving aborts the export. One name-and-alias pair
        ' is skipped by Continue For, so it never prompts.
        arr은행 = New String() {enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244222), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244230), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244238)}
        For lstren = 0 To arr은행.Length - 1
            If k은행명 = arr은행(lstren) Then
                If (k은행명 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244246) And k계좌별명 = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244254)) Then
                    Continue For
                End If
                If str암호 = "" Then
                    temp전금비밀번호 = New 자동수집_카드통장등록_비밀번호
                    temp전금비밀번호.ShowDialog()
                    If temp전금비밀번호.isSaved = False Then
                        J_config.isErrorExist = True
                        Exit Sub
                    End If
                    str암호 = temp전금비밀번호.비밀번호
                End If
            End If
        Next

        Call J_config.알디스업데이트_체크(k은행명)

        c조회시작일 = J_config.J_DTOC(dt1.Value, True, 0)
        c조회종료일 = J_config.J_DTOC(dt2.Value, True, 0)

        ' The segments are fixed and their order defines the file layout. str암호 may come from the
        ' dialog rather than from the database.
        strContent = enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244260) & k은행명 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244412) & k은행코드 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244446) & k계좌번호 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244484) & k계좌비밀번호 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244520) & k전자금융비밀번호 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244554) & k계좌별명 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244590) & k전자금융사용자 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244754) & str암호 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244786) & str전자금융비밀번호2 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244822) & c조회시작일 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244868) & c조회종료일 & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2244918) & aaqi & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2245178)

        sPath = J_config.junmunFilePath
        Try
            ' GetEncoding raises an exception that is not an IOException for an unknown name, so
            ' that error passes out of this method uncaught.
            Dim oEcode As Encoding = Encoding.GetEncoding(enOkNhWuVuCNOPbMVj.eaFkVdCf4(2245282))
            ' False overwrites any earlier file at sPath instead of appending to it.
            Dim writer As New StreamWriter(sPath, False, oEcode)
            writer.Write(strContent)
            writer.Close()

            JProgressBar.Value = 20

        Catch xx As FileNotFoundException
            J_config.isErrorExist = True
            MessageBox.Show(sPath & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2245302), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2245326))
            Exit Sub
        Catch xx As DirectoryNotFoundException
            J_config.isErrorExist = True
            MessageBox.Show(sPath & enOkNhWuVuCNOPbMVj.eaFkVdCf4(2245358), enOkNhWuVuCNOPbMVj.eaFkVdCf4(2245382))
            Exit Sub
        Catch xx As IOException
            J_config.isErrorExist = True
            MessageBox.Show(xx.Message, enOkNhWuVuCNOPbMVj.eaFkVdCf4(2245424))
            Exit Sub
        Finally
        End Try

        JProgressBar.Value = 50

        ' These three calls run only after a successful write, and in this order.
        Call J_config.result파일생성()
        Call xml파일생성()
        Call e금융XML()

    End Sub

End Class
