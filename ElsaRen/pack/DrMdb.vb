''' <summary>
''' Makes dr.mdb, the database the setup unpacks from LormeLia.zip (F자료압축풀기) and then works on: every table of
''' the setup's DBCreate, the main program's tables that no code creates (VelnoLia/src/LORMELIA.sql, one
''' statement a line), and ACC00, the accounts MakeYearTable copies into each new year's ACC table, with the columns
''' of the ACC05 template and no rows. Arguments: the file to make, the path of LORMELIA.sql.
''' </summary>
Module DrMdb
    Private ReadOnly Tables() As String = {"COMMANDER", "MEMOS", "USERSINI", "USERS", "ITEM", "PARTCODE", "GURAE", "SA", "sqMEMBER", "POST", "WOL91", "HAL", "GTIT", "PRICE", "VAT", "BALJU", "SUJU", "FAX", "SERIAL", "PART", "EM", "ILHIS", "JUNPO", "MISUSTAT", "USENET", "PASS", "JIMOK", "sqGEJONG", "sqCFGSV", "ITSUB", "ITSUB2", "SAPAY2", "ACC05", "SA05", "MISU05", "IL05", "SILSA", "IT05", "IT05001", "ITN05", "CID", "SCHEDULE", "VATITEM", "CARD", "BANK", "ITSUB3"}

    Sub Main(ByVal args() As String)
        Dim connStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & args(0)
        IO.File.Delete(args(0))
        Dim cat As New ADOX.Catalog
        cat.Create(connStr)
        Using conn As New OleDbConnection(connStr)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand
            Dim sql As New List(Of String)(Tables.Select(Function(t) DBCreate.DBCreate1(t)))
            sql.Add(Replace(DBCreate.DBCreate1("ACC05"), "CREATE TABLE ACC05", "CREATE TABLE ACC00"))
            sql.AddRange(IO.File.ReadAllLines(args(1)).Where(Function(l) l.StartsWith("CREATE")))
            For Each s In sql
                cmd.CommandText = s
                cmd.ExecuteNonQuery()
            Next
        End Using
    End Sub
End Module
