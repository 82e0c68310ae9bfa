Imports FarPoint.Win
Imports FarPoint.Win.Spread

Partial Public Class ValraTraMoneyPlan
    Inherits System.Windows.Forms.Form

    Dim cfg1 As String
    Dim cfgSaveName As String
    Dim cfg2 As String
    Dim cfgDefault As String
    Dim cv체인일반상의서 As ValraTraCredit
    Dim arrColName As ArrayList
    Dim arrColPos As ArrayList
    Dim arrDBColName As ArrayList
    Dim arrDBColPos As ArrayList
    Dim is폼로드 As Boolean
    Dim is수정여부 As Boolean

    ''' <summary>
    ''' Setting WindowState to Normal first makes the saved size and position those of the normal
    ''' window, not of a maximized or minimized one.
    ''' </summary>
    Private Sub ValraTraMoneyPlan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = FormWindowState.Normal

        ' The record is height and width in 4 characters each, then top and left in 5 each: 18
        ' characters in that order, which 불러오기 reads back by position.
        Dim buf As String = ""
        buf &= drSTR(Me.Height, 4)
        buf &= drSTR(Me.Width, 4)

        buf &= drSTR(Me.Top, 5)
        buf &= drSTR(Me.Left, 5)

        ' The layout is written only when it differs from the string read at load time, so an
        ' unchanged window triggers no write.
        If cfg2 <> buf Then
            cfg(cfgSaveName, buf)
        End If
    End Sub

    ''' <summary>
    ''' Escape cancels and closes the dialog. Any other key only sets is수정여부.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            Case Else
                is수정여부 = True
        End Select
    End Sub

    Private Sub ValraTraMoneyPlan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fpS.DefaultStyle.Locked = True
        fpS.ColumnHeader.Visible = False
        fpS.RowHeader.Visible = False

        fp.SetCursor(CursorType.LockedCell, Cursors.No)
        fp.SetCursor(CursorType.Normal, Cursors.IBeam)

        ' Each cell's text is a marker name at this point. The scan must run before 불러오기_DB and
        ' 불러오기 overwrite that text with values. After that, the names survive only in the parallel
        ' lists, where the same index gives the name and its {row, col}.
        For xRow = 0 To fpS.RowCount - 1
            For xCol = 0 To fpS.ColumnCount - 1
                Dim mCellname As String = fpS.Cells(xRow, xCol).Text
                If drLEFT(mCellname, 2) = "DB" Then
                    arrDBColName.Add(mCellname)
                    arrDBColPos.Add({xRow, xCol})
                    fpS.Cells(xRow, xCol).Locked = True
                ElseIf drLEFT(mCellname, 1) = "F" Then
                    arrColName.Add(mCellname)
                    arrColPos.Add({xRow, xCol})

                    If pWORK = "로드전용" Then fpS.Cells(xRow, xCol).Locked = True
                End If
            Next
        Next
        ' In "확인전용" mode the plan can be viewed and printed but not saved.
        bt저장.Enabled = IIf(pWORK = "확인전용", False, True)

        불러오기_DB()
        불러오기()

        ' Protection is switched on only after loading, so the Locked flags set above take effect
        ' from here on.
        fpS.Protect = True
        is폼로드 = True
    End Sub

    Private Sub 불러오기()
        cfg2 = cfgRead(cfgSaveName, cfg1, "")
        ' A blank stored value falls back to cfg1.
        If cfg2.Trim = "" Then cfg2 = cfg1

        ' Slices 1-4 and 5-8 match the height and width written on closing, and 9-13 and 14-18
        ' match top and left. They are passed in the order top, left, width, height.
        F폼조정_독립(Me, drVAL(SUBS(cfg2, 9, 5), True), drVAL(SUBS(cfg2, 14, 5), True), drVAL(SUBS(cfg2, 5, 4), True), drVAL(SUBS(cfg2, 1, 4), True), False)

        ' Whatever follows the 18-character layout is kept as cfgDefault, and cfg1's tail is used
        ' if the stored string has none.
        cfgDefault = SUBS(cfg2, 19, 10000000)
        If cfgDefault.Trim.Length = 0 Then cfgDefault = SUBS(cfg1, 19, 10000000)
    End Sub

    Private Sub 불러오기_DB()
        ' Only the first row of dt거래처 is read. Several display cells show columns with different
        ' names, for example DB유통이율 shows 신용보증기금잔액. The cells with no source are cleared.
        With dt거래처.Rows(0)
            cellDB저장("DB보증금액", NullToStr(.Item("보증기금지급금액")))
            cellDB저장("DB유통이율", NullToStr(.Item("신용보증기금잔액")))
            cellDB저장("DB거치처리", NullToStr(.Item("신용보증기금대출거치")))
            cellDB저장("DB취급수수료", NullToStr(.Item("CB매출액")))
            cellDB저장("DB감정평가1", NullToStr(.Item("CB매입액")))
            cellDB저장("DB감정평가2", NullToStr(.Item("CB지급보증금액")))
            cellDB저장("DB감정평가3", NullToStr(.Item("CB지급보증잔액")))
            cellDB저장("DB감정평가4", "")
            cellDB저장("DB설정비용1", NullToStr(.Item("배서어음금액")))
            cellDB저장("DB설정비용2", NullToStr(.Item("배서어음잔액")))
            cellDB저장("DB설정비용3", "")
            cellDB저장("DB실상환금액", "")
            cellDB저장("DB실대출금액", "")
            cellDB저장("DB상환계획일자", DTOC4(Today, False))
        End With

        ' The credit record gets the same table and loads its positions and then its data before
        ' any lookup.
        cv체인일반상의서.dt거래처 = dt거래처
        cv체인일반상의서.xy불러오기()
        cv체인일반상의서.DB불러오기()
        ' DB상환계획금액 combines the four C1 to C4 실수령액 lookups with +.
        cellDB저장("DB상환계획금액", cv체인일반상의서.seek일반검색("C1실수령액") + cv체인일반상의서.seek일반검색("C2실수령액") + cv체인일반상의서.seek일반검색("C3실수령액") + cv체인일반상의서.seek일반검색("C4실수령액"))

        For ix = 0 To arrColName.Count - 1
            Dim xROW As Integer = arrColPos(ix)(0)
            Dim xCOL As Integer = arrColPos(ix)(1)
            ' dict일반항목 and dict일반항목값 are parallel lists, so the index of a name gives its value. F
            ' cells with no stored item are blanked.
            Dim iX_DB = cv체인일반상의서.dict일반항목.IndexOf(arrColName(ix))
            If iX_DB > -1 Then
                fpS.Cells(xROW, xCOL).Text = cv체인일반상의서.dict일반항목값(iX_DB)
            Else
                fpS.Cells(xROW, xCOL).Text = ""
            End If

            If arrColName(ix) = "F목돈회수이자" Then
                ' The field is editable only when the 최대금리 setting is 0. "로드전용" mode locks it
                ' regardless.
                fpS.Cells(xROW, xCOL).Locked = BooIF(cfg숫자("최대금리", "전체", "") = 0, False, True)
                If pWORK = "로드전용" Then fpS.Cells(xROW, xCOL).Locked = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Unknown field names are ignored.
    ''' </summary>
    Public Sub cell일반저장(ByVal c필드 As String, ByVal c값 As String)
        Dim idx As Integer = arrColName.IndexOf(c필드)
        If idx > -1 Then fpS.Cells(arrColPos(idx)(0), arrColPos(idx)(1)).Text = c값
    End Sub

    ''' <summary>
    ''' Returns the position in arrColName, or -1 if the name is absent, not the cell's value.
    ''' </summary>
    Public Function seek일반검색(ByVal c필드 As String) As Integer
        Dim idx As Integer = arrColName.IndexOf(c필드)
        Return idx
    End Function

    Public Sub cellDB저장(ByVal c필드 As String, ByVal c값 As String)
        Dim idx As Integer = arrDBColName.IndexOf(c필드)
        If idx > -1 Then fpS.Cells(arrDBColPos(idx)(0), arrDBColPos(idx)(1)).Text = c값
    End Sub

    Private Sub Bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Dim xROW As Integer, xCOL As Integer
        Dim buf As String = ""
        ' A non-blank cell updates its item or appends the name and value together. A blank cell
        ' removes both at the same index. This keeps the two lists aligned. Because IndexOf is
        ' recomputed on every pass, a RemoveAt that shifts later items does no harm.
        For ix = 0 To arrColName.Count - 1
            xROW = arrColPos(ix)(0)
            xCOL = arrColPos(ix)(1)
            Dim iX_상의서 = cv체인일반상의서.dict일반항목.IndexOf(arrColName(ix))

            If fpS.Cells(xROW, xCOL).Text.Trim.Length > 0 Then
                If iX_상의서 > -1 Then
                    cv체인일반상의서.dict일반항목값(iX_상의서) = fpS.Cells(xROW, xCOL).Text.Trim
                Else
                    cv체인일반상의서.dict일반항목.Add(arrColName(ix))
                    cv체인일반상의서.dict일반항목값.Add(fpS.Cells(xROW, xCOL).Text.Trim)
                End If
            Else
                If iX_상의서 > -1 Then
                    cv체인일반상의서.dict일반항목.RemoveAt(iX_상의서)
                    cv체인일반상의서.dict일반항목값.RemoveAt(iX_상의서)
                End If
            End If
        Next

        ' The credit record is persisted once, after all fields have been merged.
        cv체인일반상의서.dict저장()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' On the spread itself, Escape also cancels, and other keys mark the plan as modified.
    ''' </summary>
    Private Sub fp_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            Case Else
                is수정여부 = True
        End Select
    End Sub

    Private Sub fp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp.TextChanged
        is수정여부 = True
    End Sub

    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        Dim pd = New cl체인모터한페이지인쇄
        ' is이메일 is never assigned, so both the printer object and the preview get False.
        Dim is이메일 As Boolean
        pd.is이메일 = is이메일
        Dim pd미리보기 = New frmPREVIEW
        pd미리보기.is이메일 = is이메일
        pd.n대용여백주기 = 15
        pd.Fp갑 = fp
        ' The printer object receives this same spread. Its sheets are cleared and fpS is
        ' re-added, so sheet 0 is this plan and takes the print settings below.
        pd.Fp갑.Sheets.Clear()
        pd.Fp갑.Sheets.Add(fpS)
        With pd.Fp갑.Sheets(0)
            With .PrintInfo
                .ShowColumnHeaders = False
                .ShowRowHeaders = False
                .Preview = True
                .UseMax = False
                .UseSmartPrint = True
            End With
        End With
        ' The page range runs from 1 to 99999, with a total of one page.
        PageStart = 1
        PageEnd = 99999
        TotalPage = 1
        pd미리보기.PD = pd
        pd미리보기.autoCenter = True
        pd미리보기.is중간범위인쇄 = True

        pd미리보기.ShowDialog()
        pd미리보기.Dispose()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The tick does nothing until Load has finished. After that it stops the timer, so it acts
        ' at most once.
        If is폼로드 = False Then Exit Sub
        Timer1.Stop()

    End Sub
End Class
