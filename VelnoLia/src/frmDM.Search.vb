Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices

Partial Public Class frmDM
    Inherits System.Windows.Forms.Form

    'Current data
    ''' <summary>
    ''' Filled by the search handler with the 전표 rows for the chosen date. It is replaced with a new
    ''' DataSet on every search.
    ''' </summary>
    Dim pci As DataSet '로컬 DB Dataset
    Dim pcj As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Shared by the search and the print-list handlers. Because the print-list handler sets
    ''' RowFilter on it and never clears it, the view stays filtered until the next search builds a
    ''' new one.
    ''' </summary>
    Dim pck As DataView
    ''' <summary>
    ''' Passed to MAINUT3.G_EDIT. The Enter key in tb거래처 resets it to False, and any 매입처 edit sets
    ''' it back to True.
    ''' </summary>
    Dim pdq As Boolean

#Region "거래처조회 "
    Private Sub 거래검색_Click(sender As Object, e As EventArgs) Handles bt거래검색.Click
        Dim SQL As String
        ' Both bounds come from the same picker value. The query below uses pcn as the lower
        ' bound and pco as the upper bound on 거래일자. The search stops when config.DemoCheck returns False.
        pcn = util.DTOC(Me.dt1.Value, False, 0) : pco = util.DTOC(Me.dt1.Value, False, 0)
        If config.DemoCheck(pcn, pco, pcp, pcq, True) = False Then Exit Sub

        ' Built first with the FROM/WHERE part only. The table name is 전표 joined to
        ' util.drLEFT(pcn, 2). The next assignment puts the SELECT list in front of it, so the two
        ' steps must stay in this order.
        SQL = " FROM 전표" & util.drLEFT(pcn, 2) & " WHERE 파일구분=0" & _
                " and 거래처<>계산서번호" & _
                " and 계산서번호<>''"
        ' The column order matters to the loop below. Position 0 is 거래번호 and position 2 is 고객번호,
        ' and both are read by index rather than by name.
        SQL = "SELECT 거래번호" & _
                ", NULLIF(파일구분,0) AS 파일구분 " & _
                ",NULLIF(고객번호,0) AS 고객번호" & _
                ",IIf(ISNULL(거래번호)=True,0,1) AS COUNTs" & _
                ",본문수량 as SUMs ,순,품명,NULLIF(거래처,0) AS 거래처,NULLIF(영업담당자,0) AS 영업담당자 " & _
                ",NULLIF(계산서발행일자,0) AS 계산서발행일자,NULLIF(거래일자,0) AS 거래일자" & _
                ",NULLIF(업태,0) AS 업태,NULLIF(종목,0) AS 종목,NULLIF(주문자,0) AS 주문자,NULLIF(사업자등록번호,0) AS 사업자등록번호" & _
                ",NULLIF(출력구분,0) AS 출력구분,본문수량,발행건수 " & _
                ",일괄영수,결재종류,판매장소,파일순번 " & _
                ",NULLIF(매출환매출액,0)AS 매출환매출액 " & _
                ",NULLIF(입출금통장,0)AS 입출금통장" & _
                ",계산서번호 " & SQL
        SQL += " and 거래일자>= " & pcn & " and 거래일자<= " & pco & " "

        pci = New DataSet()
        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)
        pcj = New OleDb.OleDbDataAdapter(SQL, cn)

        ' A failed Fill only shows the message. Execution then goes on to build the view from
        ' whatever the DataSet holds.
        Try
            pcj.Fill(pci, "전표")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        pck = New DataView(pci.Tables("전표"))
        pck.RowStateFilter = DataViewRowState.CurrentRows
        ' Sorting by 거래처 keeps rows of one account next to each other in the view.
        pck.Sort = "거래처"  ' DETAIL/TOTAL 체크를 위하여 상단처리여부체크가 필요함.

        Dim customerNo As Integer
        Dim accountNo As Integer
        Dim rowIndex As Integer
        Dim tradeNo As String
        Dim receiptText As String
        Dim invoiceNo As String
        Dim amount As Decimal
        Dim groupRow As Integer
        Fp거래S.RowCount = 0
        ' Collapses the view into one grid row per 고객번호. util.FnumSCAN searches column 1 of Fp거래
        ' and returns -1 when the number is not there yet. For example, three rows for customer 5
        ' with amounts 100, 200 and 300 give one grid row with count 3 and total 600. The text
        ' columns of that row keep the first row's values.
        For rowIndex = 0 To pck.Count - 1
            customerNo = util.chkNull(pck(rowIndex)("고객번호"), "N")          '고객
            accountNo = util.chkNull(pck(rowIndex)("거래처"), "N")             '거래처
            amount = util.chkNull(pck(rowIndex)("매출환매출액"), "N")          '금액
            receiptText = pck(rowIndex)("일괄영수")         '영수
            tradeNo = pck(rowIndex)(0)                      '거래번호
            invoiceNo = pck(rowIndex)("계산서번호")         '계산서번호

            groupRow = util.FnumSCAN(Fp거래, customerNo, 1)

            ' A new customer gets a row seeded with count 1 and its own amount. Later rows for the
            ' same customer only add to columns 5 and 6.
            If groupRow = -1 Then
                Fp거래S.RowCount += 1
                groupRow = Fp거래S.RowCount - 1
                Fp거래S.Cells(groupRow, 1).Text = customerNo
                Fp거래S.Cells(groupRow, 2).Text = MainUt.KSTR2(accountNo, 0)  '거래처명
                Fp거래S.Cells(groupRow, 3).Text = tradeNo    '거래번호
                Fp거래S.Cells(groupRow, 4).Text = receiptText
                Fp거래S.Cells(groupRow, 5).Value = 1   '건수
                Fp거래S.Cells(groupRow, 6).Value = amount   '계산서금액
                Fp거래S.Cells(groupRow, 7).Text = invoiceNo  '계산서번호
                Fp거래S.Cells(groupRow, 8).Text = util.NullToStr(pck(rowIndex)(2))
            Else
                Fp거래S.Cells(groupRow, 5).Value += 1     '건수
                Fp거래S.Cells(groupRow, 6).Value += amount   '총금액
            End If
        Next
        ' An empty result shows the notice through util.SIGN, and the grid is left with zero rows.
        If Fp거래S.RowCount = 0 Then
            util.SIGN("조회된자료가 없습니다.!!", 2, "종료", True, False, True)
        End If
    End Sub
#End Region

#Region "인쇄대상추가"

    Private Sub 인쇄대상확인_Click(sender As Object, e As EventArgs) Handles bt인쇄대상확인.Click
        Dim srcRow As Integer
        Dim customerNo As Integer
        Dim viewRow As Integer
        Dim newRow As Integer
        ' The print list is rebuilt from scratch on every confirm, so earlier additions are
        ' dropped.
        fpS.RowCount = 0
        For srcRow = 0 To Fp거래S.RowCount - 1
            ' Column 0 of the summary grid holds the selection check box. Only checked rows are
            ' copied.
            If Fp거래S.Cells(srcRow, 0).Value = True Then       '선택

                customerNo = CInt(Fp거래S.Cells(srcRow, 1).Value)
                ' Column 1 of the summary grid is matched against the 고객번호 column of the view.
                ' Every view row that matches becomes one print-list row.
                pck.RowFilter = "고객번호=" & customerNo
                For viewRow = 0 To pck.Count - 1
                    fpS.RowCount += 1  '자료의추가,
                    newRow = fpS.RowCount - 1  '추가된 행번호

                    ' Target columns are found by name through pdr.pos, not by fixed index. The 완결
                    ' flag starts as False for each added row.
                    fpS.Cells(newRow, pdr.pos("완결", True, True)).Value = False
                    fpS.Cells(newRow, pdr.pos("전표번호", True, True)).Text = pck(viewRow)("거래번호")
                    fpS.Cells(newRow, pdr.pos("계산서번호", True, True)).Text = pck(viewRow)("순")
                    fpS.Cells(newRow, pdr.pos("품명", True, True)).Text = pck(viewRow)("품명")
                    fpS.Cells(newRow, pdr.pos("고객번호", True, True)).Text = util.TRA(pck(viewRow)("계산서번호"), config.xxPICEA, "", -1, -1)
                    fpS.Cells(newRow, pdr.pos("거래처", True, True)).Text = pck(viewRow)("거래처")
                    fpS.Cells(newRow, pdr.pos("영업담당자", True, True)).Text = pck(viewRow)("영업담당자")
                    fpS.Cells(newRow, pdr.pos("계산서발행일자", True, True)).Text = pck(viewRow)("계산서발행일자")
                    ' 사업자등록번호, 직인 and 출력구분 are always cleared for copied rows.
                    fpS.Cells(newRow, pdr.pos("사업자등록번호", True, True)).Text = ""
                    fpS.Cells(newRow, pdr.pos("직인", True, True)).Text = ""
                    fpS.Cells(newRow, pdr.pos("출력구분", True, True)).Text = ""

                Next
            End If
        Next

    End Sub
#End Region

#Region "거래처등록"
    Private Sub tb거래처_KeyUp(sender As Object, e As KeyEventArgs) Handles tb거래처.KeyUp
        ' Setting pdq to False before the call means G_EDIT receives False on an Enter-triggered
        ' 매입처 edit.
        If e.KeyValue = Keys.Enter Then
            e.Handled = True
            pdq = False
            개별추가_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' The editor or browser used depends on the form's WORK value: 매입처, 매출처 or 고객. code starts at
    ''' 0. If WORK matches none of the cases, or the 고객 browser is not closed with OK, nothing is
    ''' passed to pej.
    ''' </summary>
    Private Sub 개별추가_Click(sender As Object, e As EventArgs) Handles bt개별추가.Click
        Dim code As Integer
        Dim browseResult As Object(,)
        Dim editResult As Object()
        Dim browser As XBROW
        Cursor = Cursors.WaitCursor
        Select Case WORK
            Case "매입처"
                editResult = MAINUT3.G_EDIT(0, Me.tb거래처.Text, False, pdq, False, False)
                pdq = True
                code = editResult(0)
            Case "매출처"
                editResult = MAINUT3.S_EDIT(0, Me.tb거래처.Text, False, False)
                code = editResult(0)
            Case "고객"
                browser = New XBROW
                browser.WORK = "고객"
                browser.ShowDialog()

                If browser.DialogResult = Windows.Forms.DialogResult.OK Then
                    browseResult = browser.retArr
                    ' The selected code is read from the first cell of the browser's returned
                    ' array.
                    code = browseResult(0, 0)
                End If
                browser.Dispose()
        End Select

        Cursor = Cursors.Arrow
        ' pej is called only for a positive code, with a message that includes pch and the code.
        If code > 0 Then
            pej("[폼: " & "거래처" & "]" & pch & " 거래처" & code)
        End If
    End Sub

#End Region

#Region "거래처기본폰트"

    ''' <summary>
    ''' Passes a WORK value that matches neither 화면적용 nor 표준설정. The call therefore takes the Case
    ''' Else branch of F폰트 and rebuilds the font from the saved setting. The two handlers below work
    ''' the same way.
    ''' </summary>
    Private Sub 기본폰트_Click(sender As Object, e As EventArgs) Handles bt기본폰트.Click
        F폰트("거래처기본폰트", "거래처기본폰트2")
    End Sub
#End Region

#Region "수신자폰드"

    Private Sub 수신자폰트_Click(sender As Object, e As EventArgs) Handles bt수신자폰트.Click
        F폰트("거래처수신인폰트", "거래처수신인폰트2")
    End Sub

#End Region

#Region "우편번호폰드"

    Private Sub 우편번호폰트_Click(sender As Object, e As EventArgs) Handles bt우편번호폰트.Click
        F폰트("거래처우편번호인쇄폰트", "거래처우편번호인쇄폰트2")
    End Sub
#End Region

#Region "폰트"

    ''' <summary>
    ''' The WORK parameter hides the form field of the same name. The WORK폰트 key chooses both the
    ''' config entry and which of pdm, pdn or pdo is used. 화면적용 saves the current font, 표준설정 edits
    ''' it through FontDlg, and any other value loads it from config.
    ''' </summary>
    Sub F폰트(WORK As String, WORK폰트 As String)
        Dim sizeText, styleText, fontName, setting, settingKey, defaultSetting As String
        Select Case WORK폰트
            Case "거래처기본폰트2"
                defaultSetting = "거래처기본폰트,Arial,11,0"
            Case "거래처수신인폰트2"
                defaultSetting = "거래처수신인폰트,Arial,11,0"
            Case "거래처우편번호인쇄폰트2"

                defaultSetting = "거래처우편번호인쇄폰트,Arial,11,0"
        End Select
        ' A blank stored value falls back to the per-key default.
        settingKey = WORK폰트 : setting = util.cfgRead(settingKey, defaultSetting, "") : If util.EMPTY(setting.Trim) Then setting = defaultSetting
        Select Case WORK
            Case "화면적용"
                Select Case WORK폰트
                    Case "거래처기본폰트2"
                        With pdm
                            ' Saves the font as util.TRANS of the point size with "999", then
                            ' util.drSTR of the style number, then the face name. All three parts
                            ' are joined with no separator.
                            setting = util.TRANS(CDec(.SizeInPoints), "999") & util.drSTR(CInt(.Style), 1) & .Name
                        End With
                    Case "거래처수신인폰트2"
                        With pdn
                            setting = util.TRANS(CDec(.SizeInPoints), "999") & util.drSTR(CInt(.Style), 1) & .Name
                        End With
                    Case "거래처우편번호인쇄폰트2"
                        With pdo
                            setting = util.TRANS(CDec(.SizeInPoints), "999") & util.drSTR(CInt(.Style), 1) & .Name
                        End With
                End Select

                util.cfg(settingKey, setting)
            Case "표준설정"
                Select Case WORK폰트
                    Case "거래처기본폰트2"
                        FontDlg.Font = pdm
                    Case "거래처수신인폰트2"
                        FontDlg.Font = pdn
                    Case "거래처우편번호인쇄폰트2"
                        FontDlg.Font = pdo
                End Select
                ' The font is replaced unless the dialog is cancelled. This branch does not save
                ' to config.
                If Not FontDlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    Select Case WORK폰트
                        Case "거래처기본폰트2"
                            pdm = FontDlg.Font
                        Case "거래처수신인폰트2"
                            pdn = FontDlg.Font
                        Case "거래처우편번호인쇄폰트2"
                            pdo = FontDlg.Font
                    End Select
                End If
            Case Else
                ' Reads the size from characters 1 to 3, the style from character 4, and the name
                ' from character 5 onward. A stored default such as "거래처기본폰트,Arial,11,0" starts
                ' with letters, so Val gives 0. That fails the 8 to 36 check, and the font becomes
                ' Arial 11 with style 0.
                sizeText = util.SUBS(setting, 1, 3)

                ' Any size outside 8 to 36 resets the size, style and name together, not just the
                ' size.
                If Val(sizeText) < 8 Or Val(sizeText) > 36 Then
                    sizeText = "11" : styleText = "0" : fontName = "Arial"
                Else
                    If sizeText.Trim = "" Then sizeText = "11"


                    styleText = util.SUBS(setting, 4, 1) : If styleText.Trim = "" Then styleText = "0"

                    fontName = util.SUBS(setting, 5, 10000000) : If fontName.Trim = "" Then fontName = "Arial"

                End If
                Select Case WORK폰트
                    Case "거래처기본폰트2"
                        ' The style digit is cast straight to FontStyle, and 0 gives Regular.
                        pdm = New System.Drawing.Font(fontName, CSng(Val(sizeText)), CType(CInt(Val(styleText)), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point)
                    Case "거래처수신인폰트2"
                        pdn = New System.Drawing.Font(fontName, CSng(Val(sizeText)), CType(CInt(Val(styleText)), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point)
                    Case "거래처우편번호인쇄폰트2"
                        pdo = New System.Drawing.Font(fontName, CSng(Val(sizeText)), CType(CInt(Val(styleText)), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point)
                End Select

        End Select
    End Sub
#End Region

#Region "종료|도움말|엑셀파일|"
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            ' Escape closes the form.
            Case Keys.Escape : Me.Close()
        End Select
    End Sub

    Private Sub 도움말_Click(sender As Object, e As EventArgs) Handles bt도움말.Click
        Dim helpForm As New QNAhelp
        helpForm.url = UtilWebService.url_Help(84)
        helpForm.Show()
    End Sub

    Private Sub 주소록열기_Click(sender As Object, e As EventArgs) Handles bt주소록열기.Click
        Dim dlg As OpenFileDialog
        dlg = New OpenFileDialog
        With dlg
            .InitialDirectory = config.XDIR : .FileName = "거래처관리" : .Filter = "LORMELIA Files(*.dxls)|*.dxls"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Not .FileName.Trim = "" Then
                    Try
                        ' A load error only shows its message.
                        SpreadSerializer.OpenXml(fp, dlg.FileName)
                    Catch ex As Exception ' 예외가 발생시에 처리부분
                        MsgBox(ex.Message)
                    End Try


                End If

            End If


        End With
        ' Runs whether or not a file was opened. It sets the print sheet to one column per element
        ' of pdr.spFIELD; for example, an upper bound of 11 gives 12 columns.
        fpS.ColumnCount = pdr.spFIELD.GetUpperBound(0) + 1


    End Sub

    Private Sub 주소록저장_Click(sender As Object, e As EventArgs) Handles bt주소록저장.Click
        Dim dlg As SaveFileDialog
        dlg = New SaveFileDialog
        With dlg
            .InitialDirectory = config.XDIR : .FileName = "거래처관리" : .Filter = "LORMELIA Files(*.dxls)|*.dxls"

            ' The Try also covers showing the dialog, so an error there or in SaveXml is reported
            ' by message.
            Try
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If Not .FileName.Trim = "" Then
                        SpreadSerializer.SaveXml(fp, dlg.FileName, True)
                    End If

                End If
            Catch ex As Exception ' 예외가 발생시에 처리부분
                MsgBox(ex.Message)
            End Try

        End With
    End Sub
#End Region

End Class
