Option Explicit On

Imports System.Data.OleDb

''' <summary>
''' Edits one 회계관리 row, keyed by MOBID = MNO. The form reads the row into the controls, lets the
''' user pick a category code into nNO, and writes the row back. On save it logs every column that
''' differs from the copy taken when the form opened.
''' </summary>
Public Class GuraeGet회계

    Public c상호 As String
    Public c관리코드 As String

    ''' <summary>
    ''' Set by TEXTCHANGED once isLoading is True.
    ''' </summary>
    Dim 변경 As Boolean
    ''' <summary>
    ''' False while the record is read into the text boxes, and set True at the end of Load.
    ''' TEXTCHANGED ignores changes until then, so filling the form does not count as an edit.
    ''' </summary>
    Dim isLoading As Boolean

    Dim com회계 As OleDbCommand
    Dim cb회계 As OleDbCommandBuilder
    Dim dt회계 As DataTable
    Dim dt2 As DataTable
    ''' <summary>
    ''' Copy of the row as it was loaded. The save handler compares it column by column with the
    ''' updated row to build the change log.
    ''' </summary>
    Dim dt3 As DataTable
    Dim da회계 As OleDbDataAdapter

    Dim WORK As String
    Dim MNO As Integer          '--거래처
    ''' <summary>
    ''' When above 0, the row is read through al멀티커넥션(pMulti)(1), the title shows
    ''' al멀티커넥션(pMulti)(2), and the yearly view is refused.
    ''' </summary>
    Dim pMulti As Integer       '멀티커넥션
    Dim pWORK As String     '--이전 화면...
    ''' <summary>
    ''' Selected category code. 0 means none, and save refuses to run until one is chosen.
    ''' </summary>
    Dim nNO As Integer
    ''' <summary>
    ''' 상호 as loaded. Save runs the duplicate check only when the name differs from this, and logs
    ''' it as the old name.
    ''' </summary>
    Dim pCODE As String
    Dim mcode As String
    Dim mRcode As String
    Dim pbeCODE As String
    Dim ImeON As ImeMode
    Dim HSEL As Integer
    Dim hMENU As Integer
    Dim SelPicBox As PicEdit
    Dim ar번호리스트 As ArrayList

    ''' <summary>
    ''' pWORK is shown in the title and the log as WORK, pMNO the partner code (MOBID), pMulti the
    ''' multi-connection number (0 for the default connection).
    ''' </summary>
    Public Sub New(ByVal pWORK As String, ByVal pMNO As Integer, ByVal pMulti As Integer)
        InitializeComponent()
        WORK = pWORK
        MNO = pMNO
        Me.pMulti = pMulti
    End Sub


    ''' <summary>
    ''' The record is read before the TextChanged handlers are attached. Only text boxes placed
    ''' directly on the form get the handler.
    ''' </summary>
    Private Sub GuraeGet회계_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ctlCONTROL As Control
        If pMulti > 0 Then
            Me.Text = "회계구분 관리 [" & WORK & " ▶ " & MNO & "번▶ " & STRZERO(pMulti, 2) & "]" & al멀티커넥션(pMulti)(2)
        Else
            Me.Text = "회계구분 관리 [" & WORK & " ▶ " & MNO & "번]"
        End If
        Call 한개의Record를읽기()
        For Each ctlCONTROL In Me.Controls
            If TypeOf ctlCONTROL Is TextBox Then
                AddHandler CType(ctlCONTROL, TextBox).TextChanged, AddressOf TEXTCHANGED
            End If
        Next ctlCONTROL

        isLoading = True
        tb상호.Focus()
        tb상호.Select()

    End Sub

    Private Sub TEXTCHANGED(ByVal sender As Object, ByVal e As System.EventArgs)
        If isLoading = False Then Exit Sub
        변경 = True
    End Sub

    Private Sub bt구분찾기_Click(sender As Object, e As EventArgs) Handles bt구분찾기.Click
        Dim kNo As Integer
        kNo = F회계구분찾기(nNO)
        ' The message treats a return of 10 as a category with no conversion mapping, and 0 as the
        ' picker closed without a choice. Either leaves nNO and tb구분 unchanged.
        If kNo = 10 Then
            MsgBox("선택한 회계구분으로의 " + vbCrLf + "변환 매핑이 존재하지 않습니다" + vbCrLf + vbCrLf + "인프라 관리로 문의하여 주십시요", MsgBoxStyle.Information, "")
            Exit Sub
        End If

        If kNo = 0 Then
            MsgBox("창을 닫습니다", MsgBoxStyle.Information, "")
            Exit Sub
        End If
        nNO = kNo
        tb구분.Text = GURARR(kNo)
        ' Only an empty name is filled from the category label: trimmed, with ")" and "○"
        ' stripped, and always prefixed with "○0".
        If tb상호.Text = "" Then

            '상호가 비어있을 시 상호를 바꾸어준다...........
            tb상호.Text = Replace(After(GURARR(kNo), "").Trim, ")", "")
            tb상호.Text = Replace(tb상호.Text, "○", "")
            tb상호.Text = "○0" + Replace(tb상호.Text, " ○ ", "")
        End If
    End Sub

    ''' <summary>
    ''' Walks GURARR in the order given by GURARR인덱스정렬 and builds two parallel arrays: shown labels
    ''' and their codes. frmGURSEL2 receives clones of both and its nReturn becomes the result. The
    ''' parameter hides the MNO field.
    ''' </summary>
    Private Function F회계구분찾기(ByVal MNO As Integer) As Integer
        Dim i As Integer
        Dim GURARR_NO(-1) As String
        Dim GURARR_인덱스에서코드로(-1) As Integer
        Dim nIDX As Integer
        Dim 제외GURAE As Integer()

        제외GURAE = {1, 2, 3, 4, 5, 6, 7, 8, 9, 11, 12, 13, 14, 33, 139}
        For i = 0 To GURARR.GetUpperBound(0)
            nIDX = GURARR인덱스정렬(i)
            If Array.IndexOf(제외GURAE, nIDX) = -1 Then
                Call AADD(GURARR_인덱스에서코드로, nIDX)
                Call arrStrADD(GURARR_NO, GURARR(nIDX))
            End If
        Next
        With New frmGURSEL2(MNO, False)
            .MARR = CType(GURARR_NO.Clone, String())
            .MARRNO = CType(GURARR_인덱스에서코드로.Clone, Integer())
            .ShowDialog()
            F회계구분찾기 = .nReturn
            .Dispose()
        End With
    End Function
    Private Sub 전부못건드리게(ByVal tf As Boolean)
        tb구분.Enabled = Not tf
        bt구분찾기.Enabled = Not tf
        tb상호.Enabled = Not tf
        dt등록.Enabled = Not tf
        tb관리코드.Enabled = Not tf
        tb비고4.Enabled = Not tf

    End Sub
    Private Sub bt저장_Click(sender As Object, e As EventArgs) Handles bt저장.Click

        Dim sChange As String
        Dim nLoop As Integer
        If nNO = 0 Then
            MsgBox("회계구분을 선택하여 주십시요", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If tb상호.Text.Trim = "" Then
            tb상호.Focus()
            Exit Sub
        End If
        ' An unchanged name skips F중복거래처검사. A failed check returns focus to the name box without
        ' saving.
        If pCODE <> tb상호.Text Then

            If F중복거래처검사(MNO, tb상호.Text, "") = False Then tb상호.Focus() : tb상호.Select() : Exit Sub

        End If


        Me.Cursor = Cursors.WaitCursor
        Dim Conn As OleDbConnection = New OleDbConnection(ConnStr)
        If pMulti > 0 Then
            Conn = New OleDbConnection(al멀티커넥션(pMulti)(1))
        End If
        ' The row is re-read here, so the OleDbCommandBuilder can generate the UPDATE that
        ' da회계.Update runs.
        da회계 = New OleDbDataAdapter("SELECT * FROM 회계관리 WHERE MOBID=" & MNO, Conn)
        cb회계 = New OleDbCommandBuilder(da회계)
        dt회계 = New DataTable
        da회계.Fill(dt회계)
        If dt회계.Rows.Count = 0 Then
            Me.Cursor = Cursors.Arrow : MsgBox("저장실패", MsgBoxStyle.Critical) : Exit Sub
        Else
            With dt회계.Rows(0)
                '--------------------------------------------------------------------------

                .Item("상호") = drLEFT(tb상호.Text, 70)
                .Item("등록일") = DTOC4(dt등록.Value, False)
                .Item("관리코드") = drLEFT(tb관리코드.Text, 40)
                .Item("비고4") = drLEFT(tb비고4.Text, 4000)
                .Item("회계") = nNO
            End With
            Try
                Conn.Open()
                da회계.Update(dt회계)
                sChange = ""
                ' Both tables come from SELECT * on the same table, so column positions match.
                ' Decimal columns are compared through NullToNum, so a stored 5 and 5.00 are not
                ' logged as a change. Other columns are compared as text. For example, 상호 "A"
                ' changed to "B" appends "▲상호]:A→B".
                For nLoop = 0 To dt3.Columns.Count - 1
                    With dt3.Rows(0)
                        '--------------------------------------------------------------------------
                        Select Case dt3.Columns(nLoop).DataType.ToString.ToUpper
                            Case "SYSTEM.DECIMAL".ToUpper, "SYSTEM.Decimal".ToUpper, "".ToUpper
                                If NullToNum(.Item(nLoop)) <> NullToNum(dt회계.Rows(0).Item(nLoop)) Then
                                    sChange = sChange + "▲" + dt3.Columns(nLoop).Caption + "]:" + .Item(nLoop).ToString + "→" + dt회계.Rows(0).Item(nLoop).ToString
                                End If
                            Case Else
                                If .Item(nLoop).ToString <> dt회계.Rows(0).Item(nLoop).ToString Then
                                    sChange = sChange + "▲" + dt3.Columns(nLoop).Caption + "]:" + .Item(nLoop).ToString + "→" + dt회계.Rows(0).Item(nLoop).ToString
                                End If
                        End Select
                    End With
                Next
                F작업로그기록(Conn, MNO & "]:" & pCODE & "→" & tb상호.Text, "회계구분수정" & WORK, False, "", 0, sChange.Trim)
                '--------------------------------------------------------------------------
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Sub
            Finally
                Conn.Close()
            End Try
            '-------------------------
            xGurae최근읽은코드 = 0
            xDaeche최근읽은코드 = 0
        End If

        '-------------------------------

        Me.Cursor = Cursors.Arrow
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub 한개의Record를읽기()
        Dim Conn As OleDbConnection
        Conn = New OleDbConnection(ConnStr)
        ' A multi-connection index replaces the default connection string before the adapter is
        ' built. Fill opens and closes the connection itself.
        If pMulti > 0 Then
            Conn = New OleDbConnection(al멀티커넥션(pMulti)(1))
        End If
        da회계 = New OleDbDataAdapter("SELECT * FROM 회계관리 WHERE MOBID=" & MNO, Conn)
        dt회계 = New DataTable
        da회계.Fill(dt회계)
        ' With no row, the form closes with Cancel and none of the controls are filled.
        If dt회계.Rows.Count = 0 Then MsgBox("가져올 자료 없음", MsgBoxStyle.Critical) : Me.DialogResult = DialogResult.Cancel : Me.Close() : Exit Sub
        dt2 = New DataTable
        dt2 = dt회계.Copy
        dt3 = New DataTable
        dt3 = dt회계.Copy

        With dt회계.Rows(0)
            tb상호.Text = NullToStr(.Item("상호"))
            pCODE = tb상호.Text
            dt등록.Value = CTOD(NullToStr(.Item("등록일")))
            tb관리코드.Text = NullToStr(.Item("관리코드"))
            tb비고4.Text = NullToStr(.Item("비고4"))
            nNO = CInt(NullToNum(.Item("회계")))
        End With
        ' Codes outside 1..x계정최대인덱스 become 0. For example, a stored 0 or a value above the maximum
        ' shows GURARR(0), and save stays blocked until a category is picked.
        If nNO >= 1 And nNO <= x계정최대인덱스 Then
        Else
            nNO = 0
        End If

        tb구분.Text = GURARR(nNO)

    End Sub

    Private Sub bt취소_Click(sender As Object, e As EventArgs) Handles bt취소.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves focus from 상호 to 관리코드 and from 관리코드 to 비고4.
    ''' </summary>
    Private Sub tb관리코드_KeyUp(sender As Object, e As KeyEventArgs) Handles tb관리코드.KeyUp, tb상호.KeyUp

        If e.KeyCode = Keys.Enter Then
            Select Case sender.Name.ToString
                Case "tb상호"
                    tb관리코드.Focus()
                Case "tb관리코드"
                    tb비고4.Focus()
            End Select
        End If

    End Sub


    Private Sub tb구분_Click(sender As Object, e As EventArgs)
        tb상호.Focus()
    End Sub
    Private Sub 거래관리_Click(sender As Object, e As EventArgs) Handles bt연간거래.Click
        If pMulti > 0 Then
            SIGN("인프라 서버에서만 조회됩니다.", 2, "", True, False, True)
        Else
            Me.Cursor = Cursors.WaitCursor

            ' The yearly view receives the name as currently typed, even if it is unsaved. This
            ' form's WORK is passed to it as pWORK.
            With New GuraeGet3
                .c코드 = MNO
                .c멀티커넥션 = pMulti
                .c이름 = tb상호.Text
                .pWORK = WORK
                .WORK = "연간거래"
                .ShowDialog()
            End With
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

End Class
