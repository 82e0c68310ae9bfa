Imports System.Data.OleDb

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created from the posting connection just before posting starts. It is passed to every
    ''' J_config.J_F신규번호 and zvw call, so all of them share one command object.
    ''' </summary>
    Dim zpt As OleDbCommand
    ''' <summary>
    ''' ztb, ztc and ztd are reset at the start of every run and set again for each voucher just
    ''' before zvw is called for its rows.
    ''' </summary>
    Dim ztb As Boolean
    Dim ztc As Boolean
    Dim ztd As Boolean
    ''' <summary>
    ''' After validation this holds the SUBS(적요, 3, 8) text of the last selected row.
    ''' </summary>
    Dim zte As String
    ''' <summary>
    ''' Running total of 매출금액 over the selected rows. It is reset to 0 on every click.
    ''' </summary>
    Dim ztf As Integer
    Dim ztg As Integer
    ''' <summary>
    ''' Counts the selected rows that pass validation, then is reduced by one before posting.
    ''' </summary>
    Dim zth As Integer
    ''' <summary>
    ''' Position of the current row inside its voucher. It is reset to 0 for each group and raised
    ''' before each zvw call.
    ''' </summary>
    Dim zti As Integer
    ''' <summary>
    ''' True only while a group with more than one row is being posted.
    ''' </summary>
    Dim ztj As Boolean
    Dim ztk As Integer
    ''' <summary>
    ''' Counts vouchers: it is raised once for each single-row voucher and once on the last row of
    ''' each multi-row group.
    ''' </summary>
    Dim ztl As Integer
    ''' <summary>
    ''' Number of vouchers expected. It starts as the count of selected rows; in grouped mode it
    ''' becomes the number of groups.
    ''' </summary>
    Dim ztm As Integer

    ''' <summary>
    ''' Validation runs over every selected row before any database connection is opened for
    ''' posting. Any failed check ends the sub, so either no voucher is written or every selected
    ''' row is posted.
    ''' </summary>
    Private Sub zvv(ByVal a As Object, ByVal b As System.EventArgs) Handles btn매출일괄.Click
        Dim zc As New ArrayList

        Dim zBoo, zVal, zVal2 As Boolean
        Dim zStr2, zchk, zMay, zMjj, zMbb, zGb, mint, mjubun As String
        Dim i, zCnt, zCon As Integer
        ztb = False
        ztc = False
        ztd = False
        ztf = 0
        ztg = 0
        zth = 0
        zte = ""
        zti = 0
        ' Each parallel list starts with a placeholder at index 0, so the real groups begin at
        ' index 1. That is why the posting loop runs from 1 and ztm is Count - 1.
        Dim Item_LIst As New List(Of String)(New String() {""})
        Dim Item_Etc2 As New List(Of String)(New String() {""})
        Dim Item_Contact As New List(Of String)(New String() {""})
        Dim Item_Emp2 As New List(Of String)(New String() {""})
        Dim cnt_list As New List(Of Integer)(New Integer() {0})
        Dim cnt_i As New List(Of Integer)(New Integer() {0})
        Dim Item_Name As New List(Of String)(New String() {""})

        ' An empty grid does nothing, and no message is shown.
        If fpS.RowCount = 0 Then
            Exit Sub
        End If

        If chk다중선택.Checked = False Then
            추가()
            Exit Sub

        Else
            ztk = 0
            ztl = 0
            ztm = 0
            For i = 0 To fpS.RowCount - 1
                If fpS.Cells(i, zrt.pos("", True, True)).Value = True Then
                    zchk = SUBS(fpS.Cells(i, zrt.pos("적요", True, True)).Text, 3, 8)
                    If rb여신.Checked = True Then
                        ' ChkPass is called with a fixed code. When it returns False, any row with
                        ' an outstanding 미수금 blocks the whole run.
                        If ChkPass("20000612", 3, "") = False And drVAL(fpS.Cells(i, zrt.pos("미수금", True, True)).Text, True) > 0 Then
                            MsgBox("[외상매출금]이 존재합니다.")
                            Exit Sub
                        End If
                        ztf += drVAL(fpS.Cells(i, zrt.pos("매출금액", True, True)).Text, True)
                        If drVAL(fpS.Cells(i, zrt.pos("판매수량", True, True)).Text, True) = 0 Then
                            MsgBox("[미등록차량]이 존재합니다.")
                            Exit Sub
                        End If
                        ' Before each message, the failing cell is made active and selected and
                        ' zvu is called, so the user is taken to the empty cell.
                        If drVAL(fpS.Cells(i, zsk).Text, True) = 0 Then
                            fpS.SetActiveCell(i, zsk)
                            fpS.AddSelection(i, zsk, 1, 1)
                            zvu()
                            MsgBox("계정과목이 비어 있습니다.")
                            Exit Sub
                        End If
                        If fpS.Cells(i, zsl).Text = "" Then
                            fpS.SetActiveCell(i, zsl)
                            fpS.AddSelection(i, zsl, 1, 1)
                            zvu()
                            MsgBox("상대계정이 비어 있습니다.")
                            Exit Sub
                        End If
                    Else
                        If fpS.Cells(i, zrt.pos("구분", True, True)).Text = "현금" Then
                            If ChkPass("20000638", 4, "") = False And drVAL(fpS.Cells(i, zrt.pos("입금", True, True)).Text, True) > 0 Then
                                MsgBox("[현금판매]이 존재합니다.")
                                Exit Sub
                            End If
                        ElseIf fpS.Cells(i, zrt.pos("구분", True, True)).Text = "카드" Then
                            If ChkPass("20000648", 3, "") = False And drVAL(fpS.Cells(i, zrt.pos("카드", True, True)).Text, True) > 0 Then
                                MsgBox("[카드판매]이 존재합니다.")
                                Exit Sub
                            End If
                        End If
                        ztf += drVAL(fpS.Cells(i, zrt.pos("매출금액", True, True)).Text, True)
                        If drVAL(fpS.Cells(i, zrt.pos("판매수량", True, True)).Text, True) = 0 Then
                            MsgBox("[미등록차량]이 존재합니다.")
                            Exit Sub
                        End If
                    End If

                    ' A 채권수량 of exactly 1 blocks posting. A 매입금액 above 0 blocks it as well.
                    If drVAL(fpS.Cells(i, zrt.pos("채권수량", True, True)).Text, True) = 1 Then
                        MsgBox("[지입미지정]이 포함되어 있습니다.")
                        Exit Sub
                    End If

                    If drVAL(fpS.Cells(i, zrt.pos("매입금액", True, True)).Text, True) > 0 Then
                        MsgBox("[매입금액이]이 포함되어 있습니다.")
                        Exit Sub
                    End If
                    ' Only 신차판매 and 중고판매 rows must have a nonzero 거래처코드 and a 거래처명.
                    If fpS.Cells(i, zrt.pos("적요", True, True)).Text = "신차판매" Or fpS.Cells(i, zrt.pos("적요", True, True)).Text = "중고판매" Then
                        If drVAL(fpS.Cells(i, zsg).Text, True) = 0 Then
                            fpS.SetActiveCell(i, zsg)
                            fpS.AddSelection(i, zsg, 1, 1)
                            zvu()
                            MsgBox("거래처코드가 비어 있습니다.")
                            Exit Sub
                        End If
                        If fpS.Cells(i, zsh).Text = "" Then
                            fpS.SetActiveCell(i, zsh)
                            fpS.AddSelection(i, zsh, 1, 1)
                            zvu()
                            MsgBox("거래처명이 비어 있습니다.")
                            Exit Sub
                        End If
                        If rb카드사.Checked = True Then
                            Dim cnInfo As New OleDbConnection(ConnStr)
                            cnInfo.Open()
                            zGb = DBUtil.GuraeReadFast(cnInfo, "SELECT Etc2 FROM guBun WHERE gucode=", CInt(drVAL(fpS.Cells(i, zsg).Text, True)), False, False).ToString
                            cnInfo.Close()
                            ' Both names are normalised before comparing: "법인." is stripped from
                            ' the stored Etc2 and "(주)" from the row's 약칭. For example, "법인.ABC"
                            ' and "(주)ABC" both become "ABC", so no prompt appears. Once the user
                            ' answers Yes, zVal stays True and no later row asks again.
                            If zGb.Replace("법인.", "") <> fpS.Cells(i, zrt.pos("약칭", True, True)).Text.Replace("(주)", "") And zVal = False Then
                                If MsgBox("거래처약칭이 사람약칭과 다릅니다.[예]클릭시 진행",
                              MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then Exit Sub
                                zVal = True
                            End If
                        End If
                    End If
                    ' Hi-Past rows get the same name check even when 적요 is not a sale. zVal keeps
                    ' a row from being asked twice when both checks apply.
                    If rb카드사.Checked And fpS.Cells(i, zrt.pos("거래내용", True, True)).Text = "Hi-Past" Then
                        Dim cnInfo As New OleDbConnection(ConnStr)
                        cnInfo.Open()
                        zGb = DBUtil.GuraeReadFast(cnInfo, "SELECT Etc2 FROM guBun WHERE gucode=", CInt(drVAL(fpS.Cells(i, zsg).Text, True)), False, False).ToString
                        cnInfo.Close()
                        If zGb.Replace("법인.", "") <> fpS.Cells(i, zrt.pos("약칭", True, True)).Text.Replace("(주)", "") And zVal = False Then
                            If MsgBox("거래처약칭이 사람약칭과 다릅니다.[예]클릭시 진행",
                          MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then Exit Sub
                            zVal = True
                        End If
                    End If
                    If drVAL(fpS.Cells(i, zrt.pos("판매단가", True, True)).Text, True) = 0 Then
                        fpS.SetActiveCell(i, zrt.pos("판매단가", True, True))
                        fpS.AddSelection(i, zrt.pos("판매단가", True, True), 1, 1)
                        zvu()
                        MsgBox("매출단가이 비어 있습니다.")
                        Exit Sub
                    End If
                    ' zBoo is set only when a selected row has passed every check, so it stays
                    ' False when nothing is selected.
                    zBoo = True
                    ztm = ztm + 1
                    zth = zth + 1
                    zte = zchk
                End If
            Next
        End If


        If chk한전표.Checked Then
            For i = 0 To fpS.RowCount - 1
                If fpS.Cells(i, zrt.pos("", True, True)).Value = True Then
                    zVal2 = True
                    mint = "20080309"
                    Try
                        ' A row joins an existing group only if it is a 신차판매 or 중고판매 row with a
                        ' nonzero code, and its 거래처명 and 약칭 both match that group. Every other row
                        ' starts a new group. For example, two matching sales and one unrelated
                        ' row give cnt_list [0, 2, 1] and ztm = 2.
                        If drVAL(fpS.Cells(i, zsg).Text, True) <> 0 And (fpS.Cells(i, zrt.pos("적요", True, True)).Text = "신차판매" Or fpS.Cells(i, zrt.pos("적요", True, True)).Text = "중고판매") Then
                            For ii As Integer = 0 To Item_LIst.Count - 1
                                zMjj = fpS.Cells(i, zsh).Text
                                zMbb = fpS.Cells(i, zrt.pos("약칭", True, True)).Text
                                zMay = mint
                                If Item_LIst(ii) = fpS.Cells(i, zsh).Text And Item_Contact(ii) = fpS.Cells(i, zrt.pos("약칭", True, True)).Text Then
                                    cnt_list(ii) += 1
                                    zVal2 = False
                                    Exit For
                                End If
                            Next
                        End If
                        If zVal2 Then
                            Item_LIst.Add(fpS.Cells(i, zsh).Text)
                            Item_Etc2.Add(fpS.Cells(i, zrt.pos("거래처나이스", True, True)).Text)
                            Item_Contact.Add(fpS.Cells(i, zrt.pos("약칭", True, True)).Text)
                            Item_Name.Add(fpS.Cells(i, zrt.pos("거래내용", True, True)).Text)
                            If rb여신.Checked Then
                                Item_Emp2.Add("외상매출")
                            Else
                                Item_Emp2.Add("판매대금")
                            End If

                            cnt_list.Add(1) : cnt_i.Add(0)
                        End If

                    Catch ex As Exception
                        ' Any exception while building the groups ends the run silently. This
                        ' happens before the posting connection is opened.
                        Exit Sub
                    End Try
                End If
            Next
        End If
        If chk한전표.Checked And Item_LIst.Count > 1 Then
            ztm = Item_LIst.Count - 1
        End If
        If zBoo = False Then
            MsgBox("매출자료가 없습니다.")
            Exit Sub
        End If
        Dim cn As New OleDbConnection(ConnStr)
        cn.Open()
        zpt = cn.CreateCommand
        Try
        ztk = 1
        ' One connection and command are used for every voucher in this run and closed when
        ' posting ends.
        zth = zth - 1

        If chk한전표.Checked Then
            ztl = 0
            For zMan1 As Integer = 1 To Item_LIst.Count - 1
                zMjj = Item_LIst(zMan1)
                zStr2 = Item_Etc2(zMan1)
                zMay = Item_Contact(zMan1)
                zMbb = Item_Emp2(zMan1)
                mjubun = Item_Name(zMan1)
                zti = 0
                ztb = False
                ztc = False
                ztd = False
                ztj = False
                For i = 0 To fpS.RowCount - 1
                    ' Only selected rows whose 관리번호 is 0 are considered for posting in grouped
                    ' mode.
                    If fpS.Cells(i, zrt.pos("", True, True)).Value = True And drVAL(fpS.Cells(i, zrt.pos("관리번호", True, True)).Value, True) = 0 Then
                        zCnt = drVAL(fpS.Cells(i, zrt.pos("비고", True, True)).Value, True)
                        mint = "신규"
                        If zMjj = fpS.Cells(i, zsh).Text And Item_Etc2(zMan1) = fpS.Cells(i, zrt.pos("거래처나이스", True, True)).Text And Item_Contact(zMan1) = fpS.Cells(i, zrt.pos("약칭", True, True)).Text And (mjubun = fpS.Cells(i, zrt.pos("거래내용", True, True)).Text And cnt_list(zMan1) = 1 Or cnt_list(zMan1) > 1) Then
                            cnt_i(zMan1) += 1
                            If cnt_list(zMan1) > 1 Then
                                ztj = True
                                ' In a multi-row group, the first matching row requests a new
                                ' number with ")" replaced by "거래". Every later row in the group
                                ' passes that same zCon to zvw, so they all share one voucher
                                ' number.
                                If cnt_i(zMan1) = 1 Then '첫번째
                                    If drVAL(fpS.Cells(i, zsi).Text, True) > 0 Then
                                        ztb = True
                                    End If
                                    zchk = SUBS(fpS.Cells(i, zrt.pos("적요", True, True)).Text, 3, 8)
                                    zCon = J_config.J_F신규번호(cn, zchk.Replace(")", "거래"), zpt)
                                    ztc = True
                                ElseIf cnt_i(zMan1) = cnt_list(zMan1) Then
                                    If drVAL(fpS.Cells(i, zsi).Text, True) > 0 Then
                                        ztb = True
                                    End If
                                    ztd = True
                                    ztl = ztl + 1
                                End If
                                zti = zti + 1
                                zvw(i, zCon, cn, zpt)
                                If cnt_i(zMan1) = cnt_list(zMan1) Then Exit For
                            Else
                                ' A single-row group gets its own number, requested with ")"
                                ' replaced by "건수" rather than "거래". The search then stops at that
                                ' row.
                                If zMjj = fpS.Cells(i, zsh).Text And cnt_list(zMan1) = 1 Then
                                    ztb = True
                                    ztc = False
                                    zti = 0
                                    ztl = ztl + 1
                                    ztd = True
                                    zchk = SUBS(fpS.Cells(i, zrt.pos("적요", True, True)).Text, 3, 8)
                                    zCon = J_config.J_F신규번호(cn, zchk.Replace(")", "건수"), zpt)
                                    ztc = True
                                    zti = zti + 1
                                    zvw(i, zCon, cn, zpt)
                                    Exit For
                                End If
                            End If

                        End If

                    End If
                Next
            Next

        Else
            ztj = False
            ztk = 1
            ztl = 0
            zti = 0
            For i = 0 To fpS.RowCount - 1
                If fpS.Cells(i, zrt.pos("", True, True)).Value = True Then
                    ztl = ztl + 1
                    ztb = True
                    ztc = False
                    zti = 0
                    ztd = True
                    ' The ")" is already replaced here, so the second Replace on the next line
                    ' changes nothing. Each selected row gets its own new number and is posted by
                    ' itself.
                    zchk = Replace(SUBS(fpS.Cells(i, zrt.pos("적요", True, True)).Text, 3, 8), ")", "거래")
                    zCon = J_config.J_F신규번호(cn, zchk.Replace(")", "거래"), zpt)
                    ztc = True
                    zti = zti + 1
                    zvw(i, zCon, cn, zpt)
                End If
            Next
        End If

        Finally
            zpt.Dispose()
            cn.Close()
        End Try
        ' After posting, the header checkbox and every row checkbox are cleared so the same rows
        ' are not selected for the next run.
        fpS.ColumnHeader.Cells(1, 0).Value = False
        For i = 0 To fpS.RowCount - 1
            fpS.Cells(i, zrt.pos("", True, True)).Value = False
        Next
        ' zwv and zxe are called only after a run that reached posting. Every early exit above
        ' skips them.
        zwv()
        zxe()
    End Sub

End Class
