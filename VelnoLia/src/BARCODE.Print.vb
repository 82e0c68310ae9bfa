Option Strict Off
Imports System.Data.OleDb
Imports System.Math
Imports FarPoint.Win.Spread
Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both dates are filled from the same picker and passed with the two alignment fields to
    ''' DemoCheck before the query; only a기준일자1 reaches the SQL.
    ''' </summary>
    Dim a기준일자1 As String
    Dim a기준일자2 As String
    Dim w왼쪽정렬 As Integer
    Dim w오른쪽정렬 As Integer

    ''' <summary>
    ''' Holds every row the transaction query returned, including rows the branch filter keeps out
    ''' of the grid.
    ''' </summary>
    Dim v상품 As DataView
    
    ''' <summary>
    ''' The coordinate list and the arrays below are handed to ListBarCode by reference, so the
    ''' print job reads them as they stand when printing runs; a라벨내용 and p라벨정렬 need at least six
    ''' slots.
    ''' </summary>
    Dim al전체좌표 As ArrayList
    Dim a라벨내용() As String
    Dim p라벨정렬() As Integer
    Dim p사각형() As System.Drawing.RectangleF
    ''' <summary>
    ''' Zero-based cell index on the start-position sheet, counted row by row, telling the print job
    ''' which label cell to start at.
    ''' </summary>
    Dim n시작위치 As Integer
    Dim f As fp유틸
    ''' <summary>
    ''' Taken from the start-number box and never below 1, it becomes the print job's p라벨순번.
    ''' </summary>
    Dim n라벨시작번호 As Integer
    Dim config지점고정 As C지점고정

 
#Region " 바코드인쇄"

    ''' <summary>
    ''' Expands each selected product row into one FpS2 row per ordered unit, then writes a "k/n"
    ''' counter into each row for its customer; returns True only when at least one row was made.
    ''' </summary>
    Private Function F바코드작성() As Boolean
        Dim 거래처명 As String
        Dim 거래처행 As ArrayList
        Dim 발주수량 As ArrayList
        Dim 거래처순 As Integer
        Dim 거래처누계 As Integer
        Dim r, ROW As Integer
        Dim 기존행 As Integer
        Dim NUM As Integer
        Dim i As Integer
        Dim com As Integer

        ' Text that drVAL reads as zero or less falls back to 1 on the next line.
        n라벨시작번호 = drVAL(tb라벨시작번호.Text, True)
        n라벨시작번호 = IntIF(n라벨시작번호 < 1, 1, n라벨시작번호)

        ' FpS2 is rebuilt from scratch on every print, so earlier label rows never carry over.
        FpS2.RowCount = 0
        For r = 0 To fpS.RowCount - 1
            ' A row yields labels only when it is ticked and its order quantity is at least 1; a
            ' quantity of 3 gives three identical rows.
            NUM = drVAL(fpS.Cells(r, f.pos(CS_발주수량, True, True)).Text, True)
            If fpS.Cells(r, f.pos(CS_선택, True, True)).Value = True And NUM >= 1 Then
                For i = 1 To NUM
                    FpS2.RowCount += 1
                    기존행 = FpS2.RowCount - 1
                    ' Column 0 is not copied, and fpS must have at least as many columns as FpS2.
                    For com = 1 To FpS2.ColumnCount - 1
                        FpS2.Cells(기존행, com).Text = fpS.Cells(r, com).Text
                        FpS2.Cells(기존행, com).CellType = TxtCellWordwrap
                    Next
                Next
            End If
        Next
        ' Leaving here returns the Boolean default False, which makes the print handler stop.
        If FpS2.RowCount = 0 Then
            SIGN("바코드를 인쇄할 상품이 없습니다.", 2, "상품의 [선택]란 및 [발주수량]란을 확인해주세요..", True, False, True)
            Exit Function
        End If

        거래처행 = New ArrayList
        발주수량 = New ArrayList

        ' A second pass over the same selected rows builds, per customer name, the total of their
        ' order quantities; that total, the number of label rows, becomes the denominator.
        For r = 0 To fpS.RowCount - 1
            NUM = drVAL(fpS.Cells(r, f.pos(CS_발주수량, True, True)).Text, True)
            If fpS.Cells(r, f.pos(CS_선택, True, True)).Value = True And NUM >= 1 Then
                거래처명 = fpS.Cells(r, f.pos(SaName(CS_거래처명), True, True)).Text
                거래처순 = drVAL(fpS.Cells(r, f.pos(CS_거래처순번, True, True)).Text, True)
                ' Customers match by exact name text, so names that differ at all form separate
                ' groups.
                ROW = 거래처행.IndexOf(거래처명)
                If ROW = -1 Then
                    거래처행.Add(거래처명)
                    발주수량.Add(NUM)
                Else
                    발주수량(ROW) += NUM
                End If
            End If
        Next

        ' Rows are counted per customer in grid order. Example: two selected rows for one customer
        ' with quantities 2 and 1 and 거래처순번 values 2 and 1 give labels 1/3, 2/3, 3/3.
        For r = 0 To 거래처행.Count - 1
            거래처누계 = 0
            For i = 0 To FpS2.RowCount - 1
                거래처명 = FpS2.Cells(i, f.pos(SaName(CS_거래처명), True, True)).Text
                If 거래처행(r) = 거래처명 Then
                    거래처누계 += 1
                    ' The counter column is found by the customer-name header joined with CS_순번인쇄.
                    FpS2.Cells(i, f.pos(SaName(CS_거래처명) & CS_순번인쇄, True, True)).Text = 거래처누계 & "/" & 발주수량(r)
                End If
            Next
        Next


        ' Only reached when FpS2 holds at least one row.
        Return True
    End Function


    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Dim ROW, COL As Integer
        Dim PrnName As String
        Dim frm As frmPREVIEW
        Dim pd As ListBarCode

        ' Label rows must exist before anything about the page or the print job is set up.
        If Not F바코드작성() Then Exit Sub

        ' With no active cell the labels start at the first position.
        ROW = Fp시작위치S.ActiveRowIndex
        COL = Fp시작위치S.ActiveColumnIndex
        If ROW < 0 Or COL < 0 Then
            n시작위치 = 0
        Else
            ' Example: row 2, column 1 on a 5-column sheet gives 2*5+1 = 11.
            n시작위치 = ROW * Fp시작위치S.ColumnCount + COL
        End If

        Call F라벨사이즈설정(13, 5)
        ' Only data is cleared, from row 1 and column 1 onward, so row 0 and column 0 keep their
        ' contents.
        Fp전체여백S.ClearRange(1, 1, Fp전체여백S.RowCount, Fp전체여백S.ColumnCount, True)

        ' The six label items are index-matched with the alignments and fonts below; item 1 and
        ' its second part share the first row of the font sheet.
        a라벨내용(0) = cb바코드1_항목1.Text
        a라벨내용(1) = cb바코드1_항목1_2.Text
        a라벨내용(2) = cb바코드1_항목2.Text
        a라벨내용(3) = cb바코드1_항목3.Text
        a라벨내용(4) = cb바코드1_항목4.Text
        a라벨내용(5) = cb바코드1_항목5.Text


        ' SelectedIndex is -1 when no alignment is chosen in a box.
        p라벨정렬(0) = cb바코드1_정렬1.SelectedIndex
        p라벨정렬(1) = cb바코드1_정렬1_2.SelectedIndex
        p라벨정렬(2) = cb바코드1_정렬2.SelectedIndex
        p라벨정렬(3) = cb바코드1_정렬3.SelectedIndex
        p라벨정렬(4) = cb바코드1_정렬4.SelectedIndex
        p라벨정렬(5) = cb바코드1_정렬5.SelectedIndex

        With Fp전체여백S.PrintInfo
            .ShowColumnHeaders = False '열머리글
            .ShowGrid = True
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = True
        End With

        ' PageStart, PageEnd and TotalPage are shared with the preview; 1 to 99999 covers every
        ' page the job can produce.
        PageStart = 1
        PageEnd = 99999
        TotalPage = PageEnd

        ' The print job gets the expanded rows in FpS2, not the product sheet, so every ordered
        ' unit becomes its own label.
        pd = New ListBarCode
        With pd
            .f = f
            .is테스트 = False
            .FpS = FpS2
            .Fp바코드 = Fp전체여백
            .al전체좌표 = al전체좌표
            .a라벨내용 = a라벨내용
            .a사각형 = p사각형
            .p정렬 = p라벨정렬
            .n시작위치 = n시작위치

            .p바코드좌우여백 = drVAL(tb바코드1왼쪽여백.Text, True)

            ' Each label line prints in the font of the matching cell on the barcode layout sheet.
            .oFont(0) = Fp바코드1S.Cells(0, 0).Font
            .oFont(1) = Fp바코드1S.Cells(0, 1).Font
            .oFont(2) = Fp바코드1S.Cells(1, 0).Font
            .oFont(3) = Fp바코드1S.Cells(2, 0).Font
            .oFont(4) = Fp바코드1S.Cells(3, 0).Font
            .oFont(5) = Fp바코드1S.Cells(4, 0).Font
            .p라벨순번 = n라벨시작번호

        End With

        ' Trailing spaces are trimmed from the stored printer name; an empty name fails the check
        ' below.
        PrnName = cfgRead(REG_FORM_SET, "바코드1_프린터", "").TrimEnd


        frm = New frmPREVIEW
        ' When the check fails, the job keeps its default printer settings.
        If F프린터체크(PrnName) Then pd.PrinterSettings.PrinterName = PrnName
        frm.PD = pd
        frm.isLandScape = False
        frm.autoCenter = False
        frm.is중간범위인쇄 = True
        ' Direct printing skips the preview dialog; the preview settings above then have no effect
        ' on output.
        If ck즉시인쇄.Checked Then
            frm.PD.Print()
        Else
            frm.ShowDialog()
        End If
        frm.Dispose()
    End Sub

#End Region

    Private Sub bt바코드1_취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt바코드1_취소.Click
        ' Goes back to the first tab without printing.
        TabControl1.SelectedIndex = 0
    End Sub


    '// 거래처매출 데이터 찾기
    Private Sub bt거래검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt거래검색.Click
        Dim cn As OleDbConnection
        Dim da As OleDbDataAdapter
        Dim SQL As String
        Dim dt As DataTable
        Dim r As Integer
        Dim S순번 As Integer
        Dim pos As Integer

        Dim is사원거래처 As Boolean

        ' The two-character prefix of this string selects the monthly sales table in the FROM
        ' clause below.
        a기준일자1 = DTOC(dt1.Value, False, 0)
        a기준일자2 = DTOC(dt1.Value, False, 0)
        '//데모버젼의 날짜적용
        If DemoCheck(a기준일자1, a기준일자2, w왼쪽정렬, w오른쪽정렬, True) = False Then Exit Sub

        ' The connection is opened before the branch lookup, which reuses it.
        cn = New OleDbConnection(ConnStr)
        Try
        cn.Open()

        '//////////////
        ' 지점고정 
        '/////////////
        If config지점고정.is지점고정 Then
            ' Fills al거래처코드 for the fixed branch x지점고정; the row filter below depends on that list.
            config지점고정.F사원_거래처검색(cn, New Integer() {x지점고정}, False)
        End If

        '//지점의 매장
        SQL = "FROM [거래처매출후" & drLEFT(a기준일자1, 2) & "] AS t " & _
              "INNER JOIN [거래처매입후] AS p ON t.규격 = p.규격 " & _
              "INNER JOIN [사업장목록파일] AS m ON (p.품명코드 = m.EMPNO) "

        ' The FROM clause built above is appended after the column list; sales join purchases on
        ' 규격, and purchases join the site list through 품명코드 = EMPNO.
        SQL = "SELECT m.SANO As 사업자번호, m.SASANO As 상호사업자번호 , m.이름1 AS 거래처코드, m.EMPNO As 고객분류, " & _
              "m.SANAME As 거래처명, m.SABJ As 거래처구분, m.SALEVEL As 외상금액한도, m.사원여부, m.직영, " & _
              "m.SAJUMINNO As 주민번호, m.SAOWNER As 대표명, m.SASAUP As 업태, m.SAJONG As 종목, " & _
              "m.SAJUSO As 사업장주소, " & _
              "m.SAJUSO_1 As 구분1,  m.SAJUSO_2 As 구분2,  m.SAJUSO_3 As 구분3, " & _
              "m.SAJUSO_4 As 구분4, " & _
              "m.SATEL As 회사전화, m.SAHPNO As 회사핸드폰, m.SASAHU As 대리점, m.SASABI As 의료소모품, " & _
              "m.SALO AS 사용파일, m.설치금액, m.서명보호, m.신버젼2, m.신버젼3, " & _
              "t.변경일자, t.순번, t.거래일자, t.거래구분, t.금액1, t.금액2, t.금액3, t.금액4, " & _
              "p.품명, p.제조사, p.입고단가, P.출고단가, " & _
              "t.품명코드, t.규격, " & _
              "p.규격1, p.규격2, p.품목코드, p.품목명  " & SQL

        ' The date is embedded as text, so it must match the stored 변경일자 format exactly.
        SQL = SQL & "WHERE ((t.변경일자) = '" & a기준일자1 & "')"

        da = New OleDbDataAdapter(SQL, cn)
        dt = New DataTable
        da.Fill(dt)
        Finally
        cn.Close()
        End Try
        ' Only the current rows are visible through the view, and they are unaffected by the
        ' branch filter.
        v상품 = New DataView(dt)
        v상품.RowStateFilter = DataViewRowState.CurrentRows

        Fp거래S.RowCount = 0
        For r = 0 To dt.Rows.Count - 1
            Dim dataX As DataRow = dt.Rows(r)

            is사원거래처 = True
            ' With a fixed branch a row is kept when its 직영 or 사원여부 value appears in al거래처코드;
            ' without one every row is kept.
            If config지점고정.is지점고정 Then
                '// config지점고정.AL거래처코드: 배열
                If config지점고정.al거래처코드.IndexOf(dataX(CN_직영)) > -1 Or _
                   config지점고정.al거래처코드.IndexOf(dataX(CN_사원여부)) > -1 Then
                Else
                    is사원거래처 = False
                End If
            End If

            If is사원거래처 Then
                ' Rows sharing a 순번 collapse into one grid row.
                S순번 = CInt(dataX(CN_순번))
                ' FnumSCAN looks up the sequence number in column 1 of the grid and gives -1 when
                ' it is absent.
                pos = FnumSCAN(Fp거래, S순번, 1)
                If pos = -1 Then
                    Fp거래S.RowCount += 1
                    pos = Fp거래S.RowCount - 1
                    Fp거래S.Cells(pos, 1).Text = CStr(S순번)
                    Fp거래S.Cells(pos, 2).Text = MainUt.KSTR2(CInt(dataX(CN_거래일자)), 0)
                    Fp거래S.Cells(pos, 3).Text = NullToStr(dataX(CN_거래구분))
                    Fp거래S.Cells(pos, 4).Text = NullToStr(dataX(CN_거래처명)) & "-" & NullToStr(dataX(CN_규격))
                    Fp거래S.Cells(pos, 5).Value = 1

                    ' The first row of a group supplies the date, type, name and code; later rows
                    ' only add to the count and amount.
                    Fp거래S.Cells(pos, 6).Value = dataX(CN_금액2)

                    Fp거래S.Cells(pos, 7).Text = CStr(dataX(CN_변경일자))
                    Fp거래S.Cells(pos, 8).Text = NullToStr(dataX(CN_거래처코드))
                Else
                    ' Example: three rows with 순번 7 and 금액2 values 100, 200 and 50 end as one row
                    ' with count 3 and amount 350.
                    Fp거래S.Cells(pos, 5).Value += 1
                    Fp거래S.Cells(pos, 6).Value += dataX(CN_금액2)
                End If
            End If
        Next

        ' An empty grid means nothing matched the date or the branch filter.
        If Fp거래S.RowCount = 0 Then
            SIGN("조회된 데이터가 없습니다.", 2, "입력 질의조건을 확인해주십시요." & vbCrLf & "만약, 조회월에 발생된 거래가 전체인 경우..." & vbCrLf & "하단 거래처자료 재가공-전체자료 를 선택해 주십시요..", True, False, True)
            Exit Sub
        End If

    End Sub

End Class
