Imports dNet

Partial Public Class ValraTraPopUp
    Inherits System.Windows.Forms.Form

    Dim SCs, SCt, SCu, SCv As String

    Dim al필드, xy필드 As ArrayList
    Dim b변경1 As Boolean
    Dim b변경2 As Boolean
#Region " Windows 폼 디자이너에서 생성한 코드 "

#End Region

    ''' <summary>
    ''' Restoring Normal first makes the saved numbers describe the restored window, not a
    ''' maximized or minimized one. The string is built as height (4 characters), width (4), top
    ''' (5) and left (5), the same positions that Sub_Size조정 reads back, followed by SCv.
    ''' </summary>
    Private Sub form는_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.WindowState = FormWindowState.Normal
        Dim Sc = ""
        Sc = Sc & drSTR(Me.Height, 4)
        Sc = Sc & drSTR(Me.Width, 4)
        Sc = Sc & drSTR(Me.Top, 5)
        Sc = Sc & drSTR(Me.Left, 5)
        Sc = Sc & SCv
        ' Skips the config write when the layout is unchanged from the string loaded at
        ' startup.
        If SCu = Sc Then Exit Sub
        cfg(SCt, Sc)
    End Sub

    ''' <summary>
    ''' Escape cancels and closes the popup; any other key marks the sheet as changed through
    ''' b변경1.
    ''' </summary>
    Private Sub Key_down(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
            Case Else
                b변경1 = True
        End Select

    End Sub
    ''' <summary>
    ''' Order matters: the template cells are scanned before DB불러오기, because filling looks up
    ''' the positions gathered by the scan, and Protect is switched on last so the Locked flags
    ''' set along the way take effect.
    ''' </summary>
    Private Sub form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fpS.DefaultStyle.Locked = True
        fpS.ColumnHeader.Visible = False
        fpS.RowHeader.Visible = False

        '폼조정
        fp.SetCursor(FarPoint.Win.Spread.CursorType.LockedCell, Cursors.No)
        fp.SetCursor(FarPoint.Win.Spread.CursorType.Normal, Cursors.IBeam)

        ' With no positive code, dt거래처 must already hold the customer row, because DB불러오기
        ' reads Rows(0) unconditionally.
        If p거래처코드 > 0 Then
            Dim da As System.Data.OleDb.OleDbDataAdapter
            Dim cn As New System.Data.OleDb.OleDbConnection(ConnStr)
            da = New System.Data.OleDb.OleDbDataAdapter("select * from 거래처 where 코드 = " & p거래처코드, cn)
            dt거래처 = New DataTable
            da.Fill(dt거래처)
        End If

        xy불러오기()
        DB불러오기()
        Sub_Size조정()
        Me.fpS.Protect = True
        b변경2 = True
    End Sub
    ''' <summary>
    ''' Saved layout characters 9-13 and 14-18 (top, left) come first, then 5-8 (width) and 1-4
    ''' (height). Anything from character 19 on goes to SCv, falling back to the default
    ''' string's tail when it is blank.
    ''' </summary>
    Private Sub Sub_Size조정()
        SCu = cfgRead(SCt, SCs, "")
        If SCu.Trim = "" Then SCu = SCs
        F폼조정_독립(Me, CInt(drVAL(SUBS(SCu, 9, 5), True)), CInt(drVAL(SUBS(SCu, 14, 5), True)), CInt(drVAL(SUBS(SCu, 5, 4), True)), CInt(drVAL(SUBS(SCu, 1, 4), True)), False)
        SCv = SUBS(SCu, 19, 10000000)
        If SCv.Trim.Length = 0 Then
            SCv = SUBS(SCs, 19, 10000000)
        End If
    End Sub
    ''' <summary>
    ''' Visits every cell once. The "##" test comes first because such text also starts with
    ''' "#". For example, "##거래처" lands only in the field lists. Field cells are always locked,
    ''' while general cells are locked only in 출력 mode.
    ''' </summary>
    Public Sub xy불러오기()
        Dim i, j As Integer
        Dim C As String
        For i = 0 To fpS.RowCount - 1
            For j = 0 To fpS.ColumnCount - 1
                C = fpS.Cells(i, j).Text
                If drLEFT(C, 2) = "##" Then
                    al필드.Add(C)
                    xy필드.Add(New Integer() {i, j})
                    fpS.Cells(i, j).Locked = True
                ElseIf drLEFT(C, 1) = "#" Then
                    al일반항목.Add(C)
                    xy일반항목.Add(New Integer() {i, j})
                    If pWORK = "출력" Then fpS.Cells(i, j).Locked = True
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Writes the computed balance, limit, accumulated amount and remaining balance into field
    ''' cells. It then parses "#name:value" tokens from 업태 and 업종, fills the matching general
    ''' cells, and finally writes the concatenated values for 매출, 할인율, 결제조건 and 할인설명 into 일반단가.
    ''' </summary>
    Public Sub DB불러오기()
        Dim cn As New OleDb.OleDbConnection(ConnStr)
        cn.Open()
        Dim pc, pb규격이상, pb규격이하, pb한도 As Decimal
        Dim ps As String = ""
        Try
            pb규격이하 = CUSTJAN_DATE(cn, DTOC(x서버시계, False, 0), -1, CInt(dt거래처.Rows(0)("일반처리번호")), pb규격이상, pc, False)

            ps = TRG(pb규격이하, xxPICGUM, "X").Trim
            cellDB저장("일반순번", ps)
        Finally
            ' The connection is needed only for the CUSTJAN_DATE call, so it is closed before the
            ' remaining cells are filled.
            cn.Close()
        End Try
        cellDB저장("거래처", NullToStr(dt거래처.Rows(0)("코드"))) : cellDB저장("거래처명", NullToStr(dt거래처.Rows(0)("상호")))
        pb한도 = NullToNum(dt거래처.Rows(0)("일반지급한도"))
        cellDB저장("장려금한도", TRA(pb한도, xxPICGUM, "X", -1, -1).Trim)
        cellDB저장("장려금", TRA(NullToNum(dt거래처.Rows(0)("일반누적금액")), xxPICGUM, "X", -1, -1).Trim)
        cellDB저장("장려금잔액", TRA(pb한도 * 10000 - drVAL(ps, True), xxPICGUM, "X", -1, -1).Trim)

        Dim pa() As String
        ps = NullToStr(dt거래처.Rows(0)("업태")) & NullToStr(dt거래처.Rows(0)("업종"))
        pa = Split(ps, " ")
        Dim i As Integer
        Dim pa0() As String
        For i = 0 To pa.Length - 1
            ' Only space-separated tokens beginning with "#" are kept; the part before ":"
            ' becomes the name and the part after it the value.
            If Not (pa(i) Is Nothing) AndAlso drLEFT(pa(i), 1) = "#" Then
                pa0 = drSPLIT(pa(i), ":", 2, 1000)
                dict일반항목.Add(pa0(0))
                dict일반항목값.Add(pa0(1))
            End If
        Next
        Dim pc0, pc1 As Integer
        ' Matching uses the exact cell text, so a template cell "#매출" takes the value only if
        ' the record holds a token named "#매출". Cells without a match are blanked.
        For i = 0 To al일반항목.Count - 1
            pc0 = xy일반항목(i)(0) : pc1 = xy일반항목(i)(1)
            Dim pb As Integer = dict일반항목.IndexOf(al일반항목(i))
            Try
                If pb > -1 Then
                    Me.fpS.Cells(pc0, pc1).Text = dict일반항목값(pb)
                Else
                    Me.fpS.Cells(pc0, pc1).Text = ""
                End If
            Catch ex As Exception
                F에러리포트("시트에  [" & al일반항목(i) & "]항목이 없습니다.[" & dict일반항목값(pb), "1", False)
            End Try
            If (al일반항목(i) = "#박스수" OrElse al일반항목(i) = "#실물수") Then
                ' These two cells stay editable only when the 일자종목 setting reads 0. In 출력 mode
                ' they are always locked.
                Me.fpS.Cells(pc0, pc1).Locked = BooIF(cfg숫자("-", "일자종목", "") = 0, False, True)
                If pWORK = "출력" Then Me.fpS.Cells(pc0, pc1).Locked = True
            End If

        Next

        '매출, 할인율, 결제조건, 할인설명, 

        cellDB저장("일반단가", seek일반검색("#매출") & seek일반검색("#할인율") & seek일반검색("#결제조건") & seek일반검색("#할인설명"))
    End Sub

    ''' <summary>
    ''' Writes by name into a general cell and silently ignores names that are not in the
    ''' template.
    ''' </summary>
    Public Sub cell일반저장(ByVal c필드 As String, ByVal c값 As String)
        ' 일반항목 및 값.....
        Dim pb As Integer = al일반항목.IndexOf(c필드)
        If pb > -1 Then Me.fpS.Cells(xy일반항목(pb)(0), xy일반항목(pb)(1)).Text = c값
    End Sub

    ''' <summary>
    ''' Returns an empty string for a name that the customer record did not supply.
    ''' </summary>
    Public Function seek일반검색(ByVal c필드 As String) As String
        ' 일반항목 및 값.....
        Dim pb As Integer = dict일반항목.IndexOf(c필드)
        If pb > -1 Then Return dict일반항목값(pb)
        Return ""
    End Function
    ''' <summary>
    ''' Writes the same way as cell일반저장, but only into "##" field cells; the name is given
    ''' without the "##" that the cell text carries.
    ''' </summary>
    Public Sub cellDB저장(ByVal c필드 As String, ByVal c값 As String)
        ' 일반항목 및 값.....
        Dim pb As Integer = al필드.IndexOf("##" & c필드)
        If pb > -1 Then Me.fpS.Cells(xy필드(pb)(0), xy필드(pb)(1)).Text = c값
    End Sub

    Private Sub Key_down2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fp.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
            Case Else
                b변경1 = True
        End Select
    End Sub

End Class
