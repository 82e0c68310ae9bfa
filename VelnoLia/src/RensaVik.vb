Imports System.Data.OleDb

''' <summary>
''' Copies stock, order and customer records from the head office and a range of branch databases
''' into tables on a target server, reading the target server's item list, customer rows and two
''' stock tables per branch. A scheduled tick of Timer예약실행 calls ProgBarUp(True) and then runs Up on
''' the worker thread thUpDown. Up first needs ConnStrSET, which builds the parallel branch lists
''' and the price table it reads. Up and the screen share only form fields: Up raises th번호 after
''' each step and sets th완료 at the end, while Timer1 polls both every 300 ms to move the bar and
''' finally calls ProgBarUp(False).
''' </summary>
Public Class RensaVik
    ''' <summary>
    ''' Each entry is a five-element array: code, name, provider, then an element used for two
    ''' connection-string parts, then a last part. Entry 0 is the head office and is never offered
    ''' in the combos.
    ''' </summary>
    Public al지점정보 As New ArrayList
    ''' <summary>
    ''' Holds the codes in the same order as al지점정보, so IndexOf on a code gives the matching al지점정보
    ''' row.
    ''' </summary>
    Public al지점코드 As New ArrayList
    Public ConnStr지점코드 As New ArrayList
    Public ConnStr지점 As New ArrayList
    Public ConnStr한국본사 As String
    ''' <summary>
    ''' Up opens this target when ck직원테스트 is unchecked and the next one when it is checked.
    ''' </summary>
    Public ConnStr덴마크서버 As String = "<CONNECTION_STRING>"
    Public ConnStr덴마크서버직원테스트 As String = "<TEST_CONNECTION_STRING>"
    ''' <summary>
    ''' Head-office 상품코드/단가 rows, sorted by 상품코드 so Up can look prices up with DefaultView.Find.
    ''' </summary>
    Public dt한국본사ITEM As DataTable

    Public Sub New()
        MyBase.New()

        '이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        '초기화하는 코드를 InitializeComponent를 호출한 다음 추가하십시오.

    End Sub
    ''' <summary>
    ''' Stays False until Load ends; ck오늘_CheckedChanged returns at once while it is False.
    ''' </summary>
    Dim 화면생성 As Boolean = False
    ''' <summary>
    ''' Worker that runs Up; aborted when the form closes or the stop button is pressed.
    ''' </summary>
    Dim thUpDown As Threading.Thread
    ''' <summary>
    ''' Step counter written by Up and read by ProgBarSET; ProgBarUp resets it to 0.
    ''' </summary>
    Dim th번호 As Integer
    ''' <summary>
    ''' Set by Up when it finishes or finds no data; Timer1 sees it and calls ProgBarUp(False).
    ''' </summary>
    Dim th완료 As Boolean
    ''' <summary>
    ''' Seconds value taken at start; Timer1 subtracts it to show elapsed time.
    ''' </summary>
    Dim th시작초 As Integer
    ''' <summary>
    ''' Only its day of month is read, in Timer예약실행_Tick.
    ''' </summary>
    Dim th날짜1 As Date
    Dim th일자1 As String
    Dim th일자2 As String
    ''' <summary>
    ''' Passed to DemoCheck with the date strings; afterwards th월1 and th월2 are used as years to
    ''' bound the view loops in Up.
    ''' </summary>
    Dim th월1 As Integer
    Dim th월2 As Integer
    ''' <summary>
    ''' Per-row scratch values that Up overwrites while walking branch rows.
    ''' </summary>
    Dim 주문번호 As String
    Dim th덴마크코드 As String
    Dim th거래처형태 As String
    Dim 행사거래 As Integer
    Dim 주문차군 As Integer
    Dim 수량합계 As Integer
    Dim 거래형태 As Integer
    Dim th대기 As Integer
    Dim 판매구분 As Integer
    Dim 주문순번 As Integer
    Dim 매입구분 As Integer
    Dim 수량 As Decimal
    Dim 판매단가 As Decimal
    Dim 매입단가 As Decimal

    ''' <summary>
    ''' thUpDown stays Nothing until the first scheduled run, hence the check.
    ''' </summary>
    Private Sub RensaVik_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If thUpDown IsNot Nothing Then thUpDown.Abort()
    End Sub

    Private Sub RensaVik_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The "99" row has an empty name; ConnStrSET skips any row whose name is empty, so it is
        ' never uploaded, though it still shows in the combos and in the Item table.
        al지점정보.Add({"03", "한국본사", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"04", "지점04", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"05", "지점05", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"20", "지점20", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"21", "지점21", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"22", "지점22", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"23", "지점23", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"66", "지점66", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"24", "지점24", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"25", "지점25", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"99", "", "<SERVER>", "<ACCOUNT>", ""})
        al지점정보.Add({"71", "지점71", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"72", "지점72", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"73", "지점73", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"74", "지점74", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"75", "지점75", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})
        al지점정보.Add({"76", "지점76", "<SERVER>", "<ACCOUNT>", "<PASSWORD>"})

        ' Built from row 0; element 3 fills two parts of the string.
        ConnStr한국본사 = "Provider=" & al지점정보(0)(2) & ";<PART1>=" & al지점정보(0)(3) & ";<PART2>=" & al지점정보(0)(3) & ";<PART3>=" & al지점정보(0)(4)

        ' Holds every code, head office included, so IndexOf results line up with al지점정보 rows.
        For s = 0 To al지점정보.Count - 1
            al지점코드.Add(al지점정보(s)(0))
        Next
        For s = 1 To al지점정보.Count - 1
            cb지점1.Items.Add(al지점정보(s)(0))
            cb지점2.Items.Add(al지점정보(s)(0))
        Next
        ' Default range is the whole list, index 0 ("04") to 15 ("76").
        cb지점1.SelectedIndex = 0
        cb지점2.SelectedIndex = cb지점2.Items.Count - 1

        ' VB bounds are inclusive, so these hold 24 and 60 entries.
        Dim 시(23), 분(59) As String
        For I = 0 To 23
            시(I) = STRZERO(I, 2)
        Next
        For I = 0 To 59
            분(I) = STRZERO(I, 2)
        Next

        ' Binding comes first; setting Text on a DropDownList then selects the item with the same
        ' text.
        cb시작시.DataSource = 시
        cb시작분.DataSource = 분

        cb시작시.Text = STRZERO(x가상시계.Hour, 2)
        cb시작분.Text = STRZERO(x가상시계.Minute, 2)

        화면생성 = True
        ck오늘_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Checked sets both dates to today; unchecked sets dt1 to the first day of x가상시계's month and
    ''' dt2 to ENDDAY of it.
    ''' </summary>
    Private Sub ck오늘_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck오늘.CheckedChanged
        If Not 화면생성 Then Exit Sub

        dt1.Format = DateTimePickerFormat.Custom
        dt1.CustomFormat = "yyyy-MM-dd"
        dt2.Format = DateTimePickerFormat.Custom
        dt2.CustomFormat = "yyyy-MM-dd"

        ' dt2 takes dt1's lower bound so both pickers share the same earliest date.
        dt1.MinDate = CTOD(drSTR(svSTARTYEAR, 4) & "-01-01")
        dt2.MinDate = dt1.MinDate
        If ck오늘.Checked = True Then
            dt1.Value = Today
            dt2.Value = Today
        Else
            dt1.Value = CTOD(drLEFT(DTOC(x가상시계, False, 0), 8) & "01")
            dt2.Value = CTOD(ENDDAY(DTOC(x가상시계, False, 0)))
        End If
    End Sub

    ''' <summary>
    ''' Loads the price list, then walks combo positions cb지점1..cb지점2 inclusive. Example: 25~72
    ''' covers 25, 99, 71, 72; 99 has no name, so only 25, 71 and 72 get connection strings.
    ''' </summary>
    Private Sub ConnStrSET()
        Dim cn As New OleDbConnection(ConnStr한국본사)
        ' Keeps only rows whose 단가 compares above the empty string.
        Dim da As New OleDbDataAdapter("SELECT 상품코드, 단가 FROM Item WHERE 단가 > '' ORDER BY 상품코드", cn)
        dt한국본사ITEM = New DataTable
        da.Fill(dt한국본사ITEM)
        ' Find on DefaultView needs this Sort.
        dt한국본사ITEM.DefaultView.Sort = "상품코드"
        ConnStr지점 = New ArrayList
        ConnStr지점코드 = New ArrayList
        For I = cb지점1.SelectedIndex To cb지점2.SelectedIndex
            ' Both combos hold the same items, so indexing cb지점1 works for either end of the
            ' range.
            Dim 지점코드 As String = cb지점1.Items(I)
            Dim 지점index As Integer = al지점코드.IndexOf(지점코드)
            If al지점정보(지점index)(1).ToString.Length > 0 Then
                ConnStr지점코드.Add(al지점정보(지점index)(0))
                ConnStr지점.Add("Provider=" & al지점정보(지점index)(2) & ";<PART1>=" & al지점정보(지점index)(3) & ";<PART2>=" & al지점정보(지점index)(3) & ";<PART3>=" & al지점정보(지점index)(4))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Disabling first keeps the one-second timer from starting a second run while this tick works.
    ''' </summary>
    Private Sub Timer예약실행_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer예약실행.Tick
        Timer예약실행.Enabled = False
        lb서버전송.Visible = Timer예약실행.Enabled
        lb서버전송.Text = Format(x가상시계, "mm분 ss초에 전송...")
        ' Only the day of month is compared. On a mismatch the timer is re-enabled and the check
        ' repeats on the next tick.
        If Format(th날짜1, "dd") <> Format(x가상시계, "dd") Then
            Timer예약실행.Enabled = True
            lb서버전송.Visible = Timer예약실행.Enabled
            Exit Sub
        End If
        ' Runs before the thread starts, so th완료 and th번호 are reset before Up touches them.
        ProgBarUp(True)
        thUpDown = New Threading.Thread(AddressOf Up)
        thUpDown.Start()
    End Sub
    ''' <summary>
    ''' Steps, in order: date check, branch lists, head-office stock rows, the target Item table,
    ''' then four steps per branch. Those are customers into 판매내역, branch stock rows, mapping
    ''' tables, then delete and insert into 재고수량_매입처리 and 재고수량_주문처리.
    ''' </summary>
    Private Sub Up()
        th일자1 = DTOC(dt1.Value, False, 0)
        th일자2 = DTOC(dt2.Value, False, 0)
        If DemoCheck(th일자1, th일자2, th월1, th월2, True) = False Then Exit Sub
        ConnStrSET()

        '1:판매코드_건수, 2:판매내역_건수,...99
        Me.Invoke(New MethodInvoker(Sub() PBar1.Maximum = ConnStr지점코드.Count * 4 + 1 + 1))

        ' With n branches, th번호 ends at 1 + 4n while Maximum is 4n + 2. For n = 3 the bar stops at
        ' 13 of 14, shown as 92.9%, until ProgBarUp resets it.
        th번호 = 0

        '한국본사연결
        Dim cn한국본사 As New OleDbConnection(ConnStr한국본사)
        Dim da As OleDbDataAdapter
        Dim cmd한국본사 As OleDbCommand
        Dim cn지점 As OleDbConnection
        Dim dt거래처 As DataTable
        Dim dt주문재고 As New DataTable
        Dim 단가, 주문단가, 주문수량 As Decimal

        th번호 += 1


        Dim 년 As Integer
        Dim YY As String
        ' One query per year view from 2012 to th월2, all appended to one table. There is only an
        ' upper date bound, so every earlier row is kept. For th월2 = 2014 that is three queries.
        For 년 = 2012 To th월2
            YY = "SELECT 양식, 재고수량, 단가, 계량단위, 품명변경, 품명, 상품코드, 거래처코드, 사업장코드, 입출고구분, " & _
                 "주문번호, 주문차군, 주문순번, " & _
                 "연계번호 , 연계차군, 연계순번, 단가구분, Right(일자,2) AS 일, " & _
                 "left(일자,4)+'-'+substring(일자,5,2)+'-'+Right(일자,2) AS 일자 " & _
                 "FROM View_재고수량_주문처리" & cYY(년) & " " & _
                 "WHERE (left(일자,4)+'.'+substring(일자,5,2)+'.'+Right(일자,2) <= '" & DTOC(dt2.Value, False, 0) & "') AND " & _
                 "상품코드 not IN('KTP','OK') AND  " & _
                 "거래처코드 NOT in('00000','00001') " & _
                 "Order by 양식, 거래처코드, 일자, 입출고구분, 주문번호, 주문차군, 주문순번"

            da = New OleDbDataAdapter(YY, cn한국본사)
            da.Fill(dt주문재고)
        Next
        ' Returns before any target connection is opened.
        If dt주문재고.Rows.Count = 0 Then
            th완료 = True
            MsgBox("전송할 자료가 없습니다.")
            Return
        End If
        dt주문재고.DefaultView.Sort = "양식, 거래처코드, 일자, 입출고구분, 주문번호, 주문차군, 주문순번"

        '덴마크서버연결
        Dim cn덴마크서버 As OleDbConnection
        ' Despite its name, every command below named cmd한국본사 is created on cn덴마크서버.
        If ck직원테스트.Checked Then
            cn덴마크서버 = New OleDbConnection(ConnStr덴마크서버직원테스트)
        Else
            cn덴마크서버 = New OleDbConnection(ConnStr덴마크서버)
        End If
        cn덴마크서버.Open()
        Dim cm덴마크서버 As OleDbCommand
        Dim row As DataRow

        ' Item is emptied and refilled with every combo entry, not just the chosen range: 16
        ' code/name rows, including "99" with an empty 품명.
        cm덴마크서버 = cn덴마크서버.CreateCommand
        cm덴마크서버.CommandText = "DELETE FROM Item"
        cm덴마크서버.ExecuteNonQuery()

        cm덴마크서버 = cn덴마크서버.CreateCommand
        ' Parameters are added once; only their values change per row.
        cm덴마크서버.Parameters.Add("@상품코드", OleDbType.VarWChar, 20)
        cm덴마크서버.Parameters.Add("@품명", OleDbType.VarWChar, 70)
        Dim 거래처코드 As String
        Dim drs As DataRowView
        Dim index As Integer
        For I = 0 To cb지점1.Items.Count - 1
            거래처코드 = cb지점1.Items(I)
            index = al지점코드.IndexOf(거래처코드)
            cm덴마크서버.Parameters("@상품코드").Value = al지점정보(index)(0).ToString
            cm덴마크서버.Parameters("@품명").Value = al지점정보(index)(1).ToString
            cm덴마크서버.CommandText = "INSERT INTO Item (상품코드, 품명) VALUES(@상품코드, @품명)"
            cm덴마크서버.ExecuteNonQuery()
        Next

        ' ConnStr지점 and ConnStr지점코드 are read with the same index.
        For I = 0 To ConnStr지점코드.Count - 1
            th번호 += 1
            거래처코드 = ConnStr지점코드(I)
            cn지점 = New OleDbConnection(ConnStr지점(I))
            cn지점.Open()

            '지점연결
            cm덴마크서버 = cn덴마크서버.CreateCommand
            ' Clears rows whose CDCUST equals the branch code.
            cm덴마크서버.CommandText = "DELETE FROM 판매내역 WHERE CDCUST = '" & 거래처코드 & "'"
            cm덴마크서버.ExecuteNonQuery()

            cm덴마크서버 = cn덴마크서버.CreateCommand
            cm덴마크서버.Parameters.Add("@CDCOMPANY", OleDbType.VarWChar, 20)
            cm덴마크서버.Parameters.Add("@NOSEQ", OleDbType.VarWChar, 20)
            cm덴마크서버.Parameters.Add("@CDCUST", OleDbType.VarWChar, 70)
            cm덴마크서버.Parameters.Add("@UMCUST", OleDbType.VarWChar, 150)
            cm덴마크서버.Parameters.Add("@CDPLANT", OleDbType.VarWChar, 20)
            cm덴마크서버.Parameters.Add("@CDITEM", OleDbType.VarWChar, 20)
            cm덴마크서버.Parameters.Add("@IDLOT", OleDbType.VarWChar, 20)
            cm덴마크서버.Parameters.Add("@ID_LOT_NEW", OleDbType.VarWChar, 20)


            ' Each branch customer becomes one 판매내역 row. NOSEQ gets the branch code, CDCOMPANY
            ' gets PSTR of the customer code, and the other six columns get the raw customer code.
            da = New OleDbDataAdapter("SELECT 거래처코드, 거래처명 FROM 거래처", cn지점)
            dt거래처 = New DataTable
            da.Fill(dt거래처)
            For L = 0 To dt거래처.Rows.Count - 1
                row = dt거래처.Rows(L)
                cm덴마크서버.Parameters("@CDCOMPANY").Value = PSTR(row("거래처코드"))
                cm덴마크서버.Parameters("@NOSEQ").Value = 거래처코드
                cm덴마크서버.Parameters("@CDCUST").Value = row("거래처코드")
                cm덴마크서버.Parameters("@UMCUST").Value = row("거래처코드")
                cm덴마크서버.Parameters("@CDPLANT").Value = row("거래처코드")
                cm덴마크서버.Parameters("@CDITEM").Value = row("거래처코드")
                cm덴마크서버.Parameters("@IDLOT").Value = row("거래처코드")
                cm덴마크서버.Parameters("@ID_LOT_NEW").Value = row("거래처코드")
                cm덴마크서버.CommandText = "INSERT INTO 판매내역 (CDCOMPANY, NOSEQ, CDCUST, UMCUST, CDPLANT, CDITEM, IDLOT, ID_LOT_NEW) " & _
                                           "VALUES (@CDCOMPANY, @NOSEQ, @CDCUST, @UMCUST, @CDPLANT, @CDITEM, @IDLOT, @ID_LOT_NEW) "
                cm덴마크서버.ExecuteNonQuery()
                row = Nothing
            Next

            th번호 += 1

            Dim dt지점판매 As New DataTable
            ' BETWEEN makes both dates inclusive; every year view from th월1 to th월2 is appended
            ' into dt지점판매.
            For 년 = th월1 To th월2
                YY = "SELECT 재고수량, 단가, 계량단위, 품명변경, 품명, 상품코드, 거래처코드, 사업장코드, 입출고구분, " & _
                     "주문번호, 주문차군, 주문순번, " & _
                     "연계번호 , 연계차군, 연계순번, 단가구분, Right(일자,2) AS 일, " & _
                     "left(일자,4)+'-'+substring(일자,5,2)+'-'+Right(일자,2) AS 일자 " & _
                     "FROM View_재고수량_주문처리" & cYY(년) & " " & _
                     "WHERE (left(일자,4)+'.'+substring(일자,5,2)+'.'+Right(일자,2) between '" & DTOC(dt1.Value, False, 0) & _
                     "' AND '" & DTOC(dt2.Value, False, 0) & "') AND " & _
                     "거래처코드 NOT IN ('00000','00001') " & _
                     "Order by 양식, 거래처코드, 일자, 입출고구분, 주문번호, 주문차군, 주문순번"
                da = New OleDbDataAdapter(YY, cn지점)
                da.Fill(dt지점판매)
            Next

            th번호 += 1

            Dim dt거래처판매 As New DataTable
            ' The mapping tables are read only when dt1 falls on January 1; otherwise dt거래처판매
            ' stays empty and the block at 647 is skipped.
            If SUBS(DTOC(dt1.Value, False, 0), 4, 5) = ".01.01" Then
                da = New OleDbDataAdapter("SELECT 거래처코드, 품명, 단가 FROM _거래처초기매핑" & cYY(th월1), cn지점)
                da.Fill(dt거래처판매)
                da = New OleDbDataAdapter("SELECT 거래처코드, 품명, 단가 FROM 거래처매핑" & cYY(th월1), cn지점)
                da.Fill(dt거래처판매)
            End If

            th번호 += 1
            cmd한국본사 = cn덴마크서버.CreateCommand
            ' Removes this branch's rows for the date range first, so a rerun replaces rows
            ' instead of adding duplicates.
            cmd한국본사.CommandText = "DELETE FROM 재고수량_매입처리 WHERE 거래처코드 = '" & 거래처코드 &
                                      "' AND 일자 BETWEEN '" & DTOC4(dt1.Value, False) & "' AND '" & DTOC4(dt2.Value, False) & "'"
            cmd한국본사.ExecuteNonQuery()

            ' These ten parameters serve both the mapping inserts and the per-row inserts below.
            cmd한국본사 = cn덴마크서버.CreateCommand
            cmd한국본사.Parameters.Add("@일자", OleDbType.Date)
            cmd한국본사.Parameters.Add("@거래처코드", OleDbType.VarWChar, 20)
            cmd한국본사.Parameters.Add("@업소코드", OleDbType.VarWChar, 20)
            cmd한국본사.Parameters.Add("@사업장코드", OleDbType.VarWChar, 20)
            cmd한국본사.Parameters.Add("@재고수량", OleDbType.Decimal)
            cmd한국본사.Parameters.Add("@단가", OleDbType.Decimal)
            cmd한국본사.Parameters.Add("@매입수량", OleDbType.Decimal)
            cmd한국본사.Parameters.Add("@매입단가", OleDbType.Decimal)
            cmd한국본사.Parameters.Add("@판매수량", OleDbType.Decimal)
            cmd한국본사.Parameters.Add("@판매단가", OleDbType.Decimal)

            ' 단가 is summed per 품명 in first-seen order, with al품명 and al수량 kept parallel. Rows
            ' (A,2), (B,1), (A,3) give [A,B] and [5,1].
            If dt거래처판매.Rows.Count > 0 Then
                Dim al수량 As New ArrayList
                Dim al품명 As New ArrayList

                For II = 0 To dt거래처판매.Rows.Count - 1
                    row = dt거래처판매.Rows(II)
                    index = al품명.IndexOf(row("품명"))
                    If index = -1 Then
                        al품명.Add(row("품명"))
                        al수량.Add(row("단가"))
                    Else
                        al수량(index) += row("단가")
                    End If
                    row = Nothing
                Next
                For II = 0 To al품명.Count - 1
                    cmd한국본사.Parameters("@일자").Value = dt1.Value
                    cmd한국본사.Parameters("@거래처코드").Value = 거래처코드
                    cmd한국본사.Parameters("@업소코드").Value = al품명(II)
                    cmd한국본사.Parameters("@사업장코드").Value = "KR0000"
                    ' A code that is missing or empty gets price 0.
                    index = dt한국본사ITEM.DefaultView.Find(al품명(II))
                    If index > -1 AndAlso al품명(II).ToString.Length > 0 Then
                        단가 = drVAL(dt한국본사ITEM.DefaultView(index).Item("단가"), True)
                    Else
                        단가 = 0
                    End If
                    ' Takes 재고수량 from the last matching row of the sorted view, or 0 when none
                    ' match.
                    dt주문재고.DefaultView.RowFilter = "일자 = '" & Format(dt1.Value, "yyyy-MM-dd") & "' AND 상품코드 = '" & al품명(II) & "'"
                    If dt주문재고.DefaultView.Count > 0 Then
                        주문수량 = dt주문재고.DefaultView(dt주문재고.DefaultView.Count - 1).Item("재고수량")
                    Else
                        주문수량 = 0
                    End If
                    ' Example: 수량 5, 주문수량 2, price 100 gives 재고수량 10, 매입수량 500, 판매수량 5, with the
                    ' other columns 0. The date is always dt1.
                    cmd한국본사.Parameters("@재고수량").Value = al수량(II) * 주문수량
                    cmd한국본사.Parameters("@단가").Value = 0
                    cmd한국본사.Parameters("@매입수량").Value = al수량(II) * 단가
                    cmd한국본사.Parameters("@매입단가").Value = 0
                    cmd한국본사.Parameters("@판매수량").Value = al수량(II)
                    cmd한국본사.Parameters("@판매단가").Value = 0
                    cmd한국본사.CommandText = "INSERT INTO 재고수량_매입처리(일자, 거래처코드, 업소코드, 사업장코드, 재고수량, " & _
                                              "단가, 매입수량, 매입단가, 판매수량, 판매단가) " & _
                                              "VALUES (@일자, @거래처코드, @업소코드, @사업장코드, @재고수량, " & _
                                              "@단가, @매입수량, @매입단가, @판매수량, @판매단가)"
                    cmd한국본사.ExecuteNonQuery()
                Next
            End If

            ' No Sort is set, so rows come in fill order: per year, as ordered by the SQL.
            dt지점판매.DefaultView.RowFilter = Nothing
            For II = 0 To dt지점판매.DefaultView.Count - 1
                drs = dt지점판매.DefaultView.Item(II)
                cmd한국본사.Parameters("@일자").Value = CTOD(drs.Item("일자"))
                cmd한국본사.Parameters("@거래처코드").Value = 거래처코드
                cmd한국본사.Parameters("@업소코드").Value = drs.Item("상품코드")
                index = dt한국본사ITEM.DefaultView.Find(drs.Item("상품코드"))
                If index > -1 AndAlso drs.Item("상품코드").ToString.Length > 0 Then
                    단가 = drVAL(dt한국본사ITEM.DefaultView(index).Item("단가"), True)
                Else
                    단가 = 0
                End If
                거래형태 = drs.Item("입출고구분")
                수량 = drs.Item("재고수량")
                dt주문재고.DefaultView.RowFilter = "일자 = '" & Format(dt1.Value, "yyyy-MM-dd") & "' AND 상품코드 = '" & drs.Item("상품코드") & "'"
                If dt주문재고.DefaultView.Count > 0 Then
                    주문수량 = dt주문재고.DefaultView(dt주문재고.DefaultView.Count - 1).Item("재고수량")
                Else
                    주문수량 = 0
                End If
                ' Any other 입출고구분 takes the row's own 사업장코드.
                Select Case 거래형태
                    Case 1, 3, 19, 22   '구입처리
                        cmd한국본사.Parameters("@사업장코드").Value = "KR0000"
                    Case 2, 4, 23   '판매처리
                        cmd한국본사.Parameters("@사업장코드").Value = "KR0001"
                    Case 10, 27  '주문처리
                        cmd한국본사.Parameters("@사업장코드").Value = "KR0002"
                    Case Else
                        cmd한국본사.Parameters("@사업장코드").Value = drs.Item("사업장코드")
                End Select
                주문단가 = 수량
                ' Sales (2, 4, 23) and orders (10, 27) with positive 수량 fill the first three value
                ' columns. Everything else fills the price-side columns, with order quantities
                ' made positive. Example: type 27, 수량 -4, 주문수량 3, price 50 gives 단가 12, 매입단가 200,
                ' 판매단가 4.
                If 거래형태 = 2 Or 거래형태 = 4 Or 거래형태 = 23 Or ((거래형태 = 10 Or 거래형태 = 27) And 수량 > 0) Then
                    '위탁매출 금액으로
                    cmd한국본사.Parameters("@재고수량").Value = 주문단가 * 주문수량
                    cmd한국본사.Parameters("@단가").Value = 0
                    cmd한국본사.Parameters("@매입수량").Value = 주문단가 * 단가
                    cmd한국본사.Parameters("@매입단가").Value = 0
                    cmd한국본사.Parameters("@판매수량").Value = 주문단가
                    cmd한국본사.Parameters("@판매단가").Value = 0
                Else
                    '위탁반품 수량으로
                    If 거래형태 = 10 Or 거래형태 = 27 Then
                        주문단가 = ABS(수량)
                    End If
                    cmd한국본사.Parameters("@재고수량").Value = 0
                    cmd한국본사.Parameters("@단가").Value = 주문단가 * 주문수량
                    cmd한국본사.Parameters("@매입수량").Value = 0
                    cmd한국본사.Parameters("@매입단가").Value = 주문단가 * 단가
                    cmd한국본사.Parameters("@판매수량").Value = 0
                    cmd한국본사.Parameters("@판매단가").Value = 주문단가
                End If
                cmd한국본사.CommandText = "INSERT INTO 재고수량_매입처리(일자, 거래처코드, 업소코드, 사업장코드, 재고수량, " & _
                                          "단가, 매입수량, 매입단가, 판매수량, 판매단가) " & _
                                          "VALUES (@일자, @거래처코드, @업소코드, @사업장코드, @재고수량, " & _
                                          "@단가, @매입수량, @매입단가, @판매수량, @판매단가)"
                cmd한국본사.ExecuteNonQuery()
                drs = Nothing
            Next

            ' Still uses the previous command object; the branch's 재고수량_주문처리 rows for the range
            ' are cleared before reinsertion.
            cmd한국본사.CommandText = "DELETE FROM 재고수량_주문처리 WHERE 거래처코드 = '" & 거래처코드 &
                                      "' AND 일자 BETWEEN '" & DTOC4(dt1.Value, False) & "' AND '" & DTOC4(dt2.Value, False) & "'"
            cmd한국본사.ExecuteNonQuery()

            ' A new command is needed because this insert takes a different parameter set.
            cmd한국본사 = cn덴마크서버.CreateCommand
            cmd한국본사.Parameters.Add("@일자", OleDbType.Date)
            cmd한국본사.Parameters.Add("@거래처코드", OleDbType.VarWChar, 20)
            cmd한국본사.Parameters.Add("@업소코드", OleDbType.VarWChar, 20)
            cmd한국본사.Parameters.Add("@사업장코드", OleDbType.VarWChar, 20)
            cmd한국본사.Parameters.Add("@연계번호", OleDbType.Decimal)
            cmd한국본사.Parameters.Add("@주문구분", OleDbType.Decimal)
            cmd한국본사.Parameters.Add("@연계순번", OleDbType.Decimal)
            cmd한국본사.Parameters.Add("@주문번호", OleDbType.Decimal)
            cmd한국본사.Parameters.Add("@재고수량", OleDbType.Decimal)

            dt지점판매.DefaultView.RowFilter = Nothing
            For II = 0 To dt지점판매.DefaultView.Count - 1
                drs = dt지점판매.DefaultView.Item(II)
                cmd한국본사.Parameters("@일자").Value = CTOD(drs.Item("일자"))
                cmd한국본사.Parameters("@거래처코드").Value = 거래처코드
                ' The branch query has no 업소코드, so rows are keyed by 상품코드 as in the first loop,
                ' the same code the price lookup below uses.
                cmd한국본사.Parameters("@업소코드").Value = drs.Item("상품코드")
                cmd한국본사.Parameters("@사업장코드").Value = drs.Item("사업장코드")
                ' All numeric parameters are zeroed per row so one branch of the If cannot leak
                ' values into the next row.
                cmd한국본사.Parameters("@주문구분").Value = 0.0
                cmd한국본사.Parameters("@주문번호").Value = 0
                cmd한국본사.Parameters("@연계번호").Value = 0
                cmd한국본사.Parameters("@연계순번").Value = 0
                cmd한국본사.Parameters("@재고수량").Value = 0
                ' Rows whose 상품코드 is empty or absent from the price list are not inserted at all.
                index = dt한국본사ITEM.DefaultView.Find(drs.Item("상품코드"))
                If index > -1 AndAlso drs.Item("상품코드").ToString.Length > 0 Then
                    단가 = drVAL(dt한국본사ITEM.DefaultView(index).Item("단가"), True)
                    ' Type 0 rows store the amount in 주문번호: 재고수량 6 at price 20 gives 120. Other
                    ' rows put it in 연계순번 and multiply 재고수량 by the matched order quantity.
                    If drs.Item("입출고구분") = 0 Then  '재고이월때문에
                        cmd한국본사.Parameters("@주문구분").Value = drs.Item("입출고구분")
                        cmd한국본사.Parameters("@주문번호").Value = drs.Item("재고수량") * 단가
                    Else
                        cmd한국본사.Parameters("@연계번호").Value = drs.Item("연계차군")
                        cmd한국본사.Parameters("@연계순번").Value = drs.Item("재고수량") * 단가

                        행사거래 = drs.Item("단가구분")
                        주문번호 = drs.Item("주문번호")
                        주문차군 = drs.Item("주문차군")
                        거래형태 = drs.Item("입출고구분")
                        주문순번 = drs.Item("주문순번")
                        수량 = drs.Item("재고수량")

                        ' Matches head-office rows by 주문번호 and by the branch row's 주문차군, taking the
                        ' last match.
                        dt주문재고.DefaultView.RowFilter = "주문번호 = '" & 주문번호 & "' AND 주문차군 = " & 주문차군
                        If dt주문재고.DefaultView.Count > 0 Then
                            주문수량 = dt주문재고.DefaultView(dt주문재고.DefaultView.Count - 1).Item("재고수량")
                        Else
                            주문수량 = 0
                        End If
                        cmd한국본사.Parameters("@재고수량").Value = drs.Item("재고수량") * 주문수량

                    End If

                    cmd한국본사.CommandText = "INSERT INTO 재고수량_주문처리(일자, 거래처코드, 업소코드, 사업장코드, 연계번호, " & _
                                              "주문구분, 연계순번, 주문번호, 재고수량) " & _
                                              "VALUES (@일자, @거래처코드, @업소코드, @사업장코드, @연계번호, " & _
                                              "@주문구분, @연계순번, @주문번호, @재고수량)"
                    cmd한국본사.ExecuteNonQuery()
                Else
                    단가 = 0
                End If
                drs = Nothing
            Next

            ' Each branch connection is closed before the next opens; the target stays open for
            ' the whole run.
            cn지점.Close()
        Next

        cn덴마크서버.Close()

        ' Timer1 picks this up on its next tick and resets the screen.
        th완료 = True
        MsgBox("전송 완료")
    End Sub

    ''' <summary>
    ''' Elapsed time shows only when positive: start 3600, now 3725 passes 125 to ToTIME.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgBarSET()
        Dim 초 As Integer = ToSECOND(x가상시계) - th시작초
        If 초 > 0 Then
            lbTIME.Text = ToTIME(초, False)
        End If
        If th완료 = True Then
            ProgBarUp(False)
        End If
    End Sub

    Private Sub ProgBarSET()
        ' Skips the update when th번호 is above Maximum, because a ProgressBar refuses such a Value.
        If PBar1.Maximum <= 0 Or th번호 > PBar1.Maximum Then Exit Sub
        PBar1.Value = th번호
        lbPer.Text = ROUND(PBar1.Value / PBar1.Maximum * 100, 1) & "%"
    End Sub

    ''' <summary>
    ''' True starts polling, disables sending, clears th완료, records the start and turns bt종료 into a
    ''' stop button. False stops polling, restores "닫기" and switches the schedule timer off. Both
    ''' reset the counter.
    ''' </summary>
    Private Sub ProgBarUp(ByVal arg As Boolean)
        Timer1.Enabled = arg
        bt서버전송.Enabled = Not arg
        If arg = True Then
            th완료 = False

            th시작초 = ToSECOND(x가상시계)
            bt종료.Text = "중지하기"
        Else
            Me.Cursor = Cursors.Arrow
            bt종료.Text = "닫기"
            Timer예약실행.Enabled = False
            lb서버전송.Visible = Timer예약실행.Enabled
        End If
        th번호 = 0

        ProgBarSET()

    End Sub

    ''' <summary>
    ''' The button's role follows the text ProgBarUp gives it: "닫기" closes the form, anything else
    ''' aborts the worker and resets the screen.
    ''' </summary>
    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        If bt종료.Text.Trim = "닫기" Then
            Me.Close()
        Else
            thUpDown.Abort()
            ProgBarUp(False)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the range ordered: with cb지점2 at "22" (index 4), choosing "24" (index 7) here moves
    ''' cb지점2 to index 7.
    ''' </summary>
    Private Sub cb지점1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb지점1.SelectedIndexChanged
        If cb지점1.SelectedIndex > cb지점2.SelectedIndex Then
            cb지점2.SelectedIndex = cb지점1.SelectedIndex
        End If
    End Sub
    ''' <summary>
    ''' Mirror rule: moving the end below the start pulls the start down with it.
    ''' </summary>
    Private Sub cb지점2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb지점2.SelectedIndexChanged
        If cb지점2.SelectedIndex < cb지점1.SelectedIndex Then
            cb지점1.SelectedIndex = cb지점2.SelectedIndex
        End If
    End Sub

End Class
