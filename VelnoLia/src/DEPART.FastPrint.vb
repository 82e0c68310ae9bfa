' Builds the fast branch-by-item report on the thread that the SQL fast-print click starts, after
' that click has set the dates, the branch list dzu, the filter text eag and a new print form eab.
' ebn lays out the columns: seven fixed ones, one per branch, then 비율 and 수량. It names the branch
' columns from DBSTORE, then runs the query that eQuery builds and reads its rows one by one. A
' row becomes a sheet row only after it passes the item filters and the sales-or-stock test chosen
' by dzt. Afterwards the sheet is cut to size, empty branch columns can be hidden and totals are
' shown.
Imports dNet, dzNet
Imports System.Data.OleDb

Partial Public Class DEPART : Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Counts every reader row, whether it is kept or not.
    ''' </summary>
    Private dzn As Integer
    ''' <summary>
    ''' Set True only when ebn reaches its end, and each early exit leaves it unchanged.
    ''' </summary>
    Private dzo As Boolean
    ''' <summary>
    ''' Number format for the amount, quantity, ratio and branch columns, chosen by the
    ''' quantity/amount option.
    ''' </summary>
    Private dzz As String

    Private Sub ebn()
        If rd수량.Checked Then dzz = config.xxPICEA Else dzz = config.xxPICGUM

        eab.Text = Me.Text : eab.Title = eab.Text

        If rd지점재고현황.Checked Then
            eab.SubTitle = New String() {util.YEAR4(dzw)}
        Else
            eab.SubTitle = New String() {util.YEAR4(dzv) & "  ~  " & util.YEAR4(dzw)}
        End If

        Dim 출력필드수 As Integer = 7
        ' Indexes 0-6 are fixed, one entry per branch follows from 7, then 비율 and 수量; with two
        ' branches the bounds are 0 to 10, with 비율 at 9 and 수량 at 10.
        eab.spFIELD = New String(dzu.Length + 출력필드수 + 1, 2) {}

        eab.spFIELD(0, 0) = "코드" : eab.spFIELD(0, 1) = "" : eab.spFIELD(0, 2) = ""
        eab.spFIELD(1, 0) = "품명" : eab.spFIELD(1, 1) = "" : eab.spFIELD(1, 2) = ""
        eab.spFIELD(2, 0) = "규격1" : eab.spFIELD(2, 1) = "" : eab.spFIELD(2, 2) = ""
        eab.spFIELD(3, 0) = "규격2" : eab.spFIELD(3, 1) = "" : eab.spFIELD(3, 2) = ""
        eab.spFIELD(4, 0) = "단위" : eab.spFIELD(4, 1) = "" : eab.spFIELD(4, 2) = ""

        eab.spFIELD(5, 0) = cb표시가격.Text : eab.spFIELD(5, 1) = config.xxPICPR : eab.spFIELD(5, 2) = ""
        eab.spFIELD(6, 0) = "총금액" : eab.spFIELD(6, 1) = dzz : eab.spFIELD(6, 2) = "RIGHT"

        eab.spFIELD(dzu.Length + 출력필드수, 0) = "비율" : eab.spFIELD(dzu.Length + 출력필드수, 1) = dzz : eab.spFIELD(dzu.Length + 출력필드수, 2) = "RIGHT"
        eab.spFIELD(dzu.Length + 출력필드수 + 1, 0) = "수량" : eab.spFIELD(dzu.Length + 출력필드수 + 1, 1) = dzz : eab.spFIELD(dzu.Length + 출력필드수 + 1, 2) = "RIGHT"

        ' Four fixed entries, then one per branch at the branch index plus 4, named ST000, ST001
        ' and so on through STRZERO.
        eab.spEXTEND = New String(dzu.Length + 3, 2) {}
        eab.spEXTEND(0, 0) = "ID자리" : eab.spEXTEND(0, 1) = ""
        eab.spEXTEND(1, 0) = "SORT순" : eab.spEXTEND(1, 1) = "SORTID"
        eab.spEXTEND(2, 0) = "SUBTOTAL" : eab.spEXTEND(2, 1) = "SUBTOTAL"
        eab.spEXTEND(3, 0) = "GUBUN구분" : eab.spEXTEND(3, 1) = "GUBUN"

        Dim dtA5 As New DataTable
        ' Using disposes the connection at End Using, also on each Exit Sub inside it.
        Using adoConn As OleDb.OleDbConnection = New OleDbConnection(config.ConnStr)
        adoConn.Open()

        ' With an empty eag the branch caption and ST entries stay unset.
        If Not eag = "" Then

            Dim MyDataAdapter5 As New OleDbDataAdapter("select * from DBSTORE WHERE " & eag & " ", adoConn)
            MyDataAdapter5.Fill(dtA5)

            ' Sorting on STORECODE is what lets DefaultView.Find look up each branch code below.
            dtA5.DefaultView.Sort = "STORECODE ASC"

            Dim f7 As Integer
            Dim viewrowA5 As DataRowView

            For f6 = 0 To dzu.GetUpperBound(0)
                f7 = dtA5.DefaultView.Find(dzu(f6))
                viewrowA5 = dtA5.DefaultView(f7)
                ' A blank STORENAME falls back to oldcode for the column caption.
                If util.NullToStr(viewrowA5("STORENAME")).Trim.Length > 0 Then
                    eab.spFIELD(f6 + 출력필드수, 0) = viewrowA5("STORENAME")
                Else
                    eab.spFIELD(f6 + 출력필드수, 0) = viewrowA5("oldcode")
                End If
                viewrowA5 = Nothing

                eab.spFIELD(f6 + 출력필드수, 1) = dzz : eab.spFIELD(f6 + 출력필드수, 2) = "RIGHT"

                eab.spEXTEND(f6 + 4, 0) = "ST" & util.STRZERO(f6, 3)
                eab.spEXTEND(f6 + 4, 1) = "STDATA"
            Next
        End If
        eab.fp정의(True, True)

        lb안내.Text = "자료%수집중.[*]"
        Dim f3 As String = ""
        For daA1 = 0 To dzu.Length - 1
            f3 = f3 & dzu(daA1) & "|"
        Next
        ' Drops the trailing pipe, so codes 3 and 7 give "3|7".
        f3 = drLEFT(f3, f3.Length - 1)
        Dim sqlCommand As OleDbCommand = adoConn.CreateCommand()
        sqlCommand.CommandText = "select count(*) FROM PART "
        ' Counts all PART rows before any filter, and that count sizes the sheet and the progress
        ' bar.
        Dim 전체건수 As Integer = sqlCommand.ExecuteScalar
        If 전체건수 = 0 Then
            Me.Cursor = Cursors.Arrow
            MsgBox("품목이[0]건 입니다.[*]") : adoConn.Close()
            USERBUTTON(False)
            Exit Sub
        End If
        ' The sort option is passed one-based, the mode word is 잔액 for the stock view and 판매
        ' otherwise, and the measure is qty or gum.
        Dim f4 As String = eQuery(cb품목정렬.SelectedIndex + 1, tb품목시작범위.Text, tb품목끝범위.Text _
                                  , DTOC4(dt1.Value, False), DTOC4(dt2.Value, False) _
                                  , StrIF(rd지점재고현황.Checked, "잔액", "판매") _
                                  , StrIF(rd수량.Checked, "qty", "gum") _
                                  , cb표시가격.Text _
                                  , f3)
        Dim reader As OleDbDataReader
        Try
            sqlCommand.CommandText = f4
            ' Allows the report query up to 300 seconds.
            sqlCommand.CommandTimeout = 300
            reader = sqlCommand.ExecuteReader
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox("자료%수집중%오류[*]") : adoConn.Close()
            USERBUTTON(False)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Arrow
        lb안내.Text = "자료%설정중.[*]"
        Me.PBar1.Maximum = 전체건수
        ' Rows are made for every item up front and cut to the kept rows once reading ends.
        dzn = 0 : eab.fpS.RowCount = 전체건수
        Dim iutd As Decimal, f9 As Boolean
        Dim k As Integer, f8 As Integer
        Dim f_row As Integer = -1
        Dim f5 As Integer
        Do While reader.Read
            dzn = dzn + 1
            f9 = False
            k = reader("PART1")
            f5 = reader("PART2")
            f8 = reader("PARTKIND")
            f9 = MainUt.PART_FOUND(k, f5)
            ' Boolean And Integer: 0 clears f9 and 1 keeps it, so free items (PART2 99) drop out
            ' when that box is checked.
            f9 = f9 And If(ck자유품목제외.Checked AndAlso f5 = 99, 0, 1)
            f9 = f9 And (ck이름없는.Checked OrElse reader("PARTNAME") <> "")
            f9 = f9 And If(Not ck제외.Checked AndAlso NullToStr(reader("PARTOUT")) = "Y", 0, 1)
            ' And binds tighter than Or, so an item passes only when its PARTKIND 0-5 matches a
            ' checked kind box; any other kind fails.
            f9 = f9 And (ck상품.Checked And f8 = 0 Or ck제품.Checked And f8 = 1 Or ck원재료.Checked And f8 = 2 Or ck부재료.Checked And f8 = 3 Or ck재공품.Checked And f8 = 4 Or ck반제품.Checked And f8 = 5)

            ' f9 is rebuilt here by the dzt mode: 1 keeps items with nonzero qty, 2 keeps items
            ' with any nonzero ST column, and 3 keeps either; any other mode rejects the row.
            If f9 AndAlso (ck판매재고있는품목만.Checked Or ck전체출력.Checked) Then
                iutd = reader(cb표시가격.Text)
                Dim qty As Decimal = reader("qty")
                f9 = False
                Select Case dzt
                    Case 1
                        f9 = qty <> 0
                    Case 2
                        For kF = 0 To dzu.GetUpperBound(0)
                            f9 = f9 OrElse reader("ST" & dzu(kF)) <> 0
                        Next
                    Case 3
                        ' f9 is False at this point, so this gives True exactly when qty is
                        ' nonzero.
                        f9 = If(Not f9 AndAlso qty = 0, 0, 1)
                        For kF = 0 To dzu.GetUpperBound(0)
                            f9 = f9 OrElse reader("ST" & dzu(kF)) <> 0
                        Next
                End Select
            End If

            ' Full output writes every row that is read, whatever the filters decided.
            If f9 = True Or ck전체출력.Checked Then
                f_row = f_row + 1
                eab.fpS.Cells(f_row, eab.pos("코드", True)).Text = NullToStr(reader("PARTCODE"))
                eab.fpS.Cells(f_row, eab.pos("품명", True)).Text = NullToStr(reader("PARTNAME"))
                eab.fpS.Cells(f_row, eab.pos("규격1", True)).Text = NullToStr(reader("PARTFORMAT"))
                eab.fpS.Cells(f_row, eab.pos("규격2", True)).Text = NullToStr(reader("PARTFORMAT2"))
                eab.fpS.Cells(f_row, eab.pos("단위", True)).Text = NullToStr(reader("PARTUNIT"))
                eab.fpS.Cells(f_row, eab.pos("품종", True)).Text = reader("PARTKINDNAME")
                eab.fpS.Cells(f_row, eab.pos("단가구분", True)).Text = reader("PARTYUL")
                eab.fpS.Cells(f_row, eab.pos("SORTID", True)).Text = NullToStr(reader("SORTID"))
                eab.fpS.Cells(f_row, eab.pos(cb표시가격.Text, True)).Text = TRA(reader(cb표시가격.Text), config.xxPICPR)
                ' In the stock view, free items (PART2 99) get no amount, quantity or branch
                ' cells.
                If rd지점판매현황.Checked OrElse f5 <> 99 Then
                    eab.fpS.Cells(f_row, eab.pos("총금액", True)).Text = TRA(reader("총금액"), dzz)
                    eab.fpS.Cells(f_row, eab.pos("qty", True)).Text = TRA(reader("qty"), dzz)
                    eab.fpS.Cells(f_row, eab.pos("gum", True)).Text = TRA(reader("gum"), dzz)
                    If Not dzt = 1 Then
                        For kF = 0 To dzu.GetUpperBound(0)
                            ' Branch cells use kF + 7, the same columns the captions were placed
                            ' in.
                            eab.fpS.Cells(f_row, kF + 출력필드수).Text = TRA(reader("ST" & dzu(kF)), dzz)
                        Next
                    End If
                End If
            End If
        Loop
        reader.Close() : adoConn.Close()
        ' When no row was kept, the user is told and the report is not finished.
        If f_row = -1 Then
            Me.Cursor = Cursors.Arrow
            MsgBox("해당자료가%없습니다.[*]") : adoConn.Close()
            USERBUTTON(False)
            Exit Sub
        End If
        lb안내.Text = "출력용자료%설정중.[*]"
        ' Cuts the pre-sized sheet down to the rows actually written.
        eab.fpS.RowCount = f_row + 1

        ' A branch column is hidden when every row's value parses to zero.
        If dzt > 1 AndAlso ck판매재고있는지점만.Checked Then
            For kF = 0 To dzu.GetUpperBound(0)
                f9 = False
                For kK = 0 To eab.fpS.RowCount - 1
                    If drVAL(eab.fpS.Cells(kK, kF + 출력필드수).Text, True) <> 0 Then
                        f9 = True
                    End If
                Next
                If f9 = False Then eab.fpS.Columns(kF + 출력필드수).Visible = False
            Next
        End If
        ' Shows totals grouped on 품종, with the subtotal and subtotal-only output following their
        ' boxes.
        eab.P합계표시(ck소계.Checked, False, "품종", 0, False, 1, ck소계만출력.Checked)
        dzo = True
        End Using
    End Sub

    Private Sub bt도움말_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim c As New QNAhelp
        ' Show opens the help window modeless, so this form stays usable.
        c.url = UtilWebService.url_Help(2854)
        c.Show()
    End Sub

End Class
