Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports dNet
Imports dnEXECL
Imports dnADO


Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

	'처방명세서 인쇄
    Private Sub F처방명세서인쇄()

        ' Locals for the whole report: the record loop, the yearly history lookups and the sheet
        ' fill all share these variables.
        Dim as처방번호 As ArrayList
        Dim as인쇄 As ArrayList
        Dim as부서 As ArrayList
        Dim ar부서 As ArrayList
        Dim ar년월() As String
        Dim arSP() As String
        Dim cmd As OleDbCommand
        Dim sSQL As String
        Dim sDATE As Date
        Dim drx As IDataReader
        Dim bOK As Boolean
        Dim bPRINT1 As Boolean
        Dim bPRINT24 As Boolean
        Dim bPRINT2X As Boolean
        Dim bNEW1 As Boolean
        Dim bNEW2 As Boolean
        Dim r As Integer
        Dim u As Integer
        Dim i월 As Integer
        Dim i기증 As Integer
        Dim i진료 As Integer
        Dim i분류 As Integer
        Dim i처방 As Integer
        Dim h처방 As Integer
        Dim k처방 As String
        Dim k용법코드 As String
        Dim i약코드 As Integer
        Dim k약파트 As Integer
        Dim d수량 As Decimal
        Dim k진료명 As String
        Dim k보행 As String
        Dim k후명 As Object
        Dim i우번 As Object
        Dim k우명 As Object
        Dim k우동 As Object
        Dim k우우 As Object
        Dim k진료년월 As String
        Dim sp As String
        Dim px As String
        Dim sBOT As String
        Dim bFontBot As Font
        ' These hold DataView.Find results for the current record, where -1 means no row matched
        ' the key.
        Dim i대행증내 As Integer
        Dim i사용증내 As Integer
        Dim i진료내 As Integer
        Dim i병증내 As Integer
        Dim i대행증외 As Integer
        Dim i사용증외 As Integer
        ' These are row trackers for filling one sheet: 병열번호 is the first row of the current
        ' group, 아이템시작번호 is the first row of the current item, and the other two count the rows
        ' each has used.
        Dim 병열번호 As Integer
        Dim 기증열번호 As Integer
        Dim 아이템시작번호 As Integer
        Dim 아이템열번호 As Integer
        Dim CUR As Integer
        Dim i년월 As Integer
        Dim ar보험번호 As Integer
        Dim d총합 As Decimal
        Dim 금액 As Decimal


        ' Exits at once when this check returns False, before any list, filter or connection is
        ' touched.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(19572) = False Then Return

        as처방번호 = New ArrayList
        as부서 = New ArrayList
        as인쇄 = New ArrayList

        ' Every later loop reads ascw.DefaultView, so this filter decides which rows can reach the
        ' report.
        ascw.DefaultView.RowFilter = "" _
                                    & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622224) & "19" _
                                    & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622296) & "22" _
                                    & ""

        ' With no rows left after filtering, the form is reset through F작업중설정(False) and the method
        ' leaves before a connection is opened.
        If ascw.DefaultView.Count = 0 Then
            Call F작업중설정(False)
            Me.Cursor = Cursors.Arrow
            Return
        End If

        ' This connection serves every yearly history query and stays open until the record loop
        ' ends.
        cn조회 = New OleDbConnection(config.ConnStr)
        cn조회.Open()

        '약값조회
        ascf = New CDatePrice(cn조회, asak, asal)

        ' One command object is reused for every query, and only its CommandText changes.
        cmd = cn조회.CreateCommand

        For r = 0 To ascw.DefaultView.Count - 1

            ' These form-level fields are overwritten for every row, including rows that are later
            ' rejected, so after the loop they hold the last row's values.
            arwk = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622324))
            s전표 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622342))
            i순번 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622362))
            i계정 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622372))
            i진료 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622390))
            d행수량 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622408))
            d행단가 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622416))
            arwh = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622430))
            arwi = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622440))
            i거래처A = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622456))
            i거래처B = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622468))
            i사원 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622484))

            i진료내 = dt품목.DefaultView.Find(i진료)

            ' bOK starts True and each check below can only clear it. The AndAlso guards skip the
            ' remaining lookups once a row is rejected.
            bOK = True
            ' When config.x사원고정 is positive and the setting reads 0, only rows whose i사원 equals
            ' config.x사원고정 survive.
            If bOK AndAlso config.x사원고정 > 0 Then
                If util.cfg숫자(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622492), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622512), "") = 0 Then
                    If i사원 <> config.x사원고정 Then bOK = False
                End If
            End If

            ' A row with both i거래처A and i거래처B zero is kept only while is거래처전체 is True.
            If bOK AndAlso (i거래처A = 0 And i거래처B = 0) Then
                If is거래처전체 = False Then bOK = False
            End If

            ' A row with i진료 zero is kept only while is품목전체 is True, but the print block below needs
            ' i진료 > 0, so such a row is never printed.
            If bOK AndAlso i진료 = 0 Then
                If is품목전체 = False Then bOK = False
            End If


            '사용증 체크
            If bOK AndAlso i사원 = 0 Then
                ' A row with i사원 zero is kept only while is사원전체 is True.
                If is사원전체 = False Then bOK = False
            End If


            ' The indexes are reset for every row so a match from the previous row cannot satisfy
            ' this row's checks.
            i대행증내 = -1
            i사용증내 = -1
            i진료내 = -1
            i병증내 = -1
            i대행증외 = -1
            i사용증외 = -1

            ' When i계정 is 99, no lookup runs and all indexes stay -1. When it is 98, only i거래처A is
            ' looked up. Otherwise i거래처A, i거래처B and the current i거래처C are all looked up in dt거래처.
            If bOK AndAlso (i거래처A > 0 Or i거래처B > 0) Then
                If i계정 <> 99 Then
                    If i계정 = 98 Then
                        i대행증내 = dt거래처.DefaultView.Find(i거래처A)
                    Else
                        i대행증내 = dt거래처.DefaultView.Find(i거래처A)
                        i병증내 = dt거래처.DefaultView.Find(i거래처B)
                        i대행증외 = dt거래처.DefaultView.Find(i거래처C)
                    End If
                End If
                ' With is거래처전체 False, a row whose keys match nothing in dt거래처 is dropped, and this
                ' always happens when i계정 is 99.
                If is거래처전체 = False AndAlso i대행증내 = -1 AndAlso i병증내 = -1 AndAlso i대행증외 = -1 Then bOK = False
            End If

            ' A positive i사원 must be found in dt사원 unless is사원전체 is True.
            If bOK AndAlso i사원 > 0 Then
                i사용증내 = dt사원.DefaultView.Find(i사원)
                If is사원전체 = False AndAlso i사용증내 = -1 Then bOK = False
            End If

            ' The row's category is checked with MainUt.PART_FOUND only when i진료 is found in dt품목.
            ' An i진료 missing from dt품목 does not reject the row.
            If bOK AndAlso i진료 > 0 Then
                i진료내 = dt품목.DefaultView.Find(i진료)
                If i진료내 > -1 Then
                    i분류 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622518))
                    If MainUt.PART_FOUND(i진료, i분류) = False Then
                        bOK = False
                    End If
                End If
            End If

            If bOK AndAlso i진료 > 0 Then


                ' The row's kind selects which set of columns supplies the name and the k우 fields
                ' for the print line.
                If ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622538)) = config.xKIND.지외 Then
                    k진료명 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622556))
                    k보행 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622574))
                    k후명 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622594))
                    i우번 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622610))
                    k우명 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622626))
                    k우동 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622646))
                    k우우 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622664))
                    k보행 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622684))
                Else
                    k진료명 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622704))
                    k보행 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622722))
                    k후명 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622742))
                    i우번 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622758))
                    k우명 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622774))
                    k우동 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622794))
                    k우우 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622812))
                End If


                ' k처방 supplies the newest year to search and is also the upper bound in the string
                ' comparison inside the reader loop.
                k처방 = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622832))

                i처방 = i진료
                h처방 = i거래처A
                ' The flags and the four form fields ased to aseg are cleared for each record, so
                ' one record's history never appears on another record's line.
                bPRINT1 = False
                bPRINT24 = False
                bPRINT2X = False
                ased = ""
                asee = ""
                asef = ""
                aseg = ""


                ' Yearly tables are searched newest first, from the year of k처방 down to
                ' config.svSTARTYEAR. If k처방 falls in year N and the start year is N-3, up to four
                ' tables are read, and the loop stops early once both kinds of history have been
                ' found.
                For nn As Integer = util.nYYYY(k처방) To config.svSTARTYEAR Step -1


                    sSQL = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622852) & util.cYY(nn) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3622988)

                    ' The query is rebuilt for each year from fixed pieces, with i처방 and k처방
                    ' inserted into the text.
                    cmd.CommandText = sSQL & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623090) & i처방 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623180) & k처방 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623214)

                    ' Any query failure shows the message and abandons the whole report. No sheet
                    ' has been built by then.
                    Try
                        drx = cmd.ExecuteReader

                    Catch ex As Exception
                        MsgBox(ex.Message)
                        cn조회.Close()
                        Me.Cursor = Cursors.Arrow
                        Return
                    End Try

                    ' Reader rows with a blank k용법코드 are ignored.
                    Try
                    Do While drx.Read

                        k용법코드 = drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623282))
                        If k용법코드.Trim.Length > 0 Then
                            i약코드 = drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623296))             '약코드
                            k약파트 = drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623308))
                            d수량 = drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623320))
                            ' The first kind needs k약파트 equal to h처방 (i거래처A) and i약코드 of 1, 3 or
                            ' 14. bPRINT1 is set only after the reader closes, so within one year
                            ' the last matching row wins.
                            If bPRINT1 = False And k약파트 = h처방 And util.ASCAN(New Integer() {1, 3, 14}, i약코드) > -1 Then
                                ased = k용법코드 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623334) & MainUt.KSTR2(i약코드, 0D) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623340) & util.TRA(d수량, config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623346), -1, -1)
                            End If
                            ' The second kind needs k용법코드 to sort before k처방 as a string and i약코드
                            ' of 2 or 4. As above, the last match within a year overwrites earlier
                            ' ones.
                            If bPRINT24 = False And k용법코드 < k처방 And util.ASCAN(New Integer() {2, 4}, i약코드) > -1 Then
                                asee = k용법코드
                                asef = util.NullToStr(drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623352)))
                                aseg = util.TRA(util.NullToNum(drx.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623368))), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623382), -1, -1)
                            End If

                        End If
                    Loop
                    Catch
                        drx.Close()
                        cn조회.Close()
                        Me.Cursor = Cursors.Arrow
                        Throw
                    End Try
                    ' The reader must be closed before the same command runs again for the next
                    ' year.
                    drx.Close()

                    ' A kind counts as found only if it was filled during this year's read. The
                    ' second kind also needs all three of asee, asef and aseg non-blank. Once a
                    ' kind is found, older years cannot overwrite it.
                    If ased.Trim.Length > 0 Then bPRINT1 = True
                    If asee.Trim.Length > 0 And asef.Trim.Length > 0 And aseg.Trim.Length > 0 Then bPRINT24 = True

                    If bPRINT1 And bPRINT24 Then Exit For
                Next

                ' The line is read back by position through util.drSPLIT: fields 1 to 3 form the
                ' group key, 5 the item, 6 a text column, 7 the quantity, 8 the department, 19 and
                ' 20 trailing columns, and 21 the day key. The order of pieces here fixes those
                ' positions, so inserting or removing a piece shifts every later field.
                sp = ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623388)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623400) & ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623406)) &
                    ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623416) & ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623422)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623442) & k진료명 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623448) &
                    ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623456)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623468) & ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623476)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623486) &
                    ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623494)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623514) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623522) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623528) & k진료명 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623536) &
                    ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623544)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623562) & ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623570)) &
                    ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623578) & asef & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623586) & aseg & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623594) & asee & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623602) &
                    util.TRA(ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623610)), config.xxPICPR, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623624), -1, -1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623630) &
                    util.TRG(ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623638)) + ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623648)), config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623664)) &
                    ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623670) & ased & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623678) & util.TRG(d마진, config.xxPICGUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623686)) &
                    ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623692) & util.TRA(d마진율, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623700), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623716), -1, -1) &
                    ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623722) & i우번 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623730) & k우명 &
                    ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623738) & k후명 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623746) & k우동 &
                    ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623754) & k우우 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623762) & ascw.DefaultView.Item(r)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623770))
                as인쇄.Add(sp)

            End If
        Next '메인스프레드 돌림

        ' No database access happens after this point. Everything below works only on the strings
        ' collected in as인쇄.
        cn조회.Close()

        ' If every row was rejected, the method leaves the same way as for an empty view.
        If as인쇄.Count = 0 Then
            Call F작업중설정(False)
            Me.Cursor = Cursors.Arrow
            Return
        End If

        ' Sorting the whole strings puts records with equal leading fields next to each other. The
        ' grouping below detects a new group only by comparing each record with the previous one,
        ' so it relies on this order.
        as인쇄.Sort()

        For r = 0 To as인쇄.Count - 1
            ' Field 8 of each line is collected once per distinct value to drive one sheet per
            ' department. A blank value is kept as its own department.
            arSP = util.drSPLIT(as인쇄(r), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623790), 30, 1000)
            If as부서.IndexOf(arSP(8)) = -1 Then as부서.Add(arSP(8))
        Next
        ' Sorting the departments fixes the order of the department sheets after the all-records
        ' sheet.
        as부서.Sort()


        '병원별처방인쇄
        frm출력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623798)
        frm출력.MeText양식여백 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623810)
        frm출력.c환경폭디폴트 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623824)

        ' Day columns start from dt1's date.
        sDATE = dt1.Value

        ' One key per day is added until a day's year passes the year of asal, so the columns run
        ' to the end of asal's year rather than to asal itself. If dt1 and asal are in the same
        ' non-leap year and dt1 is its 10th day, 356 keys are made. If dt1's year is later than
        ' asal's, no day columns are made.
        ar년월 = New String() {}
        Do
            k진료년월 = util.DTOC(sDATE, False, 0)
            If util.YEAR4(k진료년월) > util.YEAR4(asal) Then Exit Do
            util.arrStrADD(ar년월, k진료년월)
            sDATE = sDATE.AddDays(1)
        Loop

        With frm출력

            ' The sheet has seven fixed columns (0 to 6), one column per day key, and three
            ' trailing columns. With 356 day keys that gives 7 + 356 + 3 = 366 columns.
            .fpS.ColumnCount = (7) + ar년월.Length + 13 - 10

            ' spFIELD holds one row of attributes per column, and this method sets attributes 0,
            ' 1, 2 and 4.
            ReDim .spFIELD(.fpS.ColumnCount - 1, 4)

            .spFIELD(0, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623912)       '대항목

            .spFIELD(0, 1) = ""     '단위
            .spFIELD(0, 2) = ""     '형식
            .spFIELD(0, 4) = ""     '인쇄
            .spFIELD(1, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623920)       '대항목
            .spFIELD(1, 1) = ""     '단위
            .spFIELD(1, 2) = ""     '형식
            .spFIELD(1, 4) = ""     '인쇄


            .spFIELD(2, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623928)  '대항목
            .spFIELD(2, 1) = ""     '단위
            .spFIELD(2, 2) = ""     '형식
            .spFIELD(2, 4) = ""

            .spFIELD(3, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623940)  '대항목
            ' Column 3 carries the group quantity total, so it gets the quantity unit.
            .spFIELD(3, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623952) & config.xxPICEA
            .spFIELD(3, 2) = ""
            .spFIELD(3, 4) = ""


            .spFIELD(4, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623958)     '대항목
            .spFIELD(4, 1) = ""     '단위
            .spFIELD(4, 2) = ""     '형식
            .spFIELD(4, 4) = ""     '인쇄

            .spFIELD(5, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623968)    '대항목
            ' Column 5 carries each row's total across the day columns, so it also gets the
            ' quantity unit.
            .spFIELD(5, 1) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623976) & config.xxPICEA
            .spFIELD(5, 2) = ""     '형식
            .spFIELD(5, 4) = ""     '인쇄

            .spFIELD(6, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623982)     '대항목
            .spFIELD(6, 1) = ""     '단위
            .spFIELD(6, 2) = ""     '형식
            .spFIELD(6, 4) = ""     '인쇄

            ' u tracks the last column described. Day columns start at i월 = 7, so the day with
            ' index k sits in column 7 + k.
            u = 6
            i월 = u + 1

            For r = 0 To ar년월.Length - 1
                u += 1
                ' Each day header is taken from position 4 onward of that day's key.
                .spFIELD(u, 0) = util.SUBS(ar년월(r), 4, 10000000)   '대항목
                .spFIELD(u, 1) = config.xxPICEA     '단위
                .spFIELD(u, 2) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3623990)                     '형식
                .spFIELD(u, 4) = ""     '인쇄
            Next

            u += 1
            ' i기증 is the first trailing column, at 7 plus the number of days. It receives field 8,
            ' and the next two columns receive fields 19 and 20.
            i기증 = u
            .spFIELD(u, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624000)        '대항목
            .spFIELD(u, 1) = ""     '단위
            .spFIELD(u, 2) = ""     '형식
            .spFIELD(u, 4) = ""     '인쇄

            u += 1
            .spFIELD(u, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624014)        '대항목
            .spFIELD(u, 1) = ""     '단위
            .spFIELD(u, 2) = ""     '형식
            .spFIELD(u, 4) = ""     '인쇄

            u += 1
            .spFIELD(u, 0) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624022)        '대항목
            .spFIELD(u, 1) = ""     '단위
            .spFIELD(u, 2) = ""     '형식
            .spFIELD(u, 4) = ""     '인쇄

            .spEXTEND = New String(,) {{ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624030), ""},
                                       {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624038), ""},
                                       {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624046), ""}}


            .fp정의(True, True)

            .Title = .Text


            .c환경폰트디폴트 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624054)
            ' The subtitle pairs the years of asak and asal with s사원범위.
            .SubTitle = New String() {util.YEAR4(asak) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624160) & util.YEAR4(asal), s사원범위}

            ' fpS is emptied before the department sheets are cloned from it.
            .fpS.RowCount = 0

            sBOT = ""
            sp = ""
            px = ""
            bFontBot = New Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624166), 10, FontStyle.Bold, GraphicsUnit.Point)

            ' The first pass only creates and names the sheets. Sheet 0 holds all records, and
            ' department iSheet gets sheet iSheet + 1. With departments "", A and B, sheets 1 to 3
            ' are the blank-named one, A and B.
            For iSheet As Integer = -1 To as부서.Count - 1

                If iSheet = -1 Then
                    ar보험번호 = 0
                    .fp.Sheets(ar보험번호).SheetName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624174)
                Else

                    ar보험번호 = iSheet + 1
                    .fp.Sheets.Add(fpUTIL.fpClone(.fpS))

                    If as부서(iSheet) = "" Then
                        .fp.Sheets(ar보험번호).SheetName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624186)
                    Else
                        .fp.Sheets(ar보험번호).SheetName = as부서(iSheet)
                    End If
                End If
            Next

            ' The second pass fills each sheet. Sheet 0 takes every line, and each other sheet
            ' takes only lines whose field 8 equals its department.
            For iSheet As Integer = -1 To as부서.Count - 1

                If iSheet = -1 Then
                    ar보험번호 = 0
                Else
                    ar보험번호 = iSheet + 1
                End If
                ar부서 = New ArrayList
                For r = 0 To as인쇄.Count - 1


                    arSP = util.drSPLIT(as인쇄(r), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624208), 30, 1000)
                    If iSheet = -1 OrElse arSP(8) = as부서(iSheet) Then ar부서.Add(as인쇄(r))
                Next
                ' The record count is an upper bound on rows, because several records can share a
                ' row. The real count is set after the fill.
                .fp.Sheets(ar보험번호).RowCount = ar부서.Count
                ' i출력행 is the last row used, where -1 means none yet. It is reset per sheet
                ' together with the group and item keys and counters.
                i출력행 = -1
                sp = ""
                px = ""
                병열번호 = 0
                아이템시작번호 = 0
                기증열번호 = 0
                아이템열번호 = 0

                For r = 0 To ar부서.Count - 1
                    With .fp.Sheets(ar보험번호)

                        arSP = util.drSPLIT(ar부서(r), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624216), 30, 1000)

                        ' i년월 places the record in the day column for its field 21.
                        i년월 = Array.IndexOf(ar년월, arSP(21))
                        ' A change in fields 1 to 3 starts a new group. The group total restarts,
                        ' and the group's first row moves past the rows the previous group used;
                        ' if the first group used 3 rows, the next starts at row 3.
                        If sp <> arSP(1) & arSP(2) & arSP(3) Then
                            d총합 = 0
                            sp = arSP(1) & arSP(2) & arSP(3)
                            병열번호 += 기증열번호
                            기증열번호 = 0
                            bNEW1 = True
                        Else
                            bNEW1 = False
                        End If

                        ' Adding field 5 to the key starts a new item within the group, and the
                        ' item's first row moves past the previous item's rows.
                        If px <> arSP(1) & arSP(2) & arSP(3) & arSP(5) Then
                            px = arSP(1) & arSP(2) & arSP(3) & arSP(5)
                            아이템시작번호 += 아이템열번호
                            아이템열번호 = 0
                            bNEW2 = True
                        Else
                            bNEW2 = False
                        End If

                        ' A record for the same item is written into the item's first row if that
                        ' row's day cell is still empty; otherwise a new row is opened. For days
                        ' d1, d2, d1, the first d1 opens row 0, d2 reuses row 0 and the second d1
                        ' opens row 1.
                        If i출력행 > -1 AndAlso bNEW2 = False AndAlso .Cells(아이템시작번호, i월 + i년월).Text = "" Then
                            CUR = 아이템시작번호
                            If .Cells(CUR, 0).Text = "" Then
                                기증열번호 += 1
                                아이템열번호 += 1
                            End If
                        Else
                            i출력행 += 1
                            CUR = i출력행
                            기증열번호 += 1
                            아이템열번호 += 1
                        End If

                        ' The group total grows with every record, and rewriting it at the group's
                        ' first row each time leaves the full group total there after the group's
                        ' last record.
                        d총합 += util.drVAL(arSP(7), True)


                        ' The quantity goes into this record's day cell, so one row can hold
                        ' several days of the same item.
                        .Cells(CUR, i월 + i년월).Text = util.TRA(arSP(7), config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624224), -1, -1).Trim
                        .Cells(CUR, 0).Text = arSP(1)
                        .Cells(CUR, 1).Text = arSP(2)
                        .Cells(CUR, 2).Text = arSP(3)

                        .Cells(병열번호, 3).Text = util.TRA(d총합, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624230), -1, -1).Trim

                        ' The item and trailing fields come from the latest record written to this
                        ' row.
                        .Cells(CUR, 4).Text = arSP(5)
                        .Cells(CUR, 6).Text = arSP(6)
                        .Cells(CUR, i기증).Text = arSP(8)
                        .Cells(CUR, i기증 + 1).Text = arSP(19)
                        .Cells(CUR, i기증 + 2).Text = arSP(20)

                        ' Columns 0 to 3 are merged down over all rows the group has used so far.
                        ' The span is rewritten for each record, so it ends covering the whole
                        ' group.
                        .Cells(병열번호, 0).RowSpan = 기증열번호
                        .Cells(병열번호, 1).RowSpan = 기증열번호
                        .Cells(병열번호, 2).RowSpan = 기증열번호
                        .Cells(병열번호, 3).RowSpan = 기증열번호
                        If 기증열번호 > 1 Then
                            .Cells(병열번호, 0, 병열번호, 3).VerticalAlignment = CellVerticalAlignment.Center
                        Else
                            .Cells(병열번호, 0, 병열번호, 3).VerticalAlignment = CellVerticalAlignment.Center
                        End If
                    End With
                Next

                ' The sheet is cut to the rows actually used.
                .fp.Sheets(ar보험번호).RowCount = i출력행 + 1

                ' i출력행 is reused as the row counter here. Each row's column 5 gets the sum of its
                ' day columns; a row with 2 on one day and 3 on another shows 5.
                For i출력행 = 0 To .fp.Sheets(ar보험번호).RowCount - 1
                    금액 = 0
                    For c As Integer = i월 To i월 + ar년월.Length - 1
                        금액 += util.drVAL(.fp.Sheets(ar보험번호).Cells(i출력행, c).Text, True)
                    Next
                    .fp.Sheets(ar보험번호).Cells(i출력행, 5).Text = util.TRA(금액, config.xxPICEA, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3624236), -1, -1).Trim
                Next

            Next '보험 SHEET

            ' This flag is set only when every sheet has been built. Each early return leaves it
            ' unchanged.
            bFontBot.Dispose()
            is출력완료 = True
        End With
    End Sub

End Class
