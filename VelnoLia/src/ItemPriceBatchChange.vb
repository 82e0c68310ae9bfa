Imports System.Data.OleDb
''' <summary>
''' Lets the user pick a part group, load its items with one price field, adjust that field for
''' ticked rows in the grid, and write it back to the selected year's table. Load fills lstPart and
''' the two field combos. lstPart_Click reloads lstItem from the group table and the year table, and
''' is also run by ComboBox1, ck관리코드순, bt다시읽기 and the end of bt실행. The selection and arithmetic
''' buttons only change the grid: SubItems(5) is the working price, and SubItems(4) keeps the loaded
''' value. bt실행 reads SubItems(5) and SubItems(6) of each ticked row and writes the field chosen in
''' ComboBox2, which can differ from the field shown through ComboBox1.
''' </summary>
Public Class ItemPriceBatchChange
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stays False until Load has set the year range, so up이월연도_ValueChanged returns at once for
    ''' any change made before that.
    ''' </summary>
    Dim vChange As Boolean = False
#Region " Windows Form 디자이너에서 생성한 코드 "

    Public Sub New()
        MyBase.New()

        '이 호출은 Windows Form 디자이너에 필요합니다.
        InitializeComponent()

        'InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.

    End Sub

#End Region

    Private Sub ItemPriceBatchChange_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When paramInvalid returns True the form is left empty; the same guard stops the handlers
        ' that change prices or data.
        If pclsSsecuMgr.paramInvalid() Then

        Else
            ' Lets the form see key presses before the focused control, which
            ' ItemPriceBatchChange_KeyUp needs for Escape.
            KeyPreview = True
            If cfgFCOLOR = 0 Then
                Me.BackColor = SystemColors.Control
            Else
                Me.BackColor = cfg메뉴바탕색
                util.F버튼색상처리(BackColor, _
                                   New Button() {Me.btCode, Me.bt실행, Me.btNoIn, Me.btNoOut, Me.btPrice, _
                                                 Me.bt곱셈, Me.bt나눗셈, Me.bt덧셈, Me.bt반올림, Me.bt올림, Me.bt절사, Me.bt종료})


            End If
            '' 년도처리
            up이월연도.Minimum = svSTARTYEAR
            ' The year spinner runs from svSTARTYEAR to the year of x가상시계 and starts at that last
            ' year; cYY turns its value into the table name that is both read and written.
            up이월연도.Maximum = x가상시계.Year
            vChange = True

            up이월연도.Value = up이월연도.Maximum

            lstPart.CheckBoxes = False
            lstPart.View = View.Details
            lstPart.FullRowSelect = True
            lstPart.GridLines = True
            lstPart.Columns.Add("관리순번", 40, HorizontalAlignment.Right)
            lstPart.Columns.Add("부품명", 145, HorizontalAlignment.Left)
            lstItem.CheckBoxes = True
            lstItem.View = View.Details
            lstItem.FullRowSelect = True
            lstItem.GridLines = True
            lstItem.Columns.Add("순번", 50, HorizontalAlignment.Right)
            lstItem.Columns.Add("품목명", 150, HorizontalAlignment.Left)
            lstItem.Columns.Add("규격", 80, HorizontalAlignment.Left)
            lstItem.Columns.Add("단위", 70, HorizontalAlignment.Left)
            lstItem.Columns.Add("단가(변경후)", 90, HorizontalAlignment.Right)
            lstItem.Columns.Add("단가(레벨1)", 90, HorizontalAlignment.Right)
            lstItem.Columns.Add("단가(레벨2)", 90, HorizontalAlignment.Right)


            ''리스트 목록가져오기 
            Dim tcn As New OleDbConnection(ConnStr)
            Dim cmd1 As String = "select 순번,품명,규격,단위,단가,기초,입고,출하,JAGO,관리코드 from " & P년도Table("physic")

            Dim tbcDt1 As New OleDbDataAdapter(cmd1, tcn)
            Dim dt1 As New DataTable
            tbcDt1.Fill(dt1)
            ' Part groups are listed with the highest 순번 first; the first column holds the number
            ' that lstPart_Click uses to name the group's item table.
            dt1.DefaultView.Sort = "순번 desc"
            Dim no As Integer = 0
            Dim i1 As Integer
            For i1 = 0 To dt1.DefaultView.Count - 1
                Dim dv1 As DataRowView = dt1.DefaultView(i1)
                lstPart.Items.Add(dv1.Item("관리순번"))
                lstPart.Items(no).SubItems.Add(dv1.Item("품명"))
                no += 1
                dv1 = Nothing
            Next

            ' Two separate arrays with the same entries: binding both combos to one list would
            ' give them one shared position, so picking a field in one would move the other.
            Dim listC(), listC2() As String
            listC = New String() {"단가", "기초", "입고", "출하", "JAGO", "관리코드", _
                                 "C", "D", "E", "F", "G", "H", "I", "J", "K", _
                                    "L", "M", "N", "O", "P", "Q", "R", "S", "T", _
                                    "U", "V"}
            listC2 = New String() {"단가", "기초", "입고", "출하", "JAGO", "관리코드", _
                                                     "C", "D", "E", "F", "G", "H", "I", "J", "K", _
                                                        "L", "M", "N", "O", "P", "Q", "R", "S", "T", _
                                                        "U", "V"}

            ''combo box  setting 

            ComboBox1.DataSource = listC
            ComboBox2.DataSource = listC2


            ' Setting SelectedIndex on ComboBox1 can raise SelectedIndexChanged, which
            ' lstPart_Click also handles.
            ComboBox1.SelectedIndex = 0
            ComboBox2.SelectedIndex = 0


        End If
    End Sub

    ''' <summary>
    ''' Ticks or unticks every loaded row; it runs only when the state changes, so setting it to
    ''' False after a reload does nothing if it was already False.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim i1 As Integer
        For i1 = 0 To lstItem.Items.Count - 1
            If CheckBox1.Checked Then
                lstItem.Items(i1).Checked = True
            Else
                lstItem.Items(i1).Checked = False
            End If
        Next i1
    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Me.Close()
    End Sub

    Private Sub lstPart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPart.Click, ComboBox1.SelectedIndexChanged
        Dim tCN As OleDbConnection
        Dim tcmd As String
        Dim tbc As OleDbDataAdapter
        Dim dt As DataTable
        Dim pdt As DataTable
        Dim i1 As Integer
        Dim intpar As Integer
        Dim idx As Integer
        Dim curid As Integer

        Dim ptxt As String
        Dim 조회year As String
        Dim dr1 As Integer
        Dim ptbc As OleDbDataAdapter

        If pclsSsecuMgr.paramInvalid() Then

        Else
            Me.Cursor = Cursors.WaitCursor

            ''선택한 부품번호checking
            For Each idx In lstPart.SelectedIndices
                curid = idx
            Next
            ''부품번호color-change
            For i1 = 0 To lstPart.Items.Count - 1
                lstPart.Items(i1).BackColor = Color.White
            Next
            ' The group number is read from the row's first column and converted to Integer;
            ' number 3 gives the table P년도Table() + "_3".
            intpar = lstPart.Items(curid).SubItems(0).Text
            lstPart.Items(curid).BackColor = Color.Yellow

            ''친다리스트-처리

            tCN = New OleDbConnection(ConnStr)
            dt = New DataTable
            pdt = New DataTable
            tCN.Open()
            If ck관리코드순.Checked Then
                tcmd = "select * from " + P년도Table() + "_" + intpar.ToString + " order by 관리코드 asc "
            Else
                tcmd = "select * from " + P년도Table() + "_" + intpar.ToString + " order by 순번 asc "

            End If
            tbc = New OleDbDataAdapter(tcmd, tCN)
            tbc.Fill(dt)
            ' The view sort repeats the SQL order, and lstItem rows are numbered 1, 2, … in this
            ' order, which is the numbering btNoIn and btNoOut count by.
            If ck관리코드순.Checked Then
                dt.DefaultView.Sort = "관리코드 asc"
            Else
                dt.DefaultView.Sort = "순번 asc"
            End If

            조회year = cYY(up이월연도.Value)
            ptbc = New OleDbDataAdapter("select * from  " + (조회year), tCN)
            ptbc.Fill(pdt)
            ' DefaultView.Find searches the sort key, so sorting the year table by 품명 lets Case 2
            ' below find each item's row by name.
            pdt.DefaultView.Sort = "품명 asc"

            ' Both tables are now in memory, so the connection can close before the list is built.
            tCN.Close()


            lstItem.Items.Clear()

            For i1 = 0 To dt.DefaultView.Count - 1
                Dim dv1 As DataRowView = dt.DefaultView(i1)
                lstItem.Items.Add(i1 + 1)
                lstItem.Items(i1).SubItems.Add(dv1.Item("품명"))
                lstItem.Items(i1).SubItems.Add(dv1.Item("규격"))
                lstItem.Items(i1).SubItems.Add(dv1.Item("단위"))
                Dim tprice As Decimal = 0
                ' Field per ComboBox1 index: 0 단가, 1 기초, 3 출하; 2 takes jago from the year table by
                ' 품명 and leaves 0 when Find returns -1; 4 to 11 read a one-letter column Chr(65 +
                ' index - 3), so 4 gives "B" and 11 gives "I"; 12 and up go through F출고JS변환값 with
                ' the row's second column.
                Select Case ComboBox1.SelectedIndex
                    Case 0
                        tprice = dv1.Item("단가")
                    Case 1
                        tprice = dv1.Item("기초")
                    Case 2
                        dr1 = pdt.DefaultView.Find(dv1.Item("품명"))
                        If dr1 > -1 Then
                            tprice = pdt.DefaultView.Item(dr1).Item("jago")

                        End If
                    Case 3
                        tprice = dv1.Item("출하")
                    Case 4 To 11
                        tprice = dv1.Item("" + Chr(Asc("A") + ComboBox1.SelectedIndex - 3))
                    Case Is >= 12
                        tprice = F출고JS변환값(NullToStr(dv1.Item(1)), ComboBox1.SelectedIndex)

                End Select
                ptxt = TRA(tprice, xxPICPR, "", -1, -1)
                lstItem.Items(i1).SubItems.Add(ptxt)
                ' The same formatted text goes into SubItems(4) and SubItems(5); only SubItems(5)
                ' is edited later, so SubItems(4) keeps showing the loaded value.
                lstItem.Items(i1).SubItems.Add(ptxt)
                ' SubItems(6) holds 관리코드; bt실행 uses it as the 순번 key when writing.
                lstItem.Items(i1).SubItems.Add(dv1.Item("관리코드"))

                dv1 = Nothing
            Next
            Me.Cursor = Cursors.Arrow
            tbNo1.Text = 1
            ' After the loop i1 equals the row count, or 0 when the table is empty, so the number
            ' range defaults to all rows.
            tbNo2.Text = i1
            CheckBox1.Checked = False
        End If

    End Sub

    Private Sub btNoIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNoIn.Click
        Dim i1 As Integer
        ' Numbers are 1-based and inclusive; numbers outside 1 to the row count are skipped, and a
        ' start above the end ticks nothing.
        For i1 = CInt(tbNo1.Text) To CInt(tbNo2.Text)
            If i1 >= 1 And i1 <= lstItem.Items.Count Then
                lstItem.Items(i1 - 1).Checked = True
            End If
        Next
    End Sub

    Private Sub btNoOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNoOut.Click
        Dim i1 As Integer
        ' Same range rules as btNoIn_Click, but unticks the rows.
        For i1 = CInt(tbNo1.Text) To CInt(tbNo2.Text)
            If i1 >= 1 And i1 <= lstItem.Items.Count Then
                lstItem.Items(i1 - 1).Checked = False
            End If
        Next

    End Sub

    Private Sub btCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCode.Click
        Dim i1 As Integer
        Dim stxt1, stxt2, ptxt As String
        stxt1 = tbCode1.Text.Trim
        stxt2 = tbCode2.Text.Trim
        Dim sleft1, sleft2 As Integer
        sleft1 = LEN(stxt1)
        sleft2 = LEN(stxt2)

        For i1 = 0 To lstItem.Items.Count - 1
            ptxt = lstItem.Items(i1).SubItems(3).Text.Trim
            ' Each bound is compared, as a string, with the cell text cut by drLEFT to that
            ' bound's length; rows are only ticked, never unticked. The cell is SubItems(3), which
            ' lstPart_Click fills from 단위.
            If drLEFT(ptxt, sleft1) >= stxt1 And drLEFT(ptxt, sleft2) <= stxt2 Then
                lstItem.Items(i1).Checked = True
            End If
        Next

    End Sub

    Private Sub btPrice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrice.Click
        Dim i1 As Integer

        For i1 = 0 To lstItem.Items.Count - 1
            If lstItem.Items(i1).Checked Then
                ' Overwrites the working price of every ticked row with tbPrice, formatted the
                ' same way as on load.
                lstItem.Items(i1).SubItems(5).Text = TRA(drVAL(tbPrice.Text, True), xxPICPR, "", -1, -1)
            End If
        Next

    End Sub

    Private Sub bt곱셈_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt곱셈.Click
        Dim i1 As Integer
        Dim dec1 As Decimal

        For i1 = 0 To lstItem.Items.Count - 1
            If lstItem.Items(i1).Checked Then
                ' STRT and Val turn the formatted text back into a number; tbValue is converted
                ' from text when it is multiplied.
                dec1 = Val(STRT((lstItem.Items(i1).SubItems(5).Text), "", ""))
                lstItem.Items(i1).SubItems(5).Text = TRA(dec1 * tbValue.Text, xxPICPR, "", -1, -1)
            End If
        Next


    End Sub

    Private Sub bt덧셈_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt덧셈.Click
        Dim i1 As Integer
        Dim dec1 As Decimal

        For i1 = 0 To lstItem.Items.Count - 1
            If lstItem.Items(i1).Checked Then
                dec1 = Val(STRT((lstItem.Items(i1).SubItems(5).Text), "", ""))
                lstItem.Items(i1).SubItems(5).Text = TRA(dec1 + tbValue.Text, xxPICPR, "", -1, -1)
            End If
        Next


    End Sub

    Private Sub bt나눗셈_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt나눗셈.Click
        Dim i1 As Integer
        Dim dec1 As Decimal

        For i1 = 0 To lstItem.Items.Count - 1
            If lstItem.Items(i1).Checked Then
                dec1 = Val(STRT((lstItem.Items(i1).SubItems(5).Text), "", ""))
                ' A divisor of 0 leaves every row unchanged.
                If tbValue.Text <> 0 Then
                    lstItem.Items(i1).SubItems(5).Text = TRA(dec1 / tbValue.Text, xxPICPR, "", -1, -1)
                End If
            End If
        Next
    End Sub

    Private Sub bt절사_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt절사.Click
        Dim i1, cut As Integer
        Dim dec1 As Decimal

        If pclsSsecuMgr.paramInvalid() Then

        Else

            ' tbCut gives the decimal place to keep and is negated to get the power of ten. The
            ' default -2 gives cut 2, so 12345 becomes 123.45, then 123, then 12300; with tbCut 1,
            ' 12.345 becomes 12.3.
            cut = Int(tbCut.Text)
            cut = -1 * (cut)

            For i1 = 0 To lstItem.Items.Count - 1
                If lstItem.Items(i1).Checked Then
                    dec1 = Val(STRT((lstItem.Items(i1).SubItems(5).Text), "", ""))
                    dec1 = dec1 / (10 ^ cut)
                    ' Int floors, so a negative price moves down: -123.45 becomes -124.
                    dec1 = Int(dec1)
                    dec1 = dec1 * (10 ^ cut)
                    lstItem.Items(i1).SubItems(5).Text = TRA(dec1, xxPICPR, "", -1, -1)
                End If
            Next
        End If
    End Sub

    Private Sub bt반올림_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt반올림.Click
        Dim i1 As Integer
        Dim dec1 As Decimal

        If pclsSsecuMgr.paramInvalid() Then

        Else
            For i1 = 0 To lstItem.Items.Count - 1
                If lstItem.Items(i1).Checked Then
                    dec1 = Val(STRT((lstItem.Items(i1).SubItems(5).Text), "", ""))
                    ' Unlike 절사 and 올림, tbCut is passed to ROUND without being negated.
                    dec1 = ROUND(dec1, Int(tbCut.Text))
                    lstItem.Items(i1).SubItems(5).Text = TRA(dec1, xxPICPR, "", -1, -1)
                End If
            Next
        End If
    End Sub
    Private Sub bt올림_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt올림.Click
        Dim i1, cut As Integer
        Dim dec1 As Decimal

        If pclsSsecuMgr.paramInvalid() Then

        Else
            cut = Int(tbCut.Text)
            cut = -1 * (cut)

            For i1 = 0 To lstItem.Items.Count - 1
                If lstItem.Items(i1).Checked Then
                    dec1 = Val(STRT((lstItem.Items(i1).SubItems(5).Text), "", ""))
                    dec1 = dec1 / (10 ^ cut)
                    ' Adds one only when a fraction remains: with cut 2, 12301 gives 123.01, then
                    ' 124, then 12400, while 12300 stays as it is. For -123.45, Int gives -124, so
                    ' the result is -123.
                    If dec1 > Int(dec1) Then
                        dec1 = Int(dec1) + 1
                    End If
                    dec1 = dec1 * (10 ^ cut)
                    lstItem.Items(i1).SubItems(5).Text = TRA(dec1, xxPICPR, "", -1, -1)
                End If
            Next

        End If
    End Sub

    Private Sub bt실행_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt실행.Click
        If pclsSsecuMgr.paramInvalid() Then

        Else
            Dim tcm As OleDbCommand
            Dim tcn As New OleDbConnection(ConnStr)

            tcn.Open()
            ' The log entry is written before any price is changed.
            F작업로그기록(tcn, "ITEMPRIC Bacth change ", "필드-:", False, "", 0)
            tcm = tcn.CreateCommand
            tcm.CommandType = CommandType.Text

            Dim i1 As Integer
            Dim pkey As Integer
            Dim pprice As Decimal
            Dim wField As String

            Dim myear, pdrttstr As String
            ' All writes go to the year table from up이월연도, keyed by 순번 = SubItems(6) of each
            ' ticked row and set to the working price in SubItems(5).
            myear = cYY(up이월연도.Value)
            For i1 = 0 To lstItem.Items.Count - 1
                If lstItem.Items(i1).Checked Then
                    pkey = drVAL(lstItem.Items(i1).SubItems(6).Text, True) ''번호
                    pprice = drVAL(lstItem.Items(i1).SubItems(5).Text, True)

                    wField = ""
                    ' The ComboBox2 index picks the field using the same mapping as the read in
                    ' lstPart_Click: 0 단가, 1 기초, 3 출하, and 4 to 11 the letter Chr(65 + index - 3).
                    Select Case ComboBox2.SelectedIndex
                        Case 0
                            wField = "단가"
                        Case 1
                            wField = "기초"
                        Case 2
                            ' Index 2 writes JAGO directly: an insert when no row has this 순번,
                            ' otherwise an update. wField is then cleared so the shared update
                            ' below is skipped.
                            tcm.CommandText = "select count(*) from " + myear + " where 순번 = " + pkey.ToString
                            If tcm.ExecuteScalar = 0 Then
                                tcm.CommandText = "insert into " + myear + _
                                        "(순번,품명,규격,단위,관리코드,입고,출고,JAGO) values (" + _
                                        pkey.ToString + "," + _
                                        "" + "," + "" + "," + "" + "," + "" + "," + _
                                        "0" + "," + "0" + "," + pprice.ToString + _
                                        REPL("0", 12) + ")"
                            Else
                                tcm.CommandText = "update " + myear + " set jago = " + pprice.ToString + " where 순번 = " + pkey.ToString
                            End If

                            tcm.ExecuteNonQuery()
                            wField = ""
                        Case 3
                            wField = "출하"
                        Case 4 To 11
                            wField = "" + Chr(Asc("A") + ComboBox2.SelectedIndex - 3)

                        Case Is >= 12
                            ' For index 12 and up, ExecuteScalar returns the first column of the
                            ' matching row. swap출고JS가 uses it, a name such as "J1~99" for index
                            ' 12, and the cell text to build the SET clause.
                            tcm.CommandText = "select * from " + myear + " where 순번 = " + pkey.ToString
                            pdrttstr = NullToStr(tcm.ExecuteScalar)
                            wField = "" + Chr(Asc("A") + ComboBox2.SelectedIndex - 3) + "1~99"

                            tcm.CommandText = "update " + myear + " set " + _
                                            swap출고JS가(pdrttstr, wField, lstItem.Items(i1).SubItems(5).Text) + _
                                            " where 순번 = " + pkey.ToString

                            tcm.ExecuteNonQuery()
                            wField = ""
                    End Select
                    ' Shared update for the plain column cases: index 0 with key 7 and price 1500
                    ' sends update <year> set 단가 = 1500 where 순번 = 7.
                    If wField <> "" Then
                        tcm.CommandText = "update " + myear + " set " + _
                        wField + " = " + pprice.ToString + _
                        " where " + _
                        "순번 = " + pkey.ToString
                        tcm.ExecuteNonQuery()
                    End If
                End If
            Next
            tcn.Close()
            ' Reloading replaces the grid edits with what the tables now hold and clears all
            ' ticks.
            lstPart_Click(sender, e)
            MsgBox("완료습니다." + vbCrLf + "테이블정리후 데이타 확인하시기 바랍니다.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub ItemPriceBatchChange_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub


    ''' <summary>
    ''' Changing the sort order reloads the list at once.
    ''' </summary>
    Private Sub ck관리코드순_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck관리코드순.CheckedChanged
        lstPart_Click(sender, e)
    End Sub

    Private Sub up이월연도_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles up이월연도.ValueChanged
        ' Nothing runs after the guard, so a new year takes effect only at the next reload or 실행.
        If Not vChange Then Exit Sub


    End Sub

    Private Sub bt다시읽기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다시읽기.Click
        lstPart_Click(sender, e)

    End Sub


    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim tfrm As New QNAhelp
        ' The help window opens without blocking this form, at the address returned by
        ' url_Help(4).
        tfrm.url = UtilWebService.url_Help(4)
        tfrm.Show()
    End Sub

    Private Sub tmFocus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmFocus.Tick
        ' The timer is enabled in the designer and turns itself off on its first tick, so the form
        ' takes focus once, shortly after it opens.
        tmFocus.Enabled = False
        Me.Focus()
    End Sub


End Class
