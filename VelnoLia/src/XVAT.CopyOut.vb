Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

    '###############################################################################################################################
    '#  form의 속성,이벤트,메소드 : Private, Public, Friend, Protected 의 개념
    '###############################################################################################################################
    '# 
    '#  "Private" - 클래스내에서만 사용.  (클래스내 Private, Public, Friend 변수를 반환함.)
    '#  "Public" - 해당솔루션(프로젝트)의 어디서도 사용.
    '#  "Friend(Form인 경우 아무표시 없음)" - 그것이 포함된 어셈블리에서는 사용이 가능...(DLL로 만들경우)
    '#  "Protected" : 포함된 클래스와 그클래스로 부터 파생된 클래스에서만 사용 
    '#
    '###############################################################################################################################
    '# 
    '#  Private : 클래스내의 메소드에서 사용. (클래스내 모든 변수(Private, Public, Friend), 속성(Private, Public, Friend) 반환)
    '#  Public : Form 호출한 메소드  반환(Private 제외)
    '#  Friend: Form 호출한 메소드  반환(Private 제외)
    '# 
    '###############################################################################################################################

    ''' <summary>
    ''' dt holds the loaded invoice list. Its DefaultView is searched by invoice number, so the view
    ''' must be sorted on that key for Find to work.
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' idx keeps the view position of the last invoice looked up, or -1 when that lookup failed.
    ''' </summary>
    Dim idx As Integer

    ''' <summary>
    ''' Every ticked row is validated before anything is written. The loop stops at the first
    ''' unknown invoice number, so a file is saved only when all ticked invoices exist.
    ''' </summary>
    Private Sub 세금계산서작성_xls(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctm복사쓰기.Click

        If NTI("21172") Then Exit Sub

        Using cn As New OleDbConnection(ConnStr)
        '#1 연결 열기 
        DBConn(cn, True, False)

        Dim R, cnt As Integer
        For R = 0 To fpS.RowCount - 1
            ' Column 0 holds the tick box, and only rows whose value is True are checked and
            ' counted.
            If fpS.Cells(R, 0).Value = True Then
                Dim q As Integer = CInt(drVAL(fpS.Cells(R, f.pos("선택", True, True)).Text, True))
                idx = dt.DefaultView.Find(q)
                If idx = -1 Then
                    Me.Cursor = Cursors.Arrow
                    ' R is zero-based, so one is added to show the row as the user sees it. A
                    ' failure at grid row index 4 reports row 5.
                    MsgBox("존재하지 않는 세금No입니다 : " & R + 1, MsgBoxStyle.Critical, "세금No") : Return
                End If
                cnt += 1
            End If
        Next

        ' With no ticked rows there is nothing to write, so the save dialog never opens.
        If cnt = 0 Then Me.Cursor = Cursors.Arrow : SIGN("대상이 선택되지 않았습니다.", 2, "대상No", True, False, True) : Return

        Dim dlg As New SaveFileDialog
        dlg.FileName = "부가세.xls"
        dlg.Filter = "액셀파일(*.xls)|*.xls|All Files|*.*"

        Try
            If dlg.ShowDialog() = DialogResult.OK Then
                ' A name that is blank after trimming ends the save without a message.
                If dlg.FileName.Trim() = "" Then Exit Sub
                ' Writes the whole spread as XML under the chosen name, unticked rows included,
                ' even with the .xls default name.
                FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(fp, dlg.FileName, True)
                MsgBox(cnt & "건의 세금계산서에 대한 작성이 완료되었습니다.")
            End If
        Catch ex As Exception
            ' Any save failure is shown to the user and is not rethrown.
            MsgBox(ex.Message)
        End Try
        End Using

    End Sub

End Class
