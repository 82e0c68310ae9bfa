Imports System.Runtime.InteropServices
Imports System.Object
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Partial Public Class CustTeltaDex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the query text a through an OleDbDataAdapter into a DataTable, fills one grid row per
    ''' record, then builds the totals label and a status message; b is used only in that status
    ''' message.
    ''' </summary>
    Private Sub ctg(ByVal a As String, ByVal b As String)
        ' If pker returns False, the method returns before the grid or labels are touched.
        If pker("102431108") = False Then Exit Sub

        cpo = Now
        Cursor = Cursors.WaitCursor
        Dim MyConnection As OleDbConnection = New OleDbConnection(ConnStr)
        MyConnection.Open()
        Dim MyCommand As OleDbDataAdapter = New OleDbDataAdapter(a, MyConnection)
        Dim oldb As DataTable = New DataTable()
        ' A failed fill leaves the grid untouched, because RowCount is reset only after the fill
        ' succeeds; the error is appended to lb안내 in red.
        Try
            MyCommand.Fill(oldb)
        Catch ex As Exception
            lb안내.Text &= vbCrLf & "Err=" & ex.Message
            lb안내.ForeColor = Color.Red
            Cursor = Cursors.Arrow
            MyCommand.Dispose()
            MyConnection.Close()
            Exit Sub
        End Try
        ' Setting RowCount to zero first clears the previous rows before the grid is resized to
        ' the new result.
        fpS.RowCount = 0
        fpS.RowCount = oldb.Rows.Count
        Dim goal As Integer = oldb.Rows.Count - 1
        Dim ir As Integer
        Dim mc미교환, mc금_미교환, mc총금, mc완료금액 As Decimal
        Dim mc환불, mc총 As Integer
        Dim mc환불금액 As Decimal
        For ir = 0 To goal
            Dim r As DataRow = oldb.Rows(ir)
            fpS.Cells(ir, cpv.pos("주문번호", True, True)).Text = r("주문번호")
            fpS.Cells(ir, cpv.pos("주문일", True, True)).Text = NullToStr(r("주문일"))
            fpS.Cells(ir, cpv.pos("교환일", True, True)).Text = NullToStr(r("교환일"))
            fpS.Cells(ir, cpv.pos("배송자", True, True)).Text = NullToStr(r("배송자"))
            fpS.Cells(ir, cpv.pos("인수증", True, True)).Text = NullToStr(r("인수증"))
            fpS.Cells(ir, cpv.pos("요금", True, True)).Text = NullToStr(r("요금"))
            Dim p As Decimal = NullToNum(r("최종판매가"))
            Dim rf As Decimal = NullToNum(r("환불금"))
            fpS.Cells(ir, cpv.pos("최종판매가", True, True)).Text = TRA(p, , , 0, -1)
            fpS.Cells(ir, cpv.pos("원가", True, True)).Text = TRA(NullToNum(r("원가")), , , 0, -1)
            fpS.Cells(ir, cpv.pos("교환환불금", True, True)).Text = TRA(NullToNum(r("교환환불금")), , , 0, -1)

            ' Dates are compared as text: the first ten characters of 최종상태일 are checked against
            ' both pickers formatted as yyyy-MM-dd, inclusive. This test runs for every row,
            ' whatever the price or status.
            If drLEFT(NullToStr(r("최종상태일")), 10) >= Format(dt1.Value, "yyyy-MM-dd") AndAlso drLEFT(NullToStr(r("최종상태일")), 10) <= Format(dt2.Value, "yyyy-MM-dd") Then mc금_미교환 += p : mc환불금액 += rf
            ' Rows with a zero or negative final price skip all counting and show only their
            ' status number.
            If p > 0 Then
                ' A status of zero or less marks the row 미교환. For example, a row with p=10000,
                ' status 0 and a 요청일 inside the range adds 1 to mc총, 10000 to mc미교환, 1 to mc환불 and
                ' 10000 to mc총금.
                If NullToNum(r("진행상태")) <= 0 Then
                    If drLEFT(NullToStr(r("요청일")), 10) >= Format(dt1.Value, "yyyy-MM-dd") AndAlso drLEFT(NullToStr(r("요청일")), 10) <= Format(dt2.Value, "yyyy-MM-dd") Then
                        mc환불 += 1
                        mc총금 += p
                    End If
                    mc총 += 1
                    mc미교환 += p
                    fpS.Cells(ir, cpv.pos("처리지연", True, True)).Text = "미교환"
                Else
                    ' A positive status adds the price to mc완료금액 only, and the cell shows the
                    ' status number.
                    mc완료금액 += p
                    fpS.Cells(ir, cpv.pos("처리지연", True, True)).Text = NullToNum(r("진행상태"))
                End If
            Else
                fpS.Cells(ir, cpv.pos("처리지연", True, True)).Text = NullToNum(r("진행상태"))
            End If
            cqi = NullToStr(r("수령자"))
            cqj = NullToStr(r("수령자전화"))
            cqk = NullToStr(r("수령자주소"))
            ' ctb receives the grid, the row index and the receiver name before the receiver cells
            ' are written.
            ctb(fpS, ir, cqi)
            fpS.Cells(ir, cpv.pos("수령자전화", True, True)).Text = cqj
            fpS.Cells(ir, cpv.pos("P최종판매가", True, True)).Value = NullToNum(r("P최종판매가"))
            fpS.Cells(ir, cpv.pos("P교환환불금", True, True)).Value = NullToNum(r("P교환환불금"))
            fpS.Cells(ir, cpv.pos("수령자", True, True)).Text = cqi
            fpS.Cells(ir, cpv.pos("수령자전화", True, True)).Text = cqj
            fpS.Cells(ir, cpv.pos("수령자주소", True, True)).Text = cqk
            fpS.Cells(ir, cpv.pos("s최종판매가", True, True)).Value = NullToNum(r("s최종판매가"))
            fpS.Cells(ir, cpv.pos("s교환환불금", True, True)).Value = NullToNum(r("s교환환불금"))
            r = Nothing
        Next
        crk(oldb)
        MyConnection.Close()
        ' Label text and variables pair as follows: (완료후) 미교환금액 shows mc완료금액, (완료후) 환불금액 shows
        ' mc총금, and 교환건수 shows mc환불.
        lb합계.Text = "금_미교환금액=" & TRA(mc금_미교환, , , -1, -1).Trim & vbCrLf & "금_환불금액=" & TRA(mc환불금액, , , -1, -1).Trim & vbCrLf & "금_미교환금액(완료후)=" & TRA(mc완료금액, , , -1, -1).Trim & vbCrLf & "금_환불금액(완료후)=" & TRA(mc총금, , , -1, -1).Trim & vbCrLf & "미교환금액=" & TRA(mc미교환, , , -1, -1).Trim & vbCrLf & "교환건수(완료후)=" & mc환불 & vbCrLf & "총건수=" & mc총 & "건"
        ' An empty b reports only the row count. Otherwise the message shows the search term with
        ' the count, or a no-results notice when zero rows came back.
        If b = "" Then
            lb안내.Text = "검색건수" & oldb.Rows.Count & "건" & vbTab & ";성능평가="
        ElseIf oldb.Rows.Count > 0 Then
            lb안내.Text = "검색어=" & b & vbTab & "1%미만...검색건수=" & oldb.Rows.Count & "건"
        Else
            lb안내.Text = "찾기결과 자료가 없어요= " & b
        End If
        lb안내.ForeColor = Color.Blue
        SetAldavel()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub bt검색법도움말_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles bt검색법도움말.Click
        ctFAQ.Show(bt검색법도움말, New Point(0, 0))
    End Sub

    Private Sub ctm도움말_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctm도움말.Click
        Dim c As New QNAhelp
        ' The help window gets its address from UtilWebService.url_Help for entry 2738.
        c.url = UtilWebService.url_Help(2738)
        c.Show()
    End Sub

    Private Sub ctmJavaCheck_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles ctmJavaCheck.Click
        ' A result of 0 from pkerCheck stops the handler before the registry is read.
        If pkerCheck(177418) = 0 Then Exit Sub

        Dim versions As String = ""
        Dim cnt As Integer = 0
        Dim str As String
        ' Each subkey under the Java Runtime Environment key is opened by name to read its
        ' Javahome value.
        Dim jre As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine. _
        OpenSubKey("SOFTWARE\JavaSoft\Java Runtime Environment")
        If jre IsNot Nothing Then
        For Each str In jre.GetSubKeyNames
            Dim sk As Microsoft.Win32.RegistryKey = jre.OpenSubKey(str)
            Dim y As String = sk.GetValue("Javahome")
            sk.Close()
            ' Only install paths beginning with D:\J are listed and counted.
            If Strings.Left(y, 4) = "D:\J" Then
                versions &= y & vbCrLf
                cnt += 1
            End If
        Next
        jre.Close()
        End If
        ' The warning appears only for two or more matches; answering No ends the handler, while
        ' Yes or a single match goes on to launch the tool.
        If cnt > 1 Then
            If MsgBox("주의!!!Java기본setup=" & cnt.ToString & "  multi version입니다" & _
                      vbCrLf & versions & vbCrLf & "정상이면 '아니요'로 다음작업처리하세요", MsgBoxStyle.YesNo, _
                      "멀티버전Java체크注意!!!") = MsgBoxResult.No Then Exit Sub
        End If
        ' The tool's usage steps are passed as its command-line argument text.
        System.Diagnostics.Process.Start("N:\package\자바관리자설정파일.exe", "사용법-exe실행 1번클릭-확인-자바콘트롤판-보안-사이트목록-추가+편집-파란화면에 아래에 주소입력-추가-확인 ")
    End Sub
End Class
