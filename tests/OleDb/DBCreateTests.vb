' Builds a new Access-format file in the temp folder through ADOX, then runs the setup's CREATE
' statement for every name in Tables on one open connection. It then makes one year table the way
' MakeYearTable does, by renaming the IL05 template's CREATE TABLE clause to IL24, and inserts a
' row into it. The checks need the file's table list to be exactly Tables plus IL24, compared in
' upper case with order ignored. They also need IL24's counter to start at 1 and PRICE to read
' back as a Decimal.
Imports System.Data.OleDb

''' <summary>
''' The setup's own table creation (ElsaRen DBCreate.DBCreate1) run the way SetupWizard's
''' MakeYearTable runs it, on a new database file made through ADOX.
''' </summary>
Public Class DBCreateTests

    ''' <summary>
    ''' Each name is both created and expected back by the final assertion, so adding a name here
    ''' also requires it in the schema. Case does not matter, because both sides are upper-cased
    ''' before comparing.
    ''' </summary>
    Private Shared ReadOnly Tables() As String = {"COMMANDER", "MEMOS", "USERSINI", "USERS", "ITEM", "PARTCODE", "GURAE", "SA", "sqMEMBER", "POST", "WOL91", "HAL", "GTIT", "PRICE", "VAT", "BALJU", "SUJU", "FAX", "SERIAL", "PART", "EM", "ILHIS", "JUNPO", "MISUSTAT", "USENET", "PASS", "JIMOK", "sqGEJONG", "sqCFGSV", "ITSUB", "ITSUB2", "SAPAY2", "ACC05", "SA05", "MISU05", "IL05", "SILSA", "IT05", "IT05001", "ITN05", "CID", "SCHEDULE", "VATITEM", "CARD", "BANK", "ITSUB3"}

    <Fact>
    Public Sub SetupCreatesEveryTableAndAYearTableInANewFile()
        ' A fresh GUID name each run, so cat.Create never meets a file left by an earlier run.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "DR_" & Guid.NewGuid.ToString("N") & ".mdb")
        Dim connStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file
        Try
            Dim cat As New ADOX.Catalog
            cat.Create(connStr)
            Dim myConn As New OleDbConnection(connStr)
            Dim myComm As OleDbCommand = myConn.CreateCommand
            myConn.Open()
            For Each t In Tables
                ' One command is reused: each table's statement replaces the previous CommandText
                ' and runs before the next name.
                myComm.CommandText = ElsaRen.DBCreate.DBCreate1(t)
                myComm.ExecuteNonQuery()
            Next
            ' A year table: the template's CREATE TABLE clause renamed, as MakeYearTable does.
            myComm.CommandText = Replace(ElsaRen.DBCreate.DBCreate1("IL05"), "CREATE TABLE IL05", "CREATE TABLE IL24")
            myComm.ExecuteNonQuery()
            ' AUTOKEY is left out, so the template's counter numbers the row, and the read below
            ' expects 1 as the first value.
            myComm.CommandText = "INSERT INTO IL24 (dNO,EDITNO,dDATE,ITEMCODE,CUST,KIND,BIGO,PRICE,EA,GUM,VAT,SA,DAECHE,EA2,BIGO2,JIJOM) VALUES (1,0,'20240105',7,3,1,'',1500,2,3000,300,0,0,0,'',0)"
            myComm.ExecuteNonQuery()
            ' Restricting TABLE_TYPE to "TABLE" keeps system tables out of the list; column 2 of
            ' each row is the table name.
            Dim dt As DataTable = myConn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
            Dim names = dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r.ItemArray(2)).ToUpper).ToList
            myComm.CommandText = "SELECT AUTOKEY, PRICE FROM IL24"
            Dim rd As OleDbDataReader = myComm.ExecuteReader()
            Assert.True(rd.Read())
            Assert.Equal(1, rd("AUTOKEY"))
            Assert.Equal(1500D, rd("PRICE"))
            rd.Close()
            myConn.Close()
            ' IL24 is appended because it is not in Tables. Sorting both sides makes creation
            ' order irrelevant, while a missing or extra table still fails the sequence
            ' comparison.
            Assert.Equal(Tables.Select(Function(t) t.ToUpper).Concat({"IL24"}).OrderBy(Function(s) s), names.OrderBy(Function(s) s))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

End Class
