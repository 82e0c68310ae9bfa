Imports System.Data.OleDb

Partial Public Class J_CustTeltaDex1906
    Inherits System.Windows.Forms.Form

    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Dim a3 As Integer
        Dim dixx As Object, rArr As Object
        ' Row and column are captured once, before any dialog opens. Every write in this call
        ' targets the row that had focus when the key was released, even after the active cell is
        ' moved below.
        dixx = fp.ActiveSheet.ActiveRowIndex : rArr = fp.ActiveSheet.ActiveColumnIndex
        Dim fgu As Integer, rGu As Integer, FGU2 As XBROW, Raa, MMgu As String
        Dim fgcode As Integer, QE7 As Integer, dans As String, gu() As String, CN As OleDbConnection

        Dim hap As Decimal, PIKCKR As String, s5 As Integer, Fpkeycol As Object
        Dim GURCOLOR As Color

        Try

            ' The status label is rebuilt on every key release: a prefix chosen by the cell's lock
            ' state, then a suffix chosen by edit mode, each followed by the cell text.
            If fpS.Cells(dixx, rArr).Locked = True Then
                Label1.Text = StringPool.Get(2260376) + fpS.Cells(dixx, rArr).Text
            Else
                Label1.Text = StringPool.Get(2260426) + fpS.Cells(dixx, rArr).Text
            End If
            If fp.EditMode = True Then Label1.Text &= StringPool.Get(2260478) & fpS.Cells(dixx, rArr).Text Else Label1.Text &= StringPool.Get(2260520) & fpS.Cells(dixx, rArr).Text

            mssmvmj()

            ' Edit mode is switched off before the key is dispatched. Only the Case Else branch
            ' turns it back on, so after Enter the cell stays out of edit mode.
            fp.EditMode = False : fp.EditModeReplace = False

            Select Case e.KeyCode

                Case Keys.Return
                    edtch2 = True

                    ' A locked cell ignores Enter completely: no dialog opens, and aapj is not
                    ' reset.
                    If fpS.Cells(dixx, rArr).Locked = True Then Exit Sub
                    Fpkeycol = rArr

                    ' Select Case takes the first matching Case in order. If aapd.pos returns the
                    ' same index as rG1, rG2, rC1 or rC2, the earlier Case wins.
                    Select Case Fpkeycol
                        Case rG1, rG2
                            ' The configuration code is forced to 1 only when the dialog comes
                            ' from rG1. The saved value is restored on both the cancel path and
                            ' the OK path, so the forced value does not carry into later calls.
                            fgu = config.cfgFGURCODE
                            Try
                                If rArr = rG1 Then
                                    a3 = rG1
                                    config.cfgFGURCODE = 1
                                Else
                                    a3 = rG2
                                End If
                                '입력모드 진입
                                dans = ""
                                ' The fourth dialog argument is set only when a column named by
                                ' StringPool holds one particular value in this row; otherwise it
                                ' stays empty.
                                If fpS.Cells(dixx, aapd.pos(StringPool.Get(2260564), True, True)).Text = StringPool.Get(2260576) Then dans = StringPool.Get(2260588) Else dans = ""
                                FGU2 = New XBROW("입력모드", False, fpS.Cells(dixx, a3).Text, dans)
                                If FGU2.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                            Finally
                                config.cfgFGURCODE = fgu
                            End Try

                            ' Only the first row of retArr is read. A first value that drVAL turns
                            ' into zero or less ends the handler before any cell is written.
                            gu = {FGU2.retArr(0, 0), FGU2.retArr(0, 1), FGU2.retArr(0, 2)} : If util.drVAL(gu(0), True) <= 0 Then Exit Sub

                            fpS.Cells(dixx, rG1).Text = gu(0).ToString
                            fpS.Cells(dixx, rG2).Text = gu(1).ToString
                            ' When aaou(0) is 1, aarn(0) tracks the chosen code. aarm(0) and
                            ' aarm(1) are overwritten only when the code differs, so picking the
                            ' same code twice leaves aarm unchanged.
                            If Convert.ToInt32(aaou(0)) = 1 Then
                                aarn(0) = gu(0).ToString
                                If aarm(0) <> aarn(0) Then aarm(0) = gu(0).ToString : aarm(1) = gu(1).ToString
                            End If

                            ' rG1 now holds the dialog's first value, and CInt needs it to be
                            ' integer text.
                            QE7 = CInt(fpS.Cells(dixx, rG1).Text)

                            Try
                                CN = New OleDbConnection(config.ConnStr) : CN.Open()
                                ' The GPROP value read for this code becomes rGu, the category
                                ' number that later indexes config.GURARR.
                                rGu = DBUtil.GuraeReadFast(CN, "SELECT GPROP FROM GURAE WHERE GBASECODE=", QE7, False, False).ToString
                                ' When 수량 holds "+", a positive 덤처리 replaces the read category
                                ' with 16; otherwise a positive 확정 replaces it with 126. 덤처리 is
                                ' tested first, so when both are positive the result is 16.
                                If fpS.Cells(dixx, aapd.pos("수량", True, True)).Text = "+" Then
                                    If util.drVAL(fpS.Cells(dixx, aapd.pos("덤처리", True, True)).Text, True) > 0 Then
                                        rGu = 16
                                    ElseIf util.drVAL(fpS.Cells(dixx, aapd.pos("확정", True, True)).Text, True) > 0 Then
                                        rGu = 126
                                    End If
                                    ' Categories 33 and 139 are refused here. The code and name
                                    ' cells are cleared, so the row keeps no customer.
                                    If rGu = 33 Or rGu = 139 Then
                                        MsgBox("출고처로 매출등록 됩니다.", vbInformation, StringPool.Get(2260706)) : fpS.Cells(dixx, rG1).Text = "" : fpS.Cells(dixx, rG2).Text = "" : Exit Sub
                                    End If
                                    ' After the name and number are written and 구분명 is locked,
                                    ' SAABgh gets the code and the row. Exit Try skips the 구분
                                    ' checks below but still reaches the mssmvmj call after the
                                    ' Try.
                                    fpS.Cells(dixx, aapd.pos("구분명", True, True)).Text = config.GURARR(rGu) : fpS.Cells(dixx, aapd.pos("구분", True, True)).Text = rGu : fpS.Cells(dixx, aapd.pos("구분명", True, True)).Locked = True
                                    SAABgh(QE7, dixx) : fpS.SetActiveCell(dixx, rC1) : fpS.AddSelection(dixx, rC1, 1, 1) : Exit Try
                                End If
                                ' Exit Sub here also skips the trailing mssmvmj call, unlike the
                                ' Exit Try paths.
                                If fpS.Cells(dixx, aapd.pos("구분", True, True)).Text = "+" Then fpS.SetActiveCell(dixx, rC1) : fpS.AddSelection(dixx, rC1, 1, 1) : Exit Sub

                                If fpS.Cells(dixx, aapd.pos("구분", True, True)).Text = "-" Then
                                    ' Under "-", only categories 11 to 14 are accepted. For
                                    ' example, rGu 12 writes GURARR(12) and 12 into the row, while
                                    ' rGu 16 clears the code and name.
                                    If Not rGu = 11 And Not rGu = 12 And Not rGu = 13 And Not rGu = 14 Then
                                        MsgBox("수주업무가 존재하지 않는 출고처입니다") : fpS.Cells(dixx, rG1).Text = "" : fpS.Cells(dixx, rG2).Text = "" : Exit Sub
                                    Else
                                        fpS.Cells(dixx, aapd.pos("구분명", True, True)).Text = config.GURARR(rGu) : fpS.Cells(dixx, aapd.pos("구분", True, True)).Text = rGu
                                        ' aaro is set only when 단가 is unlocked. The 입력 case reads
                                        ' this flag on the next Enter and clears it.
                                        If fpS.Cells(dixx, aapd.pos("단가", True, True)).Locked = False Then fpS.SetActiveCell(dixx, aapd.pos("단가", True, True)) : fpS.AddSelection(dixx, aapd.pos("단가", True, True), 1, 1) : aaro = True : Exit Try
                                        If fpS.Cells(dixx, aapd.pos("단가", True, True)).Locked = False Then fpS.SetActiveCell(dixx, aapd.pos("단가", True, True)) : fpS.AddSelection(dixx, aapd.pos("단가", True, True), 1, 1) Else fpS.SetActiveCell(dixx, aapd.pos("수량", True, True)) : fpS.AddSelection(dixx, aapd.pos("수량", True, True), 1, 1)
                                        Exit Try
                                    End If
                                End If

                                ' This is reached only when 구분 is neither "+" nor "-". The
                                ' category is written only when rG1 is non-empty and rGu lies
                                ' outside 1 to 9, but the cursor always moves to 수당조정.
                                If fpS.Cells(dixx, aapd.pos("수당조정", True, True)).Text = "포인트" Then
                                    If fpS.Cells(dixx, rG1).Text = "" Then
                                    ElseIf rGu > 0 And rGu < 10 Then
                                    Else
                                        fpS.Cells(dixx, aapd.pos("구분명", True, True)).Text = config.GURARR(rGu) : fpS.Cells(dixx, aapd.pos("구분", True, True)).Text = rGu
                                    End If
                                    fpS.SetActiveCell(dixx, aapd.pos("수당조정", True, True)) : fpS.AddSelection(dixx, aapd.pos("수당조정", True, True), 1, 1)
                                End If

                            Catch ex As Exception
                                ' Failures in the connection, the query or the cell lookups are
                                ' shown in red in lb안내. The row keeps whatever was already
                                ' written.
                                lb안내.Text = StringPool.Get(2261006) & ex.Message : lb안내.ForeColor = Color.Red
                            Finally
                                If CN IsNot Nothing Then CN.Dispose()
                            End Try

                            mssmvmj()

                        Case rC1, rC2
                            Dim ITC2() As String
                            fgcode = config.cfgFITEMCODE
                            ' This uses the same save-and-force pattern on cfgFITEMCODE. It is
                            ' restored as soon as ITEMEDIT returns, before its result is checked.
                            Try
                                If rArr = rC1 Then a3 = rC1 : config.cfgFITEMCODE = 1 Else a3 = rC2

                                '입력모드 진입
                                XBCTCHLT = False
                                Raa = fpS.Cells(dixx, a3).Text
                                MMgu = ""
                                ITC2 = MAINUT3.ITEMEDIT(0, Raa, MMgu, False, XBCTCHLT, False, False, 0, "")
                            Finally
                                config.cfgFITEMCODE = fgcode
                            End Try
                            ' ItemArr is filled from the result on every return, including when
                            ' the check below leaves the grid untouched.
                            ItemArr(0) = ITC2(0).ToString : ItemArr(1) = ITC2(1).ToString : ItemArr(2) = ITC2(2).ToString
                            If ITC2(0).ToString <> StringPool.Get(2261050) Then
                                fpS.Cells(dixx, rC1).Text = ITC2(0).ToString : fpS.Cells(dixx, rC2).Text = ITC2(1).ToString
                                If Convert.ToInt32(aaou(1)) = 1 Then
                                    aarn(2) = ITC2(0).ToString
                                    If aarm(2) <> aarn(2) Then aarm(2) = ITC2(0).ToString : aarm(3) = ITC2(1).ToString
                                End If

                                ' With a positive item code and a positive price, the price cell
                                ' is coloured and locked. With code 0 and a positive price, it is
                                ' recoloured and unlocked. A price of zero or less leaves the
                                ' cell's lock and colour as they were.
                                If CDbl(fpS.Cells(dixx, rC1).Text) > 0 And util.drVAL(fpS.Cells(dixx, aapd.pos("단가", True, True)).Text, True) > 0 Then
                                    fpS.Cells(dixx, aapd.pos("단가", True, True)).BackColor = color_Aqua : fpS.Cells(dixx, aapd.pos("단가", True, True)).Locked = True

                                ElseIf CDbl(fpS.Cells(dixx, rC1).Text) = 0 And util.drVAL(fpS.Cells(dixx, aapd.pos("단가", True, True)).Text, True) > 0 Then
                                    fpS.Cells(dixx, aapd.pos("단가", True, True)).BackColor = GURCOLOR : fpS.Cells(dixx, aapd.pos("단가", True, True)).Locked = False
                                End If

                                ' The cursor goes to the first unlocked cell of 세액, 수량 and 수당조정,
                                ' in that order. If all three are locked, it goes to 확정.
                                If fpS.Cells(dixx, aapd.pos("세액", True, True)).Locked = True Then
                                    If fpS.Cells(dixx, aapd.pos("수량", True, True)).Locked = True Then

                                        If fpS.Cells(dixx, aapd.pos("수당조정", True, True)).Locked = True Then
                                            fpS.SetActiveCell(dixx, aapd.pos("확정", True, True)) : fpS.AddSelection(dixx, aapd.pos("확정", True, True), 1, 1)
                                        Else
                                            fpS.SetActiveCell(dixx, aapd.pos("수당조정", True, True)) : fpS.AddSelection(dixx, aapd.pos("수당조정", True, True), 1, 1)
                                        End If

                                    Else
                                        fpS.SetActiveCell(dixx, aapd.pos("수량", True, True)) : fpS.AddSelection(dixx, aapd.pos("수량", True, True), 1, 1)
                                    End If

                                Else
                                    fpS.SetActiveCell(dixx, aapd.pos("세액", True, True)) : fpS.AddSelection(dixx, aapd.pos("세액", True, True), 1, 1)
                                End If
                                mssmvmj()
                            End If

                        Case aapd.pos("구분명", True, True)
                            ' The menu opens only when rG1 is empty and 구분명 is not 반품.
                            If (fpS.Cells(dixx, rG1).Text = "" Or fpS.Cells(dixx, aapd.pos("구분명", True, True)).Text = "반품") And Not fpS.Cells(dixx, aapd.pos("구분명", True, True)).Text = "반품" Then
                                Dim Gubun As Integer
                                ' s5 is a local that starts at 0 on each call, so GURMENU always
                                ' receives 0 here. A result of 10 or 0 ends the handler with a
                                ' message; any other result is written to both category cells.
                                Gubun = ILUTIL.GURMENU(s5)
                                If Gubun = 10 Then
                                    MsgBox("매입업무가 존재하지 않는 출고처입니다", MsgBoxStyle.Information, StringPool.Get(2261324)) : Exit Sub
                                ElseIf Gubun = 0 Then
                                    MsgBox("수당업무가 존재하지 않는 출고처입니다", MsgBoxStyle.Information, "수당조정금액 입력 화면으로 진행합니다") : Exit Sub
                                Else : s5 = Gubun
                                End If
                                fpS.Cells(dixx, aapd.pos("구분명", True, True)).Text = config.GURARR(Gubun)
                                fpS.Cells(dixx, aapd.pos("구분", True, True)).Text = Gubun
                            ElseIf fpS.Cells(dixx, aapd.pos("확정", True, True)).Text = "포인트" Then
                                ' PIKCKR takes 적요 only when a column named by StringPool is
                                ' non-empty. BISEL starts from hap, which is 0 on each call. Its
                                ' result goes into 세액 formatted by BISTR and into 사면 unformatted.
                                If fpS.Cells(dixx, aapd.pos(StringPool.Get(2261436), True, True)).Text <> "" Then PIKCKR = fpS.Cells(dixx, aapd.pos("적요", True, True)).Text
                                hap = ILUTIL.BISEL(hap, PIKCKR) : fpS.Cells(dixx, aapd.pos("세액", True, True)).Text = MainUt.BISTR(hap, 5, 0, "").Trim : fpS.Cells(dixx, aapd.pos("사면", True, True)).Text = hap
                            End If

                            ' The cursor moves to 입력 if it is unlocked, otherwise to 박스수. This
                            ' happens whichever of the branches above ran, including when neither
                            ' ran.
                            If fpS.Cells(dixx, aapd.pos("입력", True, True)).Locked = False Then
                                fpS.SetActiveCell(dixx, aapd.pos("입력", True, True)) : fpS.AddSelection(dixx, aapd.pos("입력", True, True), 1, 1)
                            Else : fpS.SetActiveCell(dixx, aapd.pos("박스수", True, True)) : fpS.AddSelection(dixx, aapd.pos("박스수", True, True), 1, 1)
                            End If : mssmvmj()

                        Case aapd.pos("수당조정", True, True)

                            If fpS.Cells(dixx, aapd.pos("수당조정", True, True)).Locked = True Then Exit Sub
                            ' aanz is stamped after the lock check but before the dialog, so a
                            ' cancelled dialog still updates it.
                            aanz = Now

                            FGU2 = New XBROW("수당조정금액", False, fpS.Cells(dixx, aapd.pos("수당조정", True, True)).Text, "") : If FGU2.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                            gu = {FGU2.retArr(0, 0), FGU2.retArr(0, 1), FGU2.retArr(0, 2)} : If util.drVAL(gu(0), True) <= 0 Then Exit Sub
                            ' The dialog's second value goes to 세액 and its first value to 사면, the
                            ' same pair of cells the 포인트 branch fills.
                            fpS.Cells(dixx, aapd.pos("세액", True, True)).Text = gu(1).ToString : fpS.Cells(dixx, aapd.pos("사면", True, True)).Text = gu(0).ToString

                            ' When aaou(2) is 1, this follows the same tracking pattern, writing
                            ' aarn(4), aarm(4) and aarm(5).
                            If Convert.ToInt32(aaou(2)) = 1 Then
                                aarn(4) = gu(0).ToString
                                If aarm(4) <> aarn(4) Then aarm(4) = gu(0).ToString : aarm(5) = gu(1).ToString
                            End If

                            ' After an accepted amount, the cursor always moves to 복사.
                            fpS.SetActiveCell(dixx, aapd.pos("복사", True, True)) : fpS.AddSelection(dixx, aapd.pos("복사", True, True), 1, 1)
                            mssmvmj()

                        Case aapd.pos("입력", True, True)
                            ' When aaro was set by the customer lookup, this Enter does nothing
                            ' except clear it. Otherwise the cursor is placed back on 입력.
                            If Not aaro Then
                                If Not fpS.Cells(dixx, aapd.pos("입력", True, True)).Locked = True Then
                                    fpS.SetActiveCell(dixx, aapd.pos("입력", True, True)) : fpS.AddSelection(dixx, aapd.pos("입력", True, True), 1, 1)
                                Else
                                    fpS.SetActiveCell(dixx, aapd.pos("입력", True, True)) : fpS.AddSelection(dixx, aapd.pos("입력", True, True), 1, 1)
                                End If
                            End If
                            aaro = False
                            mssmvmj()

                        Case aapd.pos("단가", True, True)
                            ' No dialog opens for the price cell. When aaou(4) is 1, the typed
                            ' price is copied into aarn(8) and aarm(8), and the cursor does not
                            ' move.
                            If Convert.ToInt32(aaou(4)) = 1 Then
                                aarn(8) = fpS.Cells(dixx, aapd.pos("단가", True, True)).Text
                                If aarm(8) <> aarn(8) Then aarm(8) = aarn(8)
                            End If

                    End Select

                    ' Only Enter paths that end without Exit Sub get here, so every early exit
                    ' above leaves aapj unchanged.
                    aapj = 0
                ' Any other key restores edit mode and replace mode, so typed characters go into
                ' the cell.
                Case Else : fp.EditMode = True : fp.EditModeReplace = True

            End Select

        Catch ex As Exception
            lb안내.Text = StringPool.Get(2261006) & ex.Message : lb안내.ForeColor = Color.Red
        End Try

    End Sub

End Class
