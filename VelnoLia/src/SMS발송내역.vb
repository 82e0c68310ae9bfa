Imports System.Windows.Forms
Imports System.Data.OleDb
''' <summary>
''' Every view change ends in F입력값변경: the date pickers only recolour the query button, while the
''' buttons and check boxes set state and then call it. bt예약취소_Click also reloads through it after
''' its deletes, so the grid and the nine totals always come from one fresh query pass.
''' </summary>
Public Class SMS발송내역
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the caller before a query runs. Single quotes are doubled and the value is pasted
    ''' into the SMS and LMS filters, so it limits every row shown and every row that can be
    ''' cancelled.
    ''' </summary>
    Public p아이디 As String = ""
    Public p창크기 As String = ""

    ''' <summary>
    ''' Nine counters in three groups. Group 1 counts rows whose kind field matches one value, group
    ''' 2 counts other rows with a zero type, and group 3 counts the rest. 전송 counts rows, 실패 counts
    ''' rows whose status matches, and 과금 adds 1, 3 or 8 per such row. F입력값변경 resets them on each
    ''' load. For example, two matching group-2 rows and one matching group-3 row give 과금2 = 6, 과금3
    ''' = 8 and a total of 14.
    ''' </summary>
    Dim gi합계전송1 As Integer
    Dim gi합계전송2 As Integer
    Dim gi합계전송3 As Integer
    Dim gi합계실패1 As Integer
    Dim gi합계실패2 As Integer
    Dim gi합계실패3 As Integer
    Dim gi합계과금1 As Integer
    Dim gi합계과금2 As Integer
    Dim gi합계과금3 As Integer

    ''' <summary>
    ''' Created in Load. Every column is found by field name through fp.pos, so columns can be
    ''' reordered in spFIELD without touching the cell code.
    ''' </summary>
    Dim fp As fp유틸

    ''' <summary>
    ''' Holds the print form from the most recent bt인쇄 click. Each click replaces it.
    ''' </summary>
    Dim frm As frmPRINT

    '''변경람후 체크위한
    Dim cfg창크기 As String = ""

    ''' <summary>
    ''' Config key for the stored size and position string. FormClosing writes it and Load reads it.
    ''' </summary>
    Dim cfg창크기키 As String = "5SMS발송내역"
    ''' <summary>
    ''' Layout used when no value is stored or the stored value is blank.
    ''' </summary>
    Dim cfg창크기디폴트 As String = "{3205042}{3205062}{3205082}{3205090}{3205102}{3205114}{3205126}{3205138}{3205150}{3205162}{3205172}{3205180}{3205190}{3205208}{3205226}{3205244}{3205262}{3205280}{3205298}{3205314}{3205322}{3205330}{3205350}"

    ''' <summary>
    ''' Builds an 18-character string in the order height (4), width (4), top (5), left (5). Load
    ''' slices it at 1, 5, 9 and 14, so field widths and order must stay in step with that slicing.
    ''' </summary>
    Private Sub SMS발송내역_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim s As String = ""
        s = ""
        s = s & util.drSTR(Me.Height, 4)
        s = s & util.drSTR(Me.Width, 4)
        s = s & util.drSTR(Me.Top, 5)
        s = s & util.drSTR(Me.Left, 5)

        ' Writes only when the layout differs from what Load read, so config is not rewritten on
        ' every close.
        If cfg창크기 <> s Then
            util.cfg(cfg창크기키, s)
        End If

    End Sub


    Private Sub SMS발송내역_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both pickers share one lower bound parsed by util.CTOD. bt전체 later sets dt1 from a
        ' literal, and that literal must not fall below this bound.
        dt1.MinDate = util.CTOD("{3205466}")
        dt2.MinDate = util.CTOD("{3205486}")

        ' Allows choosing up to one month past the server clock, not the local clock, which
        ' matches the one-month window used in reservation-only mode.
        dt1.MaxDate = config.x서버시계.AddMonths(1)
        dt2.MaxDate = config.x서버시계.AddMonths(1)

        dt1.Value = config.x서버시계
        dt2.Value = config.x서버시계

        fp = New fp유틸(FpCust)

        ' Twenty-one field definitions, each with two blank extra entries. fp.fp정의 builds the
        ' sheet's columns from them, and fp.pos later looks those names up.
        fp.spFIELD = New String(,) {{"{3205506}", "", ""}, {"{3205514}", "", ""}, {"{3205526}", "", ""}, _
                                    {"{3205538}", "", ""}, {"{3205550}", "", ""}, {"{3205562}", "", ""}, _
                                    {"{3205574}", "", ""}, {"{3205586}", "", ""}, {"{3205596}", "", ""}, _
                                    {"{3205604}", "", ""}, {"{3205614}", "", ""}, {"{3205632}", "", ""}, _
                                    {"{3205650}", "", ""}, {"{3205668}", "", ""}, {"{3205686}", "", ""}, _
                                    {"{3205704}", "", ""}, {"{3205722}", "", ""}, {"{3205738}", "", ""}, _
                                    {"{3205746}", "", ""}, {"{3205754}", "", ""}, {"{3205774}", "", ""}}
        fp.spEXTEND = New String(,) {}
        fp.fp정의(False, True)

        ' Tick box for choosing rows. This column is unlocked, while Protect plus
        ' DefaultStyle.Locked leave every other cell read-only, so ticking is the only edit a user
        ' can make.
        Dim cb체크 As New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        cb체크.ThreeState = False
        cb체크.TextTrue = "{3205790}"
        cb체크.TextFalse = ""
        Me.FpCust_S.Columns(fp.pos("{3205798}", True, True)).CellType = cb체크
        Me.FpCust_S.Columns(fp.pos("{3205806}", True, True)).Locked = False

        Me.FpCust_S.Columns(fp.pos("{3205814}", True, True)).Visible = False
        ' Hides the whole span of columns between the two named fields, inclusive.
        Me.FpCust_S.Columns(fp.pos("{3205822}", True, True), fp.pos("{3205840}", True, True)).Visible = False

        Me.FpCust_S.Columns(fp.pos("{3205848}", True, True)).Visible = False
        Me.FpCust_S.Columns(fp.pos("{3205866}", True, True)).Visible = False

        Dim i As Integer
        ' Starts at 1, so column 0 gets no auto sort.
        For i = 1 To Me.FpCust_S.Columns.Count - 1
            Me.FpCust_S.Columns(i).AllowAutoSort = True
        Next

        Me.FpCust.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpCust.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpCust.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        Me.FpCust_S.Rows.Default.Resizable = False

        Me.FpCust_S.Protect = True
        Me.FpCust_S.OperationMode = FarPoint.Win.Spread.OperationMode.Normal

        '' 테두라 가 사라짐... 그러나 그래도 넣어준다...
        Me.FpCust_S.DefaultStyle.Locked = True

        ' Selecting one whole row at a time.
        Me.FpCust_S.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.FpCust_S.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row


        Me.cfg창크기 = util.cfgRead(Me.cfg창크기키, Me.cfg창크기디폴트, "")
        If Me.cfg창크기.Trim = "" Then Me.cfg창크기 = Me.cfg창크기디폴트
        ' Passes top (chars 9-13), left (14-18), width (5-8) and height (1-4) from the string that
        ' FormClosing wrote.
        MainUt.F폼조정_독립(Me, util.drVAL(util.SUBS(Me.cfg창크기, 9, 5), True), util.drVAL(util.SUBS(Me.cfg창크기, 14, 5), True), util.drVAL(util.SUBS(Me.cfg창크기, 5, 4), True), util.drVAL(util.SUBS(Me.cfg창크기, 1, 4), True), False)

    End Sub


    ''' <summary>
    ''' Loads the list. It gathers month table names from both databases, then queries each month
    ''' table between dt1 and dt2, plus one fixed table, first for SMS and then for LMS. All results
    ''' go into one DataTable, so each query must return the same columns. The rows are sorted,
    ''' written to the grid and counted, and then the summary rows are appended. b조회 only changes
    ''' the unused sql value below.
    ''' </summary>
    Private Sub F입력값변경(ByVal b조회 As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim dotSMS As Data.OleDb.OleDbDataAdapter
        Dim s콘적 As String
        Dim s접수년월일, sql As String

        Dim dtSMS As Data.DataTable
        Dim d1, d2 As DateTime
        Dim i As Integer
        Dim conSMS As OleDbConnection
        Dim s테이블 As String

        Dim ctLMS As OleDbConnection

        Dim sqlSMS, sqlLMS, tblLMS As String
        Dim s아이디 As String

        conSMS = New OleDbConnection(Global.VelnoLia.config.SMSConnStr)

        conSMS.Open()
        ctLMS = New OleDbConnection(Global.VelnoLia.config.LMSConnStr)

        ctLMS.Open()
        '월테이블 목록 취합
        Dim al월테이블 As New ArrayList
        Try
            With conSMS
                Dim dt월테이블 As DataTable
                ' The fourth OleDb Tables restriction is the table type. ItemArray(2) is the
                ' TABLE_NAME column of the schema rowset.
                dt월테이블 = .GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "{3205854}"})
                For i = 0 To dt월테이블.Rows.Count - 1
                    al월테이블.Add(CallByName(dt월테이블.Rows(i).ItemArray(2), "{3205474}", CallType.Get))
                Next
                d2 = config.x서버시계
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "{3205872}")
            ' Leaves before any query runs if the schema cannot be read.
            conSMS.Close()
            ctLMS.Close()
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End Try
        Try
            With ctLMS
                Dim dt월테이블 As DataTable
                dt월테이블 = .GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "{3205906}"})
                For i = 0 To dt월테이블.Rows.Count - 1
                    al월테이블.Add(CallByName(dt월테이블.Rows(i).ItemArray(2), "{3205540}", CallType.Get))
                Next
                d2 = config.x서버시계
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "{3205926}")
            conSMS.Close()
            ctLMS.Close()
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End Try

        sql = util.NullToStr(config.pSMS테이블.Rows(0).Item("{3205960}"))
        If b조회 = True Then sql = util.DTOC4(dt1.Value, False)
        If util.NullToStr(config.pSMS테이블.Rows(0).Item("{3205974}")) > sql Then
            sql = util.NullToStr(config.pSMS테이블.Rows(0).Item("{3205988}"))
        End If

        ' The pickers' values become the bounds. In reservation-only mode, the end bound is
        ' replaced with one month after the local clock, so the pickers' end date is ignored.
        s접수년월일 = util.DTOC4(dt1.Value, False)
        s콘적 = util.DTOC4(dt2.Value, False)
        If ck예약건만보기.Checked = True Then s콘적 = util.DTOC4(Now.AddMonths(1), False)
        dtSMS = New DataTable

        ' Doubling single quotes lets the id sit inside a quoted SQL literal.
        s아이디 = Replace(p아이디, "'", "''")
        sqlSMS = "{3206002}" & s아이디 & "{3206024}" & s접수년월일 & "{3206122}" & s콘적 & "{3206220}"
        If ck유효건만보기.Checked = True Then
            sqlSMS = sqlSMS & "{3206226}"
        End If
        If ck예약건만보기.Checked = True Then
            sqlSMS = sqlSMS & "{3206272}"
        End If

        sqlLMS = "{3206330}"
        d1 = dt1.Value
        ' Compares the first seven characters of util.DTOC4 for the current month and dt2, so
        ' every month the range touches is visited once. d1 moves by AddMonths, which clamps the
        ' day, so a start on day 31 still steps through each month.
        While util.drLEFT(util.DTOC4(d1, False), 7) <= util.drLEFT(util.DTOC4(dt2.Value, False), 7)
            ' The month part is padded to two digits, so month 3 becomes that year followed by 03.
            s테이블 = "{3206664}" & d1.Year & util.STRZERO(d1.Month, 2)
            If al월테이블.IndexOf(s테이블) > -1 Then
                tblLMS = "{3206682}" & sqlLMS & "{3206700}" & s테이블 & "{3206716}" & sqlSMS

                ' Fill appends to dtSMS. A failing month shows its error and the loop goes on with
                ' the next month.
                dotSMS = New Data.OleDb.OleDbDataAdapter(tblLMS, conSMS)
                Try
                    dotSMS.Fill(dtSMS)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "{3206734}")
                    Me.Cursor = Cursors.Arrow
                End Try
            End If
            d1 = d1.AddMonths(1)

        End While
        ' After the month tables, one more query against a fixed table adds its rows to the same
        ' DataTable.
        tblLMS = "{3206770}" & sqlLMS & "{3206788}" & sqlSMS
        dotSMS = New Data.OleDb.OleDbDataAdapter(tblLMS, conSMS)
        Try
            dotSMS.Fill(dtSMS)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "{3206810}")
            Me.Cursor = Cursors.Arrow
        End Try

        ' Same pattern for LMS, with its own fragments and table prefix, run on ctLMS.
        sqlSMS = "{3206826}" & s아이디 & "{3206838}" & s접수년월일 & "{3206926}" & s콘적 & "{3207022}"
        If ck유효건만보기.Checked = True Then
            sqlSMS = sqlSMS & "{3207028}"
        End If
        If ck예약건만보기.Checked = True Then
            sqlSMS = sqlSMS & "{3207064}"
        End If

        sqlLMS = "{3207120}"
        d1 = dt1.Value
        While util.drLEFT(util.DTOC4(d1, False), 7) <= util.drLEFT(util.DTOC4(dt2.Value, False), 7)
            s테이블 = "{3207580}" & d1.Year & util.STRZERO(d1.Month, 2)
            If al월테이블.IndexOf(s테이블) > -1 Then
                tblLMS = "{3207608}" & sqlLMS & "{3207626}" & s테이블 & "{3207642}" & sqlSMS

                dotSMS = New Data.OleDb.OleDbDataAdapter(tblLMS, ctLMS)
                Try
                    dotSMS.Fill(dtSMS)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "{3207660}")
                    Me.Cursor = Cursors.Arrow
                End Try
            End If
            d1 = d1.AddMonths(1)

        End While
        tblLMS = "{3207678}" & sqlLMS & "{3207696}" & sqlSMS
        dotSMS = New Data.OleDb.OleDbDataAdapter(tblLMS, ctLMS)
        Try
            dotSMS.Fill(dtSMS)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "{3207740}")
            Me.Cursor = Cursors.Arrow
        End Try


        ' The grid work below uses only the in-memory table.
        conSMS.Close()
        ctLMS.Close()

        ' The loop reads DefaultView, not Rows, so the grid follows this sort order.
        dtSMS.DefaultView.Sort = "{3207756}"
        ' Dropping to zero first clears the previous query's rows before resizing.
        Me.FpCust_S.RowCount = 0
        Me.FpCust_S.RowCount = dtSMS.Rows.Count

        gi합계전송1 = 0
        gi합계전송2 = 0
        gi합계전송3 = 0
        gi합계실패1 = 0
        gi합계실패2 = 0
        gi합계실패3 = 0
        gi합계과금1 = 0
        gi합계과금2 = 0
        gi합계과금3 = 0

        Dim dr As System.Data.DataRowView
        Dim s타입 As String
        Dim s실패 As String

        For i = 0 To dtSMS.DefaultView.Count - 1
            dr = dtSMS.DefaultView(i)
            ' Each of these three fields is formatted only when it is non-null and non-empty.
            ' Otherwise the cell is blank.
            If util.NullToStr(dr.Item("{3207792}")) = "" Then
                Me.FpCust_S.Cells(i, fp.pos("{3207818}", True, True)).Text = ""
            Else
                Me.FpCust_S.Cells(i, fp.pos("{3207830}", True, True)).Text = Format(dr.Item("{3207842}"), "{3207868}")
            End If
            If util.NullToStr(dr.Item("{3207910}")) = "" Then
                Me.FpCust_S.Cells(i, fp.pos("{3207936}", True, True)).Text = ""
            Else
                Me.FpCust_S.Cells(i, fp.pos("{3207948}", True, True)).Text = Format(dr.Item("{3207960}"), "{3207986}")
            End If
            If util.NullToStr(dr.Item("{3208028}")) = "" Then
                Me.FpCust_S.Cells(i, fp.pos("{3208054}", True, True)).Text = ""
            Else
                Me.FpCust_S.Cells(i, fp.pos("{3208066}", True, True)).Text = Format(dr.Item("{3208078}"), "{3208104}")
            End If
            Me.FpCust_S.Cells(i, fp.pos("{3208146}", True, True)).Text = util.NullToStr(dr.Item("{3208158}"))
            Me.FpCust_S.Cells(i, fp.pos("{3208170}", True, True)).Text = util.NullToStr(dr.Item("{3208182}"))
            Me.FpCust_S.Cells(i, fp.pos("{3208202}", True, True)).Text = util.NullToStr(dr.Item("{3208214}"))
            Me.FpCust_S.Cells(i, fp.pos("{3208240}", True, True)).Text = util.NullToStr(dr.Item("{3208250}"))
            Me.FpCust_S.Cells(i, fp.pos("{3208266}", True, True)).Text = util.NullToStr(dr.Item("{3208274}"))
            Me.FpCust_S.Cells(i, fp.pos("{3208282}", True, True)).Text = util.NullToStr(dr.Item("{3208298}"))
            Me.FpCust_S.Cells(i, fp.pos("{3208314}", True, True)).Text = CStr(util.NullToNum(dr.Item("{3208334}")))

            ' Chooses the row's group. In each group, only rows whose status matches add to 실패 and
            ' 과금. For example, five group-1 rows with two matching give 전송1 = 5, 실패1 = 2 and 과금1 =
            ' 2.
            If dr.Item("{3208354}") = "{3208362}" Then
                gi합계전송1 = gi합계전송1 + 1
                If util.NullToStr(dr.Item("{3208372}")) = "{3208398}" Then
                    gi합계실패1 = gi합계실패1 + 1
                    gi합계과금1 = gi합계과금1 + 1
                End If

                s타입 = util.NullToStr(dr.Item("{3208406}"))
                If s타입 = "{3208432}" Then
                    Me.FpCust_S.Cells(i, fp.pos("{3208438}", True, True)).Text = "{3208446}"
                ElseIf s타입 = "{3208454}" Then
                    Me.FpCust_S.Cells(i, fp.pos("{3208460}", True, True)).Text = "{3208468}"
                Else
                    Me.FpCust_S.Cells(i, fp.pos("{3208476}", True, True)).Text = "{3208484}"
                End If
                ' The SMS code goes through CInt before lookup. The LMS branch passes its code as
                ' text to LMS오류메시지.
                Me.FpCust_S.Cells(i, fp.pos("{3208492}", True, True)).Text = MainUt.SMS오류메시지(CInt(util.NullToStr(dr.Item("{3208502}"))))
            Else
                ' In the second branch, a zero type puts the row in group 2 (3 per matching row)
                ' and any other type in group 3 (8 per matching row). bt예약취소 uses the same 3 and 8
                ' weights when it counts cancellations.
                If dr.Item("{3208528}") = 0 Then
                    gi합계전송2 = gi합계전송2 + 1
                    If util.NullToStr(dr.Item("{3208548}")) = "{3208574}" Then
                        gi합계실패2 = gi합계실패2 + 1
                        gi합계과금2 = gi합계과금2 + 3
                    End If
                Else
                    gi합계전송3 = gi합계전송3 + 1
                    If util.NullToStr(dr.Item("{3208586}")) = "{3208612}" Then
                        gi합계실패3 = gi합계실패3 + 1
                        gi합계과금3 = gi합계과금3 + 8
                    End If
                End If

                s실패 = util.NullToStr(dr.Item("{3208624}"))
                If s실패 = "{3208650}" Then
                    Me.FpCust_S.Cells(i, fp.pos("{3208656}", True, True)).Text = "{3208664}"
                ElseIf s실패 = "{3208676}" Then
                    Me.FpCust_S.Cells(i, fp.pos("{3208682}", True, True)).Text = "{3208690}"
                ElseIf s실패 = "{3208332}" Then
                    Me.FpCust_S.Cells(i, fp.pos("{3208338}", True, True)).Text = "{3208346}"
                Else
                    Me.FpCust_S.Cells(i, fp.pos("{3208698}", True, True)).Text = "{3208706}"
                End If
                Me.FpCust_S.Cells(i, fp.pos("{3208724}", True, True)).Text = MainUt.LMS오류메시지(util.NullToStr(dr.Item("{3208734}")))
            End If
            ' Any row whose status text differs from the fixed value is shown in red.
            Dim S0 As String = Me.FpCust_S.Cells(i, fp.pos("{3208760}", True, True)).Text
            If S0 <> "{3208770}" Then
                Me.FpCust_S.Rows(i).ForeColor = Color.Red
            End If
            dr = Nothing
        Next

        ' Summary rows follow the data rows. There is one label row, one row per group and a total
        ' row. These rows have no receipt number, which is why bt예약취소 skips rows with a blank
        ' number.
        Me.FpCust_S.RowCount += 1
        i = Me.FpCust_S.RowCount - 1
        If ck예약건만보기.Checked = True Then
            Me.FpCust_S.Cells(i, fp.pos("{3208782}", True, True)).Text = "{3208794}"

        Else
            Me.FpCust_S.Cells(i, fp.pos("{3208806}", True, True)).Text = "{3208818}"
            Me.FpCust_S.Cells(i, fp.pos("{3208830}", True, True)).Text = "{3208842}"
            Me.FpCust_S.Cells(i, fp.pos("{3208854}", True, True)).Text = "{3208866}"
        End If

        Me.FpCust_S.RowCount += 1
        i = Me.FpCust_S.RowCount - 1
        Me.FpCust_S.Cells(i, fp.pos("{3208878}", True, True)).Text = "{3208890}"
        Me.FpCust_S.Cells(i, fp.pos("{3208900}", True, True)).Text = util.TRA(gi합계전송1, "{3208912}", "{3208938}", -1, -1)
        ' In reservation-only mode only send counts are shown. The failure and charge cells stay
        ' blank.
        If ck예약건만보기.Checked = False Then

            Me.FpCust_S.Cells(i, fp.pos("{3208944}", True, True)).Text = util.TRA(gi합계실패1, "{3208956}", "{3208982}", -1, -1)
            Me.FpCust_S.Cells(i, fp.pos("{3208988}", True, True)).Text = util.TRA(gi합계과금1, "{3209000}", "{3209026}", -1, -1)
        End If

        Me.FpCust_S.RowCount += 1
        i = Me.FpCust_S.RowCount - 1
        Me.FpCust_S.Cells(i, fp.pos("{3209032}", True, True)).Text = "{3209044}"
        Me.FpCust_S.Cells(i, fp.pos("{3209054}", True, True)).Text = util.TRA(gi합계전송2, "{3209066}", "{3209092}", -1, -1)
        If ck예약건만보기.Checked = False Then

            Me.FpCust_S.Cells(i, fp.pos("{3209098}", True, True)).Text = util.TRA(gi합계실패2, "{3209110}", "{3209136}", -1, -1)
            Me.FpCust_S.Cells(i, fp.pos("{3209142}", True, True)).Text = util.TRA(gi합계과금2, "{3209154}", "{3209180}", -1, -1)
        End If

        Me.FpCust_S.RowCount += 1
        i = Me.FpCust_S.RowCount - 1
        Me.FpCust_S.Cells(i, fp.pos("{3209186}", True, True)).Text = "{3209198}"
        Me.FpCust_S.Cells(i, fp.pos("{3209208}", True, True)).Text = util.TRA(gi합계전송3, "{3209220}", "{3209246}", -1, -1)
        If ck예약건만보기.Checked = False Then
            Me.FpCust_S.Cells(i, fp.pos("{3209252}", True, True)).Text = util.TRA(gi합계실패3, "{3209264}", "{3209290}", -1, -1)
            Me.FpCust_S.Cells(i, fp.pos("{3209296}", True, True)).Text = util.TRA(gi합계과금3, "{3209308}", "{3209334}", -1, -1)
        End If

        Me.FpCust_S.RowCount += 1
        i = Me.FpCust_S.RowCount - 1
        Me.FpCust_S.Cells(i, fp.pos("{3209340}", True, True)).Text = "{3209352}"
        ' The total row adds up the three groups.
        Me.FpCust_S.Cells(i, fp.pos("{3209360}", True, True)).Text = util.TRA(gi합계전송1 + gi합계전송2 + gi합계전송3, "{3209372}", "{3209398}", -1, -1)
        If ck예약건만보기.Checked = False Then
            Me.FpCust_S.Cells(i, fp.pos("{3209404}", True, True)).Text = util.TRA(gi합계실패1 + gi합계실패2 + gi합계실패3, "{3209416}", "{3209442}", -1, -1)
            Me.FpCust_S.Cells(i, fp.pos("{3209448}", True, True)).Text = util.TRA(gi합계과금1 + gi합계과금2 + gi합계과금3, "{3209460}", "{3209486}", -1, -1)
        End If

        ' Clears the red text set by the pickers' ValueChanged, showing that the grid now matches
        ' the pickers.
        bt설정기간발송내역.BackColor = Color.FromArgb(229, 229, 229)
        bt설정기간발송내역.ForeColor = Color.Black
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        ' Load fills nothing, so the grid stays empty until the first query, and printing does
        ' nothing before then.
        If FpCust_S.RowCount = 0 Then Exit Sub


        frm = New frmPRINT()

        ' Registers the print form in config.al독립폼 before it is shown.
        config.al독립폼.Add(New Object() {frm, ""})
        frm.Text = "{3209522}"
        frm.Title = frm.Text
        frm.c환경폭디폴트 = "{3209538}"
        frm.fp.Sheets.Remove(frm.fpS)
        ' The print form's own sheet is swapped for a clone of this grid. The hidden columns below
        ' use this form's fp.pos indices, so the clone must keep the same column order.
        frm.fp.Sheets.Add(fpUTIL.fpClone(Me.FpCust_S))

        With frm.fp.Sheets(0)
            '제외시킬 열 추가..
            .Columns(fp.pos("{3209636}", True, True)).Visible = False
            ' These columns are hidden only in the printed copy. The grid on this form is
            ' unchanged.
            .Columns(fp.pos("{3209644}", True, True), fp.pos("{3209662}", True, True)).Visible = False

        End With
        frm.ShowDialog()

    End Sub


    Private Sub ck유효건만보기_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck유효건만보기.CheckedChanged
        Me.F입력값변경(True)
    End Sub

    Private Sub bt전체_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전체.Click
        ' Only the start moves back to a fixed date. dt2 keeps its value.
        Me.dt1.Value = util.CTOD("{3209670}")
        Me.F입력값변경(True)


    End Sub

    Private Sub bt설정기간발송내역_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt설정기간발송내역.Click
        Me.F입력값변경(True)

    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()

    End Sub

    Private Sub dt1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt1.ValueChanged
        ' Red text shows the range has changed but not yet been queried. F입력값변경 turns it black
        ' again.
        bt설정기간발송내역.ForeColor = Color.FromArgb(254, 62, 51)

    End Sub

    Private Sub dt2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dt2.ValueChanged
        bt설정기간발송내역.ForeColor = Color.FromArgb(254, 62, 51)

    End Sub

    ''' <summary>
    ''' Reservation-only mode shows the tick column, enables cancelling, and locks the range and
    ''' valid-only controls. If valid-only was ticked, unticking it raises its own CheckedChanged,
    ''' which reloads once before the reload at the end of this handler.
    ''' </summary>
    Private Sub ck예약건만보기_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck예약건만보기.CheckedChanged
        Me.FpCust_S.Columns(fp.pos("{3209718}", True, True)).Visible = Me.ck예약건만보기.Checked
        Me.bt예약취소.Enabled = Me.ck예약건만보기.Checked
        Me.ck유효건만보기.Enabled = Not Me.ck예약건만보기.Checked
        If Me.ck예약건만보기.Checked = True Then ck유효건만보기.Checked = False
        Me.dt1.Enabled = Not Me.ck예약건만보기.Checked
        Me.dt2.Enabled = Not Me.ck예약건만보기.Checked
        Me.bt설정기간발송내역.Enabled = Not Me.ck예약건만보기.Checked
        Me.bt전체.Enabled = Not Me.ck예약건만보기.Checked
        Me.F입력값변경(True)
    End Sub

    ''' <summary>
    ''' Cancels ticked future rows. Each row goes to the SMS or LMS database depending on its kind
    ''' cell. Cancelled rows are counted by their charge weight, the balance is updated through
    ''' F송신건수갱신, and the list is reloaded.
    ''' </summary>
    Private Sub bt예약취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt예약취소.Click
        Dim conSMS As New OleDbConnection(Global.VelnoLia.config.SMSConnStr)
        conSMS.Open()
        Dim ctLMS As New OleDbConnection(Global.VelnoLia.config.LMSConnStr)
        ctLMS.Open()
        Try
        Dim cmdSMS As OleDbCommand = conSMS.CreateCommand()
        cmdSMS.CommandText = "{3209760}"

        ' Takes the time from the SMS database, so the cutoff below does not depend on the local
        ' clock.
        Dim 서버시간 As DateTime = cmdSMS.ExecuteScalar
        Dim cmdLMS As OleDbCommand = ctLMS.CreateCommand()

        Dim 그리드행 As Integer
        Dim m콘적 As String
        Dim s접수번호 As String
        Dim s구분 As String
        Dim M타입 As Integer
        Dim SMS취소건수 As Integer = 0
        Dim LMS요금건수 As Integer = 0
        Dim LMS영상건수 As Integer = 0
        For 그리드행 = 0 To Me.FpCust_S.RowCount - 1
            m콘적 = FpCust_S.Cells(그리드행, fp.pos("{3209796}", True, True)).Text
            s구분 = FpCust_S.Cells(그리드행, fp.pos("{3209808}", True, True)).Text
            s접수번호 = FpCust_S.Cells(그리드행, fp.pos("{3209816}", True, True)).Text
            M타입 = util.drVAL(FpCust_S.Cells(그리드행, fp.pos("{3209832}", True, True)).Text, True)

            ' Skips summary rows, which have no number, and rows that are not ticked.
            If s접수번호.Trim = "" Then Continue For
            If FpCust_S.Cells(그리드행, fp.pos("{3209852}", True, True)).Value = False Then Continue For
            ' Compares as text in the given format, so that format must sort in time order. A row
            ' is kept only if its time is later than server time minus ten seconds.
            If m콘적 <= Format(서버시간.AddSeconds(-10), "{3209860}") Then Continue For

            If s구분 = "{3209902}" Then
                ' The command is reused for every row, so parameters are cleared each time. OleDb
                ' binds by position, so the one value fills the trailing ?.
                cmdSMS.CommandText = "{3209912}" & "?"
                cmdSMS.Parameters.Clear()
                cmdSMS.Parameters.AddWithValue("?", s접수번호)
                cmdSMS.ExecuteNonQuery()
                SMS취소건수 = SMS취소건수 + 1
            Else
                cmdLMS.CommandText = "{3209982}" & "?"
                cmdLMS.Parameters.Clear()
                cmdLMS.Parameters.AddWithValue("?", s접수번호)
                cmdLMS.ExecuteNonQuery()
                If M타입 = 0 Then
                    LMS요금건수 = LMS요금건수 + 1
                Else
                    LMS영상건수 = LMS영상건수 + 1
                End If
            End If

        Next
        conSMS.Close()
        ctLMS.Close()
        Dim M건수 As Integer
        ' Uses the same 1, 3 and 8 weights as the grid's charge totals. For example, two SMS, one
        ' type-0 LMS and one other LMS give 2 + 3 + 8 = 13.
        M건수 = SMS취소건수 + LMS요금건수 * 3 + LMS영상건수 * 8
        F송신건수갱신("{3210054}" & M건수)
        ' Reloads after the deletes, so cancelled rows and the new totals show before the summary
        ' box.
        Me.F입력값변경(True)

        MsgBox("{3210068}", MsgBoxStyle.Information, "{3210088}" & SMS취소건수 & "{3210100}" & LMS요금건수 & "{3210114}" & LMS영상건수)
        Finally
            conSMS.Close()
            ctLMS.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds one command on the host connection from the caller's text and a count read from
    ''' config.pSMS테이블. bt예약취소 passes a fixed prefix followed by the weighted count. Returns False
    ''' when the command fails.
    ''' </summary>
    Public Function F송신건수갱신(ByVal sql건수 As String) As Boolean
        Dim i과금건수 As Integer
        ' Row 0 of config.pSMS테이블 must exist and hold this field. The value is appended to the end
        ' of the command.
        i과금건수 = config.pSMS테이블.Rows(0).Item("{3210128}")

        Dim cn As New OleDb.OleDbConnection(Global.VelnoLia.config.HostConnStr)
        cn.Open()

        Dim cmd As OleDbCommand
        cmd = cn.CreateCommand

        cmd.CommandText = "{3210146}" & sql건수 & "{3210202}" & i과금건수
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("{3210232}", MsgBoxStyle.Critical, "{3210274}")
            Return False
        Finally
            cn.Close()
        End Try
        Return True


    End Function
End Class
