''' <summary>
''' Values stock first-in, first-out for the period from m_mday1 to m_mday2, running the work on a
''' background thread while a 300 ms timer shows progress. bt실행 resets the progress display and
''' starts Work_Pseudo1_Start. That method loads sales rows into a hidden sheet and adds
''' excluded-account quantities. It then feeds each stock movement into MAKE_JEGOCOM and values
''' every item's opening and closing stock through SUNIBF. The opening and closing values go into
''' GIARR buckets, and the form closes with OK so the caller can read them.
''' </summary>
Public Class frm선입선출
    ''' <summary>
    ''' Only rows 0 to 5 and columns 1 and 2 are written, so a caller must allocate it at least (5,
    ''' 2) before the work runs. Column 1 receives opening values and column 2 receives closing
    ''' values.
    ''' </summary>
    Public GIARR(,) As Decimal '기초재고(1열체크, 2열단가)
    Private workThread As Threading.Thread
    ''' <summary>
    ''' Start time in seconds, taken from x가상시계; Timer1 subtracts it to show the elapsed time.
    ''' </summary>
    Private m_seconda As Integer
    Private ParamConn As OleDb.OleDbConnection 'DB객체
    Private m_mday1, m_mday2 As String
    ''' <summary>
    ''' Progress counter that the worker raises and ListBOX추가 copies into PBar1.
    ''' </summary>
    Private m_val As Decimal
    Private work_curMsg As String
    ''' <summary>
    ''' Picks how the month value in the sheet maps onto GIARR rows in the final loop.
    ''' </summary>
    Private 기초재고계산 As Boolean

    ''' <summary>
    ''' pConn must be open; pmday1/pmday2 bound the period, pGIARR (at least (5, 2)) receives the
    ''' values and is read back through GIARR, p기초재고계산 picks the row mapping of the final loop.
    ''' </summary>
    Public Sub New(ByVal pConn As OleDb.OleDbConnection, ByVal pmday1 As String, ByVal pmday2 As String, ByVal pGIARR(,) As Decimal, ByVal p기초재고계산 As Boolean)
        InitializeComponent()
        ParamConn = pConn
        m_mday1 = pmday1
        m_mday2 = pmday2
        GIARR = pGIARR
        기초재고계산 = p기초재고계산
    End Sub

    Private Sub frm선입선출_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form see Escape before the focused control does, so KeyDown can close the
        ' window from anywhere.
        Me.KeyPreview = True
        '폼 배경색 변경
        If cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색

            '버튼색상 변경
            Call F버튼색상처리(Me.BackColor, _
                      New Button() {Me.bt실행, Me.bt취소})
        End If
        ' Keeps the list box the same colour as whichever background was chosen above.
        Me.ListBox1.BackColor = Me.BackColor
    End Sub

    Private Sub frm선입선출_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If workThread IsNot Nothing Then
            ' Stops a running valuation when the window closes, so the worker does not keep
            ' updating controls that are gone.
            workThread.Abort()
        End If
    End Sub

    Private Sub frm선입선출_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Escape
                e.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' An empty message adds no line but refreshes the bar, percentage and guide label from
        ' m_val and work_curMsg.
        Call ListBOX추가("")
        Dim 경과초 As Integer = CInt(ToSECOND(x가상시계) - m_seconda)
        ' The time label changes only once at least one second has passed.
        If 경과초 > 0 Then Me.lbTIME.Text = ToTIME(경과초, False)
    End Sub

    Private Sub bt실행_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt실행.Click
        ' Clears the previous run, starts the timer and disables the apply button before the
        ' worker starts.
        Call 프로그래스바_초기화(True)

        workThread = New Threading.Thread(AddressOf Me.Work_Pseudo1_Start)
        workThread.Start()
    End Sub

    Private Sub 실행_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        bt실행_Click(sender, e)
    End Sub

    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    '진행상태 표시용 ListBox처리 
    Private Sub ListBOX추가(ByVal cmsg As String)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of String)(AddressOf ListBOX추가), cmsg)
            Exit Sub
        End If
        If cmsg.Length > 0 Then
            Me.ListBox1.Items.Add(cmsg)
        End If

        ' The update is skipped before Maximum is set and whenever m_val runs past it, because
        ' PBar1.Value would reject such a value.
        If Me.PBar1.Maximum <= 0 Or m_val > Me.PBar1.Maximum Then Exit Sub

        Me.PBar1.Value = m_val
        Me.lb안내.Text = work_curMsg
        ' For example, Value 300 with Maximum 1200 gives 25 and shows "25 %".
        Me.lbPer.Text = ROUND(((Me.PBar1.Value / Me.PBar1.Maximum) * 100), 1) & " %"
    End Sub

    '진행바 및 lable 초기화
    Private Sub 프로그래스바_초기화(ByVal ok As Boolean)

        Me.Timer1.Enabled = ok
        Me.bt실행.Enabled = Not ok

        '이벤트 처리 
        If ok Then

            Me.ListBox1.Items.Clear()
            Me.lb안내.Text = ""
            ' Elapsed time on the timer is measured from this point.
            m_seconda = CInt(ToSECOND(x가상시계))
        Else
            Me.Cursor = Cursors.Arrow
            Me.lb안내.Text = ""
        End If
        ' Both branches reset the counter and redraw, so the bar always starts from zero.
        m_val = 0
        ListBOX추가("")
    End Sub

    Private Sub Work_Pseudo1_Start()
        Call ListBOX추가("진행을 시작합니다..")

        Dim IV1, IV2, IV3 As Decimal
        Dim com As MAKE_JEGOCOM '선입선출
        Dim ca1 As OleDb.OleDbDataAdapter
        Dim d1 As DataTable
        Dim fp As fp유틸
        Dim spread As FarPoint.Win.Spread.FpSpread
        Dim SV As FarPoint.Win.Spread.SheetView
        Dim row As Integer
        Dim iJIGARR() As Integer '제외계정
        Dim R, ry1, ry2, AMT As Decimal, i, CI, AMTROW, JiWork, y1, y2, 시작월 As Integer '재고계산 선입선출
        Dim 판매수량합, 제외수량합, 기말수량합, 기초평가합, 기말평가합 As Decimal
        Dim sql As String

        '기초재고 선입선출 
        Dim xsunb As New CSUNIB(ParamConn, Me.m_mday1, Me.m_mday2)

        '제외계정
        ReDim iJIGARR(-1)
        ' Passed to MAKE_JEGOCOM as its JiWork setting.
        JiWork = 3
        For i = 1 To xxJIEA
            ' Only positive entries of OUTARR(1..xxJIEA) become excluded accounts.
            If OUTARR(i) > 0 Then
                Call AADD(iJIGARR, OUTARR(i))
            End If
        Next

        시작월 = CTOD(YEAR4(Me.m_mday1)).Month

        ' The sheet is never shown; it is a grid whose columns come from jegocom배열 and are found
        ' by name through fp.pos.
        spread = New FarPoint.Win.Spread.FpSpread
        SV = New FarPoint.Win.Spread.SheetView
        spread.Sheets.Add(SV)

        fp = New fp유틸(spread)
        fp.spFIELD = New String(-1, -1) {}
        fp.spEXTEND = jegocom배열
        fp.fp정의(False, True)

        Call ListBOX추가("DB 로딩...")

        'DB로딩 
        sql = "select dfk1년, Format(dfk2월,'00') 월1,dfk3일, " & vbCrLf & _
              "dfk4코드 as 상품코드, " & vbCrLf & _
              "dfk1+Format(dfk2월,'00')+Format(dfk3일,'00')+ Format(dfk5코드,'00')+ Format(dfk6순번,'00') as  판매실행번호, " & vbCrLf & _
              "dfd4거래처코드 as 거래처코드, " & vbCrLf & _
              "dfk4코드 as 상품코드, dfk7수량 as 수량 " & vbCrLf & _
              "FROM dndfk1 " & vbCrLf & _
              "INNER JOIN dndfd4 ON dndfk1.dfk1+Format(dfk2월,'00')+Format(dfk3일,'00')+ Format(dfk5코드,'00')+ Format(dfk6순번,'00') = dndfd4.dfd4번호  " & vbCrLf & _
              "WHERE (((dfk1년 + format(dfk2월,'00')+format(dfk3일,'00') ) >= ?)) " & vbCrLf & _
              "ORDER BY Nz(dfk7수량,0) DESC;"

        ca1 = New OleDb.OleDbDataAdapter(sql, ParamConn)
        ' Sales are read from the first of January of the start year: the first two characters of
        ' m_mday1 followed by "0101".
        ca1.SelectCommand.Parameters.AddWithValue("?", drLEFT(Me.m_mday1, 2) & "0101")
        d1 = New DataTable
        ca1.Fill(d1)

        Call ListBOX추가("데이터 셋 준비...")

        Dim y As String
        Dim d2 As DataTable
        Dim d3 As DataTable

        y1 = CTOD(YEAR4(Me.m_mday1)).Year
        y2 = CTOD(YEAR4(Me.m_mday2)).Year

        d2 = New DataTable
        ' Each year in the range has its own dn1forA table; Fill adds every year's rows into the
        ' same d2.
        For i = y1 To y2
            y = "SELECT dn1forA.* FROM dn1forA" & cYY(i) & " AS dn1forA WHERE dn1forA.dn1년 <= ?"
            ca1 = New OleDb.OleDbDataAdapter(y, ParamConn)
            ca1.SelectCommand.Parameters.AddWithValue("?", Me.m_mday2)
            ca1.Fill(d2)
        Next

        Dim mm1 As String = drLEFT(Me.m_mday1, 2)
        '제외계정
        If iJIGARR.Length > 0 Then
            Call ListBOX추가("제외계정 추출....")
            Dim w As String = ""
            For i = 0 To iJIGARR.Length - 1
                w &= CStr(iJIGARR(i)) & "','"
            Next
            ' Drops the final quote, so accounts 3 and 5 give "3','5'," and the IN clause becomes
            ' IN('3','5','').
            w = drLEFT(w, w.Length - 1)
            y = "SELECT dndc2.*, dndc3.* FROM dndc2,dndc3 " _
                & " WHERE dndc3.dc구분 = ? AND dndc3.dc출고 IN('" & w & "') AND dndc3.dc유형 ='2' and dndc2.dc2sunb=dndc3.dc3자동;"
            ca1 = New OleDb.OleDbDataAdapter(y, ParamConn)
            ca1.SelectCommand.Parameters.AddWithValue("?", mm1)
            d3 = New DataTable
            ca1.Fill(d3)
            ' The sort must be set before Find in the loop below, which uses it as the search key.
            d3.DefaultView.Sort = "dc2code"
        End If

        ' Matches the increments used below: one per sales row in each of the two sheet passes,
        ' one per movement and ten per row in the valuation loop. For example, 100 sales rows and
        ' 50 movements give 200 + 50 + 1000 = 1250.
        Call 진행최대설정((d1.Rows.Count * 2) + d2.Rows.Count + (d1.Rows.Count * 10))

        Call ListBOX추가("재고계산파일 로딩....")

        '**********************************************************************************************
        '*** 재고계산 
        SV.RowCount = d1.Rows.Count

        ' Each sales row becomes one sheet row holding the item code, month and quantity.
        For row = 0 To d1.Rows.Count - 1
            Me.m_val += 1
            With d1.Rows(row)
                R = NullToNum(.Item("수량"))
                SV.Cells(row, fp.pos("JEGO.상품코드", True, True)).Value = .Item("상품코드")
                SV.Cells(row, fp.pos("JEGO.Sn1월", True, True)).Value = .Item("월1")
                SV.Cells(row, fp.pos("JEGO.수량", True, True)).Value = R
                판매수량합 += R
            End With
        Next

        '계정제외
        If iJIGARR.Length > 0 Then
            Call ListBOX추가("선출서처리....")
            Dim FIND As Integer
            Dim ii As Integer
            Dim dvd3 As DataView
            For row = 0 To SV.RowCount - 1
                Me.m_val += 1
                CI = SV.Cells(row, fp.pos("JEGO.상품코드", True, True)).Value
                R = SV.Cells(row, fp.pos("JEGO.수량", True, True)).Value
                dvd3 = d3.DefaultView
                FIND = dvd3.Find(CI)
                If FIND > -1 Then
                    ' Rows for one item follow each other in the sorted view, so matching dc2gum
                    ' amounts are added from the found index until the code changes.
                    For ii = FIND To dvd3.Count - 1
                        If dvd3.Item(ii).Item("dc2code") = CI Then
                            R += NullToNum(dvd3.Item(ii).Item("dc2gum"))
                        Else
                            Exit For
                        End If
                    Next
                End If
                SV.Cells(row, fp.pos("JEGO.수량", True, True)).Value = R
                제외수량합 += R
            Next
        End If

        Call ListBOX추가("선입선출COM 준비....")

        ' The converter shares the same sheet through fp, so the values it builds are read back
        ' from the sheet's JEGO columns below.
        com = New MAKE_JEGOCOM
        With com
            .f = fp
            .JiWork = JiWork
            .JIGARR = iJIGARR
            .MDAY1 = Me.m_mday1
            .MDAY2 = Me.m_mday2
            .ParamConn = Me.ParamConn
        End With

        For row = 0 To d2.Rows.Count - 1
            Me.m_val += 1
            With d2.Rows(row)
                ' Each movement row is copied into the converter's fields before it is processed.
                com.autokey = .Item("dn0autokey")
                com.ddate = .Item("dn1년")
                com.dno = .Item("dn일련번호")
                com.kind = .Item("dn구분")
                com.cust = .Item("dn거래처코드")
                com.daeche = .Item("dn대체코드")
                com.itemcode = .Item("dn2상품코드")
                com.ea = .Item("dn5수량")
                com.price = .Item("dn6정가")
                com.gum = .Item("dn9각인")
                com.vat = .Item("dn8부가세")

                '기초재고이면 
                If YEAR4(com.ddate) < YEAR4(Me.m_mday1) Then
                    ' A movement dated before the start year only builds opening stock.
                    Call com.WONJEGO_MAKE(False)
                End If

                '범위에 포함된 년도인가.
                If YEAR4(com.ddate) >= YEAR4(Me.m_mday1) And YEAR4(com.ddate) <= YEAR4(Me.m_mday2) Then
                    ' Movements inside the year range go through MAKE3 instead.
                    com.MAKE3()
                End If
            End With
        Next

        '기초재고 평가 데이터 생성
        Call ListBOX추가("기초재고 평가...")
        For row = 0 To SV.RowCount - 1
            Me.m_val += 10
            Me.work_curMsg = row & "번째 작업중..." & SV.RowCount
            ' Opening quantity for the item; IV2 below is the negative of outgoing, returned,
            ' scrapped and transferred-out quantities, plus incoming, taken-back and
            ' transferred-in quantities.
            IV1 = SV.Cells(row, fp.pos("JEGO.1기_재고수량", True, True)).Value
            IV2 = 0 _
                - SV.Cells(row, fp.pos("JEGO.출고수량", True, True)).Value _
                - SV.Cells(row, fp.pos("JEGO.반품수량", True, True)).Value _
                - SV.Cells(row, fp.pos("JEGO.폐기수량", True, True)).Value _
                - SV.Cells(row, fp.pos("JEGO.대체출고", True, True)).Value _
                + SV.Cells(row, fp.pos("JEGO.입고수량", True, True)).Value _
                + SV.Cells(row, fp.pos("JEGO.반입수량", True, True)).Value _
                + SV.Cells(row, fp.pos("JEGO.대체입고", True, True)).Value
            IV3 = IV1 + IV2
            CI = SV.Cells(row, fp.pos("JEGO.상품코드", True, True)).Value
            '실제 수불기초금액을 구하기 위해서 호출.
            ry1 = SUNIBF(xsunb, CI, Me.m_mday1, IV1, 2)
            ry2 = SUNIBF(xsunb, CI, Me.m_mday2, (IV1 + IV2), 1)
            AMTROW = SV.Cells(row, fp.pos("JEGO.sn1월", True, True)).Value
            AMT += IV1
            기말수량합 += (IV1 + IV2)

            기초평가합 += ry1
            기말평가합 += ry2
            If 기초재고계산 Then
                ' In this mode month values 0 to 5 map straight to rows 0 to 5, and any other
                ' value is left out of GIARR.
                If AMTROW >= 0 And AMTROW <= 5 Then
                    GIARR(AMTROW, 1) += ry1
                    GIARR(AMTROW, 2) += ry2
                End If
            Else
                ' Otherwise months 0 to 3 shift down one row, so month 2 goes to row 3; any other
                ' month, such as 7 or a negative one, is added into row 5.
                If AMTROW >= 0 And AMTROW <= 3 Then
                    GIARR(AMTROW + 1, 1) += ry1
                    GIARR(AMTROW + 1, 2) += ry2
                Else '3이후 대변 
                    GIARR(5, 1) += ry1
                    GIARR(5, 2) += ry2
                End If
            End If
        Next

        ' OK tells the caller that GIARR has been filled; the cancel button and Escape close
        ' without it.
        Call 작업완료()
    End Sub

    Private Sub 진행최대설정(ByVal n As Integer)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Integer)(AddressOf 진행최대설정), n)
            Exit Sub
        End If
        Me.PBar1.Maximum = n
    End Sub

    Private Sub 작업완료()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf 작업완료))
            Exit Sub
        End If
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
