Partial Module MainUt
    ''' <summary>
    ''' Returns the field list alone when mSel is -1. Otherwise it returns three strings for the
    ''' field at 1-based position mSel in that list: the filter, the sort order and the field name.
    ''' MRANGE1 and MRANGE2 are the lower and upper bounds as entered.
    ''' </summary>
    Public Function NTXSEL(ByVal WORK As String, Optional ByVal mSel As Integer = -1, Optional ByVal MRANGE1 As String = "", Optional ByVal MRANGE2 As String = "") As String()
        Dim sOrder As String
        Dim sField As String
        Dim sWhere As String
        Dim nFrom As Integer
        Dim nTo As Integer
        Dim sTable As String
        Dim sSuffix As String
        Dim nPos1, nPos2 As Integer

        ' WORK chooses sTable. On one branch sTable comes from config.SaName, and every list entry
        ' below is built with it.
        If WORK = "" Then
            sTable = ""
        ElseIf WORK = "" Then
            sTable = config.SaName("")
        Else
            sTable = ""
        End If

        ' The field name is later taken from each entry by util.SUBS starting at position 5, so
        ' every entry must keep that layout.
        Dim arrList() As String = {"" & sTable, _
                                   "" & sTable, _
                                   "", _
                                   "" & sTable, _
                                   "", _
                                   "" & sTable, _
                                   "" & sTable, _
                                   "" & sTable, _
                                   "" & sTable, _
                                   "" & sTable, _
                                   "" & sTable, _
                                   "" & sTable, _
                                   "" & sTable, _
                                   "" & sTable, _
                                   "" & sTable}

        ' Depending on WORK, entry 4 (index 3) is replaced or two entries are appended. The list
        ' length, and so the valid range of mSel, therefore depends on the record type, which is
        ' why the cases below go up to 17.
        Select Case WORK
            Case ""
                arrList(3) = ""
            Case ""
                arrList(3) = ""
            Case ""
                util.arrStrADD(arrList, "" & sTable)
                util.arrStrADD(arrList, "" & sTable)
        End Select

        ' With -1 the caller only wants the list, and the bounds are never read.
        If mSel = -1 Then
            Return arrList
        End If

        ' Trailing blanks are trimmed first, so the lengths and numbers taken below count only the
        ' entered characters.
        MRANGE1 = MRANGE1.TrimEnd()
        MRANGE2 = MRANGE2.TrimEnd()
        ' When util.drAT gives a position above 0, each bound keeps only the text before it. For
        ' example, a position of 4 keeps characters 1 to 3.
        nPos1 = util.drAT("", MRANGE1, False)
        nPos2 = util.drAT("", MRANGE2, False)
        If nPos1 > 0 Then
            MRANGE1 = util.SUBS(MRANGE1, 1, nPos1 - 1)
        End If
        If nPos2 > 0 Then
            MRANGE2 = util.SUBS(MRANGE2, 1, nPos2 - 1)
        End If

        ' mSel must lie between 1 and the list length. An index of mSel - 1 outside the array
        ' throws IndexOutOfRangeException.
        sField = util.SUBS(arrList(mSel - 1), 5, 10000000)
        ' For fields 5, 7 and 14, nFrom and nTo hold the numeric values of the bounds, and these
        ' alone go into the filter. If util.drVAL yields a value beyond the Integer range, CInt
        ' throws OverflowException.
        If mSel = 5 Or mSel = 7 Or mSel = 14 Then
            nFrom = CInt(util.drVAL(MRANGE1, True))
            nTo = CInt(util.drVAL(MRANGE2, True))
        Else
            ' The length is taken before the quotes are doubled, so it counts the characters as
            ' entered. For example, O'B gives 3, while the text placed in the filter becomes O''B.
            nFrom = util.LEN(MRANGE1)
            nTo = util.LEN(MRANGE2)
        End If
        ' Doubling each single quote keeps a quote inside a bound from ending the quoted text it
        ' is placed in.
        MRANGE1 = MRANGE1.Replace("'", "''")
        MRANGE2 = MRANGE2.Replace("'", "''")

        ' Only one record type gets a non-empty sSuffix, and which value it gets depends on
        ' config.XDB. Many sort orders below end with it.
        sSuffix = ""
        If WORK = "" Then
            If config.XDB = "" Then
                sSuffix = ""
            Else
                sSuffix = ""
            End If
        End If

        ' Each case sets both sOrder and sWhere. Text fields join nFrom with both quoted bounds,
        ' while numeric fields join nFrom and nTo.
        Select Case mSel
            Case 1
                sOrder = sSuffix
                If WORK = "" Then
                    sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
                    ' The added clauses use nFrom + 3. For example, a lower bound AB puts 2 in the
                    ' first clause and 5 in each of these.
                    sWhere = sWhere & "" & (nFrom + 3) & "" & MRANGE1 & "" & (nFrom + 3) & "" & MRANGE2 & ""
                    sWhere = sWhere & "" & (nFrom + 3) & "" & MRANGE1 & "" & (nFrom + 3) & "" & MRANGE2 & ""
                    sWhere = sWhere & "" & (nFrom + 3) & "" & MRANGE1 & "" & (nFrom + 3) & "" & MRANGE2 & ""
                    sWhere = sWhere & "" & (nFrom + 3) & "" & MRANGE1 & "" & (nFrom + 3) & "" & MRANGE2 & ""
                    sWhere = sWhere & "" & (nFrom + 3) & "" & MRANGE1 & "" & (nFrom + 3) & "" & MRANGE2 & ""
                    sWhere = sWhere & "" & (nFrom + 3) & "" & MRANGE1 & "" & (nFrom + 3) & "" & MRANGE2 & ""
                    sWhere = sWhere & "" & (nFrom + 3) & "" & MRANGE1 & "" & (nFrom + 3) & "" & MRANGE2 & ""
                    sWhere = sWhere & "" & (nFrom + 3) & "" & MRANGE1 & "" & (nFrom + 3) & "" & MRANGE2 & ""
                Else
                    sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
                End If
            Case 2
                sOrder = "" & sSuffix
                sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
            Case 3
                sOrder = ""
                sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
            Case 4
                If WORK = "" Then
                    sOrder = ""
                    sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
                ElseIf WORK = "" Then
                    sOrder = ""
                    sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
                Else
                    sOrder = "" & sSuffix
                    sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
                End If
            Case 5
                sOrder = ""
                sWhere = "" & nFrom & "" & nTo
            Case 6
                sOrder = "" & sSuffix
                sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
            Case 7
                sOrder = "" & sSuffix
                sWhere = "" & nFrom & "" & nTo
            Case 8
                sOrder = "" & sSuffix
                sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
            Case 9
                sOrder = "" & sSuffix
                sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
            Case 10
                sOrder = "" & sSuffix
                sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
            Case 11
                If WORK = "" Or WORK = "" Then
                    sOrder = "" & sSuffix
                    sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
                Else
                    sOrder = ""
                    sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
                End If
            Case 12
                sOrder = "" & sSuffix
                sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
            Case 13
                sOrder = ""
                sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
            Case 14
                sOrder = "" & sSuffix
                sWhere = "" & nFrom & "" & nTo
            Case 15
                If WORK = "" Or WORK = "" Then
                    sOrder = "" & sSuffix
                    sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
                Else
                    sOrder = ""
                    sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
                End If
            Case 16
                sOrder = "" & sSuffix
                sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
            Case 17
                sOrder = "" & sSuffix
                sWhere = "" & nFrom & "" & MRANGE1 & "" & nFrom & "" & MRANGE2 & ""
        End Select

        ' When both bounds are blank, the filter is returned empty whatever case built it. Numeric
        ' fields take this path too.
        If MRANGE1.Trim() = "" And MRANGE2.Trim() = "" Then
            sWhere = ""
        End If
        ' Upper-casing also changes the bound text inside the filter. The wrapping below is
        ' applied only to a non-empty filter, so an empty filter stays empty.
        sWhere = sWhere.ToUpper()
        If sWhere <> "" Then
            sWhere = "" & sWhere & ""
        End If
        sOrder = sOrder.ToUpper()
        sField = sField.ToUpper()

        ' Callers read the result by position: filter, then sort order, then field name.
        Return New String() {sWhere, sOrder, sField}
    End Function
End Module
