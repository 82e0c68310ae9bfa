Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column indices used directly, without a pos lookup, for the customer number, name, phone and
    ''' gurDD cells of each row.
    ''' </summary>
    Private fpcol_pk As Integer
    Private fpcol_custname As Integer
    Private fpcol_tel As Integer
    Private fpcol_gurDD As Integer
    ''' <summary>
    ''' Tint for the number and name cells of a row whose phone matched more than one distinct
    ''' record.
    ''' </summary>
    Private fpcol_color거래처중복 As System.Drawing.Color
    ''' <summary>
    ''' Tint that sql_update유형 gives to most of the cells it locks.
    ''' </summary>
    Private fpcol_color잠금 As System.Drawing.Color
    ''' <summary>
    ''' Ck거래처중복 only ever sets this to True, once any row finds duplicates.
    ''' </summary>
    Private chk예외거래처중복 As Boolean
    ''' <summary>
    ''' Count of rows that Ck거래처중복 has filled with a customer.
    ''' </summary>
    Private cntList As Integer


    ''' <summary>
    ''' Looks up the phone text of curRow and fills the row only when the row's gurarr cell accepts
    ''' the first record found. With no record at all, it unchecks the row's chk cell, but only when
    ''' multi-select is on.
    ''' </summary>
    Private Sub Ck거래처중복(ByVal curRow As Integer)

        Dim strSQL As String
        Dim bCustPK As Integer
        Dim bCustName As String
        Dim bOrderybxnCols As Integer
        Dim selCustPK As Integer
        Dim selCustName As String

        Dim KWHERE As String = ""

        ' When config.x사원고정 is non-zero, every branch of the union is limited to dc01 equal to
        ' that value; zero means no limit.
        If config.x사원고정 <> 0 Then
            KWHERE = " and dc01 = " & CStr(config.x사원고정) & vbCrLf
        End If


        Dim da As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter

        Dim cn As New System.Data.OleDb.OleDbConnection(config.ConnStr)

        Dim strTel As String

        strSQL = "select  bk01, bk02, bk050, bk09 from SATIFY_DR" & vbCrLf
        ' The phone is trimmed, so stray spaces around it do not stop an exact match on bk04, br04
        ' or bs04.
        strTel = fpS.Cells(curRow, fp유틸.pos("tel", True, True)).Text.Trim()
        strSQL = strSQL & " where  bk04 = ?" & vbCrLf
        strSQL = strSQL & KWHERE & vbCrLf
        ' UNION drops identical rows, so the count below counts distinct records. The result
        ' columns take the names of the first SELECT, which is why BK01, BK02 and BK050 are read
        ' even for rows from the other tables.
        strSQL = strSQL & " union " & vbCrLf
        strSQL = strSQL & " select  br01, br02, br050, br09 from FRIDAY_DR" & vbCrLf
        strSQL = strSQL & " where  br04 = ?" & vbCrLf
        strSQL = strSQL & KWHERE & vbCrLf
        strSQL = strSQL & " union " & vbCrLf
        strSQL = strSQL & " select  bs01, bs02, bs050, bs09 from SOAP_DR" & vbCrLf
        strSQL = strSQL & " where  bs04 = ?" & vbCrLf
        strSQL = strSQL & KWHERE & vbCrLf

        da = New System.Data.OleDb.OleDbDataAdapter(strSQL, cn)
        ' OleDb binds ? placeholders by position, so the same phone is added once for each of the
        ' three WHERE clauses, in order.
        da.SelectCommand.Parameters.AddWithValue("?", strTel)
        da.SelectCommand.Parameters.AddWithValue("?", strTel)
        da.SelectCommand.Parameters.AddWithValue("?", strTel)

        Dim dbx As System.Data.OleDb.OleDbCommandBuilder = New System.Data.OleDb.OleDbCommandBuilder(da)
        Dim ds As New DataTable

        da.Fill(ds)

        If ds.DefaultView.Count > 0 Then

            ' Two or more distinct records for one phone mark the row as a duplicate: its number
            ' and name are tinted and the legend button and label are shown, though the first
            ' record is still used.
            If ds.DefaultView.Count > 1 Then
                chk예외거래처중복 = True
                fpS.Cells(curRow, fpcol_pk).BackColor = fpcol_color거래처중복
                fpS.Cells(curRow, fpcol_custname).BackColor = fpcol_color거래처중복
                lbColor거래처중복.Visible = True
                lb거래처중복.Visible = True
            End If

            ' Only the first row of the result supplies the customer number, name and BK050 value.
            With ds.DefaultView(0)
                bCustPK = CInt(util.NullToStr(.Item("BK01")))
                bCustName = util.NullToStr(.Item("BK02"))
                bOrderybxnCols = CInt(util.NullToNum(.Item("BK050")))
            End With

            ' The gurarr cell's text decides whether the found customer is taken. GUR_AAA and
            ' GUR_EEE always take it, GUR_CCC only when BK050 is 10, and GUR_DDD only for 11 to
            ' 14; any other text leaves selCustPK at 0.
            If fpS.Cells(curRow, fp유틸.pos("gurarr", True, True)).Text = "GUR_AAA" Then

                ' For GUR_AAA the type code comes from the row's amounts: AR12 above zero gives
                ' 16, otherwise AR14 above zero gives 126, otherwise BK050 stays. AR12 is tested
                ' first, so a row with AR12 = 5 and AR14 = 3 gets 16.
                If util.drVAL(fpS.Cells(curRow, fp유틸.pos("AR12", True, True)).Text, True) > 0 Then
                    bOrderybxnCols = 16
                ElseIf util.drVAL(fpS.Cells(curRow, fp유틸.pos("AR14", True, True)).Text, True) > 0 Then
                    bOrderybxnCols = 126
                End If

                selCustPK = bCustPK
                selCustName = bCustName

            ElseIf fpS.Cells(curRow, fp유틸.pos("gurarr", True, True)).Text = "GUR_CCC" Then
                If bOrderybxnCols = 10 Then
                    selCustPK = bCustPK
                    selCustName = bCustName
                End If
            ElseIf fpS.Cells(curRow, fp유틸.pos("gurarr", True, True)).Text = "GUR_DDD" Then
                If bOrderybxnCols = 11 _
                    Or bOrderybxnCols = 12 _
                    Or bOrderybxnCols = 13 _
                    Or bOrderybxnCols = 14 Then

                    selCustPK = bCustPK
                    selCustName = bCustName
                End If
            ElseIf fpS.Cells(curRow, fp유틸.pos("gurarr", True, True)).Text = "GUR_EEE" Then
                selCustPK = bCustPK
                selCustName = bCustName
            End If

            ' A PK of 0 skips filling the row, whether no type case accepted the record or the
            ' record itself holds 0.
            If selCustPK <> 0 Then

                cntList = cntList + 1
                fpS.Cells(curRow, fpcol_pk).Text = CStr(selCustPK)
                fpS.Cells(curRow, fpcol_custname).Text = selCustName
                ' The gurarr cell is overwritten with the numeric code, e.g. "GUR_CCC" becomes
                ' "10", and its name comes from config.GURARR for that code. A second pass over
                ' the same row therefore matches none of the GUR_ cases.
                fpS.Cells(curRow, fp유틸.pos("gurarr", True, True)).Text = CStr(bOrderybxnCols)
                fpS.Cells(curRow, fp유틸.pos("gurarr_name", True, True)).Text = config.GURARR(bOrderybxnCols)
                fpS.Cells(curRow, fp유틸.pos("chk", True, True)).Value = True

                ' Set거래처선택 is called only after the row's cells are filled, with the chosen number
                ' and the row.
                Set거래처선택(selCustPK, curRow)

            End If

        Else

            If chk다중선택.Checked = True Then
                fpS.Cells(curRow, fp유틸.pos("chk", True, True)).Value = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes the code for lngType into gurarr_name, then sets which cells of lngROW can be edited
    ''' and places the active cell. For lngType outside 0 to 4, strType stays Nothing: the name cell
    ''' gets Nothing and no case below changes the row.
    ''' </summary>
    Private Sub sql_update유형(ByVal strTemp As String, ByVal lngType As Integer, ByVal lngROW As Integer)

        Dim strType As String

        Select Case lngType
            Case 0
                strType = "MKT"
            Case 1
                strType = "SYS"
            Case 2
                strType = "BEA"
            Case 3
                strType = "HOM"
            Case 4
                strType = "KBS"
        End Select

        fpS.Cells(lngROW, fp유틸.pos("gurarr_name", True, True)).Value = strType

        ' lngColor goes to cells shown in their normal colour, including some locked ones such as
        ' the number cell under SYS and KBS; fpcol_color잠금 marks the other locked cells.
        Dim lngColor As System.Drawing.Color

        Select Case strType
            ' SYS leaves name and phone editable and locks number, gurDD and gurarr_table;
            ' gurarr_name is locked only when AR12 is above zero.
            Case "SYS"

                fpS.Cells(lngROW, fpcol_pk).BackColor = lngColor
                fpS.Cells(lngROW, fpcol_pk).Locked = True
                fpS.Cells(lngROW, fpcol_custname).BackColor = lngColor
                fpS.Cells(lngROW, fpcol_custname).Locked = False
                fpS.Cells(lngROW, fpcol_tel).BackColor = lngColor
                fpS.Cells(lngROW, fpcol_tel).Locked = False
                fpS.Cells(lngROW, fpcol_gurDD).BackColor = lngColor
                fpS.Cells(lngROW, fpcol_gurDD).Locked = True
                fpS.Cells(lngROW, fp유틸.pos("gurarr_table", True, True)).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fp유틸.pos("gurarr_table", True, True)).Locked = True

                If util.drVAL(fpS.Cells(lngROW, fp유틸.pos("AR12", True, True)).Text, True) > 0 Then
                    fpS.Cells(lngROW, fp유틸.pos("gurarr_name", True, True)).BackColor = fpcol_color잠금
                    fpS.Cells(lngROW, fp유틸.pos("gurarr_name", True, True)).Locked = True
                Else
                    fpS.Cells(lngROW, fp유틸.pos("gurarr_name", True, True)).BackColor = lngColor
                    fpS.Cells(lngROW, fp유틸.pos("gurarr_name", True, True)).Locked = False
                End If

                ' Focus and a one-cell selection go to the number cell.
                fpS.SetActiveCell(lngROW, fpcol_pk)
                fpS.AddSelection(lngROW, fpcol_pk, 1, 1)

            ' KBS locks number, name, phone, gurDD and gurarr_table; gurarr_name stays editable
            ' unless AR14 is above zero.
            Case "KBS"

                fpS.Cells(lngROW, fpcol_pk).BackColor = lngColor
                fpS.Cells(lngROW, fpcol_pk).Locked = True
                fpS.Cells(lngROW, fpcol_custname).BackColor = lngColor
                fpS.Cells(lngROW, fpcol_custname).Locked = True
                fpS.Cells(lngROW, fpcol_tel).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fpcol_gurDD).Locked = True
                fpS.Cells(lngROW, fpcol_gurDD).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fpcol_tel).Locked = True
                fpS.Cells(lngROW, fp유틸.pos("gurarr_table", True, True)).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fp유틸.pos("gurarr_table", True, True)).Locked = True


                If util.drVAL(fpS.Cells(lngROW, fp유틸.pos("AR14", True, True)).Text, True) > 0 Then
                    fpS.Cells(lngROW, fp유틸.pos("gurarr_name", True, True)).BackColor = fpcol_color잠금
                    fpS.Cells(lngROW, fp유틸.pos("gurarr_name", True, True)).Locked = True
                Else
                    fpS.Cells(lngROW, fp유틸.pos("gurarr_name", True, True)).BackColor = lngColor
                    fpS.Cells(lngROW, fp유틸.pos("gurarr_name", True, True)).Locked = False
                End If

                fpS.SetActiveCell(lngROW, fpcol_pk)
                fpS.AddSelection(lngROW, fpcol_pk, 1, 1)
            ' BEA locks the main cells and forces the type code to 10, with its name from
            ' config.GURARR, whatever the row held before.
            Case "BEA"

                fpS.Cells(lngROW, fpcol_pk).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fpcol_pk).Locked = True
                fpS.Cells(lngROW, fpcol_custname).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fpcol_custname).Locked = True
                fpS.Cells(lngROW, fpcol_tel).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fpcol_tel).Locked = True
                fpS.Cells(lngROW, fpcol_gurDD).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fpcol_gurDD).Locked = True
                fpS.Cells(lngROW, fp유틸.pos("gurarr_table", True, True)).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fp유틸.pos("gurarr_table", True, True)).Locked = True
                fpS.Cells(lngROW, fp유틸.pos("gurarr_name", True, True)).Text = config.GURARR(10)
                fpS.Cells(lngROW, fp유틸.pos("gurarr", True, True)).Text = CStr(10)

                ' With AR18 above zero, focus goes to GURARR_bank if it is editable, otherwise to
                ' gurDD_next; without it, focus goes to 입금자. This case does not set GURARR_bank's
                ' lock, so that cell keeps whatever state it already had.
                If util.drVAL(fpS.Cells(lngROW, fp유틸.pos("AR18", True, True)).Text, True) > 0 Then

                    If Not fpS.Cells(lngROW, fp유틸.pos("GURARR_bank", True, True)).Locked Then
                        fpS.SetActiveCell(lngROW, fp유틸.pos("GURARR_bank", True, True))
                        fpS.AddSelection(lngROW, fp유틸.pos("GURARR_bank", True, True), 1, 1)
                    Else
                        fpS.SetActiveCell(lngROW, fp유틸.pos("gurDD_next", True, True))
                        fpS.AddSelection(lngROW, fp유틸.pos("gurDD_next", True, True), 1, 1)
                    End If

                Else

                    fpS.SetActiveCell(lngROW, fp유틸.pos("입금자", True, True))
                    fpS.AddSelection(lngROW, fp유틸.pos("입금자", True, True), 1, 1)

                End If


            ' HOM locks number, name, phone and gurDD, opens gurarr_table and GURARR_bank, and
            ' starts editing at gurarr_table.
            Case "HOM"

                fpS.Cells(lngROW, fpcol_pk).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fpcol_pk).Locked = True
                fpS.Cells(lngROW, fpcol_custname).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fpcol_custname).Locked = True
                fpS.Cells(lngROW, fpcol_tel).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fpcol_tel).Locked = True
                fpS.Cells(lngROW, fpcol_gurDD).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fpcol_gurDD).Locked = True
                fpS.Cells(lngROW, fp유틸.pos("gurarr_table", True, True)).BackColor = lngColor
                fpS.Cells(lngROW, fp유틸.pos("gurarr_table", True, True)).Locked = False
                fpS.Cells(lngROW, fp유틸.pos("GURARR_bank", True, True)).BackColor = lngColor
                fpS.Cells(lngROW, fp유틸.pos("GURARR_bank", True, True)).Locked = False


                fpS.SetActiveCell(lngROW, fp유틸.pos("gurarr_table", True, True))
                fpS.AddSelection(lngROW, fp유틸.pos("gurarr_table", True, True), 1, 1)


            ' MKT opens number, name, gurarr_table and gurarr_name for editing and locks phone and
            ' gurDD.
            Case "MKT"

                fpS.Cells(lngROW, fpcol_pk).BackColor = lngColor
                fpS.Cells(lngROW, fpcol_pk).Locked = False
                fpS.Cells(lngROW, fpcol_custname).BackColor = lngColor
                fpS.Cells(lngROW, fpcol_custname).Locked = False

                fpS.Cells(lngROW, fpcol_tel).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fpcol_tel).Locked = True
                fpS.Cells(lngROW, fpcol_gurDD).BackColor = fpcol_color잠금
                fpS.Cells(lngROW, fpcol_gurDD).Locked = True
                fpS.Cells(lngROW, fp유틸.pos("gurarr_table", True, True)).BackColor = lngColor
                fpS.Cells(lngROW, fp유틸.pos("gurarr_table", True, True)).Locked = False
                fpS.Cells(lngROW, fp유틸.pos("gurarr_name", True, True)).BackColor = lngColor
                fpS.Cells(lngROW, fp유틸.pos("gurarr_name", True, True)).Locked = False

                fpS.SetActiveCell(lngROW, fpcol_pk)
                fpS.AddSelection(lngROW, fpcol_pk, 1, 1)

        End Select

    End Sub

End Class
