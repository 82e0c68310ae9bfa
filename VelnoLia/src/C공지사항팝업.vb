Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread

''' <summary>
''' Fetches announcements past a stored marker, saves the newest row's id as the new marker and
''' opens a help window for each row. Staff get every row. Customers only get rows that pass
''' F사용자공지사항 against this installation's settings.
''' </summary>
Public Class C공지사항팝업
    ''' <summary>
    ''' The constructor argument overwrites the field's False default. It fixes, for the object's
    ''' lifetime, which marker, query prefix and filtering rule F공지사항팝업 uses.
    ''' </summary>
    Sub New(ByVal is직원용 As Boolean)
        Me.is직원용 = is직원용
    End Sub
    Public is직원용 As Boolean = False
    ''' <summary>
    ''' Holds the row count of the last successful fetch. A failed fetch exits before assigning it,
    ''' so the previous value (0 at first) remains.
    ''' </summary>
    Public p레코드수 As Integer
    ''' <summary>
    ''' Holds the ID of the announcement most recently passed to F보여주기.
    ''' </summary>
    Private pCNT As Integer
    Private p목록 As ArrayList = New ArrayList
    ''' <summary>
    ''' Reads the marker for the chosen audience and appends it to a fixed prefix to form the
    ''' condition sent to QryHome. It then saves the last returned row's id as the new marker before
    ''' any window opens. Because of that order, every fetched row is marked as seen even if showing
    ''' it fails or it is filtered out.
    ''' </summary>
    Sub F공지사항팝업()
        Dim c대상DATE As String
        Dim c조건 As String
        If is직원용 Then
            c대상DATE = util.cfgRead(FIELD.공지사항최종확인, "", "")

            c조건 = "공지사항 ------ " & c대상DATE

        Else
            ' When this setting equals 1, customer announcements are off. The method leaves before
            ' querying, so the customer marker stays unchanged.
            If util.cfg숫자(FIELD.외부공지사항, "", "") = 1 Then Exit Sub

            c대상DATE = util.cfgRead(FIELD.공지사항최종확인2, "", "")

            c조건 = "고객용 공지 ------ " & c대상DATE

        End If

        Dim 최종ID As String

        Dim pDS2 As DataTable

        Try

            ' The condition text is the only input the service gets from this method: a fixed
            ' prefix followed by the stored marker value.
            pDS2 = UtilWebService.QryHome(c조건, True)

        Catch ex As OleDbException
            ' On any failure the error is reported and the method returns without touching the
            ' marker, so the same fetch is attempted on the next call.
            util.F에러리포트("공지사항팝업", "", False)
            Exit Sub
        Catch ex As Exception
            util.F에러리포트("공지사항팝업", "", False)
            Exit Sub
        End Try

        p레코드수 = pDS2.Rows.Count
        ' With no rows nothing is shown and the marker is not rewritten. Otherwise the last row's
        ' id becomes the marker, so the row order from the service decides what is saved: rows
        ' with ids 10, 11, 12 in that order save 12.
        If p레코드수 = 0 Then Exit Sub

        최종ID = pDS2.Rows(p레코드수 - 1)("id")

        If is직원용 Then
            ' The staff marker is written before the loop, and staff rows are shown without any
            ' configuration filtering.
            cfg(FIELD.공지사항최종확인, 최종ID)

            For ii As Integer = 0 To pDS2.Rows.Count - 1
                ' The ID column value is converted implicitly to Integer for the help URL.
                pCNT = pDS2.Rows(ii)("ID")
                F보여주기(pCNT)
            Next
            ' Leaving here keeps staff from also running the customer path below.
            Exit Sub
        End If
        ' The customer marker covers all fetched rows, including ones the filter below rejects.
        ' Rejected rows are therefore never re-checked on later calls.
        cfg(FIELD.공지사항최종확인2, 최종ID)

        For ii As Integer = 0 To pDS2.Rows.Count - 1
            ' The 퇴화 column holds each row's targeting conditions. NullToStr lets rows with a DB
            ' null in that column still be evaluated.
            If F사용자공지사항(pDS2.Rows(ii)("ID"), NullToStr(pDS2.Rows(ii)("퇴화"))) Then

                pCNT = pDS2.Rows(ii)("ID")
                F보여주기(pCNT)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Opens a non-modal QNAhelp window pointed at the URL built for the id. Show returns at once,
    ''' so a loop over several rows leaves several windows open together.
    ''' </summary>
    Private Sub F보여주기(ByVal a As Integer)
        Dim c As QNAhelp
        c = New QNAhelp
        c.url = UtilWebService.url_Help(a)
        c.Text = "엔핵스 도움말"
        c.Show()
    End Sub

    ''' <summary>
    ''' Loads the condition string into a GongJiCFG and reads its combo selections as criteria.
    ''' Index 0 means no restriction, and every active criterion must match: the first mismatch
    ''' returns False. Most criteria compare the selected index directly with a setting, so index 2
    ''' requires the value 2. 발주관리 instead compares against index minus one, so index 1 requires
    ''' svFS_BALJU = 0.
    ''' </summary>
    Public Function F사용자공지사항(ByVal cid As Integer, ByVal c공지조건 As String) As Boolean
        Dim f공지 As GongJiCFG
        f공지 = New GongJiCFG
        f공지.p공지조건 = c공지조건
        ' p공지조건 must be set before F초기화, since the combo selections read below come from this
        ' initialisation.
        f공지.F초기화()


        Dim 읽기전용 As Boolean = True


        ' 데이타베이스
        If f공지.cbDB.SelectedIndex > 0 Then
            ' The database criterion compares XDB with text, not an index: the part of the
            ' selected item's text that SUBS returns from position 4 onward.
            If XDB <> SUBS(f공지.cbDB.Text, 4, 10000000) Then Return False
        End If

        ' 특수업종
        If f공지.cb특수업종.SelectedIndex > 0 Then
            ' The index-to-value match means the combo's item order must follow the numbering of
            ' cfgFWORK.
            If cfgFWORK <> f공지.cb특수업종.SelectedIndex Then Return False

        End If

        ' 지점처리
        If f공지.cb지점처리.SelectedIndex > 0 Then
            If svFJIJOM <> f공지.cb지점처리.SelectedIndex Then Return False
        End If
        ' 제조처리
        If f공지.cb제조처리.SelectedIndex > 0 Then
            If svFJEJO <> f공지.cb제조처리.SelectedIndex Then Return False
        End If

        ' 사원처리
        If f공지.cb사원처리.SelectedIndex > 0 Then
            If cfgFJUNINP17 <> f공지.cb사원처리.SelectedIndex Then Return False

        End If

        ' 지점고정
        If f공지.cb지점고정.SelectedIndex > 0 Then
            ' This reads x지점고정 together with cb지점처리's index, not cb지점고정's own index. A value of 0
            ' rejects when 지점처리 is item 1, and a value above 0 rejects when it is item 2. A
            ' negative value passes both checks.
            If x지점고정 = 0 Then
                If f공지.cb지점처리.SelectedIndex = 1 Then Return False
            End If
            If x지점고정 > 0 Then
                If f공지.cb지점처리.SelectedIndex = 2 Then Return False

            End If
        End If

        ' 회계처리
        If f공지.cb회계처리.SelectedIndex > 0 Then
            ' Same index-equals-setting rule, applied to svFACC.
            If svFACC <> f공지.cb회계처리.SelectedIndex Then Return False

        End If

        ' 구버전
        If f공지.cb구버전.SelectedIndex > 0 Then
            ' The announcement is hidden when the version text at the start of the condition
            ' string equals this installation's version. Case 1 compares 8 characters with
            ' SUBS(VER_NO, 6, 8). Case 2 compares 10 characters, adding RSPACE(VER_NO_SUB, 2) to
            ' the version. Other indices impose nothing.
            Select Case f공지.cb구버전.SelectedIndex
                Case 1 ' 버전
                    If drLEFT(c공지조건, 8) = SUBS(VER_NO, 6, 8) Then Return False
                Case 2 ' 업그레이드
                    If drLEFT(c공지조건, 10) = SUBS(VER_NO, 6, 8) + RSPACE(VER_NO_SUB, 2) Then Return False

            End Select

        End If

        ' 발주관리
        If f공지.cb발주관리.SelectedIndex > 0 AndAlso svFS_BALJU <> (f공지.cb발주관리.SelectedIndex - 1) Then Return False

        ' 사용제품
        If f공지.cb사용제품.SelectedIndex > 0 Then
            ' Cases 1–4 require one exact MAINWORK value. Case 5 accepts anything but one value,
            ' and case 6 accepts either of two values. Indices above 6 add no restriction.
            Select Case f공지.cb사용제품.SelectedIndex
                Case 1
                    If MAINWORK <> "5.0관리" Then Return False
                Case 2
                    If MAINWORK <> "5.1도소매" Then Return False

                Case 3
                    If MAINWORK <> "5.2미용" Then Return False
                Case 4
                    If MAINWORK <> "5.5건설" Then Return False
                Case 5
                    If MAINWORK = "5.0관리" Then Return False
                Case 6 ' 병의원
                    If MAINWORK <> "5.7병의원" AndAlso MAINWORK <> "5.6병의원" Then Return False
            End Select
        End If

        ' 재고금액평가
        If f공지.cb재고금액평가.SelectedIndex > 0 Then
            ' Same index-equals-setting rule, applied to svFJEGOGUM.
            If svFJEGOGUM <> f공지.cb재고금액평가.SelectedIndex Then Return False
        End If

        ' 간이이익산출
        If f공지.cb간이이익산출.SelectedIndex > 0 Then
            ' Same index-equals-setting rule, applied to svFWONGA2.
            If svFWONGA2 <> f공지.cb간이이익산출.SelectedIndex Then Return False
        End If

        ' Reached only when every active criterion matched, including when no combo has a
        ' selection above 0.
        Return True

    End Function

End Class

Public Class CL답변모음
    ''' <summary>
    ''' Returns the first column of up to 100 rows for PARTCODE, highest ID first. With is내꺼만 the
    ''' query keeps rows whose uf_ID(ID) equals the value drLEFT gives for xID and 3; otherwise it
    ''' keeps all other rows. On failure the error is reported and an empty list is returned, the
    ''' same result as no matching rows.
    ''' </summary>
    Public Function QNA단답형DB(Optional ByVal is내꺼만 As Boolean = False, Optional ByVal PARTCODE As Integer = 116) As ArrayList
        Dim MyConn As New OleDbConnection(ConnStr)
        Dim QRY As String
        Dim MyDataAdapter As OleDb.OleDbDataAdapter
        Dim MyDataTable As DataTable
        Dim struREAD As ArrayList = New ArrayList
        If is내꺼만 Then
            ' PARTCODE is an Integer, so only digits reach the text. The ID comparison goes
            ' through the ? placeholder instead.
            QRY = "select top 100 * from UQnaQ where PARTCODE = " & PARTCODE & " and dbo.uf_ID(ID) = ? order by ID desc"
        Else
            QRY = "select top 100 * from uQnaQ where PARTCODE = " & PARTCODE & " and dbo.uf_ID(ID) <> ? order by ID desc"

        End If

        MyDataAdapter = New OleDb.OleDbDataAdapter(QRY, MyConn)
        ' OleDb binds parameters by position, so the "@ID" name is not what links the value to the
        ' ? placeholder.
        MyDataAdapter.SelectCommand.Parameters.AddWithValue("@ID", drLEFT(xID, 3))
        MyDataTable = New DataTable 'DataSet을 위한 DataTable
        Try
            ' Fill opens and closes the connection itself when it is closed on entry.
            MyDataAdapter.Fill(MyDataTable) ' 데이터어댑터 객체로부터 DS를 Fill
        Catch ex As Exception
            F에러리포트("QNA단답형DB" & PARTCODE, "", False)
            Return struREAD

        End Try

        Dim ii As Integer
        For ii = 0 To MyDataTable.Rows.Count - 1
            ' Only column 0 of each row is collected, and NullToStr turns DB nulls into strings.
            struREAD.Add(NullToStr(MyDataTable.Rows(ii)(0)))
        Next

        Return struREAD

    End Function
    ''' <summary>
    ''' Returns 34 queries split into triples: SELECT header, partcode filter, ORDER BY clause. A
    ''' caller must join the three parts at 3k, 3k+1 and 3k+2; elements 3, 4 and 5 together form the
    ''' query for partcode 117.
    ''' </summary>
    Function QNA배열() As String()
        Dim struQray(102) As String
        ' Only this first query orders by a.id. The next four take 16 rows ordered by faindex, and
        ' the rest take 11 rows; from element 71 on the clause is qualified as A.faindex.
        struQray(0) = "select top 16 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(1) = "       partcode = 116 and ftoggle=1 "
        struQray(2) = "        order by a.id desc"

        struQray(3) = "select top 16 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(4) = "        partcode = 117 and ftoggle=1 "
        struQray(5) = "       order by faindex desc"
        struQray(6) = "select top 16 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(7) = "        partcode = 118 and ftoggle=1 "
        struQray(8) = "       order by faindex desc"
        struQray(9) = "select top 16 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(10) = "        partcode = 119 and ftoggle=1 "
        struQray(11) = "       order by faindex desc"
        struQray(12) = "select top 16 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(13) = "        partcode = 120 and ftoggle=1 "
        struQray(14) = "       order by faindex desc"
        struQray(15) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(16) = "        partcode = 121 and ftoggle=1 "
        struQray(17) = "       order by faindex desc"
        struQray(18) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(19) = "        partcode = 891 and ftoggle=1 "
        struQray(20) = "       order by faindex desc"

        struQray(21) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(22) = "         partcode = 221 and ftoggle=1 "
        struQray(23) = "       order by faindex desc"
        struQray(24) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(25) = "        partcode = 891 and ftoggle=1 "
        struQray(26) = "      order by faindex desc"
        struQray(27) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(28) = "        partcode = 224 and ftoggle=1 "
        struQray(29) = "       order by faindex desc"
        struQray(30) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(31) = "        partcode = 223 and ftoggle=1 "
        struQray(32) = "       order by faindex desc"
        struQray(33) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(34) = "        partcode = 1224 and ftoggle=1 "
        struQray(35) = "       order by faindex desc"
        struQray(36) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(37) = "        partcode = 1226 and ftoggle=1 "
        struQray(38) = "       order by faindex desc"
        struQray(39) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(40) = "        partcode = 225 and ftoggle=1 "
        struQray(41) = "       order by faindex desc"
        struQray(42) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(43) = "        partcode = 93 and ftoggle=1 "
        struQray(44) = "       order by faindex desc"
        struQray(45) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(46) = "        partcode = 1364 and ftoggle=1 "
        struQray(47) = "       order by faindex desc"

        struQray(48) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(49) = "        partcode = 226 and ftoggle=1 "
        struQray(50) = "       order by faindex desc"

        struQray(51) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(52) = "        partcode = 1226 and ftoggle=1 "
        struQray(53) = "       order by faindex desc"

        struQray(54) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(55) = "        partcode = 1226 and ftoggle=1 "
        struQray(56) = "       order by faindex desc"
        struQray(57) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(58) = "        partcode = 40 and ftoggle=1 "
        struQray(59) = "       order by faindex desc"
        struQray(60) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(61) = "        partcode = 123 and ftoggle=1 "
        struQray(62) = "       order by faindex desc"
        struQray(63) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(64) = "        partcode = 279 and ftoggle=1 "
        struQray(65) = "       order by faindex desc"
        struQray(66) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(67) = "        partcode = 280 and ftoggle=1 "
        struQray(68) = "       order by faindex desc"

        struQray(69) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(70) = "        partcode = 353 and ftoggle=1 "
        struQray(71) = "       order by A.faindex desc"
        struQray(72) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(73) = "        partcode = 366 and ftoggle=1 "
        struQray(74) = "       order by A.faindex desc"
        struQray(75) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(76) = "        partcode = 378 and ftoggle=1 "
        struQray(77) = "       order by A.faindex desc"

        struQray(78) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(79) = "        partcode = 380 and ftoggle=1 "
        struQray(80) = "       order by A.faindex desc"

        struQray(81) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(82) = "        partcode = 393 and ftoggle=1 "
        struQray(83) = "       order by A.faindex desc"
        struQray(84) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(85) = "        partcode = 509 and ftoggle=1 "
        struQray(86) = "       order by A.faindex desc"
        struQray(87) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(88) = "        partcode = 717 and ftoggle=1 "
        struQray(89) = "       order by A.faindex desc"

        struQray(90) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(91) = "        partcode = 1363 and ftoggle=1 "
        struQray(92) = "       order by A.faindex desc"
        struQray(93) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(94) = "        partcode = 1362 and ftoggle=1 "
        struQray(95) = "       order by A.faindex desc"

        struQray(96) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(97) = "        partcode = 1358 and ftoggle=1 "
        struQray(98) = "       order by A.faindex desc"

        struQray(99) = "select top 11 *  from uQnaQ as Q right outer join CJEUMV20_LIC.dbo.fuQnaA_V75() AS A on Q.id = A.qid WHERE  "
        struQray(100) = "        partcode = 378 and ftoggle=1 "
        struQray(101) = "       order by A.faindex desc"
        ' Element 102 follows the last triple and does not belong to any query.
        struQray(102) = ""


        Return struQray

    End Function

End Class

''' <summary>
''' Prints p출력내용 as one page by placing it in the single cell of a FarPoint sheet and drawing that
''' sheet. Set p출력내용 before calling Print, since OnBeginPrint copies it into the cell.
''' </summary>
Public Class List1
    Inherits PrintDocument
    Public p출력내용 As String = ""

    ''' <summary>
    ''' The spread control exists only to own pSheet so OwnerPrintDraw can render it.
    ''' </summary>
    Dim pFP As New FarPoint.Win.Spread.FpSpread
    Dim pSheet As New SheetView
    Dim pText As New CellType.TextCellType
    Dim pFont As New Font("굴림", 14, FontStyle.Bold)

    ''' <summary>
    ''' Sizes the one cell to the default paper's width and height and turns off headers, grid and
    ''' border in the sheet's print settings. It then adds the sheet to pFP. The text cell wraps
    ''' across lines and accepts at most 4096 characters.
    ''' </summary>
    Protected Overrides Sub OnBeginPrint(ByVal ev As PrintEventArgs)
        MyBase.OnBeginPrint(ev)
        pSheet.RowCount = 1
        pSheet.ColumnCount = 1
        pSheet.Rows(0).Height = DefaultPageSettings.PaperSize.Height
        pSheet.Columns(0).Width = DefaultPageSettings.PaperSize.Width
        With pSheet.PrintInfo
            .ShowRowHeaders = False
            .ShowColumnHeaders = False
            .ShowGrid = False
            .ShowBorder = False
        End With
        pText.Multiline = True
        pText.WordWrap = True
        pText.MaxLength = 4096
        pSheet.Cells(0, 0).CellType = pText
        pSheet.Cells(0, 0).Text = p출력내용
        pFP.Sheets.Add(pSheet)
    End Sub
    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        MyBase.OnPrintPage(e)

        ' The drawing area starts 20 units in from the page corner and is as large as the cell,
        ' which is the paper size.
        Dim r As New Rectangle(20, 20, CInt(pSheet.Columns(0).Width), CInt(pSheet.Rows(0).Height))
        ' Draws the first sheet (index 0) of pFP into r on the page's Graphics.
        pFP.OwnerPrintDraw(e.Graphics, r, 0, 1)
        ' Exactly one page is always printed; text that does not fit in the cell does not continue
        ' onto another page.
        e.HasMorePages = False

    End Sub
End Class
