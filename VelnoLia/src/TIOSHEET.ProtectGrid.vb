Imports VelnoLia.modCommon
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Net

Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One command object is reused for every statement in F전표보호. OleDb binds ? markers by
    ''' position, so parameters are cleared before each new statement; leftover values would
    ''' shift into the wrong markers.
    ''' </summary>
    Private MyCmd As OleDbCommand
    ''' <summary>
    ''' Must be closed before MyCmd runs again. Every path that opens it closes it before
    ''' returning or moving on.
    ''' </summary>
    Private MyReader As OleDbDataReader
    ''' <summary>
    ''' F9 opens the remark dialog only while this is an empty string.
    ''' </summary>
    Private m작업구분 As String

#Region " 전표보호 "
    ''' <summary>
    ''' Stamps 전표보호 on gTN전표a, then refuses if a voucher row with this date and number already
    ''' exists. When the paid branch-fixing check applies, it also refuses if the sales ledger
    ''' already holds this voucher for the fixed customer. Then it writes one lock row. Returns
    ''' False after any refusal or a failed stamp. EndWork=True stops right after the stamp and
    ''' returns True.
    ''' </summary>
    Public Function F전표보호(ByVal ParamConn As OleDb.OleDbConnection, Optional ByVal EndWork As Boolean = False) As Boolean
        Dim F_Result As Boolean = False
        MyCmd = ParamConn.CreateCommand
        ' The day's first voucher is stamped with config.xCPU. Clearing the flag makes every
        ' later call stamp ID폼 instead.
        If config.is금일첫전표 Then
            MyCmd.CommandText = "UPDATE " & gTN전표a & " SET 전표보호 = ? "
            MyCmd.Parameters.AddWithValue("@전표보호", config.xCPU & "")
            config.is금일첫전표 = False
        Else
            MyCmd.CommandText = "UPDATE " & gTN전표a & " SET 전표보호 = ? "
            MyCmd.Parameters.AddWithValue("@전표보호", ID폼 & "")
        End If
        ' A failed stamp is reported in a message box and returns False before anything is
        ' read or inserted.
        Try
            MyCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

        ' The end-of-work path only refreshes the stamp and skips the existence check and the
        ' lock rows.
        If EndWork Then Return True
        '-.다른 천역에서 이미 updtae중인지를 판단함.
        MyCmd.Parameters.Clear()
        ' Chr(13) only splits the SQL text. Any matching row, whatever its contents, blocks
        ' the update.
        MyCmd.CommandText = "SELECT * FROM " & gTN전표a & Chr(13) & _
                            "WHERE 전표일자= ? AND 전표번호= ?"
        MyCmd.Parameters.AddWithValue("@전표일자", mDate & "")
        MyCmd.Parameters.AddWithValue("@전표번호", mJunNo)
        MyReader = MyCmd.ExecuteReader
        ' The message shows the 전표보호 and UUID values of the row that was found, so the user
        ' can see which terminal set the stamp.
        If MyReader.Read Then
            '- 이미 다른 폼에서 진행중으로 현재 전표에 대한 update를 할 수 없다.
            MsgBox("이미 다른 POS단말기에서 보호막을 처놨습니다." & vbCrLf & _
                   "Easy Doctor를 실행하고 있는 POS단말기[" & MyReader.Item("전표보호") & "] " & vbCrLf & _
                   "[" & util.NullToStr(MyReader.Item("UUID")) & "]" & vbCrLf & _
                   "현재 POS단말기에서 작업이 모두 끝났다면 Easy Doctor를 재시작하면 오류가 사라질겁니다." & vbCrLf & _
                   "만약 이 오류가 계속된다면 작업중인 매출건은 삭제후 다시 매출건을 만드세요. 막기힘든 오류로 웹버그리포트에 버그등록만 해주시면 오늘 안으로 반드시 해결합니다.", MsgBoxStyle.Critical, "진행불가")
            MyReader.Close()
            Return False
        End If
        '-.update를 이제 막 시작하려한다.
        MyReader.Close()  '-.계속해서 ExecuteReader는 금하셔야 합니다.
        ' The branch conflict check runs only when MainUt.VIP유료(False) is true.
        If MainUt.VIP유료(False) Then
            ' Two triggers are possible. Either the 지점고정 menu item is checked and util.ASCAN
            ' finds cfg지점고정코드 in config.OUTARR2, or config.x지점고정 is positive. Because `And`
            ' does not short-circuit, ASCAN runs even when the item is unchecked.
            If (ctm지점고정.Checked And util.ASCAN(config.OUTARR2, config.cfg지점고정코드) > 0) OrElse config.x지점고정 > 0 Then
                Dim s지점고정 As New C지점고정
                Dim 지점고정거래처코드 As Integer
                MyCmd.Parameters.Clear()
                ' The same test picks the customer code. The menu path uses cfg지점고정코드
                ' directly; otherwise C지점고정.F지점고정거래처코드 derives it from x지점고정.
                If ctm지점고정.Checked And util.ASCAN(config.OUTARR2, config.cfg지점고정코드) > 0 Then
                    지점고정거래처코드 = config.cfg지점고정코드
                    ' Looks for ledger rows of this voucher under the fixed customer. No
                    ' branch filter applies on this path.
                    MyCmd.CommandText = "SELECT * FROM " & gTN매출장부 & _
                    "   WHERE 전표년 =? AND" & _
                    "         전표일자=? AND" & _
                    "         전표번호=? AND" & _
                    "         거래처코드=?"
                    MyCmd.Parameters.AddWithValue("@전표년", util.drLEFT(mDate, 2) & "")
                    MyCmd.Parameters.AddWithValue("@전표일자", mDate & "")
                    MyCmd.Parameters.AddWithValue("@전표번호", mJunNo)
                    MyCmd.Parameters.AddWithValue("@거래처코드", 지점고정거래처코드)
                Else
                    지점고정거래처코드 = s지점고정.F지점고정거래처코드(config.x지점고정)
                    ' NoWorkCond is spliced in as raw SQL text. x지점고정 is bound twice because
                    ' each ? in "(지점코드=? OR 지점코드=?)" needs its own positional parameter.
                    MyCmd.CommandText = "SELECT * FROM " & gTN매출장부 & _
                    "   WHERE 전표년=? AND" & _
                    NoWorkCond & " AND" & _
                    "         전표일자=? AND" & _
                    "         전표번호=? AND" & _
                    "         거래처코드=? AND" & _
                    "         (지점코드=? OR 지점코드=?)"
                    MyCmd.Parameters.AddWithValue("@전표년", util.drLEFT(mDate, 2) & "")
                    MyCmd.Parameters.AddWithValue("@전표일자", mDate & "")
                    MyCmd.Parameters.AddWithValue("@전표번호", mJunNo)
                    MyCmd.Parameters.AddWithValue("@거래처코드", 지점고정거래처코드)
                    MyCmd.Parameters.AddWithValue("@지점코드", config.x지점고정)
                    MyCmd.Parameters.AddWithValue("@지점코드2", config.x지점고정)
                End If
                MyReader = MyCmd.ExecuteReader
                ' Any ledger row found means another user is working in the same branch, so
                ' the method returns False.
                If MyReader.Read Then
                    MsgBox("지금 작업중인 지점과 같은 지점에서 작업중인 타사용자가 있습니다. 확인하세요", MsgBoxStyle.Critical, "지점고정오류")
                    MyReader.Close()
                    Return False
                End If
                MyReader.Close()

            End If
        End If
        ' Set before the insert. An exception from the INSERT is not caught here, so it
        ' propagates to the caller instead of returning False.
        F_Result = True
        With MyCmd
            .Parameters.Clear()
            ' Values are bound positionally in column order: date, number, customer, branch,
            ' business site, session (ID폼), user (config.xID) and this machine's host name
            ' from Dns.GetHostName.
            .CommandText = "INSERT INTO " & gTN전표Lock & "( 전표일자,전표번호,거래처,지점,사업장,session_id,ID,pos ) " & _
                           "     VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
            .Parameters.AddWithValue("@전표일자", mDate & "")
            .Parameters.AddWithValue("@전표번호", mJunNo)
            .Parameters.AddWithValue("@거래처", mCust)
            .Parameters.AddWithValue("@지점", mJi)
            .Parameters.AddWithValue("@사업장", mSa)
            .Parameters.AddWithValue("@session_id", ID폼 & "")
            .Parameters.AddWithValue("@ID", config.xID & "")
            .Parameters.AddWithValue("@pos", Dns.GetHostName)
            .ExecuteNonQuery()
        End With
        Return F_Result
    End Function
#End Region

    ''' <summary>
    ''' Ctrl+S and Ctrl+Space save, and function keys F2 to F11 dispatch to toolbar,
    ''' save-and-close or drawer actions. Each toolbar action fires only when its button is
    ''' enabled. Focus moves to the toolstrip (F8 to bt신규) before the handler runs.
    ''' </summary>
    Private Sub TIOSHEET_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.S AndAlso bt저장.Enabled Then
            ToolStrip1.Focus() '콤보의 경우 저장포커스 순간 무시되어 이곳으로 포커스를 옮겨 준다.
            bt저장_Click(sender, e)
            Exit Sub
        End If
        Dim x As Integer
        Dim Y As Integer
        Select Case e.KeyCode
            ' Tab and F12 have empty branches, so they do nothing here.
            Case Keys.Tab
            Case Keys.Escape
                Close()
            Case Keys.Space
                ' Ctrl+Space is a second save shortcut. `And` here evaluates both sides.
                If e.Control And bt저장.Enabled Then
                    ToolStrip1.Focus() '콤보의 경우 저장포커스 순간 무시되어 이곳으로 포커스를 옮겨 준다.
                    bt저장_Click(sender, e)
                End If
            Case Keys.F2
                ' In a single-line If, both statements after Then run only when the button is
                ' enabled.
                If bt할인.Enabled Then ToolStrip1.Focus() : bt할인_Click(sender, e)
            Case Keys.F3
                If bt부가세.Enabled Then ToolStrip1.Focus() : bt부가세_Click(sender, e)
            Case Keys.F4
                If bt입출금.Enabled Then ToolStrip1.Focus() : bt입출금_Click(sender, e)
            Case Keys.F5
                ' F5 is marked handled even when bt거래표 is disabled.
                e.Handled = True
                If bt거래표.Enabled Then ToolStrip1.Focus() : bt거래표_Click(sender, e)
            Case Keys.F6
                If bt세금서.Enabled Then ToolStrip1.Focus() : bt세금서_Click(sender, e)
            Case Keys.F7
                If bt조회.Enabled Then ToolStrip1.Focus() : bt조회_Click(sender, e)
            Case Keys.F8
                If bt신규.Enabled Then bt신규.Focus() : bt신규_Click(sender, e)
            Case Keys.F9
                ' F9 needs an empty m작업구분, at least one row, and an unlocked 비고 팝업창 cell. The
                ' active column must be 비고, or the row's 원가 must be nonzero. On OK, the
                ' returned text goes into 비고, "1" into 비고 팝업창, and GF_DISP refreshes the row.
                ' The dialog is disposed whether or not OK was chosen.
                Y = fpS.ActiveRowIndex
                x = fpS.ActiveColumnIndex
                If m작업구분 = "" AndAlso fpS.RowCount > 0 Then
                    If Not fpS.Cells(Y, f.pos("비고 팝업창", True, True)).Locked Then
                        If x = f.pos("비고", True, True) OrElse fpS.Cells(Y, f.pos("원가", True, True)).Value <> 0 Then
                            Dim formBIGO As New frmBIGO()
                            formBIGO.MinimizeBox = False
                            formBIGO.ShowDialog()
                            If formBIGO.DialogResult = Windows.Forms.DialogResult.OK Then
                                mUpdate = True
                                fpS.Cells(Y, f.pos("비고", True, True)).Text = formBIGO.cReturn
                                fpS.Cells(Y, f.pos("비고 팝업창", True, True)).Text = "1"
                                GF_DISP(Y, True, True)
                            End If
                            formBIGO.Dispose()
                        End If
                    End If
                End If
            Case Keys.F10
                ToolStrip1.Focus()
                bt저장닫기_Click(sender, e)
            ' F11 opens the cash drawer. If the 판매보조단말기USB Comport setting is 1 or more, it
            ' goes through POSutil. Otherwise, if config.mdb sits beside the executable,
            ' clsMiniPrinter opens it, but only when the port is not C16PrtCom1, the drawer is
            ' enabled and direct printing is off.
            Case Keys.F11
                If util.cfg숫자("판매보조단말기USB", "Comport", "") >= 1 Then
                    ' The error report is logged before the drawer command is sent.
                    util.F에러리포트("판매POS.F11금전함 열어라", "금전함을 열어라", False)
                    POSutil.POS_OpenDrawer(False)
                ElseIf IO.File.Exists(Application.StartupPath & "\config.mdb") Then
                    SetInfo = New clsSetInfo
                    If SetInfo.PrtPort <> "C16PrtCom1" And SetInfo.UseDrawer = True And Not SetInfo.PrtDirect Then
                        Dim MiniPrinter As New clsMiniPrinter
                        ' The printer is opened, the drawer is pulsed and the printer is
                        ' closed, in that order, within one key press.
                        MiniPrinter.OpenPrt()
                        MiniPrinter.OpenDrawer()
                        MiniPrinter.PrtClose()
                    End If
                End If
            Case Keys.F12
        End Select
    End Sub

#Region " Color지정 "
    '-. Default값은 원색이다.
    Private mOddColor As System.Drawing.Color
    ''' <summary>
    ''' mEvenColor and mOddColor restore the stripe of the row being left; util.is짝수 on its
    ''' index chooses which one.
    ''' </summary>
    Private mEvenColor As System.Drawing.Color
    ''' <summary>
    ''' The row highlighted last. A value of -1 or below means none. It is checked against
    ''' RowCount because rows may have been removed since.
    ''' </summary>
    Private mLastRow As Integer
    ''' <summary>
    ''' Set by a row-header click. fp_EnterCell reads it once to skip edit mode, then clears it.
    ''' </summary>
    Private mDoubleClick As Boolean
#End Region

    ''' <summary>
    ''' Reuses an open 단가처리법 form if menuGO.F폼존재 finds one; otherwise it creates a new one.
    ''' Either way the form is shown modally.
    ''' </summary>
    Private Sub ctm단가처리법_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm단가처리법.Click
        Dim pform As Windows.Forms.Form = menuGO.F폼존재("단가처리법", "")
        If pform Is Nothing Then pform = New frm단가처리법()
        pform.WindowState = Windows.Forms.FormWindowState.Normal
        pform.MinimizeBox = False
        pform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Applies the saved font setting to the grid, then calls GoNextRow(True, True).
    ''' </summary>
    Private Sub ctm폰트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm폰트.Click
        util.fpSpread폰트(fp, fpS, "TIOSHEET", "폰트")
        GoNextRow(True, True)
    End Sub

    ''' <summary>
    ''' Has two modes. With isColor=True, it resets the column header colors and restores the
    ''' stripe on the previous row, then exits without changing mLastRow. With isColor=False, it
    ''' paints the active row LightBlue and marks headers, then records mLastRow. fp_EnterCell
    ''' calls the True mode first, so the old highlight is cleared before the new one is drawn.
    ''' </summary>
    Private Sub 셀색상표시(Optional ByVal isColor As Boolean = False)
        Dim vRow As Integer = fpS.ActiveRowIndex
        Dim vCol As Integer = fpS.ActiveColumnIndex
        '-.1. 행전체를 바꿔준다.
        If isColor Then
            fpS.ColumnHeader.Cells(0, 0, 0, f.LastCol).ForeColor = fpS.ActiveSkin.HeaderForeColor
            ' When cfgFCOLOR is 0, headers get an empty (default) back color; any other value
            ' uses the yellow skin's header color.
            If config.cfgFCOLOR = 0 Then
                fpS.ColumnHeader.Cells(0, 0, 0, f.LastCol).BackColor = System.Drawing.Color.Empty
            Else
                fpS.ColumnHeader.Cells(0, 0, 0, f.LastCol).BackColor = util_Farpoint.YellowSkin.HeaderBackColor
            End If
            If mLastRow > -1 Then
                If vRow <> mLastRow Then
                    ' Guards against a row that no longer exists. For example, with mLastRow
                    ' at 7 after the grid shrinks to 5 rows, restoration is skipped.
                    If mLastRow < fpS.RowCount Then
                        If util.is짝수(mLastRow) Then
                            fpS.Cells(mLastRow, 0, mLastRow, f.LastCol).BackColor = mEvenColor
                        Else
                            fpS.Cells(mLastRow, 0, mLastRow, f.LastCol).BackColor = mOddColor
                        End If
                        fpS.RowHeader.Cells(mLastRow, 0).ForeColor = fpS.ActiveSkin.HeaderForeColor
                        If config.cfgFCOLOR = 0 Then
                            fpS.RowHeader.Cells(mLastRow, 0).BackColor = System.Drawing.Color.Empty
                        Else
                            fpS.RowHeader.Cells(mLastRow, 0).BackColor = util_Farpoint.YellowSkin.HeaderBackColor
                        End If
                    End If
                End If
            End If
            Exit Sub
        End If
        '수정 가능 컬럼만 색을 바꾼다.
        If Not bt저장.Enabled Then Exit Sub

        ' Only in edit-enabled state does any highlight appear. With save disabled, mLastRow
        ' also stays unchanged.
        fpS.Cells(vRow, 0, vRow, (f.LastCol)).BackColor = System.Drawing.Color.LightBlue
        ' Headers turn GreenYellow with blue text only when the active cell is editable. They
        ' stay marked until the next True-mode call resets all column headers.
        If Not fpS.Cells(vRow, vCol).Locked Then
            fpS.RowHeader.Cells(vRow, 0).BackColor = Color.GreenYellow
            fpS.ColumnHeader.Cells(0, vCol).BackColor = Color.GreenYellow
            fpS.RowHeader.Cells(vRow, 0).ForeColor = Color.Blue
            fpS.ColumnHeader.Cells(0, vCol).ForeColor = Color.Blue
        End If
        mLastRow = vRow
    End Sub

    '-.싱글클릭체크
    '-.더블클릭도 체크(100313)
    Private Sub fp_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fp.CellClick
        Dim vRow As Integer = fpS.ActiveRowIndex
        If Not bt저장.Enabled Then Exit Sub
        ' A click on a row header sets mDoubleClick, so the EnterCell that follows leaves the
        ' grid out of edit mode.
        Dim rowH As Boolean = e.RowHeader
        If rowH Then mDoubleClick = True : Exit Sub
    End Sub

    ''' <summary>
    ''' On entering a cell, any row whose 건코드 is 0 is sent to GoEmptyRow(-1). Otherwise the row
    ''' is highlighted and put into edit mode, unless a row-header click came just before. The
    ''' flag is cleared in either case.
    ''' </summary>
    Private Sub fp_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles fp.EnterCell
        '-.셀포커스max
        셀색상표시(True)

        Dim y As Integer = fpS.ActiveRowIndex
        Dim i할인율 = CInt(fpS.Cells(y, f.pos("할인", True, True)).Value)
        ' CInt of an empty cell value gives 0, so a blank 건코드 counts as an empty row.
        Dim i건코드 = CInt(fpS.Cells(y, f.pos("건코드", True, True)).Value)
        Dim m이익금 = CDec(fpS.Cells(y, f.pos("이익금", True, True)).Value)
        Dim i수량 = CInt(fpS.Cells(y, f.pos("수량", True, True)).Value)

        If i건코드 = 0 Then
            GoEmptyRow(-1)
        Else
            If Not mDoubleClick Then
                셀색상표시(False)
                fp.EditMode = True
            End If
        End If
        mDoubleClick = False
    End Sub

    ''' <summary>
    ''' Editing a row whose 건코드 is above zero writes "UPD" into its 변경가능 cell and sets mUpdate.
    ''' Exceptions from the lookups or conversions are caught and ignored.
    ''' </summary>
    Private Sub fp_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange
        Try
            Dim y As Integer = fpS.ActiveRowIndex
            Dim x As Integer = fpS.ActiveColumnIndex
            Dim i건코드 As Integer = CInt(fpS.Cells(y, f.pos("건코드", True, True)).Value)
            If i건코드 > 0 Then
                fpS.Cells(y, f.pos("변경가능", True, True)).Text = "UPD"
                mUpdate = True
            End If
            ' The Case values are column indexes looked up at run time, and the first matching
            ' Case wins.
            Select Case fpS.ActiveColumnIndex
                Case f.pos("상품명", True, True)
                    Dim srcStr As String = fpS.Cells(y, x).Text
                    ' For 상품명, the marker check runs only when cfgFWORK is not 59. The handler
                    ' exits after this branch either way.
                    If config.cfgFWORK <> 59 Then
                        If util.drAT("SETBAR_CODE:X", srcStr, False) > 0 OrElse _
                           util.drAT("SETBAR_CODE", srcStr, False) > 0 Then
                            ' When util.drAT finds either SETBAR_CODE marker in the typed
                            ' text, five keys are sent in sequence: F6, F2, Backspace, "{예}"
                            ' and F12.
                            SendKey("{f6}")
                            SendKey("{f2}")
                            SendKey("{BS}")
                            SendKey("{예}")
                            SendKey("{f12}")
                        End If
                        Exit Sub
                    End If
                ' The quantity and calculation columns check for the same markers with no
                ' cfgFWORK condition.
                Case f.pos("량", True, True), f.pos("계산", True, True), f.pos("계산량", True, True)
                    Dim srcStr As String = fpS.Cells(y, x).Text
                    If util.drAT("SETBAR_CODE:X", srcStr, False) > 0 OrElse _
                       util.drAT("SETBAR_CODE", srcStr, False) > 0 Then
                        SendKey("{f6}")
                        SendKey("{f2}")
                        SendKey("{BS}")
                        SendKey("{예}")
                        SendKey("{f12}")
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

End Class
