Imports System.IO
Imports System.Data.OleDb
Imports System.ServiceProcess
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine
Imports _4_CommonLibrary

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Preset default values by slot: 0–1 fill columns zsg/zsh, 2–3 fill zsi/zsj, 4–5 fill 부가세 and
    ''' 단가, 8 fills 결제구분, and 9–10 fill zsk/zsl. fp_KeyDown blanks slots, including 6–7, when the
    ''' matching cells are cleared.
    ''' </summary>
    Private zqw As Object()
    ''' <summary>
    ''' Set to True just before CheckDangaTextChange runs after 결제구분 is filled.
    ''' </summary>
    Private zsx As Boolean
    ''' <summary>
    ''' Set by dontDeleteResultTxt and dontSaveDB from whether their marker files exist.
    ''' </summary>
    Private ztt As Boolean
    Private ztu As Boolean

    ''' <summary>
    ''' Fills only blank cells of row arow from zqw, each block gated by its zrg switch, so text
    ''' already in a cell is never overwritten. Example: with zrg(0)="1", zqw(0)="105", an empty zsg
    ''' cell and 결제구분 not 계좌이체, zsg gets 105, zsh gets zqw(1), and get_danga runs for customer 105.
    ''' </summary>
    Private Sub fpSClick(ByVal arow As Integer)
        Dim n As Integer
        Dim defColor As Color
        '업체
        If fpS.Cells(arow, zsg).Text = "" And fpS.Cells(arow, zrt.pos("결제구분", True, True)).Text <> "계좌이체" Then
            If Convert.ToInt32(zrg(0)) = 1 And zqw(0) <> "" Then
                fpS.Cells(arow, zsg).Text = zqw(0)
                fpS.Cells(arow, zsh).Text = zqw(1)

                '판매단가 가져오기
                get_danga(CInt(util.drVAL(zqw(0), True)), arow)


                ' For 외상매출 or 비사업외상 rows, 매입처구분 decides the index: 본사출고 gives 16, anything else
                ' 126. The same index is written to GT매입처코드 and used to read the name from
                ' config.GURARR.
                If fpS.Cells(arow, zrt.pos("매출구분", True, True)).Text = "외상매출" Or fpS.Cells(arow, zrt.pos("매출구분", True, True)).Text = "비사업외상" Then
                    Select Case fpS.Cells(arow, zrt.pos("매입처구분", True, True)).Text
                        Case "본사출고"
                            n = 16
                        Case Else
                            n = 126
                    End Select

                    fpS.Cells(arow, zrt.pos("간판매입처", True, True)).Text = config.GURARR(n)
                    fpS.Cells(arow, zrt.pos("GT매입처코드", True, True)).Text = n

                End If
            End If
        End If

        '바코드
        If fpS.Cells(arow, zsi).Text = "" And (fpS.Cells(arow, zrt.pos("제품명", True, True)).Text = "계좌이체" Or fpS.Cells(arow, zrt.pos("제품명", True, True)).Text = "상품권") Then
            ' This block runs only when 제품명 is 계좌이체 or 상품권.
            If Convert.ToInt32(zrg(1)) = 1 Then
                fpS.Cells(arow, zsi).Text = zqw(2)
                fpS.Cells(arow, zsj).Text = zqw(3)
            End If
        End If

        '단가
        If fpS.Cells(arow, zrt.pos("거래단가", True, True)).Text = "" And Not fpS.Cells(arow, zrt.pos("단가", True, True)).Locked Then
            ' The price block runs only while 거래단가 is empty and 단가 is still unlocked, so a price
            ' locked earlier stays as it is.
            If zsr = True Then
                fpS.Cells(arow, zrt.pos("단가", True, True)).BackColor = zss
                fpS.Cells(arow, zrt.pos("단가", True, True)).Locked = True
                fpS.Cells(arow, zrt.pos("수정자", True, True)).Text = DBUtil.SaRead("", config.x사원고정, False).ToString
                fpS.Cells(arow, zrt.pos("수정자코드", True, True)).Text = config.x사원고정
            Else
                '20171226 비사업자 단가 자동입력
                If Convert.ToInt32(zrg(2)) = 1 Then
                    fpS.Cells(arow, zrt.pos("단가", True, True)).Text = zqw(5)
                    fpS.Cells(arow, zrt.pos("부가세", True, True)).Text = zqw(4)
                End If
                ' defColor is never assigned, so this writes the default Color value, Color.Empty.
                fpS.Cells(arow, zrt.pos("단가", True, True)).BackColor = defColor
                fpS.Cells(arow, zrt.pos("단가", True, True)).Locked = False
            End If
        End If

        '결제구분
        If fpS.Cells(arow, zrt.pos("결제구분", True, True)).Text = "" Then
            ' Filling 결제구분 also sets 출고창고명 and raises zsx before CheckDangaTextChange(True), so
            ' that call already sees the flag set.
            If Convert.ToInt32(zrg(4)) = 1 Then
                fpS.Cells(arow, zrt.pos("결제구분", True, True)).Text = zqw(8)
                fpS.Cells(arow, zrt.pos("출고창고명", True, True)).Text = "본사창고"
                zsx = True
                CheckDangaTextChange(True)
            End If
        End If
        ' Credit defaults apply only while rb여신 is checked. They are keyed on zsl being empty,
        ' although both zsk and zsl are written.
        If rb여신.Checked = True Then
            If fpS.Cells(arow, zsl).Text = "" Then
                If Convert.ToInt32(zrg(5)) = 1 Then
                    fpS.Cells(arow, zsk).Text = zqw(9)
                    fpS.Cells(arow, zsl).Text = zqw(10)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the staff code for cusCode through DBUtil.GuraeReadFast on a connection opened and
    ''' closed here. There are three outcomes. If zsr is set, the fixed staff member is written
    ''' under zss shading. If the code is positive, that staff member's name and code are written
    ''' and the cell is locked with zst. If the code is zero or negative, the zrg(2) price default
    ''' from zqw is applied and the cell is unlocked.
    ''' </summary>
    Private Sub get_danga(ByVal cusCode As Integer, ByVal arow As Integer)
        Dim conn As OleDbConnection
        Dim saCode As Integer
        Dim defColor As Color

        conn = New OleDbConnection(config.ConnStr)
        conn.Open()
        saCode = CInt(DBUtil.GuraeReadFast(conn, "", cusCode, False, False))
        If zsr = True Then
            fpS.Cells(arow, zrt.pos("", True, True)).BackColor = zss
            fpS.Cells(arow, zrt.pos("", True, True)).Locked = True
            fpS.Cells(arow, zrt.pos("", True, True)).Text = DBUtil.SaRead("", config.x사원고정, False).ToString
            fpS.Cells(arow, zrt.pos("", True, True)).Text = config.x사원고정
        ElseIf saCode > 0 Then
            fpS.Cells(arow, zrt.pos("", True, True)).Text = DBUtil.SaRead("", saCode, False).ToString
            fpS.Cells(arow, zrt.pos("", True, True)).Text = saCode
            fpS.Cells(arow, zrt.pos("", True, True)).Locked = True
            fpS.Cells(arow, zrt.pos("", True, True)).BackColor = zst
        Else
            If Convert.ToInt32(zrg(2)) = 1 Then
                fpS.Cells(arow, zrt.pos("", True, True)).Text = zqw(5)
                fpS.Cells(arow, zrt.pos("", True, True)).Text = zqw(4)
            End If
            fpS.Cells(arow, zrt.pos("", True, True)).BackColor = defColor
            fpS.Cells(arow, zrt.pos("", True, True)).Locked = False
        End If
        conn.Close()
    End Sub

    ''' <summary>
    ''' Stores in ztt whether Result.txt exists in the application directory. The value reflects the
    ''' file only at the moment of the call.
    ''' </summary>
    Public Sub dontDeleteResultTxt()
        Dim filePath As String = My.Application.Info.DirectoryPath + "\Result.txt"
        If File.Exists(filePath) Then
            ztt = True
        Else
            ztt = False
        End If
    End Sub
    ''' <summary>
    ''' Same check as dontDeleteResultTxt, but for Set_Condition.set, with the result stored in ztu.
    ''' </summary>
    Public Sub dontSaveDB()
        Dim filePath As String = My.Application.Info.DirectoryPath + "\Set_Condition.set"
        If File.Exists(filePath) Then
            ztu = True
        Else
            ztu = False
        End If
    End Sub
    ''' <summary>
    ''' With chk다중선택 checked, sends every row whose check cell is True to rgScCopy, then unchecks
    ''' the header box and column 0 of every row. Without it, only the active row is copied.
    ''' </summary>
    Private Sub btn입력초기화_Click(sender As Object, e As EventArgs) Handles btn입력초기화.Click
        Dim c As Boolean
        If chk다중선택.Checked = True Then
            For i As Integer = 0 To fpS.RowCount - 1
                ' The first pass only detects a selection, so when nothing is checked no row is
                ' copied and the cursor is left unchanged.
                If fpS.Cells(i, zrt.pos("", True, True)).Value = True Then c = True
            Next
            If c = False Then
                MsgBox("선택된 항목이 없습니다")
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            For j As Integer = 0 To fpS.RowCount - 1
                If fpS.Cells(j, zrt.pos("", True, True)).Value = True Then
                    rgScCopy(j)
                End If
            Next
            MsgBox("완료 되었습니다.")

            'spread 체크박스 체크 해제
            fpS.ColumnHeader.Cells(1, 0).Value = False
            For i As Integer = 0 To fpS.RowCount - 1
                fpS.Cells(i, 0).Value = False
            Next

            Cursor = Cursors.Default

            Exit Sub
        Else
            rgScCopy(fpS.ActiveRowIndex)
            MsgBox("완료 되었습니다.")
        End If

    End Sub
    ''' <summary>
    ''' On Backspace, clears the cell group the active column belongs to, along with the zqw slots
    ''' that feed it, so a later fpSClick writes blanks instead of restoring the old values.
    ''' </summary>
    Private Sub fp_KeyDown(sender As Object, e As KeyEventArgs) Handles fp.KeyDown
        Dim LCNT As Integer, col As Integer
        Dim defColor As Color

        LCNT = fpS.ActiveRowIndex
        col = fpS.ActiveColumnIndex
        Select Case e.KeyCode
            Case Keys.Back

                Select Case col

                    ' Clearing either customer cell clears both, recolors zsg with zsu, and also
                    ' blanks 거래처코드, 거래처명 and their slots 6 and 7.
                    Case zsg, zsh
                        fpS.Cells(LCNT, zsg).Text = ""
                        fpS.Cells(LCNT, zsg).BackColor = zsu
                        fpS.Cells(LCNT, zsh).Text = ""
                        zqw(0) = ""
                        zqw(1) = ""

                        '20180102 거래처 입력값 삭제시 거래처 사업번호 , 이름도 삭제
                        fpS.Cells(LCNT, zrt.pos("거래처코드", True, True)).Text = ""
                        fpS.Cells(LCNT, zrt.pos("거래처명", True, True)).Text = ""
                        zqw(6) = ""
                        zqw(7) = ""

                        ' 비사업외상 rows get 단가 unlocked even when zsr is set. The next check unlocks
                        ' every row when zsr is False.
                        If fpS.Cells(LCNT, zrt.pos("매출구분", True, True)).Text = "비사업외상" Then
                            fpS.Cells(LCNT, zrt.pos("단가", True, True)).Locked = False
                            fpS.Cells(LCNT, zrt.pos("단가", True, True)).BackColor = defColor
                        End If

                        If Not zsr Then
                            fpS.Cells(LCNT, zrt.pos("단가", True, True)).BackColor = defColor
                            fpS.Cells(LCNT, zrt.pos("단가", True, True)).Locked = False
                        End If

                    Case zsi, zsj
                        fpS.Cells(LCNT, zsi).Text = ""
                        fpS.Cells(LCNT, zsj).Text = ""
                        zqw(2) = ""
                        zqw(3) = ""

                    ' Backspace on 출고창고명 clears only 결제구분 and leaves the warehouse name in place.
                    Case zrt.pos("결제구분", True, True), zrt.pos("출고창고명", True, True)
                        fpS.Cells(LCNT, zrt.pos("결제구분", True, True)).Text = ""

                    ' Clearing 거래단가 or 단가 blanks only 단가, but drops both price defaults zqw(4) and
                    ' zqw(5).
                    Case zrt.pos("거래단가", True, True), zrt.pos("단가", True, True)
                        fpS.Cells(LCNT, zrt.pos("단가", True, True)).Text = ""
                        zqw(4) = ""
                        zqw(5) = ""
                End Select

                ' This check sits outside the Select, so it runs whichever branch matched, but
                ' only while rb여신 is checked.
                If rb여신.Checked AndAlso (col = zsl Or col = zsk) Then
                    fpS.Cells(LCNT, zsl).Text = ""
                    fpS.Cells(LCNT, zsk).Text = ""
                    zqw(9) = ""
                    zqw(10) = ""
                End If
        End Select
    End Sub

End Class
