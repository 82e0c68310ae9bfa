Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Imports System.Web.Mail
Imports System.ServiceProcess
Imports System.Management
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.Net.Json
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports Microsoft.Office


Partial Public Class PaperOrder : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current entries when the form closes by joining 19 cell values in a fixed order,
    ''' each followed by a tab, and passing the result to cfg under the sheet's name. Any code that
    ''' reads this string back splits it by position, so adding, removing or reordering a field
    ''' shifts every later field.
    ''' </summary>
    Private Sub PaperOrder_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim s As String = ""

        s &= Me.FpS.Cells(2, 2).Text & vbTab ' 봉투번호
        s &= Me.FpS.Cells(2, 5).Text & vbTab ' 대표봉투수량
        s &= Me.FpS.Cells(3, 5).Text & vbTab ' 대표매수
        s &= Me.FpS.Cells(4, 2).Text & vbTab ' 명함번호
        s &= Me.FpS.Cells(4, 5).Text & vbTab ' 대표카드수량
        s &= Me.FpS.Cells(5, 5).Text & vbTab ' 대표카드수량
        s &= Me.FpS.Cells(6, 2).Text & vbTab ' L/B 규격
        s &= Me.FpS.Cells(8, 7).Text & vbTab ' PAPER
        s &= Me.FpS.Cells(9, 7).Text & vbTab ' PAPER
        s &= Me.FpS.Cells(10, 7).Text & vbTab ' PAPER
        s &= Me.FpS.Cells(11, 7).Text & vbTab ' PAPER
        s &= Me.FpS.Cells(12, 7).Text & vbTab ' PAPER
        s &= Me.FpS.Cells(13, 7).Text & vbTab ' PAPER
        s &= Me.FpS.Cells(14, 7).Text & vbTab ' PAPER
        s &= Me.FpS.Cells(15, 7).Text & vbTab ' PAPER
        ' The three check box cells in rows 20 to 22 of column 7 are stored as T or F from their
        ' Boolean value instead of their display text.
        s &= StrIF(CBool(Me.FpS.Cells(20, 7).Value), "T", "F") & vbTab ' PAPER
        s &= StrIF(CBool(Me.FpS.Cells(21, 7).Value), "T", "F") & vbTab ' PAPER
        s &= StrIF(CBool(Me.FpS.Cells(22, 7).Value), "T", "F") & vbTab ' PAPER
        s &= Me.FpS.Cells(23, 7).Text & vbTab ' PAPER
        cfg(Me.FpS.Name, s)
    End Sub
  
    ''' <summary>
    ''' KeyPreview lets the form see key presses before the focused control does. Sheet setup in
    ''' Load always runs; 계좌변경보여주기 runs only when isPaperOrder1510호출 is False.
    ''' </summary>
    Private Sub Paper주문서_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True

        Load()
        If isPaperOrder1510호출 Then Exit Sub ' PaperOrder1510 폼으로 사용되는 경우
        계좌변경보여주기()
    End Sub
    ''' <summary>
    ''' Public, so the sheet setup can run without the Load event. It locks every cell by default,
    ''' turns rows 20 to 22 of column 7 into two-state check boxes, writes the program prompt into
    ''' row 19, and hides the account boxes for some sessions.
    ''' </summary>
    Public Sub Load()
        Me.Fp.ScrollBarTrackPolicy = ScrollBarTrackPolicy.Both

        Me.FpS.Rows.Default.Resizable = False
        Me.FpS.Columns.Default.Resizable = False
        Me.Fp.SetCursor(CursorType.LockedCell, Cursors.No)
        Me.Fp.SetCursor(CursorType.Normal, Cursors.IBeam)
        Me.FpS.DefaultStyle.CellType = util_Farpoint.TxtCell
        ' With every cell locked by default, only cells unlocked in the sheet design accept input,
        ' and the No cursor set above marks the locked ones.
        Me.FpS.DefaultStyle.Locked = True

        Dim tmp_CheckCell As New FarPoint.Win.Spread.CellType.CheckBoxCellType
        tmp_CheckCell.ThreeState = False
        tmp_CheckCell.TextTrue = "           "

        tmp_CheckCell.TextFalse = ""
        ' These three check boxes are the PO, tax invoice and statement flags that F주문_신버전 reads
        ' as Boolean and the Closing handler saves as T or F.
        Me.FpS.Cells(20, 7, 22, 7).CellType = tmp_CheckCell
        Me.FpS.Cells(20, 7, 22, 7).ForeColor = Color.Black

        Me.FpS.Cells.Get(19, 0).Value = "사용하는 프로그램을 선택해 주십시요."

        ' If either xJIGWON or MAINWORK is non-empty, the bank, account, holder and fax boxes and
        ' the change button are hidden.
        If xJIGWON <> "" Or MAINWORK <> "" Then
            tb은행.Visible = False
            tb계좌.Visible = False
            tb예금주.Visible = False
            tb팩스.Visible = False
            bt계좌변경.Visible = False
        Else
            ' Otherwise tb계좌 is made visible.
            tb계좌.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Make전체명령하달 runs only when CompanyNew returns OK. The dialog is disposed and 계좌변경보여주기 runs on
    ''' OK and on cancel alike.
    ''' </summary>
    Private Sub bt사용회사_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt사용회사.Click
        Dim dlg As New CompanyNew
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Make전체명령하달("", "사용회사변경")
        End If
        dlg.Dispose()
        계좌변경보여주기()
    End Sub

    ''' <summary>
    ''' The checks run in sheet order and stop at the first failure. Each failure after the envelope
    ''' number also selects the missing cell and opens it for editing. Sending happens only after
    ''' every check passes.
    ''' </summary>
    Private Sub bt주문_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt주문.Click
        If Me.FpS.Cells(2, 2).Text.Trim = "" Then
            MsgBox("봉투번호건이 누락되었습니다.") : Exit Sub
        ElseIf Me.FpS.Cells(2, 5).Text.Trim = "" Then
            MsgBox("봉투수량이 누락되었습니다.") : Me.FpS.SetActiveCell(2, 5) : Me.Fp.EditMode = True : Exit Sub
        ElseIf Me.FpS.Cells(4, 5).Text.Trim = "" Then
            MsgBox("명함수량이 누락되었습니다.") : Me.FpS.SetActiveCell(4, 5) : Me.Fp.EditMode = True : Exit Sub
        ElseIf Me.FpS.Cells(5, 5).Text.Trim = "" Then
            MsgBox("명함수량이 누락되었습니다.") : Me.FpS.SetActiveCell(5, 5) : Me.Fp.EditMode = True : Exit Sub
        ElseIf Me.FpS.Cells(6, 2).Text.Trim = "" Then
            MsgBox("L/B 규격이 누락되었습니다.") : Me.FpS.SetActiveCell(6, 2) : Me.Fp.EditMode = True : Exit Sub

        ElseIf Me.FpS.Cells(18, 5).Text.Trim = "" Or SUBS(Me.FpS.Cells(18, 5).Text, 4, 2).Trim.Length = 0 Then
            MsgBox("텝스번호가 누락되었습니다.") : Me.FpS.SetActiveCell(18, 5) : Me.Fp.EditMode = True : Exit Sub

        ElseIf Me.FpS.Cells(18, 2).Text.Trim = "" Then
            MsgBox("텝스 문서번호가 누락되었습니다.") : Me.FpS.SetActiveCell(18, 2) : Me.Fp.EditMode = True : Exit Sub
        ElseIf Me.FpS.Cells(16, 7).Text.Trim = "계좌미등록" Then
            MsgBox("작업 회사 계좌가 설정되지 않았습니다.") : Me.FpS.SetActiveCell(16, 7) : Me.Fp.EditMode = True : Exit Sub
        End If

        ' Passing True makes F주문_신버전 show the sent message and open QNAnew after a successful
        ' send.
        F주문_신버전(True) ' 메신저로 주문

    End Sub

    ''' <summary>
    ''' Runs the same checks as bt주문_Click, except that the tax number test takes one character from
    ''' SUBS here instead of two. It then prints rather than sending.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        If Me.FpS.Cells(2, 2).Text.Trim = "" Then
            MsgBox("봉투번호건이 누락되었습니다.") : Exit Sub
        ElseIf Me.FpS.Cells(2, 5).Text.Trim = "" Then
            MsgBox("봉투수량이 누락되었습니다.") : Me.FpS.SetActiveCell(2, 5) : Me.Fp.EditMode = True : Exit Sub
        ElseIf Me.FpS.Cells(4, 5).Text.Trim = "" Then
            MsgBox("명함수량이 누락되었습니다.") : Me.FpS.SetActiveCell(4, 5) : Me.Fp.EditMode = True : Exit Sub
        ElseIf Me.FpS.Cells(5, 5).Text.Trim = "" Then
            MsgBox("명함수량이 누락되었습니다.") : Me.FpS.SetActiveCell(5, 5) : Me.Fp.EditMode = True : Exit Sub
        ElseIf Me.FpS.Cells(6, 2).Text.Trim = "" Then
            MsgBox("L/B 규격이 누락되었습니다.") : Me.FpS.SetActiveCell(6, 2) : Me.Fp.EditMode = True : Exit Sub

        ElseIf Me.FpS.Cells(18, 5).Text.Trim = "" Or SUBS(Me.FpS.Cells(18, 5).Text, 4, 1).Trim.Length = 0 Then
            MsgBox("텝스번호가 누락되었습니다.") : Me.FpS.SetActiveCell(18, 5) : Me.Fp.EditMode = True : Exit Sub

        ElseIf Me.FpS.Cells(18, 2).Text.Trim = "" Then
            MsgBox("텝스 문서번호가 누락되었습니다.") : Me.FpS.SetActiveCell(18, 2) : Me.Fp.EditMode = True : Exit Sub
        ElseIf Me.FpS.Cells(16, 7).Text.Trim = "계좌미등록" Then
            MsgBox("작업 회사 계좌가 설정되지 않았습니다.") : Me.FpS.SetActiveCell(16, 7) : Me.Fp.EditMode = True : Exit Sub
        End If

        F주문서인쇄()
    End Sub

    ''' <summary>
    ''' Builds the order summary from fixed cells, asks for Yes or No, and then sends the summary
    ''' through F메신저처리. It returns False on No or when sending fails. It returns True otherwise, and
    ''' a controls only the follow-up message and the QNAnew form.
    ''' </summary>
    Private Function F주문_신버전(ByVal a As Boolean) As Boolean
        Dim s As String
        With Me.FpS
            s = "*** Paper & Board 주문입니다. ***" & vbCrLf & vbCrLf & "봉투번호 : " & .Cells(2, 2).Text & vbCrLf & _
                                                         "대표봉투수량 : " & .Cells(2, 5).Text & vbCrLf & _
                                                         "대표매수 : " & .Cells(3, 5).Text & vbCrLf & _
                                                         "명함번호 : " & .Cells(4, 2).Text & vbCrLf & _
                                                         "대표카드수량 : " & .Cells(4, 5).Text & vbCrLf & _
                                                         "대표카드수량 : " & .Cells(5, 5).Text & vbCrLf & _
                                                         "L/B규격 : " & .Cells(6, 2).Text & vbCrLf & _
                                                         "문서번호 : " & .Cells(18, 2).Text & vbCrLf & _
                                                         "Tax번호 : " & .Cells(18, 5).Text & vbCrLf & _
                                                         "사용회사 : " & .Cells(17, 7).Text & vbCrLf & _
                                                         "작업회사 : " & .Cells(16, 7).Text & vbCrLf
            ' A paper line is added only when drVAL gives a value above zero for the cell text, so
            ' blank or zero rows 8 to 15 are left out of the summary.
            If drVAL(.Cells(8, 7).Text, True) > 0 Then ' PAPER
                s &= vbCrLf & .Cells(8, 7).Text & " 입니다."
            End If
            If drVAL(.Cells(9, 7).Text, True) > 0 Then ' PAPER
                s &= vbCrLf & .Cells(9, 7).Text & " 입니다."
            End If
        End With

        If drVAL(Me.FpS.Cells(10, 7).Text, True) > 0 Then ' PAPER
            s &= vbCrLf & Me.FpS.Cells(10, 7).Text & " 입니다."
        End If
        If drVAL(Me.FpS.Cells(11, 7).Text, True) > 0 Then ' PAPER
            s &= vbCrLf & Me.FpS.Cells(11, 7).Text & " 입니다."
        End If
        If drVAL(Me.FpS.Cells(12, 7).Text, True) > 0 Then ' PAPER
            s &= vbCrLf & Me.FpS.Cells(12, 7).Text & " 입니다."
        End If
        If drVAL(Me.FpS.Cells(13, 7).Text, True) > 0 Then ' PAPER
            s &= vbCrLf & Me.FpS.Cells(13, 7).Text & " 입니다."
        End If
        If drVAL(Me.FpS.Cells(14, 7).Text, True) > 0 Then ' PAPER
            s &= vbCrLf & Me.FpS.Cells(14, 7).Text & " 입니다."
        End If
        If drVAL(Me.FpS.Cells(15, 7).Text, True) > 0 Then ' PAPER
            s &= vbCrLf & Me.FpS.Cells(15, 7).Text & " 입니다."
        End If
        s &= vbCrLf
        ' The check box Value is compared to True directly. Only checked boxes add their issue
        ' line.
        If Me.FpS.Cells(20, 7).Value = True Then ' PAPER
            s &= vbCrLf & "PO 발행합니다."
        End If
        If Me.FpS.Cells(21, 7).Value = True Then ' PAPER
            s &= vbCrLf & "세금계산서 발행합니다."
        End If
        If Me.FpS.Cells(22, 7).Value = True Then ' PAPER
            s &= vbCrLf & "거래명세표 발행합니다."
        End If
        If Me.FpS.Cells(23, 7).Text.Trim <> "" Then ' PAPER
            s &= vbCrLf & vbCrLf & Me.FpS.Cells(23, 7).Text
        End If
        ' The text of row 27, column 1 is placed inside the confirmation question.
        s &= vbCrLf & vbCrLf & "입니다. 주문처리하겠습니까? " & Me.FpS.Cells(27, 1).Text & " 이 문서파일은 종이주문메뉴에서 확인가능합니다."
        ' Nothing is sent when the user answers No.
        If MsgBox(s, MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then Return False

        ' The whole prompt, including the question, becomes the order detail sent. The recipient
        ' code is the text of row 4, column 2, the same cell shown as 명함번호 in the summary.
        Dim 주문상세정보 As String = s
        Dim 받는사람코드 As String = Me.FpS.Cells(4, 2).Text
        Dim 제목 As String = "세액포함계좌로 송금했습니다. 명세서발행요청건입니다."
        Dim 내용 As String = ""
        Dim 세액포함여부 As String = ""
        Dim 송금액합계 As String = ""
        Dim 메일을_보낸다 As Boolean = False
        Dim 미리보기 As Boolean = False
        Dim 화면업데이트 As Boolean = False
        Dim 중요도 As Integer = -1
        ' Sends a fixed title with empty content and amount fields, all flags False and importance
        ' -1. On failure the cursor is reset and False is returned.
        If F메신저처리(주문상세정보, 받는사람코드, 제목, 내용, 세액포함여부, 송금액합계, 메일을_보낸다, 미리보기, 화면업데이트, 중요도, False, "", "", "") = False Then
            Me.Cursor = Cursors.Arrow : Return False
        End If
        If a Then
            MsgBox("연락처로 주문정보를 전송했습니다. 결과는 연락처로 통보하겠습니다.", MsgBoxStyle.Information, "주문품목확인필터에 결과가 표시됩니다.")
            F독립폼관리(New QNAnew, "", False, False)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Opens a print form that is registered in config.al독립폼 with an empty tag. Its own sheet is
    ''' removed and replaced by fpUTIL.fpClone of this form's sheet, and it is shown modally.
    ''' </summary>
    Public Sub F주문서인쇄()
        Dim a As New frmPRINT

        config.al독립폼.Add(New Object() {a, ""})
        a.Text = Me.Text
        a.Title = a.Text
        a.is견적서 = True
        a.is그리드 = False
        a.is공급자인쇄 = False
        a.is고정폭줄 = True
        a.fp.Sheets.Remove(a.fpS)
        a.fp.Sheets.Add(fpUTIL.fpClone(Me.FpS))
        a.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closes the form without ordering or printing.
    ''' </summary>
    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.Close()
    End Sub
End Class
