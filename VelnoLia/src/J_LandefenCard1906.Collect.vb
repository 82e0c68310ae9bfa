Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Imports System.io
Imports System.Text
Imports System.Data.oledb
Imports sharedModule.FEncrypt
Imports System.Threading

Partial Public Class J_LandefenCard1906
	Inherits System.Windows.Forms.Form

    Private Sub zur()
        ' When this check fails the whole routine is skipped: nothing is loaded, written or shown.
        If EncodedStrings.Check(&H2E00) = True Then
            JTimerPer.Start()
            JProgressBar.Value = 10

            Dim zzs As String
            Dim Adapter6 As OleDbDataAdapter
            Dim Builder6 As OleDbCommandBuilder
            Dim Conn6 As OleDbConnection
            Dim Datatable6 As DataTable
            Dim Sql6 As String
            Dim iDataRowView6 As DataRowView
            Dim strHomePc As String
            Dim strBusiNo As String
            Dim strPwd As String
            Dim strOkNum As String
            Dim strSecUse As String
            Dim strtmpLoginId As String
            Dim strtmpLoginPwd As String
            Dim strtmpGubun As String
            Dim strtmpZ As String()
            Dim sw As StreamWriter
            Dim strBankCard1 As String
            Dim strBankCard2 As String

            ' Takes the text after a marker in the combo text and removes a second marker. The
            ' result serves only as the lookup key, because strBusiNo is later overwritten with
            ' the value stored in the matching row.
            strBusiNo = util.After(cb카드명.Text, EncodedStrings.Decode(2153790)).Replace(EncodedStrings.Decode(2153798), "")

            Adapter6 = New OleDbDataAdapter
            Conn6 = New OleDbConnection(config.ConnStr)

            Sql6 = ""
            ' Single quotes are doubled before the key goes into the query text, so a quote in the
            ' combo text cannot end the literal early; zry is concatenated as a number.
            Sql6 = EncodedStrings.Decode(2153804) & strBusiNo.Replace("'", "''") & EncodedStrings.Decode(2153884) & zry & EncodedStrings.Decode(2153946)

            Adapter6 = New OleDbDataAdapter(Sql6, Conn6)
            Builder6 = New OleDbCommandBuilder(Adapter6)

            Datatable6 = New DataTable
            Adapter6.Fill(Datatable6)

            ' Only the first row is used. An empty result shows a message and returns before any
            ' file is touched, without setting isErrorExist.
            If Datatable6.DefaultView.Count > 0 Then
                iDataRowView6 = Datatable6.DefaultView.Item(0)

                strHomePc = util.NullToStr(iDataRowView6.Item(EncodedStrings.Decode(2153980)))
                strOkNum = util.NullToStr(iDataRowView6.Item(EncodedStrings.Decode(2153994)))
                strBusiNo = util.NullToStr(iDataRowView6.Item(EncodedStrings.Decode(2154008)))
                strPwd = util.NullToStr(iDataRowView6.Item(EncodedStrings.Decode(2154026)))
                strtmpLoginId = util.NullToStr(iDataRowView6.Item(EncodedStrings.Decode(2154040)))
                ' The stored login password is decrypted here; if the result is empty, the dialog
                ' below supplies one.
                strtmpLoginPwd = FEncry.F암호풀기(util.NullToStr(iDataRowView6.Item(EncodedStrings.Decode(2154052))))
                strSecUse = util.NullToStr(iDataRowView6.Item(EncodedStrings.Decode(2154066)))

                ' drSPLIT is asked for three parts. The first two are rejoined with a separator
                ' into strBankCard1, and the third is mapped to one of three values; any other
                ' value gives an empty strBankCard2.
                If util.NullToStr(iDataRowView6.Item(EncodedStrings.Decode(2154082))) <> "" Then
                    strtmpZ = util.drSPLIT(util.NullToStr(iDataRowView6.Item(EncodedStrings.Decode(2154100))), EncodedStrings.Decode(2154118), 3,
                                           1000)

                    strBankCard1 = strtmpZ(0) & EncodedStrings.Decode(2154124) & strtmpZ(1)
                    strBankCard2 = strtmpZ(2)

                    If strBankCard2 = EncodedStrings.Decode(2154132) Then
                        strBankCard2 = EncodedStrings.Decode(2154138)
                    ElseIf strBankCard2 = EncodedStrings.Decode(2154144) Then
                        strBankCard2 = EncodedStrings.Decode(2154150)
                    ElseIf strBankCard2 = EncodedStrings.Decode(2154156) Then
                        strBankCard2 = EncodedStrings.Decode(2154162)
                    Else
                        strBankCard2 = ""
                    End If

                Else
                    strBankCard1 = ""
                    strBankCard2 = ""
                End If

                iDataRowView6 = Nothing
            Else
                MsgBox(EncodedStrings.Decode(2154168))
                Exit Sub
            End If

            ' A password entered in the dialog is used for this run only. Closing the dialog
            ' without saving flags an error and stops.
            If strtmpLoginPwd = "" Then
                Dim tmpcon As 자동수집_카드통장등록_비밀번호 = New 자동수집_카드통장등록_비밀번호
                tmpcon.ShowDialog()

                If tmpcon.isSaved = False Then
                    '저장 안한경우임
                    J_config.isErrorExist = True
                    Exit Sub
                End If

                strtmpLoginPwd = tmpcon.비밀번호
            End If

            J_config.알디스업데이트_체크(strHomePc)

            ' Both dates go through J_config.J_DTOC with the same arguments, and the field
            ' comments below expect YYYYMMDD.
            zsc = J_config.J_DTOC(dt1.Value, True, 0)
            zsd = J_config.J_DTOC(dt2.Value, True, 0)

	        strtmpGubun =  ""
	        ' Each field is appended after its own label, in the order of the numbered comments,
	        ' and a closing marker is added last; changing this order changes the request layout.
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2154246) & strHomePc ' 1. 단말기아이디(알디스 서버에서 지정)
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2154398) & strOkNum ' 2. 사업자번호 (10자리)
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2154432) & strBusiNo ' 3. 대표자 주민번호
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2154470) & strPwd ' 4. Pc 고유번호 2016.11.22
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2154508) & strtmpLoginId ' 5. 로그인 아이디
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2154672) & strtmpLoginPwd ' 6. 로그인 비밀번호
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2154704) & strSecUse ' 7. 서버구분
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2154740) & zsc ' 8. 조회 시작일자 YYYYMMDD
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2154786) & zsd ' 9. 조회 종료일자 YYYYMMDD
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2154836) & zrz ' 10. 자료구분(전, 중, 후) YYYYMMDD
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2155096) & strBankCard1 ' 11. 은행 또는 카드번호
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2155136) & strBankCard2 ' 12. 은행 또는 카드아이디
	        strtmpGubun = strtmpGubun & EncodedStrings.Decode(2155206)

            zzs = J_config.junmunFilePath

            Try
                ' The encoding is looked up by name, and the False argument makes the StreamWriter
                ' overwrite any earlier request file instead of appending.
                Dim Encoding As Encoding = Encoding.GetEncoding(EncodedStrings.Decode(2155228))

                sw = New StreamWriter(zzs, False, Encoding)

                sw.Write(strtmpGubun)
                sw.Close()

                JProgressBar.Value = 20

            Catch ex As System.IO.FileNotFoundException
                ' FileNotFoundException and DirectoryNotFoundException derive from IOException, so
                ' they must be caught before it. Each branch sets isErrorExist, shows a message
                ' and exits before the result steps.
                J_config.isErrorExist = True
                MessageBox.Show(zzs & EncodedStrings.Decode(2155248), EncodedStrings.Decode(2155272))
                Exit Sub
            Catch ex As IO.DirectoryNotFoundException
                J_config.isErrorExist = True
                MessageBox.Show(zzs & EncodedStrings.Decode(2155304), EncodedStrings.Decode(2155328))
                Exit Sub
            Catch ex As IOException

                J_config.isErrorExist = True
                MessageBox.Show(ex.Message, EncodedStrings.Decode(2155370))
                Exit Sub

            Finally
            End Try

            ' These three calls run in order, and only after the request file has been written
            ' without error.
            JProgressBar.Value = 50
            J_config.result파일생성()
            zus()
            zut()

        End If
	End Sub

End Class
