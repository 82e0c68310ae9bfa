Partial Public Class XORDER
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ' The two lost layout keys are given as markers of their own names: util.cfg keeps a key's first 10 characters,
    ' and "XORDER.autp" and "XORDER.auts" would both be "#XORDER.au".
    Private autp As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("autp")
    Private s화면설정 As String
    Private auts As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4("auts")
    Private s온라인수주폭설정 As String
    Private is단가환산 As Boolean
    Private is검수량기록 As Boolean
#End Region
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Resetting the window state first makes Height, Width, Top and Left report the normal
        ' bounds rather than maximized or minimized ones.
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Dim i As Integer
        Dim st As String

        'FpS 열별 칼럼넓이
        st = ""
        st += util.drSTR(CDec(Me.Height), 4)
        st += util.drSTR(CDec(Me.Width), 4)
        st += util.drSTR(CDec(Me.Top), 5)
        st += util.drSTR(CDec(Me.Left), 5)
        ' There is one entry per fpS column, so the string grows with the column count, and the
        ' order of appends fixes each value's position.
        For i = 0 To Me.fpS.Columns.Count - 1
            st += util.drSTR(CDec(Me.fpS.Columns(i).Width), 3)
        Next
        st += util.StrIF(Me.ctm완료된내역숨기기.Checked, "1", "0")

        ' The write is skipped when nothing has changed from the string held in s화면설정.
        If s화면설정 <> st Then
            util.cfg(autp, st)
        End If

        st = ""
        For i = 0 To FpGTITS.Columns.Count - 1
            st += util.drSTR(CDec(Me.FpGTITS.Columns(i).Width), 3)
        Next
        st += util.StrIF(Me.ck건별조회.Checked, "1", "0")
        st += util.drSTR(CDec(Me.Panel1.Height), 3)

        ' The two notification items map to 0 or 1, and 2 is stored when neither is checked.
        If Me.ctm온라인주문신청알림0.Checked Then
            st += "0"
        ElseIf Me.ctm온라인주문신청알림1.Checked Then
            st += "1"
        Else
            st += "2"
        End If

        st += util.drSTR(CDec(Me.cb온라인수주.SelectedIndex), 1)
        st += util.StrIF(is단가환산, "1", "0")
        st += util.StrIF(Me.ctm검색기간기억.Checked, "1", "0")
        st += util.DTOC(Me.dt1.Value, False, 0)
        st += util.DTOC(Me.dt2.Value, False, 0)
        st += util.drSTR(CDec(Me.cb정렬.SelectedIndex), 2)
        st += util.StrIF(is검수량기록, "1", "0")

        ' This is the same change check as above, made against s온라인수주폭설정.
        If s온라인수주폭설정 <> st Then util.cfg(auts, st)
        If WORK = 1 Then
            util.cfg("", util.DTOC(dt1.Value, False, 0))
        Else
            util.cfg("", util.DTOC(dt1.Value, False, 0))
        End If
    End Sub
End Class
