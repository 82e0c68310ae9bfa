Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class fmMagam

    ''' <summary>
    ''' Holds the counted quantity for each denomination. The shared TextChanged handler writes each
    ''' count into it and reads back the line value and GumTotal. The printed cash section reads the
    ''' same instance, so a print shows the last accepted entry of every box.
    ''' </summary>
    Private oCashCalc As New clsCashCalculator '캐시계산엔진
    ''' <summary>
    ''' MagamChangedOLD opens it on every call. The print branch ends with PrtClose, while the
    ''' preview branch ends with FileClose, ReadFile and FileDispose, so each call leaves it closed
    ''' again.
    ''' </summary>
    Private oMiniPrinter As New clsMiniPrinter '미니롤프린터


    ''' <summary>
    ''' Filled only by GetMagamDatas in MagamChangedOLD. prtMagamStruct reads its totals without
    ''' reloading, so it depends on MagamChangedOLD having loaded them first in the same call.
    ''' </summary>
    Private CL_Magam As New clsDbDrMagam

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub prtMagamStruct(Optional ByVal printMode As Boolean = False)


        Dim xKICCReqData As FixedLengthString
        xKICCReqData = New FixedLengthString(100)

        '프린터 초기화  ############################################################
        '프린터가 설정되어 있지 않으면 초기화를 다시 해준다.
        If cfg숫자("적립.카드사설정", "", "") = 2 Then

            Dim xReturnCode As Integer
            Dim xASBA00() As Byte
            ReDim xASBA00(4095)

            ' KLoad runs only while is연결상태2015 is False, and a return code of 0 or more sets it,
            ' so later prints reuse the loaded driver. A negative code or an exception leaves it
            ' False, and the next print tries again.
            If Not KiccDLL.is연결상태2015 Then
                Try
                    ' The stored port setting is passed plus one, so a setting of 0 opens port 1.
                    ' The speed setting is passed through xKICCBaud.
                    xReturnCode = KLoad(cfg숫자("적립.KICC포트", "", "") + 1, xKICCBaud(cfg숫자("적립.KICC속도", "", "")), xASBA00)
                    If xReturnCode >= 0 Then
                        KiccDLL.is연결상태2015 = True
                    Else
                        MsgBox("프린터 드라이버 load 에러 = " & CStr(xReturnCode), MsgBoxStyle.Critical, "프린터 초기화 에러")
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox("프린터 드라이버를 불러오다가 문제가 발생했습니다." & ex.Message, MsgBoxStyle.Critical, "프린터 초기화 에러")
                    Exit Sub
                End Try
            End If
        Else

            Dim xReturnCode As Integer

            Try
                ' This path connects on every print and disconnects after printing. Only a return
                ' of exactly -1 stops here; any other code goes on.
                xReturnCode = epConnect(cfg숫자("적립.KICC포트", "", "") + 1, xKICCBaud(cfg숫자("적립.KICC속도", "", "")))
            Catch ex As Exception
                MsgBox("프린터 드라이버를 불러오다가 문제가 발생했습니다.", MsgBoxStyle.Critical, "프린터 초기화 에러")
                Exit Sub
            End Try


            If xReturnCode = -1 Then
                MsgBox("프린터 드라이버 load 에러 = " & CStr(xReturnCode), MsgBoxStyle.Critical, "프린터 초기화 에러")
                Exit Sub
            End If

            If 0 And cfg숫자("적립.KICC연결지정", "", "") = 1 Then
                Dim strIP As String
                strIP = "203.0.113.10"
                Call epSetKiccIp(strIP)

                Dim strPORT As String
                strPORT = "9100"
                Call epSetKiccPort(strPORT)
            ElseIf cfg숫자("적립.KICC연결지정", "", "") >= 1 Then
                Dim strIP As String
                strIP = "203.0.113.10"
                Call epSetKiccIp(strIP)

                Dim strPORT As String
                strPORT = "9100"
                Call epSetKiccPort(strPORT)
            Else
                MsgBox("KICC 연결지정 에러 = " & CStr(xReturnCode), MsgBoxStyle.Critical, "프린터 초기화 에러")
                Exit Sub
            End If

            'RTS/CTS Flow control
            Call epSetCommType(3)
            F에러리포트("매출포스.KICC연결지정", "TEST1", False)
        End If

        '############################################################################

        '프린터 초기화 끝................................................................

        Dim sList As New ArrayList
        Dim strOut As String = ""

        ' Every line is a 26-space indent, a 48-column body and a 3-space tail. The lines are
        ' later joined with no separator, so this fixed layout is what keeps each entry in its own
        ' row.
        strOut = "                          " & prtASPACE("일마감", 48, "L") & "   "
        sList.Add(strOut)
        strOut = "                          " & prtASPACE("과    세", 48, "L") & "   "
        sList.Add(strOut)
        strOut = "                          " & prtASPACE("영업일자:" & config.x가상시계.ToString & " 마감", 48, "L") & "   "
        sList.Add(strOut)
        sList.Add("")
        strOut = "                          " & prtRSPACE(SetInfo.SawonTitleName & "  " + SetInfo.PosName, 48) & "   "
        sList.Add(strOut)
        strOut = "                          " & REPL("=", 48) & "   "
        sList.Add(strOut)
        ' The label column of 14 plus the value column of 34 gives 48, the width of the "=" rules.
        ' The count rows below use 22+26 and 25+23, which also make 48.
        strOut = "                          " + prtRSPACE("총판매금액", 14) + prtRSPACE(NumStr(CL_Magam.총판매금액) & " ", 34) & "   "
        sList.Add(strOut)
        strOut = "                          " + prtRSPACE("순판매액", 14) + prtRSPACE(NumStr(CL_Magam.순판매액) & " ", 34) & "   "
        sList.Add(strOut)
        strOut = "                          " + prtRSPACE("반품금액", 14) + prtRSPACE(NumStr(CL_Magam.반품금액) & " ", 34) & "   "
        sList.Add(strOut)
        strOut = "                          " + prtRSPACE("매출할인금액", 14) + prtRSPACE(NumStr(CL_Magam.매출할인금액) & " ", 34) & "   "
        sList.Add(strOut)
        sList.Add("")

        strOut = "                          " + prtRSPACE("판매수량", 14) + prtRSPACE(NumStr(CL_Magam.TotPanmeEA) & " ", 34) & "   "
        sList.Add(strOut)
        strOut = "                          " + prtRSPACE("판매건수", 14) + prtRSPACE(NumStr(CL_Magam.PanmeEA) & " ", 34) & "   "
        sList.Add(strOut)
        strOut = "                          " + prtRSPACE("반품건수", 14) + prtRSPACE(NumStr(CL_Magam.BanpumEA) & " ", 34) & "   "
        sList.Add(strOut)
        sList.Add("")
        strOut = "                          " + prtRSPACE("매출/수금액", 14) + prtRSPACE(NumStr(CL_Magam.GumTotSugum) & " ", 34) & "   "
        sList.Add(strOut)
        strOut = "                          " + prtRSPACE("(현금수금)", 14) + prtRSPACE(NumStr(CL_Magam.GumCashGum) & " ", 34) & "   "
        sList.Add(strOut)
        strOut = "                          " + prtRSPACE("(카드수금)", 14) + prtRSPACE(NumStr(CL_Magam.GumCardGum) & " ", 34) & "   "
        sList.Add(strOut)
        strOut = "                          " + prtRSPACE("(통장입금)", 14) + prtRSPACE(NumStr(CL_Magam.GumBankGum) & " ", 34) & "   "
        sList.Add(strOut)
        sList.Add("")
        ' Counts end with a unit (장 or 건) in place of the trailing space used after amounts.
        strOut = "                          " & prtRSPACE("Shift 사용리포트", 22) + prtRSPACE(NumStr(CL_Magam.NoOfSheet) & "장", 26) & "   "
        sList.Add(strOut)
        strOut = "                          " & prtRSPACE("카드사용", 25) + prtRSPACE(NumStr(CL_Magam.NoOfCashCount) & "건", 23) & "   "
        sList.Add(strOut)
        strOut = "                          " & prtRSPACE("현금사용", 25) + prtRSPACE(NumStr(CL_Magam.NoOfCardSheet) & "건", 23) & "   "
        sList.Add(strOut)
        strOut = "                          " & prtRSPACE("통장입금", 25) + prtRSPACE(NumStr(CL_Magam.NoOfBankCount) & "건", 23) & "   "
        sList.Add(strOut)
        strOut = "                          " & REPL("=", 48) & "   "
        sList.Add(strOut)

        Dim xTitlePack As String = ""
        Dim xPrintNumLine As String = "1"
        Dim intFor As Integer
        ' Concatenates all lines into one string in list order, and the driver receives it as a
        ' single request.
        For intFor = 0 To sList.Count - 1
            xTitlePack = xTitlePack & sList(intFor)
        Next


        ' One line feed is added after the whole block, not after each line.
        xTitlePack += Chr(10)

        Dim xResult As String
        Dim xReqResult As String

        If cfg숫자("적립.카드사설정", "", "") = 2 Then

            Dim xReturnData() As Byte
            ReDim xReturnData(4095)

            xTitlePack = STRT(xTitlePack, "GS", "50")

            Dim xReturnCode As Integer
            Dim xReqMsg As String
            xReqMsg = ""
            xReqResult = ""
            xResult = ""
            ' The request and result strings start empty and the 4096-byte buffer receives
            ' returned data. The driver loaded above stays loaded because this path has no
            ' disconnect.
            xReturnCode = KReqPrint(xTitlePack, xReqMsg, xReqResult, xResult, xReturnData)

        Else

            Dim xReturnCode As Integer, xPrintLen As Integer

            ' The length is measured with prtLEN and passed with the text, together with
            ' xPrintNumLine "1".
            xPrintLen = prtLEN(xTitlePack)

            xResult = ""
            xReqResult = ""

            xReturnCode = epReqPrint(xTitlePack, xPrintLen, xPrintNumLine, xResult, xReqResult)

            ' Disconnects after each print so the next call's epConnect starts from a closed
            ' connection.
            Call epDisConnect()

            F에러리포트("매출포스.KICC연결지정", "TEST2", False)
        End If
    End Sub


    ''' <summary>
    ''' Loads today's figures and routes them by mode. With printMode True and cfg숫자("가상툴.미니프린터") of
    ''' 1 or more, it hands off to prtMagamStruct. With printMode True otherwise, it prints the
    ''' summary plus the counted cash on the receipt printer and cuts the paper. With printMode
    ''' False, it writes the same summary through oMiniPrinter and shows what was written in
    ''' tbMagamList. Shown calls it with False; the print button and F2 call it with True.
    ''' </summary>
    Private Sub MagamChangedOLD(Optional ByVal printMode As Boolean = False)
        ' If loading fails, nothing is printed and the preview box keeps its previous text.
        If CL_Magam.GetMagamDatas(Today) = False Then Exit Sub

        '콘솔에 출력
        If printMode = True AndAlso cfg숫자("가상툴.미니프린터", "", "") >= 1 Then
            prtMagamStruct(printMode)
            Exit Sub
        End If

        With oMiniPrinter
            .OpenPrt()

            ' These summary lines are shared by the print and preview branches; only the ending
            ' differs.
            .PrintLine_Center("일마감 합계(매출/수금)", clsMiniPrinter.FontSize.NormalSize)
            .PrintLine_Center("과    세", clsMiniPrinter.FontSize.NormalSize)
            .PrintLine_Center("영업일자:" & config.x가상시계.ToString & " 마감", clsMiniPrinter.FontSize.NormalSize)
            .PrintLine()
            .PrintLine(SetInfo.SawonTitleName & "  " + SetInfo.PosName, 40, clsMiniPrinter.ePrintAlign.align_right) ' 판매원 ~
            .PrintHLine()

            ' Each row's label width plus value width makes 40, matching the 40 given to the staff
            ' line: 12+28, 14+26, 22+18 and 25+15.
            .Print("총판매금액", 12)
            .PrintLine(NumStr(CL_Magam.총판매금액) & " ", 28, clsMiniPrinter.ePrintAlign.align_right)

            .Print("순판매액", 14)
            .PrintLine(NumStr(CL_Magam.순판매액) & " ", 26, clsMiniPrinter.ePrintAlign.align_right)

            .Print("반품금액", 14)
            .PrintLine(NumStr(CL_Magam.반품금액) & " ", 26, clsMiniPrinter.ePrintAlign.align_right)

            .Print("매출할인금액", 14)
            .PrintLine(NumStr(CL_Magam.매출할인금액) & " ", 26, clsMiniPrinter.ePrintAlign.align_right)
            .PrintLine()

            .Print("판매수량", 12)
            .PrintLine(NumStr(CL_Magam.TotPanmeEA), 28, clsMiniPrinter.ePrintAlign.align_right)

            .Print("판매건수", 14)
            .PrintLine(NumStr(CL_Magam.PanmeEA), 26, clsMiniPrinter.ePrintAlign.align_right)

            .Print("반품건수", 14)
            .PrintLine(NumStr(CL_Magam.BanpumEA), 26, clsMiniPrinter.ePrintAlign.align_right)
            .PrintLine()

            .Print("매출/수금액", 12)
            .PrintLine(NumStr(CL_Magam.GumTotSugum) & " ", 28, clsMiniPrinter.ePrintAlign.align_right)

            .Print("(현금수금)", 14)
            .PrintLine(NumStr(CL_Magam.GumCashGum) & " ", 26, clsMiniPrinter.ePrintAlign.align_right)

            .Print("(카드수금)", 14)
            .PrintLine(NumStr(CL_Magam.GumCardGum) & " ", 26, clsMiniPrinter.ePrintAlign.align_right)

            .Print("(통장입금)", 14)
            .PrintLine(NumStr(CL_Magam.GumBankGum) & " ", 26, clsMiniPrinter.ePrintAlign.align_right)
            .PrintLine()

            .Print("Shift 사용리포트", 22)
            .PrintLine(NumStr(CL_Magam.NoOfSheet) & " ", 18, clsMiniPrinter.ePrintAlign.align_right)

            .Print("카드사용", 25)
            .PrintLine(NumStr(CL_Magam.NoOfCashCount) & " ", 15, clsMiniPrinter.ePrintAlign.align_right)

            .Print("현금사용", 25)
            .PrintLine(NumStr(CL_Magam.NoOfCardSheet) & " ", 15, clsMiniPrinter.ePrintAlign.align_right)

            .Print("통장입금", 25)
            .PrintLine(NumStr(CL_Magam.NoOfBankCount) & " ", 15, clsMiniPrinter.ePrintAlign.align_right)
            .PrintHLine()

            ' The cash section is only printed; the preview never contains it.
            If printMode = True Then
                .Print("현금시재", 12)
                .PrintLine(NumStr(oCashCalc.GumTotal) & " ", 28, clsMiniPrinter.ePrintAlign.align_right)
                .PrintLine()
                ' Label 15, count 6 and amount 19 again make 40. The count is the box text as
                ' typed, while the amount comes from oCashCalc, so a box left on non-numeric text
                ' prints that text next to the last accepted amount.
                .Print("10만원권", 15)
                .Print(tb100000.Text, 6, clsMiniPrinter.ePrintAlign.align_right)
                .PrintLine(NumStr(oCashCalc.Gum100000) & " ", 19, clsMiniPrinter.ePrintAlign.align_right)

                .Print("5만원권", 15)
                .Print(tb50000.Text, 6, clsMiniPrinter.ePrintAlign.align_right)
                .PrintLine(NumStr(oCashCalc.Gum50000) & " ", 19, clsMiniPrinter.ePrintAlign.align_right)

                .Print("1만원권", 15)
                .Print(tb10000.Text, 6, clsMiniPrinter.ePrintAlign.align_right)
                .PrintLine(NumStr(oCashCalc.Gum10000) & " ", 19, clsMiniPrinter.ePrintAlign.align_right)

                .Print("5천원권", 15)
                .Print(tb5000.Text, 6, clsMiniPrinter.ePrintAlign.align_right)
                .PrintLine(NumStr(oCashCalc.Gum5000) & " ", 19, clsMiniPrinter.ePrintAlign.align_right)

                .Print("1천원권", 15)
                .Print(tb1000.Text, 6, clsMiniPrinter.ePrintAlign.align_right)
                .PrintLine(NumStr(oCashCalc.Gum1000) & " ", 19, clsMiniPrinter.ePrintAlign.align_right)

                .Print("5백원권", 15)
                .Print(tb500.Text, 6, clsMiniPrinter.ePrintAlign.align_right)
                .PrintLine(NumStr(oCashCalc.Gum500) & " ", 19, clsMiniPrinter.ePrintAlign.align_right)

                .Print("1백원권", 15)
                .Print(tb100.Text, 6, clsMiniPrinter.ePrintAlign.align_right)
                .PrintLine(NumStr(oCashCalc.Gum100) & " ", 19, clsMiniPrinter.ePrintAlign.align_right)

                .Print("50원권", 15)
                .Print(tb50.Text, 6, clsMiniPrinter.ePrintAlign.align_right)
                .PrintLine(NumStr(oCashCalc.Gum50) & " ", 19, clsMiniPrinter.ePrintAlign.align_right)


                .Print("10원권", 15)
                .Print(tb10.Text, 6, clsMiniPrinter.ePrintAlign.align_right)
                .PrintLine(NumStr(oCashCalc.Gum10) & " ", 19, clsMiniPrinter.ePrintAlign.align_right)

                .PrintHLine()
                ' Five blank lines are fed before the cut.
                .LineFeeds(5)
                .CutPaper()
                .PrtClose()
            Else
                ' The file is closed before ReadFile and disposed after it. ReadFile's result
                ' replaces the whole preview.
                .FileClose()
                tbMagamList.Text = .ReadFile()
                .FileDispose()
            End If
        End With

    End Sub


    ''' <summary>
    ''' One handler serves all denomination boxes and picks the denomination by control Name. A
    ''' renamed box needs its Case renamed too, or its changes are ignored.
    ''' </summary>
    Private Sub tb10000_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb10000.TextChanged, _
    tb100000.TextChanged, _
    tb50000.TextChanged, _
    tb5000.TextChanged, _
    tb5000.TextChanged, _
    tb1000.TextChanged, _
    tb500.TextChanged, _
    tb100.TextChanged, _
    tb50.TextChanged, _
    tb10.TextChanged


        Dim oTextBox As TextBox

        ' Depends on every handled control being a TextBox.
        oTextBox = sender

        With oTextBox
            ' An emptied box is set back to "0" and selected, so the next keystroke replaces it.
            ' Setting Text raises TextChanged again, and that second run stores 0, so clearing a
            ' box zeroes its line and updates the total.
            If .Text.Length <= 0 Then
                .Text = "0"
                .SelectAll()
                Exit Sub
            End If

            ' A lone "." or any non-numeric text leaves the stored count, the line label and the
            ' total unchanged; for example, "12a" keeps the value last accepted for that box.
            If .Text = "." Then Exit Sub
            If IsNumeric(.Text) = False Then
                Exit Sub
            End If

            Select Case .Name
                Case "tb10"
                    ' The text goes straight into the count and the line value is read back right
                    ' after, so the label always matches what oCashCalc holds.
                    oCashCalc.Num10 = oTextBox.Text
                    lbl10.Text = NumStr(oCashCalc.Gum10)
                Case "tb50"
                    oCashCalc.Num50 = oTextBox.Text
                    lbl50.Text = NumStr(oCashCalc.Gum50)
                Case "tb100"
                    oCashCalc.Num100 = oTextBox.Text
                    lbl100.Text = NumStr(oCashCalc.Gum100)
                Case "tb500"
                    oCashCalc.Num500 = oTextBox.Text
                    lbl500.Text = NumStr(oCashCalc.Gum500)
                Case "tb1000"
                    oCashCalc.Num1000 = oTextBox.Text
                    lbl1000.Text = NumStr(oCashCalc.Gum1000)
                Case "tb5000"
                    oCashCalc.Num5000 = oTextBox.Text
                    lbl5000.Text = NumStr(oCashCalc.Gum5000)
                Case "tb10000"
                    oCashCalc.Num10000 = oTextBox.Text
                    lbl10000.Text = NumStr(oCashCalc.Gum10000)
                Case "tb50000"
                    oCashCalc.Num50000 = oTextBox.Text
                    lbl50000.Text = NumStr(oCashCalc.Gum50000)
                Case "tb100000"
                    oCashCalc.Num100000 = oTextBox.Text
                    lbl100000.Text = NumStr(oCashCalc.Gum100000)
            End Select

            ' The total is refreshed after any accepted change, and lblNowCash mirrors the same
            ' string.
            lblCashGum.Text = NumStr(oCashCalc.GumTotal)
            lblNowCash.Text = lblCashGum.Text

        End With


    End Sub


    Private Function isNumString(ByVal pKey As Char, ByVal pTextBox As System.Windows.Forms.TextBox) As Boolean
        Dim GOOD As Boolean
        If (Convert.ToString(pKey) = "." And InStr(pTextBox.Text, ".")) Then
            Return True
        End If

        GOOD = Not (Convert.ToString(pKey) = ".") And Not (pKey = vbBack)
        Return GOOD AndAlso CBool(IIf(IsNumeric(pKey), True, False))
    End Function

    ''' <summary>
    ''' Focus lands on the first box with its text selected, then the summary preview is loaded.
    ''' This runs each time the form is shown.
    ''' </summary>
    Private Sub fmMagam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        tb100000.Focus()
        tb100000.SelectAll()

        MagamChangedOLD(False)
    End Sub

    Private Sub btClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The print button requires SetInfo.isSelectedMiniPrt; otherwise it only shows where to choose
    ''' a receipt printer.
    ''' </summary>
    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        If SetInfo.isSelectedMiniPrt Then
            MagamChangedOLD(True)
        Else
            MessageBox.Show("일마감을 출력하기 위해서는 먼저 영수증 프린터를 선택해 주세요." & vbCrLf & _
                            "[ 전산관리->환경설정->영수증프린터 ]에서 선택 할수 있습니다", "영수증프린터 미연결", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so these keys reach the form while a text box has focus, and a key sound
    ''' plays for every key. F2 prints without the isSelectedMiniPrt check that the button makes.
    ''' </summary>
    Private Sub fmMagam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        modSound.KeySound()
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.F2
                MagamChangedOLD(True)
        End Select
    End Sub

End Class
