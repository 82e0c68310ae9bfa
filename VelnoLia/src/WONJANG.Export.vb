Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes three statement lines for each loaded row whose i계정 is 98 or 99 to a new timestamped
    ''' text file, then opens that file. The pieces of each line come from the row's code text in
    ''' arxr and from s전표, s적요 and d행수량. Rows with any other i계정 are skipped, so the file can end
    ''' up empty.
    ''' </summary>
    Private Sub asev(ByVal cn As OleDb.OleDbConnection)
        ' Unlike asew and asex, this export stops when the check returns True. Those two stop when
        ' it returns False.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(19500) Then Exit Sub

        Dim oVALUES(arwu.Count - 1) As Object
        Dim oSERVER As String
        Dim oDATABASE As String

        Dim sSQL As New System.Text.StringBuilder
        Dim sFILENAME As Object
        Dim tmppath As String
        Dim aFileStream As IO.FileStream
        Dim sWORK As String
        Dim sPOJANG As String
        Dim i As Integer

        ' The file name is built from the current date, a separator, the time of day in a fixed
        ' format, and an extension. A second export started within the same time unit gets the
        ' same name.
        sFILENAME = util.STRT(util.DTOC(Now, False, 0), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615386), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615392) & Format(Now, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615398)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615414)

        tmppath = util.F엑셀파일저장폴더()
        ' The export folder and a sub-path prefix are put in front of the name, so sFILENAME holds
        ' the full path from here on.
        sFILENAME = tmppath & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615426) & sFILENAME
        ' FileMode.Create replaces an existing file with the same name. FileShare.None makes this
        ' constructor throw if another program still has that file open.
        aFileStream = New IO.FileStream(CStr(sFILENAME), IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
        ' Encoding.Default writes with the system's ANSI code page rather than UTF-8, so non-ASCII
        ' text depends on the machine's regional settings.
        Dim objWriter As New System.IO.StreamWriter(CType(aFileStream, IO.Stream), System.Text.Encoding.Default)
        ' The loop runs to arwu.Count, but it reads arxr (and, in the other exports, the column
        ' lists) by the same index. Each of those lists must hold at least arwu.Count items, or
        ' Item throws ArgumentOutOfRangeException.
        For i = 0 To arwu.Count - 1 Step 1
            ' F현재행읽기(i) runs for every index before any per-row value is read. i계정, s적요, s전표 and
            ' d행수량 are only used after this call.
            Call F현재행읽기(i)

            sWORK = arxr.Item(i)
            ' With Or, both comparisons are always evaluated. That does no harm here, because both
            ' only compare an Integer.
            If i계정 = 98 Or i계정 = 99 Then
                ' drSPLIT runs on s적요 with fixed arguments, and only element 0 of its result is
                ' kept. That first piece is the value inserted into all three statements.
                sPOJANG = util.drSPLIT(s적요, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615440), 2, 1000)(0)
                ' Setting Length to 0 clears the builder so each statement starts empty, while the
                ' same StringBuilder is reused across rows.
                sSQL.Length = 0
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615446))
                sSQL.Append(util.STRT(util.YEAR4(s전표), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615456), ""))
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615462))
                sSQL.Append(sPOJANG)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615468))
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615474))
                ' The length passed is one less than the built text. For example, a 40-character
                ' statement is written by asking for 39 characters from position 1, so the final
                ' character added by the closing constant is left off.
                objWriter.WriteLine(util.SUBS(sSQL.ToString, 1, sSQL.ToString.Length - 1))

                sSQL.Length = 0
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615502))
                sSQL.Append(util.STRT(util.YEAR4(s전표), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615512), ""))
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615518))
                sSQL.Append(sPOJANG)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615524))
                ' The row text in sWORK is read as two fixed-position fields: start 1 with length
                ' 6, and start 11 with length 10. Both are trimmed, so padding in those columns
                ' does not reach the output.
                sSQL.Append(util.SUBS(sWORK, 1, 6).Trim)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615530))
                sSQL.Append(util.SUBS(sWORK, 11, 10).Trim)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615536))
                ' d행수량 is formatted through util.TRA with config.xxPICEA, passed through STRT, and
                ' trimmed before being appended.
                sSQL.Append(util.STRT(util.TRA(d행수량, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615542), -1, -1), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615548), "").Trim)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615554))
                objWriter.WriteLine(util.SUBS(sSQL.ToString, 1, sSQL.ToString.Length - 1))

                ' The third statement uses only the year from s전표 and sPOJANG, not the row's code
                ' fields.
                sSQL.Length = 0
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615560))
                sSQL.Append(util.STRT(util.YEAR4(s전표), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615570), ""))
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615576))
                sSQL.Append(sPOJANG)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615582))
                objWriter.WriteLine(util.SUBS(sSQL.ToString, 1, sSQL.ToString.Length - 1))
            End If
        Next i
        ' Closing the writer flushes its buffered text and also closes the underlying FileStream.
        ' The file must be closed before the next line, or the opened program could see partial
        ' content.
        objWriter.Close()
        ' Process.Start launches the program named by the first argument with the full file path,
        ' so the user can review the result right away.
        System.Diagnostics.Process.Start(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615590), CStr(sFILENAME))
    End Sub

    ''' <summary>
    ''' Writes two statement lines per qualifying row to a timestamped file, then opens it. The
    ''' lines differ by ledger side (rd매출장 or rd매입장), by a classification worked out from the row
    ''' code's prefix, and by the first character of s적요.
    ''' </summary>
    Private Sub asew(ByVal cn As OleDb.OleDbConnection)
        ' This export proceeds only when the check returns True.
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(19504) Then Exit Sub

        Dim oVALUES(arwu.Count - 1) As Object
        Dim oSERVER As String
        Dim oDATABASE As String

        Dim sSQL As New System.Text.StringBuilder
        Dim sFILENAME As Object
        Dim tmppath As String
        Dim aFileStream As IO.FileStream
        Dim sWORK As String
        Dim sPOJANG As String
        Dim sGUBUN As String
        Dim i As Integer

        sFILENAME = util.STRT(util.DTOC(Now, False, 0), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615616), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615622) & Format(Now, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615628)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615644)

        tmppath = util.F엑셀파일저장폴더()
        ' The sub-path prefix depends on rd매출장. Any other state, including neither button being
        ' checked, uses the second prefix.
        If rd매출장.Checked Then
            sFILENAME = tmppath & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615656) & sFILENAME
        Else
            sFILENAME = tmppath & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615670) & sFILENAME
        End If
        aFileStream = New IO.FileStream(CStr(sFILENAME), IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
        Dim objWriter As New System.IO.StreamWriter(CType(aFileStream, IO.Stream), System.Text.Encoding.Default)
        For i = 0 To arwu.Count - 1 Step 1
            Call F현재행읽기(i)

            sWORK = arxr.Item(i)
            ' All seven locals are String, because a VB.NET Dim list with one trailing As clause
            ' applies that type to every name in it.
            Dim osJIMIN0, osSANG0, osJUYO0, osSURYANG0, osDAJENGNAME0, osDAJENGGUBUN0, osBIGO0 As String
            If i계정 = 22 Or i계정 = 23 Then
                osJIMIN0 = arzd.Item(i)
                osDAJENGNAME0 = arze.Item(i)
                osBIGO0 = arzc.Item(i)
                osSANG0 = arzh.Item(i)
                osSURYANG0 = arzi.Item(i)
                osDAJENGGUBUN0 = arzs.Item(i)
            Else
                osJIMIN0 = arxx.Item(i)
                osDAJENGNAME0 = aryr.Item(i)
                osBIGO0 = aryv.Item(i)
                osSANG0 = aryl.Item(i)
                osSURYANG0 = arxz.Item(i)
                osDAJENGGUBUN0 = aryh.Item(i)
            End If
            ' Only rows whose code starts with a given two-character prefix are written. The
            ' 6-character check below then splits those rows into two sGUBUN values.
            If util.drLEFT(sWORK, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615684) Then
                If util.drLEFT(sWORK, 6) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615692) Then
                    sGUBUN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615708)
                Else
                    sGUBUN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615714)
                End If
                ' As in asev, sPOJANG is element 0 of splitting s적요.
                sPOJANG = util.drSPLIT(s적요, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615720), 2, 1000)(0)
                Dim sWORK1 As String
                ' sWORK1 is sPOJANG wrapped in one of four prefix/suffix pairs. The pair is chosen
                ' first by ledger side and then by whether s적요 starts with a given character,
                ' which gives four combinations.
                If rd매출장.Checked Then
                    If util.drLEFT(s적요, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615726) Then
                        sWORK1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615732) & sPOJANG & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615744)
                    Else
                        sWORK1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615750) & sPOJANG & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615760)
                    End If
                Else
                    If util.drLEFT(s적요, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615768) Then
                        sWORK1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615774) & sPOJANG & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615784)
                    Else
                        sWORK1 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615792) & sPOJANG & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615804)
                    End If
                End If
                sSQL.Length = 0
                sSQL.Append(sGUBUN)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615810))
                sSQL.Append(util.STRT(util.YEAR4(s전표), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615818), ""))
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615824))
                sSQL.Append(sWORK1)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615830))
                ' osDAJENGNAME0 and osSURYANG0 go through STRT, but osBIGO0, osSANG0 and
                ' osDAJENGGUBUN0 are appended exactly as read.
                sSQL.Append(util.STRT(osDAJENGNAME0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615838), ""))
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615844))
                sSQL.Append(osBIGO0)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615850))
                sSQL.Append(osSANG0)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615856))
                sSQL.Append(util.STRT(osSURYANG0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615862), ""))
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615868))
                sSQL.Append(osDAJENGGUBUN0)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615874))
                ' When drAT reports position 0 for all three search texts within osJIMIN0, a fixed
                ' text is written instead of osJIMIN0. If any of the three gives a nonzero result,
                ' osJIMIN0 itself is written followed by a separator.
                If util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615880), osJIMIN0, False) = 0 And util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615890), osJIMIN0, False) = 0 And util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615900), osJIMIN0, False) = 0 Then
                    sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615910))
                Else
                    sSQL.Append(osJIMIN0)
                    sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615922))
                End If
                ' The two radio checks are independent Ifs. If neither button is checked, neither
                ' side-specific part is appended, and the statement goes straight on to the
                ' formatted d행수량.
                If rd매출장.Checked = True Then
                    sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615928))
                End If
                If rd매입장.Checked = True Then
                    ' On the purchase side, the text appended depends on which sGUBUN value the
                    ' row received from its 6-character prefix.
                    If sGUBUN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615946) Then
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615952))
                    Else
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615962))
                    End If
                    sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615972))
                End If
                sSQL.Append(util.STRT(util.TRA(d행수량, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615988), -1, -1), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3615994), "").Trim)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616000))
                objWriter.WriteLine(util.SUBS(sSQL.ToString, 1, sSQL.ToString.Length - 1))

                ' The second statement repeats sGUBUN, the year and sWORK1, then adds the two
                ' fixed-position code fields and the formatted d행수량.
                sSQL.Length = 0
                sSQL.Append(sGUBUN)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616006))
                sSQL.Append(util.STRT(util.YEAR4(s전표), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616014), ""))
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616020))
                sSQL.Append(sWORK1)
                ' This gives three outcomes. One sGUBUN value gets its own text. A purchase-side
                ' row with the other compared value gets nothing appended. Every other row gets
                ' the default text.
                If sGUBUN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616026) Then
                    sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616032))
                Else
                    If rd매입장.Checked = True And sGUBUN = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616040) Then
                    Else
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616046))
                    End If
                End If
                sSQL.Append(util.SUBS(sWORK, 1, 6).Trim)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616052))
                sSQL.Append(util.SUBS(sWORK, 11, 10).Trim)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616058))
                sSQL.Append(util.STRT(util.TRA(d행수량, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616064), -1, -1), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616070), "").Trim)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616076))
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616082))
                ' As with the first line, the last character of the built statement is left off
                ' when it is written.
                objWriter.WriteLine(util.SUBS(sSQL.ToString, 1, sSQL.ToString.Length - 1))
            End If
        Next i
        objWriter.Close()
        System.Diagnostics.Process.Start(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616090), CStr(sFILENAME))
    End Sub


    ''' <summary>
    ''' Writes one statement line for each row whose code has a given two-character prefix, then
    ''' opens the file. The column order and the extra fields depend on ledger side, and on the
    ''' sales side also on cb이력제's selection.
    ''' </summary>
    Private Sub asex(ByVal cn As OleDb.OleDbConnection)
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(19508) Then Exit Sub

        Dim oVALUES(arwu.Count - 1) As Object
        Dim oSERVER As String
        Dim oDATABASE As String

        Dim sSQL As New System.Text.StringBuilder
        Dim sFILENAME As Object
        Dim tmppath As String
        Dim aFileStream As IO.FileStream
        Dim sWORK As String
        Dim sPOJANG As String
        Dim sGUBUN As String
        Dim i As Integer

        sFILENAME = util.STRT(util.DTOC(Now, False, 0), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616116), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616122) & Format(Now, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616128)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616144)
        tmppath = util.F엑셀파일저장폴더()
        ' The folder prefix is chosen the same way as in asew: the first for rd매출장, the second
        ' otherwise.
        If rd매출장.Checked = True Then
            sFILENAME = tmppath & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616156) & sFILENAME
        Else
            sFILENAME = tmppath & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616170) & sFILENAME
        End If
        aFileStream = New IO.FileStream(CStr(sFILENAME), IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None)
        Dim objWriter As New System.IO.StreamWriter(CType(aFileStream, IO.Stream), System.Text.Encoding.Default)
        For i = 0 To arwu.Count - 1 Step 1
            Call F현재행읽기(i)

            sWORK = arxr.Item(i)
            Dim osJIMIN0, osSANG0, osJUYO0, osSURYANG0, osDAJENGNAME0, osDAJENGGUBUN0, osBIGO0 As String
            ' The source lists are chosen by i계정 exactly as in asew, so the two exports stay
            ' consistent for the same row.
            If i계정 = 22 Or i계정 = 23 Then
                osJIMIN0 = arzd.Item(i)
                osDAJENGNAME0 = arze.Item(i)
                osBIGO0 = arzc.Item(i)
                osSANG0 = arzh.Item(i)
                osSURYANG0 = arzi.Item(i)
                osDAJENGGUBUN0 = arzs.Item(i)
            Else
                osJIMIN0 = arxx.Item(i)
                osDAJENGNAME0 = aryr.Item(i)
                osBIGO0 = aryv.Item(i)
                osSANG0 = aryl.Item(i)
                osSURYANG0 = arxz.Item(i)
                osDAJENGGUBUN0 = aryh.Item(i)
            End If
            ' Unlike asew, there is no 6-character split and no sGUBUN value, so each qualifying
            ' row yields exactly one line.
            If util.drLEFT(sWORK, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616184) Then
                sPOJANG = util.drSPLIT(s적요, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616192), 2, 1000)(0)
                sSQL.Length = 0
                ' Every line begins with the year from s전표 and sPOJANG. The side-specific fields
                ' follow.
                sSQL.Append(util.STRT(util.YEAR4(s전표), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616198), ""))
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616204))
                sSQL.Append(sPOJANG)
                sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616210))
                If rd매출장.Checked = True Then
                    ' SelectedIndex 3 is the fourth entry of cb이力제. It puts the name and note
                    ' ahead of the code fields and d행수량; any other selection, including -1 for
                    ' none, puts the codes first.
                    If cb이력제.SelectedIndex = 3 Then
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616216))
                        sSQL.Append(util.STRT(osDAJENGNAME0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616224), ""))
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616230))
                        sSQL.Append(osBIGO0)
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616236))
                        sSQL.Append(util.SUBS(sWORK, 1, 6).Trim)
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616242))
                        sSQL.Append(util.SUBS(sWORK, 11, 10).Trim)
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616248))
                        sSQL.Append(util.STRT(util.TRA(d행수량, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616254), -1, -1), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616260), "").Trim)
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616266))
                    Else
                        sSQL.Append(util.SUBS(sWORK, 1, 6).Trim)
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616272))
                        sSQL.Append(util.SUBS(sWORK, 11, 10).Trim)
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616278))
                        sSQL.Append(util.STRT(util.TRA(d행수량, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616284), -1, -1), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616290), "").Trim)
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616296))
                        sSQL.Append(util.STRT(osDAJENGNAME0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616302), ""))
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616308))
                        sSQL.Append(osBIGO0)
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616314))
                    End If
                ElseIf rd매입장.Checked = True Then
                    sSQL.Append(util.SUBS(sWORK, 1, 6).Trim)
                    sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616320))
                    sSQL.Append(util.SUBS(sWORK, 11, 10).Trim)
                    sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616326))
                    sSQL.Append(util.STRT(util.TRA(d행수량, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616332), -1, -1), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616338), "").Trim)
                    sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616344))
                    sSQL.Append(util.STRT(osDAJENGNAME0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616350), ""))
                    sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616356))
                    sSQL.Append(osBIGO0)
                    sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616362))
                    ' Only the purchase side adds osDAJENGGUBUN0 and the osJIMIN0 part.
                    sSQL.Append(osDAJENGGUBUN0)
                    sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616368))
                    ' This is the same three-text test as in asew, written the other way round.
                    ' Any result above 0 writes osJIMIN0; otherwise the fixed text is written.
                    If util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616374), osJIMIN0, False) > 0 Or util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616390), osJIMIN0, False) > 0 Or util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616406), osJIMIN0, False) > 0 Then
                        sSQL.Append(osJIMIN0)
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616422))
                    Else
                        sSQL.Append(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616428))
                    End If
                End If

                ' There is one WriteLine per qualifying row, placed after both branches, so every
                ' side-specific variant shares the same trimming of the final character.
                objWriter.WriteLine(util.SUBS(sSQL.ToString, 1, sSQL.ToString.Length - 1))
            End If
        Next i
        objWriter.Close()
        System.Diagnostics.Process.Start(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3616446), CStr(sFILENAME))
    End Sub

    ''' <summary>
    ''' s전표 is passed to util.YEAR4 for the year part of every statement.
    ''' </summary>
    Private s전표 As String
    ''' <summary>
    ''' s적요 is both split to get sPOJANG and tested by its first character to choose sWORK1.
    ''' </summary>
    Private s적요 As String
    ''' <summary>
    ''' i계정 is compared with 98/99 in asev and with 22/23 in asew and asex.
    ''' </summary>
    Private i계정 As Integer
    ''' <summary>
    ''' d행수량 is formatted with config.xxPICEA before it is appended.
    ''' </summary>
    Private d행수량 As Decimal
    ''' <summary>
    ''' arwu's Count sets the number of rows every export loops over.
    ''' </summary>
    Private arwu As System.Collections.ArrayList
    ''' <summary>
    ''' arxr holds each row's code text, which is read by prefix and by fixed positions.
    ''' </summary>
    Private arxr As System.Collections.ArrayList
    ''' <summary>
    ''' arxx, arxz, aryh, aryl, aryr and aryv feed the six column values when i계정 is not 22 or 23.
    ''' </summary>
    Private arxx As System.Collections.ArrayList
    Private arxz As System.Collections.ArrayList
    Private aryh As System.Collections.ArrayList
    Private aryl As System.Collections.ArrayList
    Private aryr As System.Collections.ArrayList
    Private aryv As System.Collections.ArrayList
    ''' <summary>
    ''' arzc, arzd, arze, arzh, arzi and arzs feed the same six columns when i계정 is 22 or 23.
    ''' </summary>
    Private arzc As System.Collections.ArrayList
    Private arzd As System.Collections.ArrayList
    Private arze As System.Collections.ArrayList
    Private arzh As System.Collections.ArrayList
    Private arzi As System.Collections.ArrayList
    Private arzs As System.Collections.ArrayList
End Class
