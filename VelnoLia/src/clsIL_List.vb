Public Class clsIL_List
    ''' <summary>
    ''' Rebuilt by CreateHeaderTable on every HeaderDt call. It holds one row for each run of source
    ''' rows that share the same key.
    ''' </summary>
    Private dtHeader As DataTable
    ''' <summary>
    ''' Source rows are grouped by comparing each key only with the previous row's key. Rows with
    ''' the same key must therefore be adjacent, or each separate run becomes its own header row.
    ''' </summary>
    Private dtList As DataTable
    ''' <summary>
    ''' After grouping, each row here is matched against the header rows to set a mark column. An
    ''' empty table skips that pass.
    ''' </summary>
    Private dtVat As DataTable

    ''' <summary>
    ''' Only stores the two table references. All processing waits until HeaderDt is called.
    ''' </summary>
    Sub New(ByVal Dt As DataTable, ByVal DtVat As DataTable)
        dtList = Dt
        Me.dtVat = DtVat
    End Sub

    ''' <summary>
    ''' Every call creates a new header table and fills it. A table returned by an earlier call is
    ''' left as it was, because dtHeader is replaced rather than cleared.
    ''' </summary>
    Public Function HeaderDt() As DataTable
        MakeHeader()
        Return dtHeader
    End Function

    ''' <summary>
    ''' A single pass that uses a control break. Drr is the pending header row: it is added when the
    ''' key changes and once more after the loop. For keys A, A, B, the A row is added when B
    ''' arrives, and the B row is added at the end.
    ''' </summary>
    Private Sub MakeHeader()
        Dim BfKey As String = ""
        ' Stays True until the first source row is seen. This keeps the blank row created below
        ' from being added, so an empty source list produces no header rows.
        Dim FlgH As Boolean = True
        Dim SumJasan As String = ""
        Dim OldJunpump As String = ""
        CreateHeaderTable()
        Dim RowGubun As String = ""
        Dim SumAmt As Decimal = 0
        Dim QQ5 As String = ""
        Dim Drr As DataRow
        Drr = dtHeader.NewRow
        Dim nKey As String
        Dim O_플 As Boolean
        Dim Cnt As Integer
        Dim JasanLen As Integer

        Dim Drr1 As DataRow

        For Each Drr1 In dtList.Rows
            nKey = Drr1.Item(Decrypt.f(995736))
            If nKey <> BfKey Then
                O_플 = False
                SumAmt = 0
                If FlgH Then
                    FlgH = False
                Else
                    dtHeader.Rows.Add(Drr)
                End If

                BfKey = nKey
                ' Counts the rows seen in the current group, starting with this first row.
                Cnt = 1
                SumJasan = ""
                Drr = dtHeader.NewRow
                Drr.Item(Decrypt.f(995746)) = Drr1.Item(Decrypt.f(995754))
                Drr.Item(Decrypt.f(995764)) = Drr1.Item(Decrypt.f(995774))

                Drr.Item(Decrypt.f(995788)) = Drr1.Item(Decrypt.f(995800)).ToString.Replace(Decrypt.f(995814), "") & Decrypt.f(995820) & Format(Drr1.Item(Decrypt.f(995826)), Decrypt.f(995836))
                ' CByte throws if the value is not numeric or falls outside 0 to 255. The result
                ' is stored as the short enum form.
                Drr.Item(Decrypt.f(995848)) = CType(CByte(Drr1.Item(Decrypt.f(995860))), clsSetInfo.eKindOfJunpoShort)
                If Drr1.Item(Decrypt.f(995872)) = config.xKIND.지외 Then
                    Drr.Item(Decrypt.f(995884)) = Drr1.Item(Decrypt.f(995892))
                Else
                    Drr.Item(Decrypt.f(995900)) = Drr1.Item(Decrypt.f(995908))
                End If


                ' Concatenating with an empty string turns DBNull into an empty string, so the
                ' column never holds a null.
                Drr.Item(Decrypt.f(995916)) = Drr1.Item(Decrypt.f(995930)) & ""

                RowGubun = Drr.Item(Decrypt.f(995944))

                ' The first row's kind chooses the base note text. Three branches format a single
                ' amount, and the transfer branch also embeds two other columns. This text is kept
                ' in OldJunpump and reused by later rows of the group.
                If Drr1.Item(Decrypt.f(995952)) = clsSetInfo.eKindOfJunpo.현금입금 Then
                    OldJunpump = Decrypt.f(995964) & CDec(Drr1.Item(Decrypt.f(995980))).ToString(Decrypt.f(995992)) & Decrypt.f(996012)
                ElseIf Drr1.Item(Decrypt.f(996018)) = clsSetInfo.eKindOfJunpo.현금출금 Then
                    OldJunpump = Decrypt.f(996030) & CDec(Drr1.Item(Decrypt.f(996048))).ToString(Decrypt.f(996060)) & Decrypt.f(996080)
                ElseIf Drr1.Item(Decrypt.f(996086)) = clsSetInfo.eKindOfJunpo.대체입금 Then
                    OldJunpump = Decrypt.f(996098) & Drr1.Item(Decrypt.f(996114)) & Decrypt.f(996122) & Drr1.Item(Decrypt.f(996130)) & Decrypt.f(996138) & CDec(Drr1.Item(Decrypt.f(996144))).ToString(Decrypt.f(996156)) & Decrypt.f(996176)
                ElseIf Drr1.Item(Decrypt.f(996182)) = clsSetInfo.eKindOfJunpo.지점수금 Then
                    OldJunpump = Decrypt.f(996194) & CDec(Drr1.Item(Decrypt.f(996210))).ToString(Decrypt.f(996222)) & Decrypt.f(996242)
                Else
                    OldJunpump = IIf(Drr1.Item(Decrypt.f(996248)).ToString.Trim = "", "", Drr1.Item(Decrypt.f(996256)).ToString)

                End If

                Drr.Item(Decrypt.f(996264)) = OldJunpump

                Drr.Item(modCommon.SetInfo.SawonTitleName) = Drr1.Item(modCommon.SetInfo.SawonTitleName)

                ' Adds the two amount columns before formatting them. Both must convert to
                ' Decimal.
                Drr.Item(Decrypt.f(996276)) = CDec(Drr1.Item(Decrypt.f(996284)) + Drr1.Item(Decrypt.f(996296))).ToString(Decrypt.f(996306)) & Decrypt.f(996326)
                ' The total is seeded with this first row's amount only when the header kind text
                ' matches one of three fixed values. Otherwise the total keeps zero.
                If Drr.Item(Decrypt.f(996332)) = Decrypt.f(996344) Or Drr.Item(Decrypt.f(996352)) = Decrypt.f(996364) Or Drr.Item(Decrypt.f(996372)) = Decrypt.f(996384) Then
                    SumAmt = Drr1.Item(Decrypt.f(996392)) + Drr1.Item(Decrypt.f(996404))

                End If

            Else
                If True Or RowGubun = Drr1.Item(Decrypt.f(996414)) Then
                    ' These range checks depend on the numeric order of the enum members. Only
                    ' rows inside the ranges add a fragment, carrying an amount, to SumJasan.
                    ' SumJasan grows across the whole group.
                    If (Drr1.Item(Decrypt.f(996422)) >= clsSetInfo.eKindOfJunpo.현금입금 And Drr1.Item(Decrypt.f(996434)) <= clsSetInfo.eKindOfJunpo.대체입금) Or (Drr1.Item(Decrypt.f(996446)) >= clsSetInfo.eKindOfJunpo.협력이동 And Drr1.Item(Decrypt.f(996458)) <= clsSetInfo.eKindOfJunpo.본사이동) Or (Drr1.Item(Decrypt.f(996470)) >= config.xKIND.지수 And Drr1.Item(Decrypt.f(996482)) <= config.xKIND.지급) Then
                        If Drr1.Item(Decrypt.f(996494)) = clsSetInfo.eKindOfJunpo.현금입금 Then
                            QQ5 = Decrypt.f(996506)
                        ElseIf Drr1.Item(Decrypt.f(996522)) = clsSetInfo.eKindOfJunpo.지점수금 Then
                            QQ5 = Decrypt.f(996534)
                        Else
                            QQ5 = Decrypt.f(996550) & Drr1.Item(Decrypt.f(996566)) & Decrypt.f(996574)
                        End If
                        SumJasan += QQ5 & Drr1.Item(Decrypt.f(996580)) & Decrypt.f(996588) & CDec(Drr1.Item(Decrypt.f(996594)) + Drr1.Item(Decrypt.f(996606))).ToString(Decrypt.f(996616)) & Decrypt.f(996636)


                    End If
                    If O_플 Then
                        If SumJasan.Length > JasanLen Then
                            Drr.Item(Decrypt.f(996644)) += Decrypt.f(996656) & SumJasan.Substring(JasanLen).Trim
                            JasanLen = SumJasan.Length
                        End If
                    Else
                        ' Rebuilds the note from the first-row text, a count and every fragment
                        ' gathered so far. Cnt has not yet been incremented, so the count equals
                        ' the number of group rows before this one. On the third row, for example,
                        ' it writes 2.
                        Drr.Item(Decrypt.f(996662)) = OldJunpump & Decrypt.f(996674) & Cnt.ToString & Decrypt.f(996684)
                        Drr.Item(Decrypt.f(996692)) += Decrypt.f(996704) & SumJasan.Trim
                    End If
                    Cnt += 1
                    ' A row whose kind pairs with the header's kind text adds its amount to the
                    ' total. For example, a seeded 1000 plus a row of 400 and 100 gives 1500,
                    ' which is rewritten into the amount column each time.
                    If (Drr.Item(Decrypt.f(996710)) = Decrypt.f(996722) And Drr1.Item(Decrypt.f(996730)) = clsSetInfo.eKindOfJunpo.외상매출) Or (Drr.Item(Decrypt.f(996742)) = Decrypt.f(996754) And Drr1.Item(Decrypt.f(996762)) = clsSetInfo.eKindOfJunpo.현금매출) Or (Drr.Item(Decrypt.f(996774)) = Decrypt.f(996786) And Drr1.Item(Decrypt.f(996794)) = clsSetInfo.eKindOfJunpo.지점외출) Then
                        SumAmt += Drr1.Item(Decrypt.f(996806)) + Drr1.Item(Decrypt.f(996818))
                        Drr.Item(Decrypt.f(996828)) = SumAmt.ToString(Decrypt.f(996836)) & Decrypt.f(996856)
                    ElseIf (Drr.Item(Decrypt.f(996862)) <> Decrypt.f(996874) And Drr1.Item(Decrypt.f(996882)) = clsSetInfo.eKindOfJunpo.지점외출) Then
                        SumAmt += Drr1.Item(Decrypt.f(996894)) + Drr1.Item(Decrypt.f(996906))
                        Drr.Item(Decrypt.f(996916)) = CType(CByte(Drr1.Item(Decrypt.f(996928))), clsSetInfo.eKindOfJunpoShort)
                        Drr.Item(Decrypt.f(996940)) = SumAmt.ToString(Decrypt.f(996948)) & Decrypt.f(996968)
                        Drr.Item(Decrypt.f(996974)) = IIf(Drr1.Item(Decrypt.f(996986)).ToString.Trim = "", "", Drr1.Item(Decrypt.f(996994)).ToString) & Decrypt.f(997002) & (Cnt - 1).ToString & Decrypt.f(997012)
                        Drr.Item(Decrypt.f(997020)) += Decrypt.f(997032) & OldJunpump & Decrypt.f(997038) & SumJasan.Trim
                        O_플 = True
                        JasanLen = SumJasan.Length

                    End If
                End If

            End If
        Next

        ' Adds the last pending row. FlgH is False only if at least one source row was read.
        If FlgH = False Then
            dtHeader.Rows.Add(Drr)
        End If

        Dim SS As DataRow
        Dim Dy As DataRow()

        If dtVat.Rows.Count > 0 Then
            For Each SS In dtVat.Rows
                ' The filter is built from two columns of the VAT row, one of them formatted by
                ' util.DTOC. Only the first matching header row, Dy(0), is marked, and unmatched
                ' VAT rows are ignored.
                Dy = dtHeader.Select(Decrypt.f(997044) & SS.Item(Decrypt.f(997054)).ToString & Decrypt.f(997064) & util.DTOC(SS.Item(Decrypt.f(997090)), False, 0) & Decrypt.f(997104))
                If Dy.Length > 0 Then
                    ' A value of 1 writes one fixed mark text. Any other value writes the second.
                    If SS.Item(Decrypt.f(997110)) = 1 Then
                        Dy(0).Item(Decrypt.f(997122)) = Decrypt.f(997130)
                    Else
                        Dy(0).Item(Decrypt.f(997136)) = Decrypt.f(997144)
                    End If

                End If
            Next
        End If


    End Sub

    ''' <summary>
    ''' Replaces dtHeader with a new table of eleven columns, each created from a type name. The
    ''' column names must match those written in MakeHeader, because DataRow.Item throws on an
    ''' unknown column name.
    ''' </summary>
    Private Sub CreateHeaderTable()
        dtHeader = New DataTable
        Dim Col As New DataColumn
        Col.DataType = System.Type.GetType(Decrypt.f(997150))
        Col.ColumnName = Decrypt.f(997180)
        dtHeader.Columns.Add(Col)
        Col = New DataColumn
        Col.DataType = System.Type.GetType(Decrypt.f(997192))
        Col.ColumnName = Decrypt.f(997222)
        dtHeader.Columns.Add(Col)
        Col = New DataColumn
        Col.DataType = System.Type.GetType(Decrypt.f(997232))
        Col.ColumnName = Decrypt.f(997260)
        dtHeader.Columns.Add(Col)
        Col = New DataColumn
        Col.DataType = System.Type.GetType(Decrypt.f(997268))
        Col.ColumnName = Decrypt.f(997298)
        dtHeader.Columns.Add(Col)
        Col = New DataColumn
        Col.DataType = System.Type.GetType(Decrypt.f(997310))
        Col.ColumnName = Decrypt.f(997340)
        dtHeader.Columns.Add(Col)
        Col = New DataColumn
        Col.DataType = System.Type.GetType(Decrypt.f(997348))
        Col.ColumnName = Decrypt.f(997378)
        dtHeader.Columns.Add(Col)
        Col = New DataColumn
        Col.DataType = System.Type.GetType(Decrypt.f(997390))
        Col.ColumnName = Decrypt.f(997420)
        dtHeader.Columns.Add(Col)
        Col = New DataColumn
        Col.DataType = System.Type.GetType(Decrypt.f(997428))
        Col.ColumnName = Decrypt.f(997458)
        dtHeader.Columns.Add(Col)
        Col = New DataColumn
        Col.DataType = System.Type.GetType(Decrypt.f(997466))
        Col.ColumnName = Decrypt.f(997496)
        dtHeader.Columns.Add(Col)
        Col = New DataColumn
        Col.DataType = System.Type.GetType(Decrypt.f(997504))
        Col.ColumnName = modCommon.SetInfo.SawonTitleName
        dtHeader.Columns.Add(Col)
        Col = New DataColumn
        Col.DataType = System.Type.GetType(Decrypt.f(997534))
        Col.ColumnName = Decrypt.f(997564)
        dtHeader.Columns.Add(Col)


    End Sub

End Class
