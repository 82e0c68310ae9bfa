Imports VB = Microsoft.VisualBasic

''' <summary>
''' Modal dialog whose caller reads the public fields after ShowDialog; only 확인 sets
''' DialogResult.OK, so those fields are meaningful only when the dialog returns OK.
''' </summary>
Public Class [POST]

    '외부변수
    Public c우편번호 As String   '외부에서 사용할 변수
    ''' <summary>
    ''' Copied from lb완성된주소. If 확인 runs on an empty sheet, this is still set, but DialogResult is
    ''' not, and the dialog stays open.
    ''' </summary>
    Public c주소 As String

    '내부변수
    Dim oDT As DataTable
    ''' <summary>
    ''' Together with is도로명주소, this chooses the grid layout, which search runs and which controls
    ''' show. When either flag is True the dialog works online; only when both are False does it
    ''' query the local database.
    ''' </summary>
    Dim is우편번호 As Boolean
    Dim is도로명주소 As Boolean
    ''' <summary>
    ''' Helper that builds the grid columns from spFIELD in Fp정의.
    ''' </summary>
    Dim fp유틸 As fp유틸

    '도로명주소에서 사용할 검색어
    Dim m_sSearchWord As String = ""

#Region " Windows Form 디자이너에서 생성한 코드 "

    ''' <summary>
    ''' is도로명주소 must be assigned before Fp정의, because that method reads the flags to pick the column
    ''' layout and widths.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Windows Form 디자이너에 필요합니다.
        InitializeComponent()


        'InitializeComponent() 호출 뒤 초기화 코드를 추가하십시오.

        is도로명주소 = True
        Me.Fp정의()
        is우편번호 = False
        Me.기본값()
    End Sub

#End Region

    Private Sub POST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's own KeyUp handler (임시_KeyUp) see Escape even when a child
        ' control has focus.
        Me.KeyPreview = True
        '단축키사용 - ESC-취소

        If Me.tb검색.Text.Length > 0 Then
            Fp.Focus()
        Else
            Me.tb검색.Focus()
            Me.bt검색.Text = "검색<Enter>"
        End If

        '도로명주소의경우 우편번호 업데이트에 해당되는 버튼은 숨김
        If is도로명주소 Or is우편번호 Then
            ' This button opens the PostDown dialog, which only the local-database mode depends
            ' on.
            bt우편번호업데이트.Visible = False
        End If
    End Sub

    '***** Form의 기본필드 정의
    Private Sub Fp정의()
        fp유틸 = New fp유틸(Fp)

        ' Each spFIELD row starts with a column header, and fp정의 builds the grid columns from
        ' these rows. Online modes get three columns, filled by position from the XML result;
        ' local mode gets six.
        If is도로명주소 Or is우편번호 Then
            Me.fp유틸.spFIELD = {{"우편번호", "", ""}, {"시도", "", ""}, {"시군구", "", ""}}
        Else
            Me.fp유틸.spFIELD = {{"우편번호", "", ""}, {"한글도로명주소", "", ""}, {"동명", "", ""}, {"건물관리번호", "", ""}, {"일련번호", "", ""}, {"시도명", "", ""}}
        End If

        fp유틸.spEXTEND = New String(,) {}
        fp유틸.fp정의(False, True)

        Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both

        If is도로명주소 Or is우편번호 Then
            ' The local layout sets widths for five of its six columns; the sixth keeps the width
            ' fp정의 gave it.
            FpS.Columns(0).Width = 61
            FpS.Columns(1).Width = 357
            FpS.Columns(2).Width = 357
        Else
            FpS.Columns(0).Width = 61
            FpS.Columns(1).Width = 45
            FpS.Columns(2).Width = 99
            FpS.Columns(3).Width = 228
            FpS.Columns(4).Width = 103
        End If

        ' A cfgFCOLOR of 0 keeps the black skin and the system background. Any other value
        ' switches to the yellow skin and the configured background, and recolours the three
        ' buttons to match it.
        If config.cfgFCOLOR = 0 Then
            FpS.ActiveSkin = util_Farpoint.BlackSkin
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            FpS.ActiveSkin = util_Farpoint.YellowSkin
            Me.BackColor = config.cfg가변창바탕색
            util.F버튼색상처리(Me.BackColor, bt검색, bt취소, bt확인)
        End If
        Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        FpS.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        ' The grid starts empty; 확인 and tb나머지_TextChanged treat a sheet with zero rows as nothing
        ' selected.
        FpS.RowCount = 0
    End Sub

    ''' <summary>
    ''' Paged online search. It fetches page 1, reads the page count, creates one empty sheet tab
    ''' per page and fills only the first; Fp_SheetTabClick loads the other pages when their tabs
    ''' are clicked. It returns False on any network, service or empty-result outcome.
    ''' </summary>
    Public Function XML도로명주소검색5() As Boolean

        Dim startRow As Integer
        Dim message As String

        Me.Cursor = Cursors.WaitCursor
        Dim strSearch As String = tb검색.Text.Trim
        m_sSearchWord = strSearch
        Dim ssSearch As String() = Split(strSearch, " ")
        Dim oDS As DataSet
        Dim r As Integer
        Dim OpenApiURL As String = ""
        Dim ssOpenApiURL As String = "http://203.0.113.101/home/search/join_control/"
        Dim query As String = strSearch
        Dim webClient As New System.Net.WebClient
        webClient.Encoding = System.Text.Encoding.UTF8
        ' The callback address is percent-encoded as UTF-8, but the keyword is encoded as EUC-KR.
        ' Each Hangul syllable in the keyword therefore becomes two %XX pairs.
        ssOpenApiURL = System.Web.HttpUtility.UrlEncode(ssOpenApiURL, _
                System.Text.Encoding.GetEncoding("UTF-8"))
        query = System.Web.HttpUtility.UrlEncode(query, _
                 System.Text.Encoding.GetEncoding("EUC-KR"))

        ' No CurrentPage parameter is sent here, so this request fetches the first page.
        OpenApiURL = String.Format("http://openapi.epost.go.kr/postal/retrieveNewAdressAreaService?regkey={0}&target=postNew&query={1}&ssOpenApiURL={2}", _
        "YOUR_EPOST_API_KEY", query, ssOpenApiURL)

        oDS = New DataSet
        Dim fileResult As System.IO.StreamReader
        '-----------------------------------------------------------------------------

        Try
            ' Any failure while connecting, receiving or parsing the XML lands in the single
            ' catch. The catch resets the cursor and returns False without touching the grid.
            Dim req As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create(OpenApiURL)
            req.Referer = "http://www.clinic-soft.example"
            Using result As System.Net.WebResponse = req.GetResponse()
                Dim resultStream As System.IO.Stream = result.GetResponseStream()
                resultStream.ReadTimeout = 5000
                fileResult = New System.IO.StreamReader(resultStream)
                oDS.ReadXml(fileResult)
                fileResult.Close()
            End Using
        Catch elo As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("인터넷 속도가 늦어 웹서버에 접속할수가업스니 5분후에 다시 시도하시요!")
            Return False
        End Try
        '-----------------------------------------------------------------------------
        If oDS.Tables.Count = 1 Then    '1 테이블이면 이는 오류 메시지임

            Me.Cursor = Cursors.Arrow
            message = oDS.Tables(0).Rows(0).ItemArray(5)
            If message.Trim.Length = 0 Then
                message = "허락되지 않은 액세스 방법입니다."
            End If

            MsgBox(message, MsgBoxStyle.Critical, "openAPI에서 다음과같은 에러가 발생하였습니다")
            Return False
        End If

        '2개의 테이블로 구성됨
        Try
            ' Row 0 of the header table carries the paging data: item 6 is read as the current
            ' page and item 8 as the total page count. The count is stored in the shared
            ' config.TotalPage, and a conversion failure returns False silently.
            startRow = util.drVAL(oDS.Tables(0).Rows(0).ItemArray(6), True)
            config.TotalPage = util.drVAL(oDS.Tables(0).Rows(0).ItemArray(8), True)
        Catch e As Exception
            Me.Cursor = Cursors.Arrow
            '   network오류
            Return False
        End Try


        ' The title shows the page position, for example 우편번호검색(1페이지/3페이지).
        Me.Text = "우편번호검색(" & startRow & "페이지/" & config.TotalPage & "페이지)"
        '시트변수로 미리 정의시켜두어야 참고할수 있음
        FpS.RowCount = 0
        ' Sheets are cut back to one and renamed by page number. With TotalPage = 3, the loop adds
        ' clones named 2 and 3; with TotalPage of 1 or less it adds none. FpS is emptied first, so
        ' every clone starts with zero rows, which Fp_SheetTabClick takes to mean the page has not
        ' been loaded yet.
        Me.Fp.Sheets(0).SheetName = 1
        Me.Fp.Sheets.Count = 1
        Dim i As Int32
        For i = 1 To config.TotalPage - 1
            Fp.Sheets.Add(fpUTIL.fpClone(FpS))
            Me.Fp.Sheets(i).SheetName = i + 1
        Next

        '첫번째 시트데이타 구성
        Dim oDT = oDS.Tables(1)

        Me.Fp.Sheets(0).RowCount = 0

        Me.Fp.Sheets(0).RowCount = oDT.Rows.Count

        ' A single row whose first column is blank is the service's marker for no matches.
        If oDT.Rows.Count = 1 And oDT.Rows(0).Item(0).ToString.Trim.Length = 0 Then
            Me.Fp.Sheets(0).RowCount = 0
            Me.Cursor = Cursors.Arrow
            MsgBox("검색된 데이타가 없습니다", MsgBoxStyle.Information, "확인")
            Return False
        End If
        ' The first three result columns are copied by position into the three grid columns.
        For r = 0 To oDT.Rows.Count - 1
            Me.Fp.Sheets(0).Cells(r, 0).Text = oDT.Rows(r)(0)
            Me.Fp.Sheets(0).Cells(r, 1).Text = oDT.Rows(r)(1)
            Me.Fp.Sheets(0).Cells(r, 2).Text = oDT.Rows(r)(2)
        Next
        oDT = Nothing

        ' Selects and centres the first row, then rebuilds the completed address for it, so
        ' lb완성된주소 is filled before the user clicks anything.
        If Me.Fp.Sheets(0).RowCount > 0 Then
            Me.Fp.Sheets(0).SetActiveCell(0, 0)
            Me.Fp.Sheets(0).AddSelection(0, 0, 1, 1)
            Me.Fp.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Center)

            tb나머지_TextChanged(New Object, New System.EventArgs)

        End If
        Me.Cursor = Cursors.Arrow
        Return True

    End Function

    ''' <summary>
    ''' Single-page online search used when is우편번호 is set. It fills FpS directly, builds no page
    ''' tabs and never changes the cursor.
    ''' </summary>
    Public Function XML도로명주소검색6() As Boolean

        Dim strSearch As String = tb검색.Text.Trim
        Dim ssSearch As String() = Split(strSearch, " ")
        ' Split on single spaces: "서울 중구" gives two parts and passes, but three words, or two
        ' words separated by a double space, give more than two parts and are rejected.
        If ssSearch.Length > 2 Then
            MsgBox("검색어는 두단어이상 입력할수 없습니다.", MsgBoxStyle.Information, "경고")
            Return False
        End If

        Dim oDS As DataSet
        Dim r As Integer
        Dim regkey As String = "YOUR_EPOST_API_KEY"
        Dim OpenApiURL As String = "http://openapi.epost.go.kr/postal/retrieveNewAdressAreaService?target=new_address&regkey="

        Dim query As String = strSearch
        Dim ssOpenApiURL As String = "http://203.0.113.101/home/search/join_control/"
        Dim webClient As New System.Net.WebClient
        webClient.Encoding = System.Text.Encoding.UTF8
        ssOpenApiURL = System.Web.HttpUtility.UrlEncode(ssOpenApiURL, _
                System.Text.Encoding.GetEncoding("UTF-8"))
        query = System.Web.HttpUtility.UrlEncode(query, _
                 System.Text.Encoding.GetEncoding("EUC-KR"))

        ' This request uses a different target value from the paged search and carries no page
        ' number.
        OpenApiURL = String.Format("{0}{1}&query={2}&ssOpenApiURL={3}", OpenApiURL, regkey, query, ssOpenApiURL)

        oDS = New DataSet

        '-----------------------------------------------------------------------------
        Dim fileResult As System.IO.StreamReader
        Try
            Dim req As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create(OpenApiURL)
            req.Referer = "http://www.clinic-soft.example"
            Using result As System.Net.WebResponse = req.GetResponse()
                Dim resultStream As System.IO.Stream = result.GetResponseStream()
                resultStream.ReadTimeout = 5000
                fileResult = New System.IO.StreamReader(resultStream)
                oDS.ReadXml(fileResult)
                fileResult.Close()
            End Using
        Catch elo As Exception
            MsgBox("인터넷 속도가 늦어 웹서버에 접속할수가업스니 5분후에 다시 시도하시요!")
            Return False
        End Try
        '-----------------------------------------------------------------------------
        If oDS.Tables.Count = 1 Then    '1 테이블이면 이는 오류 메시지임
            MsgBox(oDS.Tables(0).Rows(0).ItemArray(5), MsgBoxStyle.Critical, "openAPI에서 다음과같은 에러가 발생하였습니다")
            Return False
        End If
        Dim oDT = oDS.Tables(1)
        FpS.RowCount = 0
        FpS.RowCount = oDT.Rows.Count
        If oDT.Rows.Count = 1 And oDT.Rows(0).Item(0).ToString.Trim.Length = 0 Then
            FpS.RowCount = 0
            MsgBox("검색된 데이타가 없습니다", MsgBoxStyle.Information, "확인")
            Return False
        End If
        For r = 0 To oDT.Rows.Count - 1
            FpS.Cells(r, 0).Text = oDT.Rows(r)(0)
            FpS.Cells(r, 1).Text = oDT.Rows(r)(1)
            FpS.Cells(r, 2).Text = oDT.Rows(r)(2)
        Next
        oDT = Nothing


        If FpS.RowCount > 0 Then
            FpS.SetActiveCell(0, 0)
            FpS.AddSelection(0, 0, 1, 1)

            tb나머지_TextChanged(New Object, New System.EventArgs)

        End If

        Return True

    End Function

    ''' <summary>
    ''' Entry point for both search buttons and Enter. Online modes hand off to F도로명주소검색; otherwise
    ''' a prefix search runs against the local Jet database. Only trailing spaces are trimmed, so
    ''' leading spaces stay part of the prefix.
    ''' </summary>
    Public Function F검색() As Boolean
        If is도로명주소 Or is우편번호 Then
            Return F도로명주소검색()  '도로명주소검색
        End If
        Dim da As OleDb.OleDbDataAdapter
        Dim oleDB As OleDb.OleDbConnection
        Dim strDB As String
        Dim r As Integer
        Dim strSearch As String = Me.tb검색.Text.TrimEnd

        '----------------------------데이타베이스
        If Not System.IO.File.Exists(config.XDIR & "DrN_post.MBD") Then
            Dim post As New PostDown
            post.ShowDialog()
        End If
        strDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & config.XDIR & "DrN_post.MBD"

        oleDB = New OleDb.OleDbConnection(strDB)
        oDT = New DataTable

        ' OLE DB parameters are positional, so the two ? placeholders bind in the order of the
        ' AddWithValue calls, and the names are ignored. Typing 역삼 matches rows whose 동리 or 동명
        ' begins with 역삼.
        da = New OleDb.OleDbDataAdapter("SELECT * FROM 우편번호 WHERE 동리 like ? OR 동명 Like ?", oleDB)
        da.SelectCommand.Parameters.AddWithValue("@동리", strSearch & "%")
        da.SelectCommand.Parameters.AddWithValue("@동명", strSearch & "%")
        Try
            ' Fill opens the closed connection itself and closes it again. A missing table or an
            ' unreadable file is reported with the provider's message.
            da.Fill(oDT)
        Catch es As Exception
            MsgBox(es.Message, MsgBoxStyle.Critical, "자료테이블오류")
            Return False
        End Try
        '------------------------------------------------
        If strSearch = "" Then
            Return False
        End If
        ' No matches return False without a message, and the grid keeps whatever the previous
        ' search showed.
        If oDT.Rows.Count = 0 Then
            Return False
        End If
        FpS.RowCount = oDT.Rows.Count()
        For r = 0 To oDT.Rows.Count() - 1
            ' Columns are read by name, and NullToStr turns database nulls into text before they
            ' reach the cells.
            FpS.Cells(r, 0).Text = util.NullToStr(oDT.Rows(r)("우편번호"))
            FpS.Cells(r, 1).Text = util.NullToStr(oDT.Rows(r)("시도"))
            FpS.Cells(r, 2).Text = util.NullToStr(oDT.Rows(r)("시군구"))
            FpS.Cells(r, 3).Text = util.NullToStr(oDT.Rows(r)("동리"))
            FpS.Cells(r, 4).Text = util.NullToStr(oDT.Rows(r)("뒷번지"))
        Next
        Return True
    End Function


    ''' <summary>
    ''' Online searches first require config.is호스트OK. The paged search is used unless is우편번호 selects
    ''' the single-page one.
    ''' </summary>
    Public Function F도로명주소검색() As Boolean
        If config.is호스트OK = False Then
            MsgBox("인터넷 연결이 필요합니다.  Please check internet connection" _
                  , MsgBoxStyle.Information, "인터넷연결체크")
            Return False
        End If

        If is우편번호 Then
            Return XML도로명주소검색6()  '도로명주소검색
        Else
            Return XML도로명주소검색5()  '도로명주소검색
        End If
    End Function


    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Me.확인()

    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click

        '----- 폼 종료
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub
    ''' <summary>
    ''' Clicking a non-empty cell copies its text to the clipboard and confirms this in green on
    ''' lb안내. Empty cells are skipped because Clipboard.SetText rejects an empty string.
    ''' </summary>
    Private Sub Fp_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellClick
        If FpS.RowCount = 0 Then Exit Sub
        Dim r As Integer = e.Row
        Dim v As String = FpS.Cells(r, e.Column).Text
        If v.Length > 0 Then
            System.Windows.Forms.Clipboard.SetText(v)
            Me.lb안내.Text = "작업내용이 클립보드에복사되었습니다.복사내용=" & v
            Me.lb안내.ForeColor = Color.Green
        End If
    End Sub
    Private Sub Fp_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles Fp.CellDoubleClick
        Me.확인()
    End Sub

    ''' <summary>
    ''' In the grid, Enter confirms the active row and Escape cancels the dialog.
    ''' </summary>
    Private Sub Fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Me.확인()
            Case Keys.Escape
                e.Handled = True
                bt취소_Click(sender, e)
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Any change of selected row rebuilds the completed address.
    ''' </summary>
    Private Sub Fp_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles Fp.SelectionChanged
        tb나머지_TextChanged(sender, e)
    End Sub
    '-------------------------------------------------------- func, proc



    '------------------------------------------------ EVENT PROCEDURE
    '--------------------------------------------------

#Region "@ Fp, FpS EVENT"

    ''' <summary>
    ''' Works on the active sheet, so in paged mode the zip code comes from whichever page tab is
    ''' showing. Local mode has only FpS.
    ''' </summary>
    Private Sub 확인()
        Dim Row As Integer = Fp.ActiveSheet.ActiveRowIndex
        Dim aIndex As Integer
        aIndex = Fp.ActiveSheetIndex
        If Fp.Sheets(aIndex).RowCount = 0 Then
            '조회하여 18주소건중 행을 지정하지않고 enter치면
            Me.c주소 = Me.lb완성된주소.Text
            Exit Sub
        End If
        If is도로명주소 Or is우편번호 Then
            Me.c우편번호 = Fp.Sheets(aIndex).Cells(Row, 0).Text
        Else
            Me.c우편번호 = FpS.Cells(Row, 0).Text
        End If
        Me.c주소 = Me.lb완성된주소.Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

#End Region

#Region "@ tb검색 EVENT"
    ''' <summary>검색엔진에 대한 기본상황설정
    ''' </summary>
    ''' 
    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        ' The result is ignored; failures have already been reported to the user, or the grid is
        ' simply left unchanged.
        F검색()
    End Sub

    Private Sub tb검색_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb검색.GotFocus

        ' Switching the input method to Hangul lets Korean be typed without toggling it by hand.
        tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.ImeMode = System.Windows.Forms.ImeMode.Hangul

    End Sub
    Private Sub tb검색_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb검색.KeyUp
        If e.KeyCode = Keys.Enter Then
            F검색()
        End If
    End Sub

    Private Sub 임시_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' With KeyPreview on, Escape cancels from any control. The grid's own handler also cancels
        ' on Escape.
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                bt취소_Click(sender, e)
                Return
        End Select
    End Sub

    Private Sub 우편번호업데이트(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt우편번호업데이트.Click

        ' The PostDown dialog opens only after the user confirms, since it needs an internet
        ' connection.
        If MsgBox("우편번호를 업데이트할까요?(인터넷 연결필수)", MsgBoxStyle.YesNo, "확인요청") = MsgBoxResult.Yes Then
            Dim post As New PostDown
            post.ShowDialog()
        End If
    End Sub

#End Region

#Region "@ tb나머지 EVENT"

    Private Sub tb나머지_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb나머지.GotFocus
        tb나머지.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.ImeMode = System.Windows.Forms.ImeMode.Hangul
    End Sub

    ''' <summary>
    ''' Central builder of lb완성된주소. It is called directly after each search and page load, on every
    ''' selection change and as the detail text is typed. Online rows pass column 1 to 도로명주소완성;
    ''' local rows join columns 1 to 3 and the detail text with single spaces.
    ''' </summary>
    Private Sub tb나머지_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb나머지.TextChanged
        Dim Row As Integer = Fp.ActiveSheet.ActiveRowIndex
        Dim aIndex As Integer
        aIndex = Fp.ActiveSheetIndex
        If Fp.Sheets(aIndex).RowCount = 0 Then Exit Sub  '모드별로 제어
        If is도로명주소 Or is우편번호 Then
            lb완성된주소.Text = 도로명주소완성(Fp.Sheets(aIndex).Cells(Row, 1).Text, tb나머지.Text)
        Else
            lb완성된주소.Text = FpS.Cells(Row, 1).Text & " " & FpS.Cells(Row, 2).Text & " " & FpS.Cells(Row, 3).Text & " " & tb나머지.Text
        End If
    End Sub

    ''' <summary>
    ''' Inserts the detail text after the first word of the address. The text is split at the first
    ''' space util.drAT finds, and the parts are rejoined as the first word, two spaces, the detail,
    ''' one space, then the rest from that position. With no space (i = 0), "X" and "101호" give "X
    ''' 101호". The large count in the last SUBS call takes everything to the end.
    ''' </summary>
    Private Function 도로명주소완성(ByVal CurrentText As String, ByVal TempText As String) As String
        Dim tmp As String()
        Dim i As Integer
        i = util.drAT(" ", CurrentText, False)
        If i = 0 Then Return CurrentText & " " & TempText
        ReDim tmp(4)
        tmp(0) = util.SUBS(CurrentText, 1, i - 1)
        tmp(1) = "  "
        tmp(2) = TempText
        tmp(3) = " "
        tmp(4) = util.SUBS(CurrentText, i, 10000000)
        Return tmp(0) & tmp(1) & tmp(2) & tmp(3) & tmp(4)
    End Function

    ''' <summary>
    ''' Loads a page lazily the first time its tab is clicked. A sheet that already has rows is
    ''' skipped, so each page is fetched at most once, while a failed load leaves the sheet empty so
    ''' the next click retries.
    ''' </summary>
    Private Sub Fp_SheetTabClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetTabClickEventArgs) Handles Fp.SheetTabClick


        Dim r As Integer
        Dim oDS As DataSet

        Dim sheetindex As Int32 = e.SheetTabIndex
        If Me.Fp.Sheets(sheetindex).RowCount > 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        '-------------------------------

        Dim OpenApiURL As String = ""
        Dim ssOpenApiURL As String = "http://203.0.113.101/home/search/join_control/"
        Dim query As String = m_sSearchWord
        Dim webClient As New System.Net.WebClient
        webClient.Encoding = System.Text.Encoding.UTF8
        ssOpenApiURL = System.Web.HttpUtility.UrlEncode(ssOpenApiURL, _
                System.Text.Encoding.GetEncoding("UTF-8"))
        query = System.Web.HttpUtility.UrlEncode(query, _
                 System.Text.Encoding.GetEncoding("EUC-KR"))
        ' Tab indexes start at 0 and pages at 1, so the third tab (index 2) requests CurrentPage
        ' 3. The query reuses the keyword stored by the last paged search.
        OpenApiURL = String.Format("http://openapi.epost.go.kr/postal/retrieveNewAdressAreaService?regkey={0}&target=postNew&query={1}&CurrentPage={2}&ssOpenApiURL={3}", _
        "YOUR_EPOST_API_KEY", query, sheetindex + 1, ssOpenApiURL)

        oDS = New DataSet
        Dim fileResult As System.IO.StreamReader

        '-----------------------------------------------------------------------------
        Try
            Dim req As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create(OpenApiURL)
            req.Referer = "http://www.clinic-soft.example"
            Using result As System.Net.WebResponse = req.GetResponse()
                Dim resultStream As System.IO.Stream = result.GetResponseStream()
                resultStream.ReadTimeout = 5000
                fileResult = New System.IO.StreamReader(resultStream)
                oDS.ReadXml(fileResult)
                fileResult.Close()
            End Using
        Catch elo As Exception

            Me.Cursor = Cursors.Arrow
            MsgBox("인터넷 속도가 늦어 웹서버에 접속할수가업스니 5분후에 다시 시도하시요!")
            Return
        End Try
        '-----------------------------------------------------------------------------
        If oDS.Tables.Count = 1 Then    '1 테이블이면 이는 오류 메시지임
            ' A one-table reply is shown as the service's error message from column 5, and the
            ' sheet stays empty.
            MsgBox(oDS.Tables(0).Rows(0).ItemArray(5), MsgBoxStyle.Critical, "openAPI에서 다음과같은 에러가 발생하였습니다")
            Me.Cursor = Cursors.Arrow
            Return
        End If
        Dim oDT = oDS.Tables(1)     '2번째표가 리스트임


        Me.Fp.Sheets(sheetindex).RowCount = 0
        Me.Fp.Sheets(sheetindex).RowCount = oDT.Rows.Count

        For r = 0 To oDT.Rows.Count - 1
            Me.Fp.Sheets(sheetindex).Cells(r, 0).Text = oDT.Rows(r)(0)
            Me.Fp.Sheets(sheetindex).Cells(r, 1).Text = oDT.Rows(r)(1)
            Me.Fp.Sheets(sheetindex).Cells(r, 2).Text = oDT.Rows(r)(2)
        Next

        oDT = Nothing
        If Me.Fp.Sheets(sheetindex).RowCount > 0 Then
            Me.Fp.Sheets(sheetindex).SetActiveCell(0, 0)
            Me.Fp.Sheets(sheetindex).AddSelection(0, 0, 1, 1)

            ' Refreshes the completed address from the newly loaded page's first row.
            tb나머지_TextChanged(New Object, New System.EventArgs)
        End If
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

End Class
