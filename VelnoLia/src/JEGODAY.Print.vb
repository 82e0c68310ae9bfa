Imports VelnoLia.Util
Imports FarPoint.Win.Spread
Imports System.Threading

Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the background thread started for JeFORMPRINT2. It is replaced by a new Thread on each
    ''' successful print click.
    ''' </summary>
    Private thPrint As Thread
    Private nDay As Integer
    ''' <summary>
    ''' Start and end dates of the report, converted from dt1 and dt2 by util.DTOC just before the
    ''' demo check.
    ''' </summary>
    Private sDay As String
    Private eDay As String
    ''' <summary>
    ''' Branch array returned by m_cTrade.JIGARR만들기 from the list view and the radio choice.
    ''' </summary>
    Private arrJIJUM As Integer()
    ''' <summary>
    ''' Checked after JIGARR만들기; -1 stops the print.
    ''' </summary>
    Private nLev1 As Integer
    Private nLev2 As Integer

    ''' <summary>
    ''' Print form created per run in btPrint_Click. F출력칼럼표 writes its column table into this
    ''' form's spEXTEND.
    ''' </summary>
    Private m_frmPRINTs_자료제외 As frmPRINT
    Private m_cTrade As C지점고정


    '// 양식 지정하면 -> 미리 지정된 배열을 스프레드에 배열에 넣어준다.
    Private Function F출력칼럼표() As String(,)
        ' Fills the frmPRINT instance's spEXTEND with 86 fixed column definitions (rows 0 to 85),
        ' so it needs m_frmPRINTs_자료제외 to exist already; in the shown code that object is only
        ' created in btPrint_Click. Column 0 of each row is a caret-separated definition string
        ' (key, caption, then further fields, with the sixth being C, L or R) and column 1 is
        ' always left empty.
        m_frmPRINTs_자료제외.spEXTEND = New String(85, 1) {}
        m_frmPRINTs_자료제외.spEXTEND(0, 0) = "000^거래처코드^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(0, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(1, 0) = "JPNBUNHO^전표번호^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(1, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(2, 0) = "SILCODE^매장/지점코드^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(2, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(3, 0) = "SILNAME^매장/지점명^0^^1^L^"
        m_frmPRINTs_자료제외.spEXTEND(3, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(4, 0) = "JPN_DATE^날짜^0^10^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(4, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(5, 0) = "111^코드^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(5, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(6, 0) = "222^품명^0^^1^L^"
        m_frmPRINTs_자료제외.spEXTEND(6, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(7, 0) = "333^규격^0^^1^L^"
        m_frmPRINTs_자료제외.spEXTEND(7, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(8, 0) = "444^기초^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(8, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(9, 0) = "555^입고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(9, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(10, 0) = "666^출고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(10, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(11, 0) = "777^부가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(11, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(12, 0) = "888^공급가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(12, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(13, 0) = "999^단가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(13, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(14, 0) = "101^이동입고^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(14, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(15, 0) = "112^이동출고^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(15, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(16, 0) = "121^입출재고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(16, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(17, 0) = "622^금액^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(17, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(18, 0) = "155^도매^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(18, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(19, 0) = "166^소매^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(19, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(20, 0) = "177^기타^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(20, 1) = ""
        ' From here the rows repeat in groups of a caption row followed by its figures. Suffix N
        ' is 남자정상품 (rows 22–34), A is 남자아울렛 (35–47), 1 is 여성정상 (48–60), 1A is 여성아울렛 (61–73), and
        ' 주방 is rows 74–85. The 주방 group has no 기타 row, so it is one row shorter than the others.
        m_frmPRINTs_자료제외.spEXTEND(21, 0) = "111C^코드^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(21, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(22, 0) = "113N^남자정상품^0^^1^L^"
        m_frmPRINTs_자료제외.spEXTEND(22, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(23, 0) = "443N^기초^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(23, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(24, 0) = "553N^입고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(24, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(25, 0) = "663N^출고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(25, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(26, 0) = "773N^부가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(26, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(27, 0) = "883N^공급가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(27, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(28, 0) = "1013N^이동입고^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(28, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(29, 0) = "1123N^이동출고^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(29, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(30, 0) = "1213N^입출재고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(30, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(31, 0) = "6223N^금액^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(31, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(32, 0) = "1553N^도매^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(32, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(33, 0) = "1663N^소매^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(33, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(34, 0) = "1773N^기타^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(34, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(35, 0) = "113A^남자아울렛^0^^1^L^"
        m_frmPRINTs_자료제외.spEXTEND(35, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(36, 0) = "443A^기초^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(36, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(37, 0) = "553A^입고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(37, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(38, 0) = "663A^출고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(38, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(39, 0) = "773A^부가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(39, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(40, 0) = "883A^공급가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(40, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(41, 0) = "1013A^이동입고^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(41, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(42, 0) = "1123A^이동출고^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(42, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(43, 0) = "1213A^입출재고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(43, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(44, 0) = "6223A^금액^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(44, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(45, 0) = "1553A^도매^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(45, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(46, 0) = "1663A^소매^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(46, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(47, 0) = "1773A^기타^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(47, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(48, 0) = "1131^여성정상^0^^1^L^"
        m_frmPRINTs_자료제외.spEXTEND(48, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(49, 0) = "4431^기초^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(49, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(50, 0) = "5531^입고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(50, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(51, 0) = "6631^출고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(51, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(52, 0) = "7731^부가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(52, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(53, 0) = "8831^공급가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(53, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(54, 0) = "10131^이동입고^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(54, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(55, 0) = "11231^이동출고^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(55, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(56, 0) = "12131^입출재고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(56, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(57, 0) = "62231^금액^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(57, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(58, 0) = "15531^도매^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(58, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(59, 0) = "16631^소매^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(59, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(60, 0) = "17731^기타^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(60, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(61, 0) = "1131A^여성아울렛^0^^1^L^"
        m_frmPRINTs_자료제외.spEXTEND(61, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(62, 0) = "4431A^기초^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(62, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(63, 0) = "5531A^입고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(63, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(64, 0) = "6631A^출고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(64, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(65, 0) = "7731A^부가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(65, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(66, 0) = "8831A^공급가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(66, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(67, 0) = "10131A^이동입고^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(67, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(68, 0) = "11231A^이동출고^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(68, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(69, 0) = "12131A^입출재고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(69, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(70, 0) = "62231A^금액^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(70, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(71, 0) = "15531A^도매^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(71, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(72, 0) = "16631A^소매^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(72, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(73, 0) = "17731A^기타^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(73, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(74, 0) = "1111^주방^0^^1^L^"
        m_frmPRINTs_자료제외.spEXTEND(74, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(75, 0) = "4441^기초^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(75, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(76, 0) = "5551^입고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(76, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(77, 0) = "6661^출고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(77, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(78, 0) = "7771^부가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(78, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(79, 0) = "8881^공급가^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(79, 1) = ""
        ' Rows 80 to 85 follow the same 주방 key pattern as the rows above them (1011 through
        ' 1661), like the 4441 to 8881 keys.
        m_frmPRINTs_자료제외.spEXTEND(80, 0) = "1011^이동입고^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(80, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(81, 0) = "1121^이동출고^0^^1^C^"
        m_frmPRINTs_자료제외.spEXTEND(81, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(82, 0) = "1211^입출재고^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(82, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(83, 0) = "6221^금액^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(83, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(84, 0) = "1551^도매^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(84, 1) = ""
        m_frmPRINTs_자료제외.spEXTEND(85, 0) = "1661^소매^0^^1^R^"
        m_frmPRINTs_자료제외.spEXTEND(85, 1) = ""

        ' GetUpperBound gives the highest index, not the count. col therefore equals 85 + U + 1,
        ' where U is jegocom배열's upper bound. spS(col, 1) then holds 86 + U + 1 rows, exactly both
        ' tables. For example, if jegocom배열 has 10 rows (U = 9), col = 95 and spS has 96 rows. An
        ' empty jegocom배열 (U = -1) gives col = 85 and only the fixed rows.
        Dim col = (m_frmPRINTs_자료제외.spEXTEND.GetUpperBound(0) _
        + ItemUT.jegocom배열.GetUpperBound(0)) + 1
        Dim spS(col, 1) As String

        ' Copies the 86 fixed definitions into the front of the merged table unchanged, in their
        ' original order.
        For ii = 0 To m_frmPRINTs_자료제외.spEXTEND.GetUpperBound(0)
            spS(ii, 0) = m_frmPRINTs_자료제외.spEXTEND(ii, 0)
            spS(ii, 1) = m_frmPRINTs_자료제외.spEXTEND(ii, 1)
        Next

        ' Appends the shared jegocom배열 rows after the fixed rows, starting at index 86. spEXTEND
        ' itself keeps only the fixed 86 rows.
        For ii = 0 To ItemUT.jegocom배열.GetUpperBound(0)
            spS(m_frmPRINTs_자료제외.spEXTEND.GetUpperBound(0) + 1 + ii, 0) = ItemUT.jegocom배열(ii, 0)
            spS(m_frmPRINTs_자료제외.spEXTEND.GetUpperBound(0) + 1 + ii, 1) = ItemUT.jegocom배열(ii, 1)
        Next
        ' The caller receives a new array rather than spS itself.
        Return CType(spS.Clone(), String(,))
    End Function



    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btSQL고속인쇄.Click


        ' The checks run in a fixed order: data source, layout, demo, branch selection, then stock
        ' data. Each failure returns before the print form and thread are created. The data source
        ' must be exactly the string "ACCESS"; any other connection is refused with a message
        ' asking the user to reconnect to an Access file.
        If config.XDB <> "ACCESS" Then
            MsgBox("시작매장의 정보를 처리하기위해 ACCESS파일로 수정해연결하셔야합니다.", MsgBoxStyle.Information, "경로참조요")
            Exit Sub
        End If

        ' Only the first two layout entries are accepted. SelectedIndex -1 (nothing chosen) also
        ' passes this test, because it is less than 2.
        If cb양식.SelectedIndex >= 2 Then
            MsgBox(" '거래/매출전표'의 '전표양식변환설정을 참고하시기 바랍니다.", MsgBoxStyle.Information, "양식에 맞지않음")
            Return
        End If

        ' This is set before the demo, branch and stock checks, so it is already True when any of
        ' them exits.
        bProcBtn = True

        ' The pickers are read into fields here on the UI thread. thPrint.Start is called without
        ' an argument, so the background work takes its date range from these fields.
        sDay = util.DTOC(dt1.Value, False, 0)
        eDay = util.DTOC(dt2.Value, False, 0)

        'DEMO용 체크
        If config.DemoCheck(sDay, eDay, nDay, nLev2, True) = False Then Exit Sub

        ' Builds the branch array from the list view and the head office / branch radio choice. A
        ' value of -1 left in nLev1 afterwards is treated as "nothing to print": the cursor is
        ' reset, 작업모드설정(False) is called and the handler stops.
        arrJIJUM = m_cTrade.JIGARR만들기(lst지점, nLev1, rd본사.Checked, rd지점.Checked, False)
        If nLev1 = -1 Then
            Me.Cursor = Cursors.Arrow
            작업모드설정(False)
            Exit Sub
        End If


        ' Verifies the stock data with both arguments passed as Nothing. On failure it takes the
        ' same exit path as an empty branch selection.
        If MainUt.JEGOCHECK(Nothing, Nothing) = False Then
            Me.Cursor = Cursors.Arrow
            작업모드설정(False)
            Exit Sub
        End If

        ' Printing only subtotals implies subtotals, so 소계 is forced on. It is never forced off
        ' here.
        If ck소계만출력.Checked = True Then
            ck소계.Checked = True
        End If
        ' The opposite of the 작업모드설정(False) calls on the exit paths above. It is reached only
        ' after every check has passed.
        작업모드설정(True)

        ' A new print form is created on every run, so each print works on a fresh spEXTEND and
        ' does not reuse the previous run's form.
        m_frmPRINTs_자료제외 = New frmPRINT

        ' The form is registered in config.al독립폼 as a two-element entry whose second item is an
        ' empty string.
        config.al독립폼.Add(New Object() {m_frmPRINTs_자료제외, ""})
        Me.Cursor = Cursors.WaitCursor
        ' The print runs on a new thread that is started immediately. This handler does not
        ' restore the wait cursor set just above, and it does not wait for the thread.
        thPrint = New Thread(AddressOf JeFORMPRINT2)
        thPrint.Start()
    End Sub
    ''' <summary>
    ''' Set True by btPrint_Click once the data source and layout checks pass.
    ''' </summary>
    Private bProcBtn As Boolean


End Class
