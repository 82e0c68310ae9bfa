Imports System.Data.OleDb

Partial Public Class XORDER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared field: each pass below overwrites it with the source row's itbaldocdsT, and it is
    ''' then used in view filters and SQL text, so its value after a call is the last source
    ''' row's.
    ''' </summary>
    Private auti As Integer

    ''' <summary>
    ''' Takes an open connection, the order key sbalsing and sbaldocno. It reads the order's
    ''' rows, finds the source rows in the yearly tables, then makes three passes over the
    ''' target table. The first inserts missing lines or zeroes existing ones, the second merges
    ''' quantities and deletes extra matches, and the third copies prices and amounts.
    ''' </summary>
    Private Sub F전표에서다시읽기(ByVal oleconn As OleDb.OleDbConnection, ByVal sbalsing As String, ByVal sbaldocno As Integer)
        ' Set when uuuIfsmsm holds pending changes, so mbm.Update runs only then; it is reset
        ' before the second pass.
        Dim modified As Boolean
        Dim autm As Integer
        Dim nkukcode As String
        Dim ukukcode As String
        Dim ndocno As Integer
        Dim cdocno As Integer
        Dim nbalsing As Integer
        Dim nbalja As Integer
        Dim uIfsmsmdsD As Integer
        Dim uIfsprc As Decimal
        Dim uIfsamt As Decimal
        Dim uIfsukseq As Integer
        Dim uIfsmsmt As String
        Dim amod As Integer

        ' Only the single ? is bound, to sbalsing; sbaldocno goes into the SQL text as it is.
        Dim strsql As String = "SELECT * FROM tMSMD WHERE autm=? AND " & sbaldocno

        Dim mbm As New OleDbDataAdapter(strsql, oleconn)
        mbm.SelectCommand.Parameters.AddWithValue("?", sbalsing)
        Dim oleCb As OleDb.OleDbCommandBuilder
        Dim tableMSMD As New DataTable
        mbm.Fill(tableMSMD)

        ' The first row with nkukcode 310 supplies the lookup keys. With no such row, the user
        ' gets a message and nothing is written.
        tableMSMD.DefaultView.RowFilter = "nkukcode=310"
        If tableMSMD.DefaultView.Count = 0 Then
            util.SIGN(sbalsing & " ╫чюл Nк IQC ╟Ф┐в әё╫ь ╦╥╟╬║Ф╟Ь└╗ ╟о╦╦╟╪╜╩┤╧┤╒.", 2, "╦Ф╟Ь╟Ф┐в ╟╟о╦ и╦мõ├т", True, False, True)
            Exit Sub
        End If

        nkukcode = ""
        ukukcode = ""
        Dim oc As DataRowView = tableMSMD.DefaultView.Item(0)
        ' Characters 3 to 8 of ntaxbalno are taken here, the same slice the yearly query
        ' compares with SUBSTRING(ntaxbalno,3,8).
        nkukcode = util.SUBS(util.NullToStr(oc.Item("ntaxbalno")), 3, 8)
        ' The keys cross over: ncbalja is compared with nbalion and nbalsing with nbalja in
        ' the yearly query.
        nbalja = Convert.ToInt32(util.NullToNum(oc.Item("ncbalja")))
        nbalsing = Convert.ToInt32(util.NullToNum(oc.Item("nbalsing")))
        ' Kept for later use as the taxbaljako value of inserted rows.
        ukukcode = util.drLEFT(util.NullToStr(oc.Item("ncustcd")), 8)
        oc = Nothing

        Dim utableMSMD As New DataTable
        ' Walks the yearly tables from the year of config.x가상시계 down to svSTARTYEAR, newest
        ' first. The loop stops at the first year that returns rows, so utableMSMD holds one
        ' year's rows. For example, if the current year's table is empty but the one before
        ' matches, older tables are never queried.
        For i As Integer = config.x가상시계.Year To config.svSTARTYEAR Step -1
            strsql = "SELECT * FROM  " & "tMSMD" & util.cYY(i) & " WHERE not nkukcode=310 and SUBSTRING(ntaxbalno,3,8)=? and nbalion=" & nbalja & " AND nbalja=" & nbalsing
            mbm = New OleDbDataAdapter(strsql, oleconn)
            mbm.SelectCommand.Parameters.AddWithValue("?", nkukcode)
            mbm.Fill(utableMSMD)
            If utableMSMD.Rows.Count > 0 Then Exit For
        Next i

        ' Without source rows the method shows a message and leaves before any write.
        If utableMSMD.Rows.Count = 0 Then
            util.SIGN(sbalsing & " ╫чюл Nк ╟к╟о ╦╥╟╬║Ф╟Ь└╗ ╟о╦╦╟╪╜╩┤╧┤╒.", 2, "╦Ф╟Ь╟Ф┐в ╟╟о╦ и╦мõ├т", True, False, True)
            Exit Sub
        End If

        ' The rest of the order's rows, those not 310, are each looked up separately below.
        tableMSMD.DefaultView.RowFilter = "not nkukcode=310"

        Dim utableMSMD1 As New DataTable
        Dim oc1 As DataRowView
        Dim zi As Integer
        ' Unlike the first search, no year is skipped here, and Fill appends. utableMSMD1
        ' therefore collects matches from every year for every local row.
        For zi = 0 To tableMSMD.DefaultView.Count - 1
            oc1 = tableMSMD.DefaultView.Item(zi)
            nkukcode = util.SUBS(util.NullToStr(oc1.Item("ntaxbalno")), 3, 8)
            nbalja = Convert.ToInt32(util.NullToNum(oc1.Item("ncbalja")))
            nbalsing = Convert.ToInt32(util.NullToNum(oc1.Item("nbalsing")))
            For i As Integer = config.x가상시계.Year To config.svSTARTYEAR Step -1
                strsql = "SELECT * FROM  " & "tMSMD" & util.cYY(i) & " WHERE not nkukcode=310 and SUBSTRING(ntaxbalno,3,8)=? and nbalion=" & nbalja & " AND nbalja=" & nbalsing
                mbm = New OleDbDataAdapter(strsql, oleconn)
                mbm.SelectCommand.Parameters.AddWithValue("?", nkukcode)
                mbm.Fill(utableMSMD1)
            Next i
            oc1 = Nothing
        Next zi

        ' Target rows are those of tmsmd plus the suffix whose itaxbalno equals sbalsing.
        Dim msmdSuffix As String = s주문테이블
        Dim oleCmd As OleDb.OleDbCommand = oleconn.CreateCommand
        strsql = "Select * from " & "tmsmd" & msmdSuffix & " where itaxbalno=?"
        mbm = New OleDbDataAdapter(strsql, oleconn)
        mbm.SelectCommand.Parameters.AddWithValue("?", sbalsing)
        ' The command builder derives insert, update and delete commands from this select,
        ' which lets mbm.Update write uuuIfsmsm's changes back. This needs the select to
        ' return a key column.
        oleCb = New OleDbCommandBuilder(mbm)
        Dim uuuIfsmsm As New DataTable
        mbm.Fill(uuuIfsmsm)

        Dim 재발주uifiorderfkey As Integer
        Dim uifidocno2 As Integer
        Dim 모라toElse As String = ""
        ' One instance is reused; autokey발주 is read right after each row's stbalmd is passed
        ' to Decoding.
        Dim ist As IL91_BIGO2 = New IL91_BIGO2
        For kk As Integer = 0 To utableMSMD.Rows.Count - 1
            Dim uurow As DataRow = utableMSMD.Rows(kk)
            uifidocno2 = 0
            재발주uifiorderfkey = 0
            uIfsmsmdsD = uurow.Item("itbaldocdsD")
            auti = uurow.Item("itbaldocdsT")
            uIfsprc = 0
            uIfsamt = uurow.Item("itbaliam")
            ist.Decoding(uurow.Item("stbalmd"))
            재발주uifiorderfkey = ist.autokey발주
            uifidocno2 = 재발주uifiorderfkey
            ' With svFS_BALJU 2 and a positive decoded key, target rows match on iorderfkey.
            ' Otherwise nbalsukss must equal itbaldocdsT and nbalsukst must equal itbaldocdsD;
            ' for example, T 5 and D 12 give "nbalsukss=5 and nbalsukst=12".
            If config.svFS_BALJU = 2 And 재발주uifiorderfkey > 0 Then
                uuuIfsmsm.DefaultView.RowFilter = "iorderfkey=" & uifidocno2
            Else
                uuuIfsmsm.DefaultView.RowFilter = "nbalsukss=" & auti & " and nbalsukst=" & uIfsmsmdsD
            End If

            ' With no match, the row is written straight to the database through oleCmd, not
            ' into uuuIfsmsm.
            If uuuIfsmsm.DefaultView.Count = 0 Then
                oleCmd.CommandText = "insert into tmsmd" & msmdSuffix & " (smsmdno" &
                                                    ",ndocno" &
                                                    ",cdocno" &
                                                    ",ntaxbalno" &
                                                    ",taxbaldate" &
                                                    ",taxbaljako" &
                                                    ",taxbalizaja" &
                                                    ",itbalprc,itbaliam,itaxbalno" &
                                                    ",igubun,stbalmd" &
                                                    ") values (?,?,?,?,?,?,?," & uIfsprc & "," & uIfsamt & ",?,?,?)"
                ' OleDb binds parameters by position, so the AddWithValue calls must keep the
                ' same order as the ? marks.
                oleCmd.Parameters.Clear()
                oleCmd.Parameters.AddWithValue("?", uurow.Item("smsmdno"))
                oleCmd.Parameters.AddWithValue("?", uurow.Item("ndocno"))
                oleCmd.Parameters.AddWithValue("?", uurow.Item("cdocno"))
                oleCmd.Parameters.AddWithValue("?", uurow.Item("ntaxbalno"))
                oleCmd.Parameters.AddWithValue("?", uurow.Item("taxbaldate"))
                oleCmd.Parameters.AddWithValue("?", ukukcode)
                oleCmd.Parameters.AddWithValue("?", uurow.Item("taxbalizaja"))
                oleCmd.Parameters.AddWithValue("?", sbalsing)
                oleCmd.Parameters.AddWithValue("?", uurow.Item("igubun"))
                oleCmd.Parameters.AddWithValue("?", uurow.Item("stbalmd"))
                oleCmd.ExecuteNonQuery()
            Else
                ' In mode 2, a source row without a decoded key leaves its matches untouched.
                If (config.svFS_BALJU = 2) And (재발주uifiorderfkey = 0) Then GoTo whocare
                For i2 As Integer = 0 To uuuIfsmsm.DefaultView.Count - 1
                    ' Every match has its three amount columns zeroed, so the second pass adds
                    ' totals from zero instead of onto old values.
                    uuuIfsmsm.DefaultView.Item(i2).Item("itbaliam") = 0
                    uuuIfsmsm.DefaultView.Item(i2).Item("itbaliamD") = 0
                    uuuIfsmsm.DefaultView.Item(i2).Item("itbaliamT") = 0
                    modified = True
                Next i2
            End If
whocare:
            uurow = Nothing
        Next kk
        If modified Then
            ' After the zeroes are saved, the target rows are reloaded. The reloaded table
            ' then also holds the rows inserted above, which had bypassed the DataTable.
            amod = mbm.Update(uuuIfsmsm)
            oleCmd = oleconn.CreateCommand
            strsql = "Select * from " & "tmsmd" & msmdSuffix & " where itaxbalno=?"
            mbm = New OleDbDataAdapter(strsql, oleconn)
            mbm.SelectCommand.Parameters.AddWithValue("?", sbalsing)
            oleCb = New OleDbCommandBuilder(mbm)
            uuuIfsmsm = New DataTable
            mbm.Fill(uuuIfsmsm)
        End If

        modified = False
        ' Second pass: the same matching rule picks the rows that will receive the source
        ' quantities.
        For kk As Integer = 0 To utableMSMD.Rows.Count - 1
            Dim uurow As DataRow = utableMSMD.Rows(kk)
            uifidocno2 = 0
            재발주uifiorderfkey = 0
            uIfsmsmdsD = uurow.Item("itbaldocdsD")
            auti = uurow.Item("itbaldocdsT")
            ist.Decoding(uurow.Item("stbalmd"))
            재발주uifiorderfkey = ist.autokey발주
            uifidocno2 = 재발주uifiorderfkey
            If config.svFS_BALJU = 2 And 재발주uifiorderfkey > 0 Then
                uuuIfsmsm.DefaultView.RowFilter = "iorderfkey=" & uifidocno2
            Else
                uuuIfsmsm.DefaultView.RowFilter = "nbalsukss=" & auti & " and nbalsukst=" & uIfsmsmdsD
            End If
            If (config.svFS_BALJU = 2) And (재발주uifiorderfkey = 0) Then GoTo miao
            If uuuIfsmsm.DefaultView.Count = 0 Then GoTo miao
            ' The first match keeps the totals. For example, with itbaliamD zeroed to 0,
            ' source itbalsomeS 4 makes it 4, and a second source row with 3 that matches the
            ' same target makes it 7.
            Dim uurow2 As DataRowView = uuuIfsmsm.DefaultView.Item(0)
            uurow2.Item("itbaliamD") += uurow.Item("itbalsomeS")
            uurow2.Item("itbaliamT") += uurow.Item("itbaldocds")
            ' Deleted rows leave the view, so the loop runs from the end down to 1 to keep
            ' lower indexes valid. Only the first match survives.
            For i2 As Integer = uuuIfsmsm.DefaultView.Count - 1 To 1 Step -1
                uuuIfsmsm.DefaultView.Item(i2).Delete()
                modified = True
            Next i2

            ' Set even when nothing was deleted, because the additions above changed the first
            ' row.
            modified = True
miao:
            uurow = Nothing
        Next kk
        ' One Update saves both the merged totals and the deletions.
        If modified Then amod = mbm.Update(uuuIfsmsm)

        ' Third pass over the rows gathered per local row: it copies document numbers, price
        ' and amount onto the target.
        For kk As Integer = 0 To utableMSMD1.Rows.Count - 1
            Dim uurow As DataRow = utableMSMD1.Rows(kk)
            uifidocno2 = 0
            재발주uifiorderfkey = 0
            nkukcode = uurow.Item("ntaxbalno")
            cdocno = uurow.Item("cdocno")
            uIfsukseq = uurow.Item("nbalsukss")
            ndocno = uurow.Item("ndocno")
            uIfsprc = uurow.Item("itbalprc")
            uIfsamt = uurow.Item("itbaliam")
            auti = uurow.Item("itbaldocdsT")
            uIfsmsmt = uurow.Item("itbalmt")
            autm = uurow.Item("autm")
            ist.Decoding(uurow.Item("stbalmd"))
            재발주uifiorderfkey = ist.autokey발주
            uifidocno2 = 재발주uifiorderfkey
            모라toElse = nkukcode
            ' Outside mode 2, uifidocno2 becomes the autm of the target row with this
            ' itaxbalno, nbalsukst and nbalsukss. NullToNum turns "no row" into 0, and 0 skips
            ' the update.
            If config.svFS_BALJU <> 2 Then
                oleCmd.CommandText = "select autm from tmsmd" & msmdSuffix & " where itaxbalno=? and nbalsukst=" & auti & " and nbalsukss=" & uIfsukseq
                oleCmd.Parameters.Clear()
                oleCmd.Parameters.AddWithValue("?", sbalsing)
                uifidocno2 = Convert.ToInt32(util.NullToNum(oleCmd.ExecuteScalar))
            End If

            If uifidocno2 > 0 Then
                ' Price, amount and key go into the SQL text as numbers. ndocno receives the
                ' source ntaxbalno and cdocno the source itbalmt, both bound by position
                ' below, followed by the where's itaxbalno and key.
                If (config.svFS_BALJU = 2) And (재발주uifiorderfkey > 0) Then
                    oleCmd.CommandText = "update tmsmd" & msmdSuffix & " set " &
                                              "ndocno=?" &
                                              ",cdocno=?" &
                                              ",itbalprc=" & uIfsprc & ",itbaliam=" & uIfsamt & ",iorderfkey=" & uifidocno2 &
                                              " where itaxbalno=? and iorderfkey=?"
                ElseIf (config.svFS_BALJU = 2) Then
                    oleCmd.CommandText = "update tmsmd" & msmdSuffix & " set " &
                                             "ndocno=?" &
                                             ",cdocno=?" &
                                             ",itbalprc=" & uIfsprc & ",itbaliam=" & uIfsamt & ",nbalsukss=" & auti & ",iorderfkey=" & uifidocno2 &
                                             " where itaxbalno=? and iorderfkey=?"
                Else
                    oleCmd.CommandText = "update tmsmd" & msmdSuffix & " set " &
                                              "ndocno=?" &
                                              ",cdocno=?" &
                                              ",itbalprc=" & uIfsprc & ",itbaliam=" & uIfsamt & ",iorderfkey=" & uifidocno2 &
                                              " where itaxbalno=? and autm=?"
                End If

                oleCmd.Parameters.Clear()
                oleCmd.Parameters.AddWithValue("?", 모라toElse)
                oleCmd.Parameters.AddWithValue("?", uIfsmsmt)
                oleCmd.Parameters.AddWithValue("?", sbalsing)
                oleCmd.Parameters.AddWithValue("?", uifidocno2)
                oleCmd.ExecuteNonQuery()

                ' The parameters are cleared because the delete has no placeholders, and
                ' values left over from the update would otherwise be sent with it.
                oleCmd.Parameters.Clear()
                oleCmd.CommandText = "delete from " & "tMSMd" & msmdSuffix & " where autm=" & uifidocno2
                oleCmd.ExecuteNonQuery()
            End If
            uurow = Nothing
        Next kk

        ' Reached only when neither early exit fired and all three passes have finished.
        MsgBox("к╟Св╟╬ ╫ф╟╟╟№╤ю╖╥╟╪╜╩┤╧┤╒.")
    End Sub

End Class
