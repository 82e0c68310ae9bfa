Imports System.Data.OleDb
Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the newly chosen code for each lookup, using the same slot numbers as zqw; a zqw pair
    ''' is overwritten only when this value differs from zqw.
    ''' </summary>
    Dim zqx() As Object
    ''' <summary>
    ''' zta is set on every Enter, even on a locked cell; ztn, when True, blanks the item search
    ''' terms and is passed on to ITEMEDIT.
    ''' </summary>
    Dim zta, ztn As Boolean
    ''' <summary>
    ''' Keeps the first three values of the most recent item lookup, even when the returned code is
    ''' empty.
    ''' </summary>
    Dim zto() As Object

    ''' <summary>
    ''' Handles each key release on the grid: it reports the current cell in Label4, leaves edit
    ''' mode, and on Enter runs the lookup that belongs to the active column, writes the result into
    ''' the row and moves the cursor on. Any exception is caught by the outer Catch and shown in
    ''' lb안내, so a row may be left partly filled.
    ''' </summary>
    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Dim vR = fp.ActiveSheet.ActiveRowIndex, vC = fp.ActiveSheet.ActiveColumnIndex
        Try
            If fpS.Cells(vR, vC).Locked = True Then
                ' Both prefixes end up in the label, one after the other; a locked cell reading
                ' "A", when not editing, shows "잠금 : A대상셀: A".
                Label4.Text = "잠금 : " + fpS.Cells(vR, vC).Text
            Else
                Label4.Text = "입력 : " + fpS.Cells(vR, vC).Text
            End If
            If fp.EditMode = True Then
                Label4.Text &= "입력중: " + fpS.Cells(vR, vC).Text
            Else
                Label4.Text &= "대상셀: " + fpS.Cells(vR, vC).Text
            End If
            VGRID_EDITMODE()
            ' Edit mode and replace mode are switched off before any lookup, so a dialog never
            ' opens over a cell that is still being edited.
            fp.EditMode = False : fp.EditModeReplace = False
            Dim guraeGubun As Integer
            Select Case e.KeyCode
                Case Keys.Enter
                    zta = True
                    If fpS.Cells(vR, vC).Locked Then Exit Sub
                    ' The Case values are checked from top to bottom and the first match wins; the
                    ' columns for 창고, 유통기한 and 출고수량 are looked up by name when each key is
                    ' pressed.
                    Select Case vC
                        Case zsf
                            fpS.SetActiveCell(vR, zsg)
                            fpS.AddSelection(vR, zsg, 1, 1)
                            VGRID_EDITMODE()
                        Case zsg, zsh
                            Dim vbx() As String, dbcon As OleDb.OleDbConnection
                            Dim oldGur As Integer, colNo As Integer, ze As Exception
                            oldGur = cfgFGURCODE
                            ' In a single-line If, the colon-joined statements all belong to Then,
                            ' so cfgFGURCODE is set to 1 only when the code column is active; the
                            ' name column keeps the current setting.
                            If vC = zsg Then colNo = zsg : cfgFGURCODE = 1 Else colNo = zsh
                            Dim brw As New XBROW(11862, False, fpS.Cells(vR, colNo).Text, "")
                            ' The global setting is put back on both the cancel and the OK path,
                            ' so the override lasts only while the browse dialog is open.
                            If brw.ShowDialog() <> Windows.Forms.DialogResult.OK Then cfgFGURCODE = oldGur : Exit Sub
                            cfgFGURCODE = oldGur
                            vbx = New String(2) {}
                            vbx(0) = brw.retArr(0, 0) : vbx(1) = brw.retArr(0, 1) : vbx(2) = brw.retArr(0, 2)
                            ' A code that is not positive stops before any cell is written.
                            If drVAL(vbx(0), True) <= 0 Then Exit Sub '>>거입력시(0,엔터)
                            Dim guraeCode As Integer
                            fpS.Cells(vR, zsg).Text = vbx(0).ToString
                            fpS.Cells(vR, zsh).Text = vbx(1).ToString
                            If Convert.ToInt32(zrg(0)) = 1 Then
                                zqx(0) = vbx(0).ToString
                                If zqw(0) <> zqx(0) Then zqw(0) = vbx(0).ToString : zqw(1) = vbx(1).ToString
                            End If
                            ' The cell text is converted implicitly to Integer; this line is
                            ' outside the inner Try, so non-numeric text goes to the outer
                            ' handler.
                            guraeCode = fpS.Cells(vR, zsg).Text
                            Try
                                dbcon = New OleDb.OleDbConnection(ConnStr) : dbcon.Open()
                                guraeGubun = DBUtil.GuraeReadFast(dbcon, 13637, guraeCode, False, False).ToString
                                With fpS
                                    ' Purchase partners take a fixed type and ignore the database
                                    ' value: 16 when 거래처구분 reads "임료거래처", otherwise 126. For
                                    ' example, with 구분명 "매입거래처" and 구분 "임료거래처" the type is 16.
                                    If .Cells(vR, zrt.pos("거래처구분", True, True)).Text = "매입거래처" Or .Cells(vR, zrt.pos("거래처구분명", True, True)).Text = "매입거래처" Then
                                        If .Cells(vR, zrt.pos("거래처구분", True, True)).Text = "임료거래처" Then
                                            guraeGubun = 16
                                        Else
                                            guraeGubun = 126
                                        End If
                                        If guraeGubun = 33 Or guraeGubun = 139 Then
                                            ' The rejection clears both partner cells, so the row
                                            ' has to be looked up again.
                                            MsgBox("유통구조에 매입업체를 지정하지않았거나 거래처구분명을 확인하세요.", MsgBoxStyle.Information, "거래처에러")
                                            fpS.Cells(vR, zsg).Text = ""
                                            fpS.Cells(vR, zsh).Text = ""
                                            Exit Sub
                                        End If
                                        .Cells(vR, zrt.pos("거래처구분명", True, True)).Text = GURARR(guraeGubun)
                                        .Cells(vR, zrt.pos("거래처구분", True, True)).Text = guraeGubun
                                        ' After the type number is written, the type cell is
                                        ' locked so it cannot be edited directly.
                                        .Cells(vR, zrt.pos("거래처구분", True, True)).Locked = True
                                        Call 거래선출고금액구분읽기(guraeCode, vR)
                                        fpS.SetActiveCell(vR, zsi)
                                        fpS.AddSelection(vR, zsi, 1, 1)
                                    ' Own-purchase rows keep the type read from the database: 33
                                    ' and 139 are rejected, as are 11 to 14; 1 to 9 leave the type
                                    ' cells unchanged; any other value writes the type name and
                                    ' number without locking.
                                    ElseIf .Cells(vR, zrt.pos("거래처구분", True, True)).Text = "자사매입" Then
                                        If fpS.Cells(vR, zsg).Text = "" Then
                                        Else
                                            If guraeGubun = 33 Or guraeGubun = 139 Then
                                                MsgBox("유통구조에 매입업체를 지정하지않았거나 거래처구분명을 확인하세요.", MsgBoxStyle.Information, "거래처에러")
                                                fpS.Cells(vR, zsg).Text = ""
                                                fpS.Cells(vR, zsh).Text = ""
                                                Exit Sub
                                            ElseIf guraeGubun = 11 Or guraeGubun = 12 Or guraeGubun = 13 Or guraeGubun = 14 Then
                                                MsgBox("유통구조에 자사매입 업체를 지정하지않았거나 거래처구분명을 확인하세요.", MsgBoxStyle.Information, "거래처구분명에러")
                                                fpS.Cells(vR, zsg).Text = ""
                                                fpS.Cells(vR, zsh).Text = ""
                                                Exit Sub
                                            ElseIf guraeGubun > 0 And guraeGubun < 10 Then
                                            Else
                                                .Cells(vR, zrt.pos("거래처구분명", True, True)).Text = GURARR(guraeGubun)
                                                .Cells(vR, zrt.pos("거래처구분", True, True)).Text = guraeGubun
                                            End If
                                        End If
                                        If rb여신.Checked Then
                                            fpS.SetActiveCell(vR, zsk)
                                            fpS.AddSelection(vR, zsk, 1, 1)
                                        Else
                                            ' Without credit mode, the cursor moves to the column
                                            ' that zrt.pos finds for an empty header name.
                                            fpS.SetActiveCell(vR, zrt.pos("", True, True))
                                            fpS.AddSelection(vR, zrt.pos("", True, True), 1, 1)
                                        End If
                                    End If
                                End With
                            Catch ze
                                ' A failed connection or read only shows a red message; the code
                                ' and name already written to the row stay in place.
                                lb안내.Text = "거래처오류 :" + ze.Message
                                lb안내.ForeColor = System.Drawing.Color.Red
                            Finally
                                If dbcon IsNot Nothing Then dbcon.Close()
                            End Try
                            Call VGRID_EDITMODE()
                        Case zsi, zsj
                            Dim itemCol As Integer
                            Dim oldItem As Integer, vds() As String
                            Dim srchCode As String, srchName As String
                            oldItem = cfgFITEMCODE
                            If vC = zsi Then itemCol = zsi : cfgFITEMCODE = 1 Else itemCol = zsj
                            If ztn = True Then
                                srchCode = "" : srchName = ""
                            Else
                                srchCode = fpS.Cells(vR, itemCol).Text
                            End If
                            ' A blank code from ITEMEDIT leaves the row and the cursor unchanged,
                            ' but zto is still overwritten.
                            vds = ITEMEDIT(0, srchCode, srchName, False, ztn, False, False, 0, "")
                            zto(0) = vds(0).ToString : zto(1) = vds(1).ToString : zto(2) = vds(2).ToString
                            cfgFITEMCODE = oldItem
                            If vds(0).ToString <> "" Then
                                fpS.Cells(vR, zsi).Text = vds(0).ToString
                                fpS.Cells(vR, zsj).Text = vds(1).ToString
                                If Convert.ToInt32(zrg(1)) = 1 Then
                                    zqx(2) = vds(0).ToString
                                    If zqw(2) <> zqx(2) Then zqw(2) = vds(0).ToString : zqw(3) = vds(1).ToString
                                End If
                                If rb여신.Checked = True Then
                                    fpS.SetActiveCell(vR, zsk)
                                    fpS.AddSelection(vR, zsk, 1, 1)
                                ElseIf fpS.Cells(vR, zrt.pos("창고", True, True)).Locked = True Then
                                    fpS.SetActiveCell(vR, zrt.pos("출고수량", True, True))
                                    fpS.AddSelection(vR, zrt.pos("출고수량", True, True), 1, 1)
                                Else
                                    fpS.SetActiveCell(vR, zrt.pos("창고", True, True))
                                    fpS.AddSelection(vR, zrt.pos("창고", True, True), 1, 1)
                                End If
                                Call VGRID_EDITMODE()
                            End If
                        Case zrt.pos("창고", True, True)
                            Dim menuNo As Integer, menuKey As Integer
                            Dim storeNo As Decimal, storeText As String
                            ' Own-purchase rows resolve the warehouse through BISEL and BISTR;
                            ' storeText stays Nothing when the cell is empty.
                            If fpS.Cells(vR, zrt.pos("거래처구분", True, True)).Text = "자사매입" Then
                                If fpS.Cells(vR, zrt.pos("창고", True, True)).Text = "" Then
                                Else
                                    storeText = fpS.Cells(vR, zrt.pos("창고", True, True)).Text
                                End If
                                storeNo = BISEL(CInt(storeNo), storeText)
                                fpS.Cells(vR, zrt.pos("창고", True, True)).Text = BISTR(CInt(storeNo), 5, 0, "").Trim
                                fpS.Cells(vR, zrt.pos("창고번호", True, True)).Text = storeNo
                            Else
                                ' Other rows take the warehouse from GURMENU; the results 10 and 0
                                ' are rejected with a message, and the cell is left as it was.
                                menuNo = GURMENU(menuKey)
                                If menuNo = 10 Then
                                    MsgBox("잘못 입력되었거나 매핑테이블에 창고가 지정되지않았습니다." + vbCrLf + "管理番号管理＞商品情報＞商品管理で倉庫を追加してください.", MsgBoxStyle.Information, "FO012_SayokwanMan")
                                    Exit Sub
                                ElseIf menuNo = 0 Then
                                    MsgBox("해당창고가 매핑테이블에 지정되지않았거나 지정할수없습니다." + vbCrLf + "該当倉庫が商品情報に登録しておらず、または移動出来ない倉庫です。", MsgBoxStyle.Information, "FO012_SayokwanMan")
                                    Exit Sub
                                End If
                                menuKey = menuNo
                                fpS.Cells(vR, zrt.pos("창고", True, True)).Text = GURARR(menuNo)
                                fpS.Cells(vR, zrt.pos("창고번호", True, True)).Text = menuNo
                            End If
                            ' A locked warehouse cell skips the expiry cell and moves the cursor
                            ' to the quantity.
                            If fpS.Cells(vR, zrt.pos("창고", True, True)).Locked Then
                                fpS.SetActiveCell(vR, zrt.pos("출고수량", True, True))
                                fpS.AddSelection(vR, zrt.pos("출고수량", True, True), 1, 1)
                            Else
                                fpS.SetActiveCell(vR, zrt.pos("유통기한", True, True))
                                fpS.AddSelection(vR, zrt.pos("유통기한", True, True), 1, 1)
                            End If
                            Call VGRID_EDITMODE()
                        Case zrt.pos("유통기한", True, True)
                            If fpS.Cells(vR, zrt.pos("유통기한", True, True)).Locked = True Then Exit Sub
                            Dim brw As New XBROW(11867, False, fpS.Cells(vR, zrt.pos("유통기한", True, True)).Text, "")
                            If brw.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                            Dim vbx(2) As String
                            vbx(0) = brw.retArr(0, 0) : vbx(1) = brw.retArr(0, 1) : vbx(2) = brw.retArr(0, 2)
                            If drVAL(vbx(0), True) <= 0 Then Exit Sub
                            ' The browse result's first column goes into the hidden expiry-number
                            ' cell and its second column into the visible expiry cell.
                            fpS.Cells(vR, zrt.pos("유통기한번호", True, True)).Text = vbx(0).ToString
                            fpS.Cells(vR, zrt.pos("유통기한", True, True)).Text = vbx(1).ToString
                            If Convert.ToInt32(zrg(2)) = 1 Then
                                zqx(4) = vbx(0).ToString
                                If zqw(4) <> zqx(4) Then zqw(4) = vbx(0).ToString : zqw(5) = vbx(1).ToString
                            End If
                            fpS.SetActiveCell(vR, zrt.pos("출고수량", True, True))
                            fpS.AddSelection(vR, zrt.pos("출고수량", True, True), 1, 1)
                            Call VGRID_EDITMODE()
                        Case zrt.pos("출고수량", True, True)
                            ' Enter on the quantity column only records the value for remembering;
                            ' the cursor does not move.
                            If Convert.ToInt32(zrg(4)) = 1 Then
                                zqx(8) = fpS.Cells(vR, zrt.pos("출고수량", True, True)).Text
                                If zqw(8) <> zqx(8) Then zqw(8) = zqx(8)
                            End If
                    End Select
            End Select
            ' This check runs after the Select for any key, not just Enter, using the column that
            ' was active when the key was released; arriving on zsk or zsl by arrow key in credit
            ' mode also opens the browse dialog.
            If rb여신.Checked = True AndAlso (vC = zsl Or vC = zsk) Then
                Dim brw As New XBROW(11871, False, fpS.Cells(vR, zsl).Text, "(임료여신)")
                If brw.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                Dim vbx() As String
                vbx = New String(2) {}
                vbx(0) = brw.retArr(0, 0) : vbx(1) = brw.retArr(0, 1) : vbx(2) = brw.retArr(0, 2)
                If drVAL(vbx(0), True) <= 0 Then Exit Sub '>>거입력시(0,엔터)
                Dim rvnd As Integer, dbcon As OleDb.OleDbConnection, ze As Exception
                rvnd = CInt(vbx(0).ToString)
                Try
                    dbcon = New OleDb.OleDbConnection(ConnStr) : dbcon.Open()
                    ' If the read fails, the error is shown in red and nothing is written.
                    guraeGubun = DBUtil.GuraeReadFast(dbcon, 17113, rvnd, False, False).ToString
                Catch ze
                    lb안내.Text = "거래처오류 :" + ze.Message
                    lb안내.ForeColor = System.Drawing.Color.Red
                    Exit Sub
                Finally
                    If dbcon IsNot Nothing Then dbcon.Close()
                End Try
                ' Only type 33 is accepted as a credit partner; any other type leaves both credit
                ' cells unchanged.
                If guraeGubun <> 33 Then
                    MsgBox("임료의 여신거래처는 매입처만 가능합니다")
                    Exit Sub
                End If
                ' The code and name are written together only after the type check passes, and
                ' then the cursor moves to the quantity.
                fpS.Cells(vR, zsk).Text = vbx(0).ToString : fpS.Cells(vR, zsl).Text = vbx(1).ToString
                If Convert.ToInt32(zrg(5)) = 1 Then
                    zqx(9) = vbx(0).ToString
                    If zqw(9) <> zqx(9) Then zqw(9) = vbx(0).ToString : zqw(10) = vbx(1).ToString
                End If
                fpS.SetActiveCell(vR, zrt.pos("출고수량", True, True))
                fpS.AddSelection(vR, zrt.pos("출고수량", True, True), 1, 1)
                Call VGRID_EDITMODE()
            End If
        Catch ex As Exception
            lb안내.Text = "오류 :" + ex.Message
            lb안내.ForeColor = System.Drawing.Color.Red

        End Try
    End Sub

End Class
