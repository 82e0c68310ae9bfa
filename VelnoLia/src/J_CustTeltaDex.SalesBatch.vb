' Serves the batch sales-entry and receipt-review side of the form. F가수금그리드채우기 builds a query from
' the search text, deposit filter, date range, aafg, aaez and aacs, fills fp가수금S and totals its
' two kinds of rows into a summary label. btn매출일괄_Click validates every checked row of fpS, then
' saves them all under one group number through F그룹행전표저장, setting the fields below before each
' call. F입력란초기화 afterwards clears the input boxes that the a입력유지 flags do not keep.
Imports LormeLia.Util
Imports System.Data.SqlClient
Imports LormeLia.config
Imports System.Data.OleDb
Partial Public Class J_CustTeltaDex
    Inherits System.Windows.Forms.Form

    Private cmd전표 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Must be nonzero, or the batch stops during validation.
    ''' </summary>
    Private aacu As Integer

    ''' <summary>
    ''' Set once the first checked row is reached and stays True for the rest of the run.
    ''' </summary>
    Private aafk As Boolean
    Private is그룹번호발급 As Boolean
    ''' <summary>
    ''' Becomes True only when the last checked row is being saved.
    ''' </summary>
    Private aafm As Boolean
    Private c직전거래처 As String
    ''' <summary>
    ''' Sum of one column over all checked rows, gathered during validation.
    ''' </summary>
    Private aafo As Integer
    ''' <summary>
    ''' Counts checked rows, then is lowered by one before saving, so three checked rows leave 2.
    ''' </summary>
    Private aafq As Integer
    ''' <summary>
    ''' Running position of the row being saved, 1 for the first checked row.
    ''' </summary>
    Private aafr As Integer

    Private Sub F가수금그리드채우기(a As System.Data.OleDb.OleDbConnection)
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim 입력Cnt As Integer, 입력Cntb1 As Integer, uncnt16 As Integer, uncntb1 As Integer
        Dim RtnDS As DataTable
        Dim SQL As String, SubSQL As String
        Dim tot_16 As Decimal, tot_16b1 As Decimal
        Dim KwangGo As String
        Dim un16 As Decimal, un16b1 As Decimal
        ' When drControl(12184) is False the grid and label are left unchanged.
        If drControl(12184) Then
            If cb은행명.Text = drno("2221028") Then MsgBox(drno("2221040")) : Exit Sub
            SQL = ""
            SubSQL = ""
            KwangGo = F순상호(tb검색.Text.Trim)
            ' Doubling single quotes keeps the text inside the SQL string literals.
            KwangGo = Replace(KwangGo, "'", "''")
            If KwangGo <> "" Then
                ' A positive numeric value takes the longer fragment, which inserts the text three
                ' times instead of two.
                If drVAL(KwangGo, True) > 0 Then
                    SubSQL = drno("2221066") & KwangGo & drno("2221110") & KwangGo & drno("2221138") & KwangGo & drno("2221160")
                Else
                    SubSQL = drno("2221166") & KwangGo & drno("2221210") & KwangGo & drno("2221252")
                End If
            End If

            ' Index 0 adds no filter.
            Select Case cb입출금.SelectedIndex
                Case 0
                Case 1 : SubSQL = SubSQL & drno("2221262")
                Case 2 : SubSQL = SubSQL & drno("2221294")
            End Select
            Dim sdate As String = J_DTOC(dt1.Value, True, 0)
            Dim edate As String = J_DTOC(dt2.Value, True, 0)
            If aafg = drno("2221324") Then
                SubSQL = SubSQL & drno("2221330") & edate & drno("2221364")
            ElseIf aafg = drno("2221370") Then
                SubSQL = SubSQL & drno("2221378") & sdate & drno("2221422") & edate & drno("2221440")
            Else
                SubSQL = SubSQL & drno("2221446") & aafg & drno("2221490") & edate & drno("2221508") & aafg & drno("2221546")
            End If
            ' aacs is appended unquoted, so it must already be a valid SQL literal.
            SQL = drno("2221552") & aaez & drno("2221650") & aacs & drno("2221682") & SubSQL & drno("2221690")
            da = New OleDbDataAdapter(SQL, a)
            RtnDS = New DataTable
            ' A failed query shows its message and returns before the grid is touched, so the
            ' previous rows stay.
            Try
                da.Fill(RtnDS)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
            ' Setting 0 first clears any earlier rows before the grid is sized to the result.
            fp가수금S.RowCount = 0 : fp가수금S.RowCount = RtnDS.DefaultView.Count
            For i As Integer = 0 To RtnDS.DefaultView.Count - 1
                Dim dr As DataRowView
                dr = RtnDS.DefaultView.Item(i)
                Dim dt As String = NullToStr(dr(drno("2221920")))
                dt = SUBS(dt, 0, 4) & drno("2221934") & SUBS(dt, 5, 2) & drno("2221940") & SUBS(dt, 7, 2)
                ' A date string that does not parse raises an exception from Date.Parse, which
                ' this method does not catch.
                Dim iDate As Date = Date.Parse(dt)
                fp가수금S.Cells(i, aaef.pos(drno("2221946"), True, True)).Value = dt.Replace(drno("2221954"), drno("2221960")) & drno("2221966") & YOIL(iDate, False) & drno("2221972")
                fp가수금S.Cells(i, aaef.pos(drno("2221978"), True, True)).Value = NullToNum(dr(drno("2221986")))
                fp가수금S.Cells(i, aaef.pos(drno("2222004"), True, True)).Value = NullToStr(dr(drno("2222012")))
                fp가수금S.Cells(i, aaef.pos(drno("2222028"), True, True)).Value = NullToStr(dr(drno("2222036")))
                fp가수금S.Cells(i, aaef.pos(drno("2222050"), True, True)).Value = TRA(drVAL(NullToStr(dr(drno("2222060"))), True), drno("2222074"), drno("2222108"), 0, -1)
                fp가수금S.Cells(i, aaef.pos(drno("2222114"), True, True)).Value = TRA(drVAL(NullToStr(dr(drno("2222124"))), True), drno("2222136"), drno("2222170"), 0, -1)
                fp가수금S.Cells(i, aaef.pos(drno("2222176"), True, True)).Value = TRA(drVAL(NullToStr(dr(drno("2222184"))), True), drno("2222204"), drno("2222238"), 0, -1)
                fp가수금S.Cells(i, aaef.pos(drno("2222244"), True, True)).Text = NullToStr(dr(drno("2222254")))
                Dim un16_1 As Decimal = NullToNum(dr(drno("2222270")))
                Dim un16b1_1 As Decimal = NullToNum(dr(drno("2222284")))
                ' un16 and tot_16 receive the same amount, and uncnt16 and 입력Cnt the same
                ' increment, so each pair ends equal; two such rows of 100 and 50 give 150 and 2.
                If fp가수금S.Cells(i, aaef.pos(drno("2222296"), True, True)).Value > 0 Then
                    fp가수금S.Cells(i, aaef.pos(drno("2222306"), True, True)).Text = drno("2222314")
                    fp가수금S.Cells(i, aaef.pos(drno("2222324"), True, True)).ForeColor = Color.OrangeRed
                    fp가수금S.Cells(i, aaef.pos(drno("2222332"), True, True)).ForeColor = Color.OrangeRed
                    un16 += un16_1 : tot_16 += un16_1 : uncnt16 += 1 : 입력Cnt += 1
                End If
                If fp가수금S.Cells(i, aaef.pos(drno("2222342"), True, True)).Value > 0 Then
                    fp가수금S.Cells(i, aaef.pos(drno("2222352"), True, True)).Text = drno("2222360")
                    fp가수금S.Cells(i, aaef.pos(drno("2222372"), True, True)).ForeColor = Color.Blue
                    fp가수금S.Cells(i, aaef.pos(drno("2222380"), True, True)).ForeColor = Color.Blue
                    un16b1 += un16b1_1 : tot_16b1 += un16b1_1 : uncntb1 += 1 : 입력Cntb1 += 1
                End If
                c행구분 = NullToStr(dr(drno("2222390")))
                c상대출금구분 = NullToStr(dr(drno("2222404")))
                fp가수금S.Cells(i, aaef.pos(drno("2222418"), True, True)).Text = c상대출금구분     '적요
                ' F행채우기 then rewrites the text and colours of the columns it handles, so whatever
                ' it sets there replaces the colouring above.
                F행채우기(fp가수금S, i, c행구분)
                dr = Nothing
            Next
            lb가수금_가지급금.Text = drno("2222426") & TRA(un16, drno("2222438"), drno("2222472"), -1, -1).Trim _
            & drno("2222478") & TRA(tot_16, drno("2222484"), drno("2222518"), -1, -1).Trim _
            & drno("2222524") & uncnt16 & drno("2222530") & 입력Cnt & drno("2222536") _
            & TRA(un16b1, drno("2222554"), drno("2222588"), -1, -1).Trim _
            & drno("2222594") & TRA(tot_16b1, drno("2222600"), drno("2222634"), -1, -1).Trim _
            & drno("2222640") & uncntb1 & drno("2222646") & 입력Cntb1 & drno("2222652")
        End If
    End Sub


    Private Sub F입력란초기화()
        If drControl(12188) Then
            ' A 0 in a a입력유지 slot clears that group of boxes; any other number keeps it.
            If Convert.ToInt32(a입력유지(0)) = 0 Then tb거래처.Text = "" : lb거래처코드.Text = ""
            If Convert.ToInt32(a입력유지(1)) = 0 Then tb품명.Text = "" : lb품목코드.Text = "" : tb규격.Text = ""
            If Convert.ToInt32(a입력유지(3)) = 0 Then tb계정.Text = "" : lb계정코드.Text = ""
            ' With a fixed employee and the first setting not 1, the employee boxes are always
            ' kept; otherwise they are cleared only when the second setting is not 1 and slot 2 is
            ' 0.
            If config.x사원고정 > 0 And Not cfg숫자(drno("2222658"), drno("2222680"), "") = 1 Then
            ElseIf cfg숫자(drno("2222686"), drno("2222708"), "") <> 1 Then
                If Convert.ToInt32(a입력유지(2)) = 0 Then tb사원1.Text = "" : lb사원코드1.Text = ""
            End If
            If NullToNum(a입력유지(4)) = 0 Then tb적요.Text = ""
        End If
    End Sub


    Private Sub MenuItem가수금_Click(a As Object, b As System.EventArgs) Handles MenuItem가수금.Click
        F가수금조회(a, b)
    End Sub

    Private Sub btn매출일괄_Click(a As Object, b As System.EventArgs) Handles btn매출일괄.Click
        Dim i As Integer, 실행여부 As Boolean, cnt As Integer, ChkCnt As Integer, Cust_List As String
        Dim 연결객체 As System.Data.OleDb.OleDbConnection, ttt As Boolean
        Dim 그룹번호 As Integer
        If drControl(12192) Then
            ' Per-run state is reset here because the fields persist between clicks.
            aadj = Now : aafk = False : is그룹번호발급 = False : aafm = False : aafo = 0 : aafq = 0 : c직전거래처 = "" : aafr = 0
            If fpS.RowCount = 0 Then Exit Sub
            For i = 0 To fpS.RowCount - 1
                ' First pass only validates; any failure exits before a connection opens, so
                ' nothing is saved.
                If fpS.Cells(i, aaef.pos("", True, True)).Value = True Then
                    Cust_List = SUBS(fpS.Cells(i, aaef.pos(drno("2222714"), True, True)).Text, 3, 8)
                    aafo += drVAL(fpS.Cells(i, aaef.pos(drno("2222722"), True, True)).Text, True)
                    ' All checked rows must share one customer; the first checked row passes
                    ' because c직전거래처 is still empty.
                    If c직전거래처 <> Cust_List And c직전거래처 <> "" Then
                        MsgBox(drno("2222732")) : Exit Sub
                    End If
                    If drVAL(fpS.Cells(i, aaef.pos(drno("2222754"), True, True)).Text, True) = 1 Then
                        MsgBox(drno("2222768")) : Exit Sub
                    End If
                    If aacu = 0 Then
                        MsgBox(drno("2222848")) : Exit Sub
                    End If
                    If drVAL(fpS.Cells(i, aaef.pos(drno("2222882"), True, True)).Text, True) = 0 Then MsgBox(drno("2222892")) : Exit Sub
                    If drVAL(fpS.Cells(i, aaef.pos(drno("2222916"), True, True)).Text, True) > 0 Then MsgBox(drno("2222924")) : Exit Sub
                    If drVAL(lb거래처코드.Text, True) = 0 Then
                        MsgBox(drno("2222946")) : Exit Sub
                    End If
                    If a거래처정보(1) = "" Then MsgBox(drno("2222968")) : Exit Sub
                    ' ttt makes the yes/no question appear at most once per click, however many
                    ' rows lack an item code.
                    If drVAL(lb품목코드.Text, True) = 0 And ttt = False Then
                        If MsgBox(drno("2222986"), MsgBoxStyle.YesNo, drno("2223042")) = MsgBoxResult.No Then Exit Sub
                        ttt = True
                    End If
                    실행여부 = True
                    ChkCnt += 1
                    aafq += 1 'aafq 는 총품목수 이다.
                    c직전거래처 = Cust_List
                End If
            Next
            If 실행여부 = False Then MsgBox(drno("2223054")) : Exit Sub
            연결객체 = New System.Data.OleDb.OleDbConnection(config.ConnStr)
            ' The Finally disposes the command and connection even if a save throws; the exception
            ' is not caught, so the checkbox reset and F입력란초기화 below are then skipped.
            Try
            연결객체.Open() : cmd전표 = 연결객체.CreateCommand()   '명령객체 생성

            ' With three checked rows, cnt 1 sets aafk, cnt 3 sets aafm, and aafr runs 1 to 3.
            Dim 전표번호 As Integer = 1 : aafq -= 1
            For i = 0 To fpS.RowCount - 1
                If fpS.Cells(i, aaef.pos("", True, True)).Value = True Then
                    cnt += 1
                    If 전표번호 = cnt Then aafk = True
                    If ChkCnt = cnt Then aafm = True
                    Cust_List = SUBS(fpS.Cells(i, aaef.pos(drno("2223094"), True, True)).Text, 3, 8)
                    ' The group number is issued once, on the first checked row, so every saved
                    ' row shares it.
                    If is그룹번호발급 = False Then
                        그룹번호 = J_F신규번호(연결객체, Cust_List, cmd전표)
                        is그룹번호발급 = True
                    End If
                    aafr += 1
                    F그룹행전표저장(i, 그룹번호, 연결객체, cmd전표)
                End If
            Next
            Finally
                If cmd전표 IsNot Nothing Then cmd전표.Dispose()
                연결객체.Dispose()
            End Try
            ' Checkboxes are cleared only after all rows have been saved.
            For i = 0 To fpS.RowCount - 1
                fpS.Cells(i, aaef.pos("", True, True)).Value = False
            Next
            F입력란초기화()
        End If
    End Sub
End Class
