Imports System.Xml.Serialization
Imports DrNet
Imports System.net
Imports System.Security.Cryptography.X509Certificates
Imports BarcodeLib
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Reflection


Partial Module VatUtil


    ''' <summary>
    ''' Takes the year-month and supplier number from oDr, finds a matching contract row in mm1_ms
    ''' over one host OleDb connection, then updates that contract with the old count plus n추가건수.
    ''' The same open connection serves both the select and the update, so the update must run after
    ''' the select.
    ''' </summary>
    Function P전자계산서송신건수(ByVal oDr As Dr_Web, ByVal n추가건수 As Integer) As String
        Dim n계약번호, n전송건수 As Integer
        Dim s전송년월, s공급자사번호, sSQL As String
        Dim oda As OleDbDataAdapter
        Dim ocmd As OleDbCommand

        ' Both lookup keys are read through sv공급자대체 and passed through STRT before they become
        ' query parameters.
        s전송년월 = STRT(sv공급자대체(oDr, "mm1_trns_ym", "", "", False, 0), "6", "")
        s공급자사번호 = STRT(sv공급자대체(oDr, "mm1_splyr_s_no", "", "", False, 0), "6", "")

        Dim dt1 As New DataTable
        ' OleDb binds ? placeholders by position, so the order of the AddWithValue calls, not
        ' their names, decides which value fills which placeholder.
        sSQL = "select cont_no from mm1_ms where mm1_trns_ym=? and mm1_splyr_s_no=? and mm3_sch_yn is null"

        Dim ELconn As New OleDbConnection(config.HostConnStr)
        Try
            ELconn.Open()
            oda = New OleDbDataAdapter(sSQL, ELconn)
            oda.SelectCommand.Parameters.AddWithValue("mm1_trns_ym", s공급자사번호)
            oda.SelectCommand.Parameters.AddWithValue("mm1_splyr_s_no", s전송년월)
            oda.Fill(dt1)
        Catch ex As Exception
            ELconn.Close()
            Return "dr_vat.p전자계산서송신건수: "
        End Try

        ' If several contracts match, only the first row returned is used.
        If dt1.Rows.Count > 0 Then
            n계약번호 = CInt(dt1.Rows(0).Item("cont_no"))
            n전송건수 = Convert.ToInt32(NullToNum(dt1.Rows(0).Item("mm3_trnsc")))
            s공급자사번호 = NullToStr(dt1.Rows(0).Item("mm1_splyr_s_no"))
        Else
            ELconn.Close()
            Return False
        End If

        sSQL = "update mm1_ms set mm3_sch_conf_no=? where cont_no=?"

        Try
            ocmd = ELconn.CreateCommand
            ocmd.CommandText = sSQL
            ' The sum is stored as text, so a stored count of 10 plus 3 new invoices writes "13".
            ocmd.Parameters.AddWithValue("mm3_sch_conf_no", CStr(n전송건수 + n추가건수))
            ocmd.Parameters.AddWithValue("cont_no", n계약번호)
            ocmd.ExecuteNonQuery()
        Catch ex As Exception
            Return "dr_vat.p전자계산서송신건수: "
        Finally

            ' This runs whether or not the update fails, closing the connection opened before the
            ' select.
            ELconn.Close()

        End Try

        Return "DONE"

    End Function

End Module
