Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Partial Public Class WONJANG
	Inherits System.Windows.Forms.Form
		
    ''' <summary>
    ''' Builds and fills a grouped ledger report from the rows of ascw that pass the period filter.
    ''' Each row runs through a chain of checks that can clear GB_출력. For each kept row, the yearly
    ''' tables are searched backwards for a matching sale and payment, and the results are joined
    ''' into one delimited string in Dlst. After sorting Dlst, the method defines 21 report columns
    ''' on frm출력, splits each string back into tokens, and merges consecutive rows that share tokens
    ''' 1 to 3 into one group with a running total. The connection opens only after the filter finds
    ''' rows and closes before the layout work starts.
    ''' </summary>
    Private Sub asgh()

        Dim Alst As New ArrayList '각항목 
        Dim Dlst As New ArrayList '출력 ARRAY

        ' The filter bounds come from field.QQTIN.QQTIN_ST and QQTIN_EN. Every later loop reads
        ' ascw.DefaultView, so changing this filter changes which rows can ever reach the report.
        ascw.DefaultView.RowFilter = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620008) & CStr(field.QQTIN.QQTIN_ST) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620080) & CStr(field.QQTIN.QQTIN_EN)


        ' When no row is in range, F작업중설정(False) runs and the arrow cursor is restored before
        ' leaving; the same exit is used when nothing survives the checks below.
        If ascw.DefaultView.Count = 0 Then
            F작업중설정(False) : Cursor = System.Windows.Forms.Cursors.Arrow : Exit Sub
        End If

        ' Opened only after rows are known to exist. The same connection serves the CDatePrice
        ' object and every yearly query, and it is closed after the row loop.
        cn조회 = New OleDbConnection(config.ConnStr)
        cn조회.Open()

        ' ascf receives the open connection plus asak and asal, and it is passed to F원가마진계산 for each
        ' kept row, so it must be created before the loop.
        ascf = New CDatePrice(cn조회, asak, asal)

        ' One command is reused for every yearly query; only its CommandText changes.
        Dim asdc As OleDb.OleDbCommand = cn조회.CreateCommand()

        Dim i As Integer
        Dim yyyy As Integer

        Dim ED_PART As Integer
        Dim ED_DATE As String
        Dim ED_JUKYO As String
        Dim ED_BIGO As String
        Dim ED_VAL1, ED_VAL2, ED_VAL3, ED_VAL4, ED_VAL5 As Object
        Dim ED_LINE As String

        Dim QQIN_PART As Integer
        Dim QQIN_PARTSUB As Integer
        Dim GB_출력 As Boolean
        Dim GB_판매 As Boolean
        Dim GB_급여 As Boolean
        Dim GB_기타 As Boolean
        Dim as판매처 As Integer
        Dim rd일자 As String
        Dim rd구분 As Integer
        Dim rd거래처 As Integer
        Dim rd단가 As Decimal
        Dim sqlTABLE As String
        Dim OneToken() As String
        Dim asdr As OleDb.OleDbDataReader
        Dim aldd As String

        Dim idxPARTNO As Integer
        Dim idxCUSTNO As Integer
        Dim idxCUSTNO2 As Integer
        Dim idxCUSTNO3 As Integer
        Dim idxEMPNO As Integer
        Dim idxDEPTNO As Integer

        ' Each pass reads one filtered row into form fields and local values, then decides through
        ' GB_출력 whether the row reaches Dlst.
        For i = 0 To ascw.DefaultView.Count - 1
            With ascw.DefaultView.Item(i)
                ' CInt and CDec throw on DBNull, so these columns must hold values on every row in
                ' the view.
                arwk = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620108)))
                s전표 = CStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620126)))
                i순번 = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620146)))
                i계정 = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620156)))
                QQIN_PART = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620174)))
                d행수량 = CDec(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620192)))
                d행단가 = CDec(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620200)))
                arwh = CDec(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620214)))
                arwi = CDec(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620224)))
                i거래처A = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620240)))
                i거래처B = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620252)))
                i사원 = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620268)))
                idxPARTNO = dt품목.DefaultView.Find(QQIN_PART)

                ' GB_출력 starts True and each check below can only clear it; once it is False, the
                ' later checks are skipped by their GB_출력 guard.
                GB_출력 = True
                ' When config.x사원고정 is above zero and the cfg숫자 setting reads 0, only rows whose
                ' i사원 equals config.x사원고정 are kept.
                If GB_출력 AndAlso config.x사원고정 > 0 AndAlso cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620276), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620296), "") = 0 AndAlso i사원 <> config.x사원고정 Then
                    GB_출력 = False
                End If
                ' A row with both i거래처A and i거래처B at zero is kept only when is거래처전체 is set.
                If GB_출력 AndAlso (i거래처A = 0 And i거래처B = 0) AndAlso Not is거래처전체 Then
                    GB_출력 = False
                End If
                ' A row with QQIN_PART at zero is kept only when is품목전체 is set.
                If GB_출력 AndAlso QQIN_PART = 0 AndAlso Not is품목전체 Then
                    GB_출력 = False
                End If
                ' A row with i사원 at zero is kept only when is사원전체 is set.
                If GB_출력 AndAlso i사원 = 0 AndAlso Not is사원전체 Then
                    GB_출력 = False
                End If

                ' The lookup indexes start at -1 for every row, so a hit from the previous row
                ' cannot count for this one.
                idxCUSTNO = -1
                idxPARTNO = -1
                idxDEPTNO = -1
                idxCUSTNO2 = -1
                idxCUSTNO3 = -1
                idxEMPNO = -1

                ' When i계정 is 99, no lookup runs and all indexes stay -1. When it is 98, only
                ' i거래처A is looked up in dt거래처. Any other value looks up i거래처A, i거래처B and i거래처C, and one
                ' hit among them is enough. For example, i계정 98 with i거래처A absent from dt거래처 leaves
                ' all three at -1, so the row is dropped unless is거래처전체 is set.
                If GB_출력 AndAlso (i거래처A > 0 Or i거래처B > 0) Then
                    If i계정 <> 99 Then
                        If i계정 = 98 Then
                            idxCUSTNO = dt거래처.DefaultView.Find(i거래처A)
                        Else
                            idxCUSTNO = dt거래처.DefaultView.Find(i거래처A)
                            idxCUSTNO2 = dt거래처.DefaultView.Find(i거래처B)
                            idxCUSTNO3 = dt거래처.DefaultView.Find(i거래처C)
                        End If
                    End If
                    If Not is거래처전체 AndAlso idxCUSTNO = -1 AndAlso idxCUSTNO2 = -1 AndAlso idxCUSTNO3 = -1 Then
                        GB_출력 = False
                    End If
                End If

                ' An employee number that is missing from dt사원 drops the row unless is사원전체 is set.
                If GB_출력 AndAlso i사원 > 0 Then
                    idxEMPNO = dt사원.DefaultView.Find(i사원)
                    If Not is사원전체 AndAlso idxEMPNO = -1 Then
                        GB_출력 = False
                    End If
                End If

                ' A part found in dt품목 is checked further, with its sub-number, through
                ' MainUt.PART_FOUND. A part that is not found in the dt품목 view is not dropped
                ' here.
                If GB_출력 AndAlso QQIN_PART > 0 Then
                    idxPARTNO = dt품목.DefaultView.Find(QQIN_PART)
                    If idxPARTNO > -1 Then
                        QQIN_PARTSUB = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620302)))
                        If Not MainUt.PART_FOUND(QQIN_PART, QQIN_PARTSUB) Then
                            GB_출력 = False
                        End If
                    End If
                End If

                ' Only rows with QQIN_PART above zero are turned into report lines, so rows kept
                ' by is품목전체 with part zero still never reach Dlst.
                If GB_출력 AndAlso QQIN_PART > 0 Then
                    ' The kind column chooses which set of columns supplies the description, the
                    ' note and the five values. Both branches fill the same variables, so the line
                    ' below is built the same way either way.
                    If .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620322)) = config.xKIND.지외 Then
                        ED_JUKYO = CStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620340)))
                        ED_BIGO = CStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620358)))
                        ED_VAL3 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620378))
                        ED_VAL1 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620394))
                        ED_VAL2 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620410))
                        ED_VAL4 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620430))
                        ED_VAL5 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620448))
                        ED_BIGO = CStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620468)))
                    Else
                        ED_JUKYO = CStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620488)))
                        ED_BIGO = CStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620506)))
                        ED_VAL3 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620526))
                        ED_VAL1 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620542))
                        ED_VAL2 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620558))
                        ED_VAL4 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620578))
                        ED_VAL5 = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620596))
                    End If
                    ' ED_DATE is both the upper year for the table search and the cutoff for the
                    ' payment match.
                    ED_DATE = CStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620616)))
                    ED_PART = QQIN_PART
                    as판매처 = i거래처A
                    GB_기타 = False
                    GB_판매 = False
                    GB_급여 = False
                    ' ased, asee, asef and aseg are cleared for each row, so a sale or payment
                    ' found for one row never carries into the next row's line.
                    ased = ""
                    asee = ""
                    asef = ""
                    aseg = ""

                    ' Walks the yearly tables backwards from ED_DATE's year to config.svSTARTYEAR,
                    ' one table per year named through cYY(yyyy). For example, when svSTARTYEAR is
                    ' three years below the entry's year, at most four tables are read. The loop
                    ' ends early once both a sale and a payment are found.
                    For yyyy = nYYYY(ED_DATE) To config.svSTARTYEAR Step -1
                        sqlTABLE = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620636) & cYY(yyyy) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620772)
                        ' The query text embeds ED_PART and ED_DATE directly, so the part number
                        ' and the date are what restrict each yearly table.
                        asdc.CommandText = sqlTABLE & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620874) & ED_PART & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620964) & ED_DATE & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3620998)
                        Try
                            asdr = asdc.ExecuteReader()
                        Catch ex As Exception
                            MsgBox(ex.Message)
                            cn조회.Close()
                            Cursor = System.Windows.Forms.Cursors.Arrow
                            Exit Sub
                        End Try

                        While asdr.Read()
                            rd일자 = CStr(asdr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621066)))
                            ' Rows with a blank date are ignored entirely.
                            If rd일자.Trim.Length > 0 Then
                                rd구분 = CInt(asdr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621080)))
                                rd거래처 = CInt(asdr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621092)))
                                rd단가 = CDec(asdr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621104)))
                                ' A sale counts when the customer equals i거래처A and the kind is 1, 3
                                ' or 14. GB_판매 changes only after a whole year is read, so within
                                ' one table later matching rows overwrite earlier ones. The text
                                ' holds the date, the kind text from MainUt.KSTR2 and the
                                ' formatted price.
                                If Not GB_판매 And rd거래처 = as판매처 And ASCAN(New Integer() {1, 3, 14}, rd구분) > -1 Then
                                    ased = rd일자 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621118) & MainUt.KSTR2(rd구분, 0) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621124) & TRA(rd단가, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621130), -1, -1)
                                End If
                                ' A payment counts when its date string sorts before ED_DATE and
                                ' its kind is 2 or 4. As with sales, the last match read within a
                                ' year wins.
                                If Not GB_급여 And rd일자 < ED_DATE And ASCAN(New Integer() {2, 4}, rd구분) > -1 Then
                                    asee = rd일자
                                    asef = NullToStr(asdr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621136)))
                                    aseg = TRA(NullToNum(asdr(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621152))), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621166), -1, -1)
                                End If
                            End If
                        End While
                        ' The reader is closed before the next year's ExecuteReader, because an
                        ' OLE DB connection allows only one open reader at a time.
                        asdr.Close()

                        ' The flags are raised only here, after a whole year is read. This locks
                        ' in that year's result, so older tables cannot replace it.
                        If ased.Trim.Length > 0 Then
                            GB_판매 = True
                        End If
                        ' A payment counts as found only when its date, text and amount are all
                        ' non-blank.
                        If asee.Trim.Length > 0 And asef.Trim.Length > 0 And aseg.Trim.Length > 0 Then
                            GB_급여 = True
                        End If
                        If GB_판매 And GB_급여 Then
                            Exit For
                        End If
                    Next

                    ' d마진 and d마진율 are read into the line right after this call, so F원가마진계산 must run
                    ' before ED_LINE is built.
                    F원가마진계산(ascf, s전표, i순번, i계정, QQIN_PART, d행수량, d행단가, arwh, arwk, d원가, d마진, d마진율, True)

                    ' The order of the pieces here fixes the token positions read back after the
                    ' split. Tokens 1 to 3 form the group key, token 7 is summed, and tokens 5, 6
                    ' and 8 to 21 fill fixed columns, so inserting or moving a piece shifts every
                    ' index used below.
                    ED_LINE = .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621172)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621184) &
                        .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621190)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621200) &
                        .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621206)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621224) &
                        ED_JUKYO & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621230) &
                        .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621236)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621256) &
                        .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621264)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621276) &
                        .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621284)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621294) &
                        .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621302)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621322) &
                        ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621330) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621336) &
                        ED_JUKYO & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621344) &
                        .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621352)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621370) &
                        .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621378)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621386) &
                        asef & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621394) &
                        aseg & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621402) &
                        asee & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621410) &
                        TRA(CDec(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621418))), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621432), -1, -1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621438) &
                        TRG(CDec(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621446)) + .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621456))), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621472)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621478) &
                        ased & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621486) &
                        TRG(d마진, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621494)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621500) &
                        TRA(d마진율, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621508), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621524), -1, -1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621530) &
                        ED_VAL1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621538) &
                        ED_VAL2 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621546) &
                        ED_VAL3 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621554) &
                        ED_VAL4 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621562) &
                        ED_VAL5 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621570) &
                        .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621578))
                    Dlst.Add(ED_LINE)
                End If
            End With
        Next
        ' Closed after all rows; no query runs after this point.
        cn조회.Close()

        If Dlst.Count = 0 Then
            F작업중설정(False) : Cursor = System.Windows.Forms.Cursors.Arrow : Exit Sub
        End If

        ' Sorting the whole strings places lines with the same leading tokens next to each other,
        ' and the grouping loop below depends on that. Without the sort, one key could form
        ' several separate groups.
        Dlst.Sort()

        ' The report text, margin and default width are set on frm출력 before its columns are
        ' defined.
        frm출력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621598)
        frm출력.MeText양식여백 = "1.0.0.1"
        frm출력.c환경폭디폴트 = "160"

        ' 날짜 배열로 LIST
        Dim dtTEMP As DateTime
        ' Collects one formatted day per step, starting at dt1.Value and stopping at the first day
        ' whose year is past asal's year.
        dtTEMP = dt1.Value : Dim AL() As String = {}
        Do
            aldd = DTOC(dtTEMP, False, 0)
            If YEAR4(aldd) > YEAR4(asal) Then Exit Do
            arrStrADD(AL, aldd)
            dtTEMP = dtTEMP.AddDays(1)
        Loop


        ' There are 21 columns. spFIELD gets one row per column, and column 20 is the last one
        ' filled, through s진료과初 + 12.
        frm출력.fpS.ColumnCount = 21

        ' Each spFIELD row holds, by index, a caption in 0, a config.xxPIC value in 1 where one is
        ' set, and extra settings in 2 and 4; index 3 is left untouched here.
        ReDim frm출력.spFIELD(frm출력.fpS.ColumnCount - 1, 4)

        frm출력.spFIELD(0, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621712) : frm출력.spFIELD(0, 1) = "" : frm출력.spFIELD(0, 2) = "" : frm출력.spFIELD(0, 4) = ""
        frm출력.spFIELD(1, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621720) : frm출력.spFIELD(1, 1) = "" : frm출력.spFIELD(1, 2) = "" : frm출력.spFIELD(1, 4) = ""
        frm출력.spFIELD(2, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621728) : frm출력.spFIELD(2, 1) = "" : frm출력.spFIELD(2, 2) = "" : frm출력.spFIELD(2, 4) = ""
        frm출력.spFIELD(3, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621740) : frm출력.spFIELD(3, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621752) + config.xxPICEA : frm출력.spFIELD(3, 2) = "" : frm출력.spFIELD(3, 4) = ""
        frm출력.spFIELD(4, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621758) : frm출력.spFIELD(4, 1) = "" : frm출력.spFIELD(4, 2) = "" : frm출력.spFIELD(4, 4) = ""
        frm출력.spFIELD(5, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621768) : frm출력.spFIELD(5, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621776) + config.xxPICEA : frm출력.spFIELD(5, 2) = "" : frm출력.spFIELD(5, 4) = ""
        frm출력.spFIELD(6, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621782) : frm출력.spFIELD(6, 1) = "" : frm출력.spFIELD(6, 2) = "" : frm출력.spFIELD(6, 4) = ""
        frm출력.spFIELD(7, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621790) : frm출력.spFIELD(7, 1) = "" : frm출력.spFIELD(7, 2) = "" : frm출력.spFIELD(7, 4) = ""
        ' From row 8 on, RRow counts through the remaining 13 columns, 8 to 20. s진료과初 keeps 8 as
        ' the first column for tokens 8 to 20.
        Dim RRow As Integer = 8
        Dim s진료과初 As Integer = RRow
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621798) : frm출력.spFIELD(RRow, 1) = "" : frm출력.spFIELD(RRow, 2) = "" : frm출력.spFIELD(RRow, 4) = ""
        RRow = RRow + 1
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621812) : frm출력.spFIELD(RRow, 1) = config.xxPICPR : frm출력.spFIELD(RRow, 2) = "" : frm출력.spFIELD(RRow, 4) = ""
        RRow = RRow + 1
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621828) : frm출력.spFIELD(RRow, 1) = "" : frm출력.spFIELD(RRow, 2) = "" : frm출력.spFIELD(RRow, 4) = ""
        RRow = RRow + 1
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621842) : frm출력.spFIELD(RRow, 1) = config.xxPICPR : frm출력.spFIELD(RRow, 2) = "" : frm출력.spFIELD(RRow, 4) = ""
        RRow = RRow + 1
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621850) : frm출력.spFIELD(RRow, 1) = config.xxPICGUM : frm출력.spFIELD(RRow, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621862) : frm출력.spFIELD(RRow, 4) = ""
        RRow = RRow + 1
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621872) : frm출력.spFIELD(RRow, 1) = "" : frm출력.spFIELD(RRow, 2) = "" : frm출력.spFIELD(RRow, 4) = ""
        RRow = RRow + 1
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621888) : frm출력.spFIELD(RRow, 1) = config.xxPICGUM : frm출력.spFIELD(RRow, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621900) : frm출력.spFIELD(RRow, 4) = ""
        RRow = RRow + 1
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621910) : frm출력.spFIELD(RRow, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621922) : frm출력.spFIELD(RRow, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621938) : frm출력.spFIELD(RRow, 4) = ""
        RRow = RRow + 1
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621948) : frm출력.spFIELD(RRow, 1) = "" : frm출력.spFIELD(RRow, 2) = "" : frm출력.spFIELD(RRow, 4) = ""
        RRow = RRow + 1
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621958) : frm출력.spFIELD(RRow, 1) = "" : frm출력.spFIELD(RRow, 2) = "" : frm출력.spFIELD(RRow, 4) = ""
        RRow = RRow + 1
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621968) : frm출력.spFIELD(RRow, 1) = "" : frm출력.spFIELD(RRow, 2) = "" : frm출력.spFIELD(RRow, 4) = ""
        RRow = RRow + 1
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621976) : frm출력.spFIELD(RRow, 1) = "" : frm출력.spFIELD(RRow, 2) = "" : frm출력.spFIELD(RRow, 4) = ""
        RRow = RRow + 1
        frm출력.spFIELD(RRow, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621984) : frm출력.spFIELD(RRow, 1) = "" : frm출력.spFIELD(RRow, 2) = "" : frm출력.spFIELD(RRow, 4) = ""

        ' Three extra entries, each with an empty second part.
        frm출력.spEXTEND = {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3621992), ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622000), ""}, {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622008), ""}}


        ' fp정의 runs only after spFIELD and spEXTEND are complete.
        frm출력.fp정의(True, True)
        frm출력.Title = frm출력.Text
        frm출력.c환경폰트디폴트 = "굴림,9,Normal,ANSI_CHARSET"

        ' The subtitle shows the year of asak and the year of asal joined by the separator string,
        ' with s사원범위 as a second entry.
        frm출력.SubTitle = {YEAR4(asak) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622122) & YEAR4(asal), s사원범위}

        ' Reset to 0, then sized to Dlst.Count, so there is one sheet row per report line.
        frm출력.fpS.RowCount = 0

        Dim asy As String = ""
        Dim asx As String = ""

        Dim row_ix As Integer
        ' row_ix is the first sheet row of the current group and row_i is its size; both start at
        ' 0.
        Dim row_i As Integer = 0
        Dim ColPRICE As Decimal
        Dim fontBold10 As Font = New Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622128), 10, FontStyle.Bold, GraphicsUnit.Point)
        With frm출력
            .fpS.RowCount = Dlst.Count

            For i = 0 To Dlst.Count - 1
                OneToken = drSPLIT(Dlst.Item(i), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622136), 30, 1000)

                ' A change in tokens 1 to 3 starts a new group: row_ix moves past the previous
                ' group and the total restarts. For example, three lines with one key fill rows 0
                ' to 2, so a fourth line with a new key gives row_ix = 0 + 3 = 3.
                If asx <> OneToken(1) + OneToken(2) + OneToken(3) Then
                    asx = OneToken(1) + OneToken(2) + OneToken(3)
                    row_ix = row_ix + row_i
                    row_i = 0
                    ColPRICE = 0

                End If
                row_i = row_i + 1
                ' ColPRICE is the running total of token 7 within the group.
                ColPRICE = ColPRICE + drVAL(OneToken(7), True)
                .fpS.Cells(i, 0).Text = OneToken(1)
                .fpS.Cells(i, 1).Text = OneToken(2)
                .fpS.Cells(i, 2).Text = OneToken(3)

                ' Rewritten on the group's first row at every step, so after the group's last
                ' line, column 3 holds the group total. For example, token 7 values of 2, 5 and 1
                ' leave 8 there.
                .fpS.Cells(row_ix, 3).Text = TRA(ColPRICE, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622144), -1, -1).Trim
                .fpS.Cells(i, 4).Text = OneToken(5)
                .fpS.Cells(i, 5).Text = TRA(drVAL(OneToken(7), True), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622150), -1, -1).Trim

                .fpS.Cells(i, 6).Text = OneToken(6)
                .fpS.Cells(i, 7).Text = OneToken(21)

                ' Tokens 8 to 20 go to columns 8 to 20 through s진료과初 + 0 to 12.
                .fpS.Cells(i, s진료과初).Text = OneToken(8)
                .fpS.Cells(i, s진료과初 + 1).Text = OneToken(9)
                .fpS.Cells(i, s진료과初 + 2).Text = OneToken(10)
                .fpS.Cells(i, s진료과初 + 3).Text = OneToken(11)
                .fpS.Cells(i, s진료과初 + 4).Text = OneToken(12)
                .fpS.Cells(i, s진료과初 + 5).Text = OneToken(13)
                .fpS.Cells(i, s진료과初 + 6).Text = OneToken(14)
                .fpS.Cells(i, s진료과初 + 7).Text = OneToken(15)
                .fpS.Cells(i, s진료과初 + 8).Text = OneToken(16)
                .fpS.Cells(i, s진료과初 + 9).Text = OneToken(17)
                .fpS.Cells(i, s진료과初 + 10).Text = OneToken(18)
                .fpS.Cells(i, s진료과初 + 11).Text = OneToken(19)
                .fpS.Cells(i, s진료과初 + 12).Text = OneToken(20)
                ' The spans are reset at each step to the current group size, so by the time a
                ' group ends, its first four columns are merged over all its rows.
                .fpS.Cells(row_ix, 0).RowSpan = row_i
                .fpS.Cells(row_ix, 1).RowSpan = row_i
                .fpS.Cells(row_ix, 2).RowSpan = row_i
                .fpS.Cells(row_ix, 3).RowSpan = row_i
                ' Multi-row groups put the merged text at the top; single rows center it.
                If row_i > 1 Then
                    .fpS.Cells(row_ix, 0, row_ix, 3).VerticalAlignment = CellVerticalAlignment.Top
                Else
                    .fpS.Cells(row_ix, 0, row_ix, 3).VerticalAlignment = CellVerticalAlignment.Center
                End If

            Next

            ' Columns 1 onward get one line border, then column 0 gets another with an extra side,
            ' outlining the merged group column.
            With .fpS
                'CELL  경계 정리
                .Cells(0, 1, .RowCount - 1, .ColumnCount - 1).Border = New LineBorder(Color.Black, 1, False, False, True, True)

                '큰박스
                .Cells(0, 0, .RowCount - 1, 0).Border = New LineBorder(Color.Black, 1, True, False, True, True)
                ' frm출력.pos looks up columns by caption. These ranges run across all rows, from a
                ' named column through "비고" (or, in the last range, "사용일자").
                .Cells(0, frm출력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622156), True), .RowCount - 1, frm출력.pos("비고", True)).HorizontalAlignment = CellHorizontalAlignment.Center
                .Cells(0, frm출력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622180), True), .RowCount - 1, frm출력.pos("비고", True)).VerticalAlignment = CellVerticalAlignment.Center
                .Cells(0, frm출력.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622204), True), .RowCount - 1, frm출력.pos("사용일자", True)).VerticalAlignment = CellVerticalAlignment.Center
            End With


        End With
        ' is출력완료 is set only on this path; every earlier exit leaves it as it was.
        fontBold10.Dispose()
        is출력완료 = True

    End Sub
End Class
