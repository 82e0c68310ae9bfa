Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO.Ports
Partial Public Class 입출고검수
    Inherits ucMain

    ''' <summary>
    ''' Set False once an order has been loaded into the grid; FormClosing asks for confirmation
    ''' before closing only while this is True.
    ''' </summary>
    Dim pb주문빈행유무 As Boolean
    Dim ps전체주문 As String
    Dim v_Tables() As DataTable
    Dim v_Table2 As DataTable
    Dim pb출고자료 As Boolean
    Dim pb입고자료 As Boolean
    Dim v_Cmd As OleDbCommand
    Dim v_dr As OleDbDataReader
    ''' <summary>
    ''' ps검수변수명 is the settings key, ps검수변수값 the fallback text used when nothing is stored, and
    ''' ps검수변수기본값 the text read at load, which Load then trims step by step as it consumes each
    ''' part.
    ''' </summary>
    Dim ps검수변수명 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("입출고검수.ps검수변수명")
    Dim ps검수변수값 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("입출고검수.ps검수변수값")
    Dim ps검수변수기본값 As String
    Dim pb자료출력자동 As Boolean
    Dim MySerial1 As SerialPort
    Dim MySerial2 As SerialPort
    Dim v_LastControl As TextBox
    ''' <summary>
    ''' Parallel arrays with one entry per loaded order: the same index links barcode text, order
    ''' period, order number, customer, staff, trading partner, account, verification amount and
    ''' receiver. The Sales path resizes them to the number of matching rows; the other paths use
    ''' only index 0.
    ''' </summary>
    Dim pss비고() As String
    Dim ps주문년월() As String
    Dim pi주문번호() As Integer
    Dim pi고객값() As Integer
    Dim pi사원값() As Integer
    Dim pi거래처값() As Integer
    Dim pi계정() As Integer
    Dim pi검증금액() As Integer
    Dim ps수령인() As String

    ''' <summary>
    ''' Closes the given port only when a port name is configured, so an empty name in the settings
    ''' means no scanner and nothing is touched; any error from Close is shown as a message box
    ''' instead of being thrown.
    ''' </summary>
    Public Shared Sub CloseScanner(ByVal MySerial As SerialPort, ByVal PortName As String)
        If PortName.Length > 0 Then
            Try
                MySerial.Close()
                MySerial = New SerialPort
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If IO.File.Exists(Application.StartupPath & "\SetInfo.ini") = True Then
            CloseScanner(MySerial1, modCommon.SetInfo.Scanner1Port)
            CloseScanner(MySerial2, modCommon.SetInfo.Scanner2Port)
        End If
    End Sub

    ''' <summary>
    ''' Packs the settings into one string: characters 1-3 hold the branch index, followed by 3
    ''' characters per grid column width. The text is padded to 100 characters, and positions
    ''' 101-103 hold Y/N for the three check boxes.
    ''' </summary>
    Private Sub 입출고검수_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If True Then
            Dim ps As String
            Dim I As Integer

            ps = ""
            ps += util.STRZERO(cb지점.SelectedIndex, 3)
            For I = 0 To lstItem.Columns.Count - 1
                ps += util.drSTR(lstItem.Columns(I).Width, 3)
            Next
            ' Padding to a fixed length keeps the flags at positions 101-103 however many columns
            ' there are, which is where Load reads them.
            ps = util.ASPACE(ps, 100)
            ps += util.StrIF(ck제품자동검수.Checked, "Y", "N")
            ps += util.StrIF(ck오류체크정지.Checked, "Y", "N")
            ps += util.StrIF(ck검수완료숨기기.Checked, "Y", "N")


            ' The string is written only when it differs from the value held in the field.
            If ps검수변수기본값 <> ps Then
                util.cfg(ps검수변수명, ps)
            End If
            If pb주문빈행유무 Then
                If MsgBox("출고자료가 수정되었습니다. 창을 닫으시겠습니까?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Opens the configured scanners, sets up the grid, and then unpacks the settings string in the
    ''' layout written by FormClosing.
    ''' </summary>
    Private Sub 입출고검수_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pi지점명 As Integer
        Dim I As Integer
        If True Then
            If IO.File.Exists(Application.StartupPath & "\SetInfo.ini") = True Then
                modCommon.SetInfo = New clsSetInfo
                Scanner바코드(MySerial1, modCommon.SetInfo.Scanner1Port, modCommon.SetInfo.Scanner1Cut)
                Scanner바코드(MySerial2, modCommon.SetInfo.Scanner2Port, modCommon.SetInfo.Scanner2Cut)
                v_LastControl = tb바코드
            End If
            FpItem.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
            lstItem.Protect = True
            lstItem.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
            lstItem.DefaultStyle.CellType = util_Farpoint.TxtCell
            lstItem.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            lstItem.ColumnHeader.Rows(0).Height = 25
            ' Columns 7 to 12 keep per-line data (partner, staff, receiver, verification amount,
            ' notes) that the user does not see.
            lstItem.Columns(7, 12).Visible = False
            lstItem.RowCount = 0

            ps검수변수기본값 = util.cfgRead(ps검수변수명, ps검수변수값, "")

            If ps검수변수기본값 = "" Then ps검수변수기본값 = ps검수변수값

            ' The flags are read before the string is trimmed, so positions 101-103 refer to the
            ' full stored text.
            ck제품자동검수.Checked = util.BooIF(util.SUBS(ps검수변수기본값, 101, 1) = "Y", True, False)
            ck오류체크정지.Checked = util.BooIF(util.SUBS(ps검수변수기본값, 102, 1) = "Y", True, False)
            ck검수완료숨기기.Checked = util.BooIF(util.SUBS(ps검수변수기본값, 103, 1) = "Y", True, False)

            Dim c지점 As New C지점고정
            c지점.F지점콤보만들기(cb지점, True)
            If cb지점.Items.Count = 0 Then
                cb지점.Enabled = False
            Else
                ' A stored index that cannot be converted or is out of range for the combo falls
                ' back to the first branch.
                Try
                    cb지점.SelectedIndex = CInt(util.drVAL(util.SUBS(ps검수변수기본값, 1, 3), True))
                Catch ex As Exception
                    cb지점.SelectedIndex = 0
                End Try
            End If
            '지점의 기본값 shift
            ps검수변수기본값 = util.SUBS(ps검수변수기본값, 4, 10000000)

            If ps검수변수기본값 = "" Then
                ps검수변수기본값 = util.SUBS(ps검수변수값, 4, 10000000)
            End If
            For I = 0 To lstItem.Columns.Count - 1
                pi지점명 = CInt(util.drVAL(util.SUBS(ps검수변수기본값, I * 3 + 1, 3), True))
                lstItem.Columns(I).Width = IIf(pi지점명 <= 0, 30, pi지점명)
            Next

            ps검수변수기본값 = util.SUBS(ps검수변수기본값, lstItem.Columns.Count * 3 + 1, 10000000)

            lb검수일시.Text = "검수일시: " + util.DTOC4(Now, False)
            bt검수완료.Enabled = False
            tb거래비고.Enabled = bt검수완료.Enabled
            tb검수비고.Enabled = bt검수완료.Enabled
            pb자료출력자동 = True '자동인쇄기능여부
            입출고검수_Resize(sender, e)
            Me.Width = 1024
            Me.Height = 738
            Me.Location = f화면가운데(Me.Width, Me.Height)
        End If
    End Sub
    ''' <summary>
    ''' Centers a form in the screen's working area. For example, a 1920x1040 area and a 1024x738
    ''' form give the point (448, 151).
    ''' </summary>
    Private Function f화면가운데(ByVal a폼넓이, ByVal a폼높이) As System.Drawing.Point
        Dim pi좌우 As Single
        Dim pi상하 As Single
        pi좌우 = (My.Computer.Screen.WorkingArea.Width - a폼넓이) / 2
        pi상하 = (My.Computer.Screen.WorkingArea.Height - a폼높이) / 2
        Return New System.Drawing.Point(pi좌우, pi상하)
    End Function

    Private Sub 바코드_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb바코드.GotFocus
        tb바코드.SelectAll()
    End Sub

    ''' <summary>
    ''' Acts only on Enter with non-empty text, which matches scanners that end each barcode with an
    ''' Enter key.
    ''' </summary>
    Private Sub 바코드_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb바코드.KeyUp
        If e.KeyCode = Keys.Enter And tb바코드.Text.Length > 0 Then
            바코드인식()
        End If
    End Sub
    ''' <summary>
    ''' With an empty grid every scan loads an order. Once rows are shown, a code of 1 to 5
    ''' characters goes to 제품취소 and a longer one goes to 주문검색. The box is always cleared afterwards
    ''' so that the next scan starts fresh.
    ''' </summary>
    Private Sub 바코드인식()
        If lstItem.RowCount = 0 Then
            제품검색()
        Else
            If tb바코드.Text.Length > 0 And tb바코드.Text.Length <= 5 Then
                제품취소()
            Else
                주문검색()
            End If
        End If
        tb바코드.Text = ""
        v_LastControl = tb바코드
    End Sub
    ''' <summary>
    ''' Looks for the scanned code in the 비고 column of three sources in turn: 출고입고 (account 13),
    ''' then 파렛트 (account 21), then Sales. The first source that returns rows fills the grid. The
    ''' per-order header data is then loaded from the yearly Sales table.
    ''' </summary>
    Private Sub 제품검색()

        Dim v_dataAdapter1 As OleDbDataAdapter
        Dim v_dataAdapter2 As OleDbDataAdapter
        Dim v_connection As OleDbConnection
        Dim v_query As String
        Dim pi순번 As Integer
        Dim v_Dr2 As DataRow
        Dim v_Table As DataTable
        Dim ps쿼리 As Object
        If True Then
            ' Rejects empty or whitespace-only input with an error notice before any database
            ' work.
            If String.Compare(tb바코드.Text.Trim, "") = 0 Then
                util.SIGN("ERROR", 2, "자료가 없습니다.", True, False, True)
                Exit Sub
            End If
            ' Barcode characters 1-2, 3-4 and 5-6 are joined with dots, and characters 8-12 become
            ' the order number. For example, "123456-00042" gives "12.34.56" and 42.
            ps주문년월(0) = util.SUBS(tb바코드.Text, 1, 2) & "." & util.SUBS(tb바코드.Text, 3, 2) & "." & util.SUBS(tb바코드.Text, 5, 2)
            pi주문번호(0) = CInt(util.drVAL(util.SUBS(tb바코드.Text, 8, 5), True))
            pss비고(0) = tb바코드.Text
            v_connection = New OleDbConnection(config.ConnStr)
            v_query = "SELECT * FROM 출고입고 WHERE 검수일지=1 AND 비고=?"

            lstItem.RowCount = 0

            pi고객값(0) = 0
            pi거래처값(0) = 0
            pi사원값(0) = 0
            pi계정(0) = 13
            Try
                v_connection.Open()
                v_dataAdapter1 = New OleDbDataAdapter(v_query, v_connection)
                ' OLE DB uses positional "?" markers, so the parameter name is ignored and the
                ' order of Add calls sets the binding.
                v_dataAdapter1.SelectCommand.Parameters.AddWithValue("@비고", tb바코드.Text)
                v_Table2 = New DataTable
                v_dataAdapter1.Fill(v_Table2)
                If v_Table2.Rows.Count > 0 Then
                    pb출고자료 = True
                    제품화면표시(v_connection)
                    ' Skips the pallet and Sales lookups once the 출고입고 rows are found.
                    GoTo 주문번호보이기
                Else
                    pb출고자료 = False
                End If
                ' Index 0 is reset again because the first lookup may have changed the customer
                ' and staff values.
                v_query = "SELECT * FROM 파렛트 WHERE 검수일지=1 AND 비고=?"
                lstItem.RowCount = 0
                pi고객값(0) = 0
                pi거래처값(0) = 0
                pi사원값(0) = 0
                pi계정(0) = 21
                v_dataAdapter1 = New OleDbDataAdapter(v_query, v_connection)
                v_dataAdapter1.SelectCommand.Parameters.AddWithValue("@비고", tb바코드.Text)
                v_Table2 = New DataTable
                v_dataAdapter1.Fill(v_Table2)

                If v_Table2.Rows.Count > 0 Then
                    pb입고자료 = True
                    제품화면표시(v_connection)
                Else
                    pb입고자료 = False
                    ps쿼리 = " SELECT * From Sales Where 검수일지=1 AND 비고=?"
                    Try
                        v_dataAdapter2 = New OleDbDataAdapter(ps쿼리, v_connection)
                        v_dataAdapter2.SelectCommand.Parameters.AddWithValue("@비고", tb바코드.Text)
                        v_Table = New DataTable
                        v_dataAdapter2.Fill(v_Table)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub

                    End Try
                    If v_Table.Rows.Count > 0 Then
                        ' One matching Sales row per order: all parallel arrays and v_Tables are
                        ' resized to that count, discarding earlier contents.
                        ReDim pss비고(v_Table.Rows.Count - 1)
                        ReDim ps주문년월(v_Table.Rows.Count - 1)
                        ReDim pi주문번호(v_Table.Rows.Count - 1)
                        ReDim pi고객값(v_Table.Rows.Count - 1)
                        ReDim pi사원값(v_Table.Rows.Count - 1)
                        ReDim pi거래처값(v_Table.Rows.Count - 1)
                        ReDim pi계정(v_Table.Rows.Count - 1)
                        ReDim pi검증금액(v_Table.Rows.Count - 1)
                        ReDim ps수령인(v_Table.Rows.Count - 1)
                        ReDim v_Tables(v_Table.Rows.Count - 1)
                        For pi순번 = 0 To v_Table.Rows.Count - 1
                            v_Dr2 = v_Table.Rows(pi순번)

                            ' The order key is rebuilt from the row: characters 3-10 of "No", with
                            ' "SA" removed, plus "-" and the order number padded to 5 digits, so
                            ' 42 becomes "-00042".
                            ps주문년월(pi순번) = util.SUBS(v_Dr2("No"), 3, 8)
                            pi주문번호(pi순번) = v_Dr2("주문번호")
                            pss비고(pi순번) = util.STRT(ps주문년월(pi순번), "SA", "") & "-" & util.STRZERO(pi주문번호(pi순번), 5)
                            v_Dr2 = Nothing
                        Next
                    End If
                    For pi순번 = 0 To pss비고.GetUpperBound(0)
                        제품화면표시(v_connection, pi순번)
                    Next
                End If
            Catch ex As Exception
                ' On any failure the connection is closed and the grid and edit flag are reset, so
                ' the screen returns to the empty state where the next scan starts a new search.
                v_connection.Close()
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                lstItem.RowCount = 0
                pb주문빈행유무 = False
                ps전체주문 = "주문화면 보기"
                Exit Sub
            End Try
주문번호보이기:
            ' When no source produced a line, the search is abandoned through bt신규_Click.
            If lstItem.RowCount = 0 Then
                bt신규_Click(New Object, New System.EventArgs)
                Exit Sub
            End If
            ' Adds one empty row after the loaded lines.
            lstItem.RowCount += 1
            For pi순번 = 0 To pss비고.GetUpperBound(0)

                ' The account label shows the text from character 4 onward of MainUt.KSTRfull for
                ' the account code.
                lb계정.Text = util.SUBS(MainUt.KSTRfull(pi계정(pi순번), 0), 4, 10000000)
                lb상호.Text = ""
                lb사원.Text = ""
                If pi고객값(pi순번) > 0 Then lb상호.Text = DBUtil.GuraeReadFast(v_connection, "고객코드", pi고객값(pi순번), False, False)
                ' When both a customer and a trading partner are set, the partner's name
                ' overwrites the customer's.
                If pi거래처값(pi순번) > 0 Then lb상호.Text = DBUtil.GuraeReadFast(v_connection, "거래처코드", pi거래처값(pi순번), False, False)
                If pi사원값(pi순번) > 0 Then lb사원.Text = DBUtil.SaReadFast(v_connection, "사원코드", pi사원값(pi순번), True)
                v_Cmd = v_connection.CreateCommand
                ' The Sales table name is formed by adding the 4-digit year of the order period,
                ' so each order is read from its own year's table, matched by account, customer
                ' and order number.
                v_Cmd.CommandText = " select 검증금액, 거래비고, 검수비고 from Sales" & util.YEAR4(ps주문년월(pi순번)) & " Where 계정=" & pi계정(pi순번) & " AND 고객 = " & pi고객값(pi순번) & " AND 주문번호 = " & pi주문번호(pi순번)
                v_dr = v_Cmd.ExecuteReader
                ' -1 marks that no Sales row was found. The note boxes are reset for each order,
                ' so with several orders they end up showing the last order's notes.
                pi검증금액(pi순번) = -1
                ps수령인(pi순번) = ""
                tb거래비고.Text = ""
                tb검수비고.Text = ""
                If v_dr.Read Then
                    pi검증금액(pi순번) = util.NullToStr(v_dr.Item("검증금액"))
                    ps수령인(pi순번) = util.NullToStr(v_dr.Item("거래비고"))
                    tb거래비고.Text = util.NullToStr(v_dr.Item("거래비고"))
                    tb검수비고.Text = util.NullToStr(v_dr.Item("검수비고"))
                End If
            Next
            v_connection.Close()
            If lstItem.RowCount > 0 Then
                lstItem.SetActiveCell(0, 0)
                lstItem.AddSelection(0, 0, 1, 1)
            End If
            lb주문번호.Text = "주문번호 : " & pss비고(0)
            ' With more than one order loaded, the label shows the scanned code as a branch
            ' instead of a single order number.
            If pss비고.GetUpperBound(0) > 0 Then
                lb주문번호.Text = "지점 : " & tb바코드.Text.ToString
            End If
            제품검색색상()
            pb주문빈행유무 = False
        End If

    End Sub

    ''' <summary>
    ''' Copies each row of v_Table2 into a new grid line and skips rows whose total is zero.
    ''' Customer and staff go into index 0 of the arrays, so the last row read decides the header
    ''' values.
    ''' </summary>
    Private Sub 제품화면표시(ByVal v_connection As OleDbConnection)
        Dim pi행 As Integer
        Dim pi제품 As Integer
        Dim pd수량 As Decimal
        Dim pd금액 As Decimal
        Dim pd합계 As Decimal
        Dim v_Dr2 As DataRow
        If True Then
            With v_Table2
                For pi행 = 0 To .Rows.Count - 1
                    v_Dr2 = .Rows(pi행)
                    pi고객값(0) = v_Dr2("고객")
                    pi사원값(0) = v_Dr2("사원")
                    pd수량 = v_Dr2("수량")
                    pd금액 = v_Dr2("금액")
                    pd합계 = v_Dr2("합계")
                    If pd합계 <> 0 Then
                        lstItem.RowCount += 1
                        pi제품 = lstItem.RowCount - 1
                        lstItem.Cells(pi제품, 0).Text = v_Dr2("비고")
                        lstItem.Cells(pi제품, 1).Text = v_Dr2("거래게정")
                        lstItem.Cells(pi제품, 2).Text = v_Dr2("코드")
                        ' Column 3 shows the total formatted with config.xxPICEA. Columns 7-12
                        ' fill the hidden columns set up in Load, column 13 marks the line as
                        ' "검수", and column 14 ties it to the first order key.
                        lstItem.Cells(pi제품, 3).Text = util.TRA(pd합계, config.xxPICEA, "9", -1, -1)
                        lstItem.Cells(pi제품, 7).Text = v_Dr2("거래처")
                        lstItem.Cells(pi제품, 8).Text = v_Dr2("사원")
                        lstItem.Cells(pi제품, 9).Text = v_Dr2("인수자")
                        lstItem.Cells(pi제품, 10).Text = v_Dr2("검증금액")
                        lstItem.Cells(pi제품, 11).Text = v_Dr2("거래비고")
                        lstItem.Cells(pi제품, 12).Text = v_Dr2("검수비고")
                        lstItem.Cells(pi제품, 13).Text = "검수"
                        lstItem.Cells(pi제품, 14).Text = pss비고(0)
                    End If
                    v_Dr2 = Nothing
                Next pi행
            End With
        End If
    End Sub

End Class
