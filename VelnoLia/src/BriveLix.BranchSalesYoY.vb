Option Explicit On
Imports System.Data.OleDb

Partial Public Class BriveLix
    Inherits System.Windows.Forms.Form

    Dim 시작일자 As String
    Dim 종료일자 As String
    Dim 증감년도 As Integer
    Dim 증감월 As Integer

    Dim 지점개수 As Integer
    Dim JIGARR() As Integer
    Dim ITEMARR() As String
    Dim 출력폼 As frmPRINT

    Private Sub bt매출액지점별증감현황전년대비_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt매출액지점별증감현황전년대비.Click
        ' Stops silently unless permission 13476 is granted.
        If Not 프로그램정보.권한부여(13476) Then Exit Sub

        ' Copying dt1 into dt2 makes the start and end date the same day.
        dt2.Value = dt1.Value
        시작일자 = DTOC(dt1.Value, False, 0)
        종료일자 = DTOC(dt2.Value, False, 0)

        ' A False result from DemoCheck cancels the report before any data loads.
        If DemoCheck(시작일자, 종료일자, 증감년도, 증감월, True) = False Then Exit Sub

        If rd증감현황_지점.Checked = True Then
            ' Branch mode: a 지점개수 of -1 after JIGARR만들기 ends the click.
            JIGARR = m지점고정.JIGARR만들기(lst지점, 지점개수, rd본사.Checked, rd지점.Checked, False)
            If 지점개수 = -1 Then Exit Sub
        Else
            Dim cn As OleDbConnection = New OleDbConnection(ConnStr)
            Dim dt As DataTable = New DataTable
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(프로그램정보.SQLTEXT(2602994), cn)

            da.Fill(dt)

            ' An empty item list ends the click before a print window opens.
            If dt.Rows.Count = 0 Then Exit Sub

            ' With two or more rows, a blank first column in the second row drops that second row,
            ' so three rows become two.
            If dt.Rows.Count >= 2 Then
                If NullToStr(dt.Rows(1)(0)) = "" Then
                    dt.Rows.RemoveAt(1)
                End If
            End If

            ' Both arrays get one slot per remaining row.
            ReDim JIGARR(dt.Rows.Count - 1)
            ReDim ITEMARR(dt.Rows.Count - 1)

            Dim i As Integer

            For i = 0 To dt.Rows.Count - 1
                ITEMARR(i) = NullToStr(dt.Rows(i)(0))
            Next

        End If

        품목표시구분(True)

        출력폼 = New frmPRINT
        al독립폼.Add(New Object() {출력폼, ""})
        ' The wait cursor is not reset within this handler.
        Me.Cursor = Cursors.WaitCursor
        F증감현황()
    End Sub


End Class
