Imports System.Data.OleDb
Imports FarPoint.Win.Spread

''' <summary>
''' Window for one 코드's carry-over figures. Load sets up the controls and calls ReNewDD. ReNewDD
''' first has ddInput recompute and save ledger rows, then loads the selected year's row into dt/dv,
''' and ShowDD fills the grid from dv plus a second query. Editing tb전기이월 changes only dv's row
''' until bt저장 or a year change calls da.Update. Conn, da, dt and dv are shared by all of these and
''' are replaced on every reload.
''' </summary>
Public Class GuraeGet3
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' "SEE" sets bREAD, which disables saving, and tb전기이월_LostFocus also checks it to ignore
    ''' edits. Any other value only appears in the caption.
    ''' </summary>
    Public pWORK As String = "" 'NEW,EDIT,SEE
    ''' <summary>
    ''' "GET" picks 계정총괄 as the base table and the 개인별거래원장 query in ShowDD. Any other value uses
    ''' 매입처원장 and the 굼결산 query that matches 어음처리월 or 시작월 against c코드.
    ''' </summary>
    Public WORK As String = ""
    ''' <summary>
    ''' Concatenated directly into every WHERE clause, so it must be set before the form loads.
    ''' </summary>
    Public c코드 As Integer = 1
    Public c멀티커넥션 As Integer = 0
    ''' <summary>
    ''' Used only in the caption and in the print subtitle.
    ''' </summary>
    Public c이름 As String = ""
    '

    Dim bREAD As Boolean = False 'READ 엔 데이터이동 방지
    ''' <summary>
    ''' Both branches in Load replace this initial value. The year suffix from cYY is appended only
    ''' when the query is built.
    ''' </summary>
    Dim sCURTABLE As String = "개인별거래원장10"

    '//자료조정을 위한 변수
    Dim Conn As OleDbConnection
    Dim Comm As OleDbCommand
    ''' <summary>
    ''' Generates the update commands for da. DaechafuniA also assigns this field for its own
    ''' adapter, but ReNewDD runs after ddInput and assigns it last, so at save time it belongs to
    ''' da.
    ''' </summary>
    Dim cb As OleDbCommandBuilder
    Dim Rs As OleDbDataReader
    ''' <summary>
    ''' Rows of the selected year's table for c코드. All later code reads dv.Item(0), so ReNewDD
    ''' guarantees at least one row.
    ''' </summary>
    Dim dt As DataTable
    Dim da As OleDbDataAdapter
    ''' <summary>
    ''' Shows current rows only. Index 0 is the single row that ShowDD, LostFocus and saving work
    ''' on.
    ''' </summary>
    Dim dv As DataView
    ''' <summary>
    ''' Stays False while loading, so a ValueChanged raised during setup (such as setting
    ''' up이월연도.Value in Load) exits without reloading.
    ''' </summary>
    Dim bDataChange As Boolean = False
    ''' <summary>
    ''' Set only by tb전기이월_LostFocus. It decides whether bt저장 writes and whether a year change asks
    ''' to save first.
    ''' </summary>
    Dim bNeedSave As Boolean = False
    ''' <summary>
    ''' Read from configuration. A value of 1 or less shows a running balance in column 9. Any other
    ''' value shows raw monthly values and also fills the total row of that column.
    ''' </summary>
    Dim nCurLEVEL As Integer

#Region " Windows Form 디자이너에서 생성한 코드 "

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()
    End Sub

#End Region

    Private Sub GuraeGet3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '//나의 초기화
        KeyPreview = True

        ' A cfgFCOLOR of 0 uses BlackSkin with the system colour. Otherwise the form uses
        ' YellowSkin and recolours the three action buttons.
        If config.cfgFCOLOR = 0 Then
            FpS.ActiveSkin = BlackSkin
            BackColor = SystemColors.Control
        Else
            FpS.ActiveSkin = YellowSkin
            F버튼색상처리(Me.BackColor, bt인쇄, bt저장, bt취소)
        End If
        Text = "이월금액 / 전기이월 입력" & "[" & pWORK & "]" & vbTab & vbTab & c코드 & ":" & c이름
        '
        If WORK = "GET" Then
            sCURTABLE = "계정총괄"
            Me.Width = 888
        Else
            sCURTABLE = "매입처원장"
            Me.Width = 888
        End If
        If pWORK = "SEE" Then
            bREAD = True
        End If


        ' Read-only and enabled are set separately. Read-only comes from svFGR_EDIT or view mode,
        ' while enabled depends only on ChkPass's result.
        If config.svFGR_EDIT = 2 Or bREAD Then
            tb전기이월.ReadOnly = True
        End If
        bt저장.Enabled = Not bREAD
        tb전기이월.Enabled = ChkPass("NUEA6", 5, "")
        '//이월옵션
        nCurLEVEL = Convert.ToInt32(cfg숫자("GuraeGet3", "LEVEL", ""))
        '
        up이월연도.Minimum = config.svSTARTYEAR
        ' The upper bound is the server-clock year, raised by one when next year's 개인별거래원장 table
        ' already exists. For example, with server year Y and a table for Y+1, the range ends at
        ' Y+1.
        Dim nn As Integer = config.x서버시계.Year
        If StrASCAN(config.x전체테이블, "개인별거래원장" & cYY(nn + 1)) > -1 Then
            nn += 1
        End If
        up이월연도.Maximum = nn
        ' NumericUpDown rejects values outside Minimum..Maximum, so svSTARTYEAR must not exceed
        ' the server year. This raises ValueChanged, which bDataChange still blocks.
        up이월연도.Value = config.x서버시계.Year
        '
        Dim cellType As FarPoint.Win.Spread.CellType.TextCellType
        ' Plain text cells display TRG's formatted strings exactly as given, with no numeric
        ' reparsing.
        cellType = New FarPoint.Win.Spread.CellType.TextCellType()
        FpS.DefaultStyle.CellType = cellType
        FpS.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        FpS.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        FpS.RowHeaderVisible = False
        FpS.Columns(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        '
        FpS.Cells(12, 1, 12, 9).ForeColor = Color.Red
        Dim i As Integer
        For i = 1 To 12
            ' Grid rows 0..11 hold months 1..12, so month n is row n-1 everywhere below.
            FpS.Cells(i - 1, 0).Text = PSTR(i) & "월"
        Next
        FpS.Cells(12, 0).Text = "합계"
        '
        FpS.SetActiveCell(0, 0)
        FpS.AddSelection(0, 0, 1, 1)

        '
        Call ReNewDD()
    End Sub
    'RENEWDD
    Private Sub ReNewDD()
        '//데이터 초기화
        bDataChange = False
        '
        Dim d기준일 As Date = config.x가상시계
        ' The reference date comes from the virtual clock. It moves one year ahead when that
        ' year's 개인별거래원장 table exists, matching how Load extends the year range.
        If StrASCAN(config.x전체테이블, "개인별거래원장" & drLEFT(DTOC(d기준일.AddYears(1), False, 0), 2)) > -1 Then
            d기준일 = d기준일.AddYears(1)
        End If
        ' When ddInput reports failure, the form closes before any grid data is loaded.
        If Not DdInput(DTOC(d기준일, False, 0), c코드) Then
            Me.Close()
            Exit Sub
        End If
        '거래원장이 없으면 EXIT SUB
        If StrASCAN(config.x전체테이블, sCURTABLE & cYY(up이월연도.Value)) = -1 Then
            ' This is reached both on first load and after a year change. In either case the form
            ' closes, and the year appears as the message box title.
            MsgBox("년도는 거래원장이 없기 때문에 더 이상 연결 할 수 없습니다. 한번더 확인 하시기 바랍니다.", MsgBoxStyle.Critical, up이월연도.Value)
            Me.Close()
            Exit Sub
        End If

        ' A new connection for each reload. The data adapters open and close it themselves around
        ' Fill and Update.
        Conn = New OleDbConnection(ConnStr)
        Me.da = New OleDbDataAdapter("SELECT * FROM " & sCURTABLE & cYY(up이월연도.Value) & " WHERE 코드 =" & c코드, Conn)
        ' The builder can only generate the UPDATE and INSERT commands if the table exposes a
        ' primary key or unique column.
        cb = New OleDbCommandBuilder(da)
        dt = New DataTable
        da.Fill(dt)
        dv = New DataView(dt)
        dv.RowStateFilter = DataViewRowState.CurrentRows

        ' A missing row is created in memory with 전기이월, 이월 and L_01..L_12 set to zero. Its Added
        ' state makes da.Update insert it on save.
        If dv.Count = 0 Then
            Dim nr As DataRow
            nr = dt.NewRow

            nr("코드") = c코드
            nr("전기이월") = 0
            nr("이월") = 0

            For i As Integer = 1 To 12
                nr("L_" & STRZERO(i, 2)) = 0
            Next i
            dt.Rows.Add(nr)
        End If

        Call ShowDD()
        bDataChange = True
    End Sub
    '//DB 정보가 있어야 DISPLAY 할수있으므로
    Private Sub ShowDD()
        '//TB값 DISPLAY
        tb전기이월.Text = TRG(dv.Item(0).Item("전기이월"), xxPICGUM)
        ' 잔액 is stored in the row and is not recomputed here. Only tb전기이월_LostFocus and
        ' DaechafuniA write it.
        tb잔액.Text = TRG(dv.Item(0).Item("잔액"), xxPICGUM)
        '
        Dim da1 As OleDbDataAdapter, dt1 As DataTable, nMM As Integer
        Dim str As String
        ' Index 1..12 is the month and 13 is the total; index 0 is neither summed nor shown. The
        ' second index of 입금/출금 is 1 for column A, 2 for column D, and 3 for their sum.
        Dim 입금(13, 3), 출금(13, 3) As Decimal, 외상(13), 대손(13) As Decimal
        Dim 당월 As Integer
        Dim 이월 As Decimal
        이월 = dv.Item(0).Item("이월")

        '

        For nn As Integer = 1 To 12
            ' Months after the virtual clock's month in the current year are left blank. For
            ' example, with month 4, rows 0..3 are filled and rows 4..11 are empty. Other years
            ' show all twelve months.
            If Not (up이월연도.Value = config.x가상시계.Year) Or (config.x가상시계.Month >= nn) Then
                ' Running mode starts from the row's 이월 and adds each month in turn. For example,
                ' 이월 100, L_01 20 and L_02 -5 display as 120 and then 115.
                If nCurLEVEL <= 1 Then
                    이월 = 이월 + dv.Item(0).Item("L_" & STRZERO(nn, 2))
                    FpS.Cells(nn - 1, 9).Text = TRG(이월, xxPICGUM)   'ROW,COL
                Else
                    FpS.Cells(nn - 1, 9).Text = TRG(dv.Item(0).Item("L_" & STRZERO(nn, 2)), xxPICGUM)
                End If
            Else
                FpS.Cells(nn - 1, 9).Text = ""
            End If
        Next nn

        '//이건 13 개의 값을 가진다.
        If nCurLEVEL > 1 Then
            ' Decimal Nothing is 0. This total includes all twelve months, even ones blanked
            ' above.
            Dim 합 As Decimal = Nothing
            For nn As Integer = 1 To 12
                합 = 합 + (dv.Item(0).Item("L_" & STRZERO(nn, 2)))
            Next nn
            FpS.Cells(12, 9).Text = TRG(합, xxPICGUM)
        End If
        '//입금량 + 출금량

        dt1 = New DataTable
        If WORK = "GET" Then
            ' Both queries return the columns read below: 종목코드, 대변처리월, 어음처리월, 시작월, A and D.
            str = "SELECT * FROM 개인별거래원장" & cYY(up이월연도.Value) & " WHERE 코드 =" & c코드 & " ORDER BY 종목코드"
        Else
            str = "SELECT 별칭, 종목, 시작월, 대변처리월, 종목코드, A, B, C, 어음처리월, D, E, F, G, H FROM 굼결산" & cYY(up이월연도.Value) & " WHERE 어음처리월 =" & c코드 & " OR 시작월 =" & c코드 & " ORDER BY 종목코드,종목"
        End If
        da1 = New OleDbDataAdapter(str, Conn)
        da1.Fill(dt1)

        Dim 대변 As Integer, 차변 As Integer, 금액 As Decimal, 어음금액 As Decimal
        ' Each record is added into the month bucket 대변, taken from characters 4-5 of 종목코드. The
        ' type of amount is chosen by nMM, taken from 대변처리월.
        For i As Integer = 0 To (dt1.Rows.Count - 1)
            With dt1.Rows(i)
                대변 = drVAL(SUBS(.Item("종목코드"), 4, 2), True)
                nMM = .Item("대변처리월")
                차변 = .Item("어음처리월")
                당월 = .Item("시작월")
                금액 = .Item("A")
                어음금액 = .Item("D")
            End With
            '////WORK PROCESS
            If WORK = "GET" Then
                '//계정총괄 아주간단이
                If nMM = 1 Or nMM = 5 Or nMM = 11 Then   '//단1
                    외상(대변) = 외상(대변) + (금액 + 어음금액)
                ElseIf nMM = 7 Or nMM = 8 Or nMM = 12 Then   '//단2
                    대손(대변) = 대손(대변) + (금액 + 어음금액)
                End If
                ' One record can land in two places. For example, code 1 adds A+D to 외상 and also
                ' to 입금. Codes 16 and 20 count only when svHAJO_JAN is 1.
                Select Case nMM '//대변 (주의)거꾸로
                    '//매출
                    Case 1, 3, 22
                        '//단3
                        입금(대변, 1) = 입금(대변, 1) + 금액
                        입금(대변, 2) = 입금(대변, 2) + 어음금액
                        입금(대변, 3) = 입금(대변, 3) + (금액 + 어음금액)

                        '//매입
                    Case 2, 4, 7, 23
                        '//단4
                        출금(대변, 1) = 출금(대변, 1) + 금액
                        출금(대변, 2) = 출금(대변, 2) + 어음금액
                        출금(대변, 3) = 출금(대변, 3) + (금액 + 어음금액)

                        '//미수금
                    Case 19
                        '//단5
                        입금(대변, 1) = 입금(대변, 1) + 금액
                        입금(대변, 2) = 입금(대변, 2) + 어음금액
                        입금(대변, 3) = 입금(대변, 3) + (금액 + 어음금액)

                        '//미지급금
                    Case 16, 20
                        '//단6
                        '//** 추가 차변운전자금관련
                        '//1. 기타경비 계정 일반경비
                        If svHAJO_JAN = 1 Then
                            출금(대변, 1) = 출금(대변, 1) + 금액
                            출금(대변, 2) = 출금(대변, 2) + 어음금액
                            출금(대변, 3) = 출금(대변, 3) + (금액 + 어음금액)
                        End If

                    ' These codes add nothing to 입금 or 출금, although some of them were already
                    ' counted into 외상/대손 above.
                    Case 5, 6, 8, 9, 10, 11, 12, 13, 14, 15, 17, 18, 21
                        '//NOTHING
                        '// 비정상 NOTHING
                    Case Else
                        '////별계정처리는 안하므로 일단은...
                End Select
            Else
                '//거래처원장
                '//매입처
                If c코드 = 차변 Then
                    '//단8
                    Select Case nMM
                        ' This side is used when c코드 equals the record's 어음처리월.
                        Case 1, 5
                            '//단9
                            외상(대변) = 외상(대변) + (금액 + 어음금액)
                        Case 2, 6, 7
                            '//단10
                            대손(대변) = 대손(대변) + (금액 + 어음금액)
                        Case 11
                            외상(대변) = 외상(대변) + (금액 + 어음금액)
                        ' Codes 12, 28, 29 and 31 add only A, without D.
                        Case 12
                            대손(대변) = 대손(대변) + 금액
                        Case 28
                            '//단11
                            대손(대변) = 대손(대변) + 금액
                        Case 31
                            외상(대변) = 외상(대변) + 금액
                        Case 29
                            대손(대변) = 대손(대변) + 금액
                        Case 30
                            외상(대변) = 외상(대변) + 금액
                    End Select
                    '2
                    Select Case nMM
                        Case 1, 3
                            '//단12
                            입금(대변, 1) = 입금(대변, 1) + 금액
                            입금(대변, 2) = 입금(대변, 2) + 어음금액
                            입금(대변, 3) = 입금(대변, 3) + (금액 + 어음금액)
                        Case 2, 4, 7
                            '//단13
                            출금(대변, 1) = 출금(대변, 1) + 금액
                            출금(대변, 2) = 출금(대변, 2) + 어음금액
                            출금(대변, 3) = 출금(대변, 3) + (금액 + 어음금액)
                            '//****대손충당금관련(일단 대부분 일단 생략)
                        Case 19
                            '//단14
                            입금(대변, 1) = 입금(대변, 1) + 금액
                            입금(대변, 2) = 입금(대변, 2) + 어음금액
                            입금(대변, 3) = 입금(대변, 3) + (금액 + 어음금액)
                        Case 16, 20
                            '//** 추가 차변운전자금관련
                            '//1. 기타경비 계정 일반경비
                            If svHAJO_JAN = 1 Then
                                출금(대변, 1) = 출금(대변, 1) + 금액
                                출금(대변, 2) = 출금(대변, 2) + 어음금액
                                출금(대변, 3) = 출금(대변, 3) + (금액 + 어음금액)
                            End If

                        Case 5, 6, 8, 9, 10, 11, 12, 13, 14, 15, 17, 18, 21
                            '//NOTHING
                            '// 비정상 NOTHING
                        Case Else
                            '////별계정처리는 안하므로 일단은...
                    End Select
                End If

                ' This side is used when c코드 equals 시작월. A record that matches on both sides is
                ' counted once by each side.
                If c코드 = 당월 Then
                    '//단15
                    Select Case nMM
                        Case 11
                            '//단16
                            대손(대변) = 대손(대변) + 금액
                        Case 12
                            '//단17
                            외상(대변) = 외상(대변) + (금액 + 어음금액)
                        Case 28
                            '//단18
                            외상(대변) = 외상(대변) + 금액
                        Case 31
                            '//단19
                            대손(대변) = 대손(대변) + 금액
                    End Select
                    '2
                    Select Case nMM
                        Case 22
                            '//단20
                            입금(대변, 1) = 입금(대변, 1) + 금액
                            입금(대변, 2) = 입금(대변, 2) + 어음금액
                            입금(대변, 3) = 입금(대변, 3) + (금액 + 어음금액)
                        Case 23
                            '//단21
                            출금(대변, 1) = 출금(대변, 1) + 금액
                            출금(대변, 2) = 출금(대변, 2) + 어음금액
                            출금(대변, 3) = 출금(대변, 3) + (금액 + 어음금액)
                            '//****대손충당금관련(일단 대부분 일단 생략)
                        Case 5, 6, 8, 9, 10, 11, 12, 13, 14, 15, 17, 18, 21
                            '//NOTHING
                            '// 비정상 NOTHING
                        Case Else
                            '////별계정처리는 안하므로 일단은...
                    End Select
                End If
            End If
        Next i
        '/////////////////////////////////////////////
        '//제금SUM 총금액
        '// 라인 13줄 를 만든다.
        For nn As Integer = 1 To 12
            입금(13, 1) = 입금(13, 1) + 입금(nn, 1)
            입금(13, 2) = 입금(13, 2) + 입금(nn, 2)
            입금(13, 3) = 입금(13, 3) + 입금(nn, 3)
            출금(13, 1) = 출금(13, 1) + 출금(nn, 1)
            출금(13, 2) = 출금(13, 2) + 출금(nn, 2)
            출금(13, 3) = 출금(13, 3) + 출금(nn, 3)
            외상(13) = 외상(13) + 외상(nn)
            대손(13) = 대손(13) + 대손(nn)
        Next nn
        'DISPLAY 라인 13줄이면 충분하겠지
        For nn As Integer = 1 To 13
            For mm As Integer = 1 To 3
                ' 입금 goes to columns 1-3 and 출금 to columns 4-6, with the same A / D / sum order
                ' inside each group.
                FpS.Cells(nn - 1, mm).Text = TRG(입금(nn, mm), xxPICGUM)
                FpS.Cells(nn - 1, mm + 3).Text = TRG(출금(nn, mm), xxPICGUM)
            Next mm
            FpS.Cells(nn - 1, 7).Text = TRG(외상(nn), xxPICGUM)
            FpS.Cells(nn - 1, 8).Text = TRG(대손(nn), xxPICGUM)
        Next nn
    End Sub

    Private Sub bt저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt저장.Click
        ' Nothing is written unless tb전기이월 changed the row. The form closes either way, and
        ' DialogResult is set only when a write was attempted.
        If bNeedSave Then
            Try
                ' Writes every pending change in dt, including an inserted zero row.
                da.Update(dt)
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Catch err As Exception
                MsgBox(err.Message)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End Try
        End If
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub up이월연도_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles up이월연도.ValueChanged
        If Not bDataChange Then Exit Sub
        If bNeedSave Then
            ' Choosing No drops the pending change without writing. ReNewDD then replaces dt, so
            ' the edit is lost. After a failed update the reload still happens.
            If MsgBox("자료조정을 하셨으면 저장하시기 바랍니다!!", MsgBoxStyle.YesNo, "자료저장확인") = MsgBoxResult.Yes Then
                Try
                    da.Update(dt)
                    bt저장.ForeColor = Color.White
                    bNeedSave = False
                Catch err As Exception
                    MsgBox(err.Message)
                End Try
            Else
                bt저장.ForeColor = Color.White
                bNeedSave = False
            End If
        End If

        Call ReNewDD()
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        '//qreport 매개변수는 필요없다.
        Dim frm As frmPRINT
        ' The print form is registered in config.al독립폼. Its default sheet is swapped for a clone
        ' of this grid, so the printout shows exactly what is on screen.
        frm = New frmPRINT
        config.al독립폼.Add(New Object() {frm, ""})
        frm.p이메일거래처 = c코드 '/EMAIL
        frm.Text = "계정총괄장"
        frm.Title = up이월연도.Value & "년도"
        frm.SubTitle = New String() {c코드 & ":" & c이름}
        frm.c환경폭디폴트 = "A色番地"
        frm.c환경폰트디폴트 = "Arial,8"
        frm.fp.Sheets.Remove(frm.fpS)
        frm.fp.Sheets.Add(fpClone(FpS))
        frm.ShowDialog()
    End Sub

    Private Sub tb전기이월_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb전기이월.LostFocus
        If pWORK = "SEE" Then Exit Sub
        ' An unchanged value exits early. This keeps bNeedSave false and makes the second call
        ' from KeyUp followed by LostFocus harmless.
        If dv.Item(0).Item("전기이월") = drVAL(tb전기이월.Text, True) Then Exit Sub
        dv.Item(0).Item("전기이월") = drVAL(tb전기이월.Text, True)
        ' 잔액 becomes 전기이월 plus L_01..L_12. For example, 1000 plus monthly values totalling 250
        ' gives 1250.
        dv.Item(0).Item("잔액") = dv.Item(0).Item("전기이월")
        For i As Integer = 1 To 12
            dv.Item(0).Item("잔액") = dv.Item(0).Item("잔액") + dv.Item(0).Item("L_" & STRZERO(i, 2))
        Next i
        ' Redraws the grid from dv. The running column starts from 이월, so only the 잔액 label
        ' reflects the new 전기이월.
        Call ShowDD()
        bNeedSave = True
        bt저장.ForeColor = Color.Red
    End Sub

    Private Sub tb전기이월_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb전기이월.GotFocus
        tb전기이월.SelectAll()
    End Sub

    ''' <summary>
    ''' Rows of 거래처마스터 are read with the table suffix taken from the first five characters of Asql,
    ''' newest 연월 first. Each 연월 that passes the three checks is handed to DaechafuniA, which
    ''' recomputes and saves that period.
    ''' </summary>
    Private Function ddInput(ByVal Asql As String, ByVal c코드 As Integer) As Boolean
        Me.Cursor = Cursors.WaitCursor
        Dim 마스터년도 As String
        ' Replaces the shared Conn. ReNewDD assigns yet another connection right after this
        ' returns.
        Conn = New OleDbConnection(ConnStr)
        Dim da2 As OleDbDataAdapter
        Dim dt2 As DataTable
        Dim dv2 As DataView
        Dim strSQL As String = "SELECT * FROM 거래처마스터" & drLEFT(Asql, 5) & " ORDER BY 연월 desc"
        da2 = New OleDbDataAdapter(strSQL, Conn)
        dt2 = New DataTable
        da2.Fill(dt2)
        dv2 = New DataView(dt2)
        dv2.RowStateFilter = DataViewRowState.CurrentRows

        If dv2.Count > 0 Then
            For i As Integer = 0 To (dv2.Count - 1)
                마스터년도 = dv2(i)("연월")
                If SUBS(마스터년도, 3, 1) = "0" Then
                    If 마스터년도.Trim().Length = 8 Then
                        If StrASCAN(config.x전체테이블, "개인별거래원장" & drLEFT(마스터년도, 2)) > -1 Then
                            ' DaechafuniA as shown only returns True, so the False branch is
                            ' reached only if that changes. An exception there propagates to
                            ' ReNewDD.
                            If Not DaechafuniA(drLEFT(마스터년도, 5), c코드) Then '//연월, 코드
                                Me.Cursor = Cursors.Arrow
                                Return False
                            End If
                        End If
                    End If
                End If
            Next i
        End If
        Me.Cursor = Cursors.Arrow
        Return True
    End Function

    ''' <summary>
    ''' Recomputes one period for c코드. It sums DAECHAF and DAECHAF2 over the 굼결산 rows whose 연월
    ''' starts with A년월 and stores the sum in the matching 외상 month column. It then resets 잔액 to
    ''' 전기이월 plus L_01..L_12 and saves at once.
    ''' </summary>
    Private Function DaechafuniA(ByVal A년월 As String, ByVal c코드 As Integer) As Boolean

        Dim 거래처 As Integer
        Dim 마스터년 As String, 마스터년도 As String
        Dim 거래처월 As String
        Dim 월 As String
        Dim da3, da4 As OleDbDataAdapter
        Dim 거래처I_dt, 거래처m_dt As DataTable
        Dim 거래처I_dv, 거래처m_dv As DataView
        Dim sql거래처 As String
        Dim 금액, 어음금액 As Decimal
        Dim 사업자, 대변처리월 As Integer
        Dim 계산금액 As Decimal
        Dim 총금액(5) As Decimal

        마스터년 = "개인별거래원장" & drLEFT(A년월, 2)
        ' A missing year table is treated as success, so ddInput carries on with the next row.
        If StrASCAN(config.x전체테이블, 마스터년) = -1 Then Return True
        마스터년도 = "SELECT * FROM " & 마스터년 & " WHERE 코드 =" & c코드


        da3 = New OleDbDataAdapter(마스터년도, Conn)
        cb = New OleDbCommandBuilder(da3)
        거래처I_dt = New DataTable
        da3.Fill(거래처I_dt)
        거래처I_dv = New DataView(거래처I_dt)
        거래처I_dv.RowStateFilter = DataViewRowState.CurrentRows
        If 거래처I_dv.Count = 0 Then
            Dim nr As DataRow
            nr = 거래처I_dt.NewRow()
            nr("코드") = c코드
            ' Every column from index 1 onward starts at 0. Column 0 keeps whatever was assigned
            ' before the loop.
            For nn As Integer = 1 To 거래처I_dt.Columns.Count - 1
                nr(nn) = 0
            Next nn
            거래처I_dt.Rows.Add(nr)
        End If

        ' The LIKE prefix limits the rows to the period given by A년월, and each row may match c코드
        ' through either column.
        sql거래처 = "SELECT * FROM 굼결산" & drLEFT(A년월, 2) & " WHERE (어음처리월 =" & c코드 & " OR 시작월 =" & c코드 & ") AND 연월 LIKE '" & A년월 & "%' ORDER BY 어음처리월"
        da4 = New OleDbDataAdapter(sql거래처, Conn)
        거래처m_dt = New DataTable
        da4.Fill(거래처m_dt)
        거래처m_dv = New DataView(거래처m_dt)
        거래처m_dv.RowStateFilter = DataViewRowState.CurrentRows


        For nn As Integer = 0 To (거래처m_dv.Count - 1)

            대변처리월 = 거래처m_dv(nn)("대변처리월")
            사업자 = 거래처m_dv(nn)("어음처리월")
            거래처 = 거래처m_dv(nn)("시작월")
            금액 = 거래처m_dv(nn)("A")
            어음금액 = 거래처m_dv(nn)("D")

            ' As in ShowDD, a row matching on both columns is counted through both functions.
            If c코드 = 사업자 Then
                계산금액 = 계산금액 + DAECHAF(대변처리월, 거래처, 금액, 어음금액)
            End If
            If c코드 = 거래처 Then
                계산금액 = 계산금액 + DAECHAF2(대변처리월, 금액, 어음금액)
            End If
        Next nn
        거래처월 = SUBS(A년월, 4, 2)
        거래처I_dv(0)("외상" & 거래처월) = 계산금액
        ' This is the same 잔액 formula as tb전기이월_LostFocus, so the two stay consistent.
        For nn As Integer = 1 To 12
            월 = STRZERO(nn, 2)
            총금액(5) = 총금액(5) + 거래처I_dv(0)("L_" & 월)
        Next nn
        총금액(0) = 거래처I_dv(0)("전기이월") + 총금액(5)
        거래처I_dv(0)("잔액") = 총금액(0)
        '한번에 저장~!
        da3.Update(거래처I_dt)
        ' This is the only return path besides the missing-table exit, so the result is always
        ' True.
        Return True
    End Function

    '
    Private Sub tb전기이월_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb전기이월.KeyUp
        ' Enter applies the value at once. The later real LostFocus then exits because the value
        ' is already stored.
        If e.KeyCode = Keys.Enter Then
            Me.tb전기이월_LostFocus(sender, e)
        End If
    End Sub

    ' ESC   포기
    Private Sub Control_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' KeyPreview from Load lets the form see keys first. Escape closes without setting
        ' DialogResult, unlike bt취소.
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub tb전기이월_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb전기이월.TextChanged
        '전기이월에서 마이너스가 들어 오지 않게한다.
        If drAT("-", tb전기이월.Text, False) > 0 OrElse drAT("- ", tb전기이월.Text, False) > 0 Then
            ' One backspace is sent to the focused box. It changes the text and raises
            ' this handler again, which finds no match once the typed minus is gone.
            SendKey("{BACKSPACE}")
        End If
        '
    End Sub
End Class
