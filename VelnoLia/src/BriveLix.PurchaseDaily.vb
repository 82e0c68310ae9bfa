Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Partial Public Class BriveLix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Formatted from dt1 and dt2 in the click handler and passed to DemoCheck.
    ''' </summary>
    Dim s월일자, e월일자 As String
    Dim sYear, sMonth As Integer
    ''' <summary>
    ''' Passed to JIGARR만들기 along with the list; a value of -1 afterwards stops the report.
    ''' </summary>
    Dim i지점수 As Integer
    Dim arrIndex() As Integer
    Dim print As frmPRINT
    Dim j As C지점고정

    Private Sub bt구매수금지출일보_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt구매수금지출일보.Click
        If 암호사용(13468) Then Exit Sub
        ' Copying dt1 into dt2 makes the range one day, e.g. a start of the 5th gives the 5th to
        ' the 5th.
        dt2.Value = dt1.Value
        Me.s월일자 = DTOC(dt1.Value, False, 0)
        Me.e월일자 = DTOC(dt2.Value, False, 0)

        If DemoCheck(Me.s월일자, Me.e월일자, Me.sYear, Me.sMonth, True) = False Then Exit Sub
        arrIndex = j.JIGARR만들기(Me.lst지점, i지점수, rd본사.Checked, rd지점.Checked, True)
        '선택없거나 본점이면 종료 
        If Me.i지점수 = -1 Then
            Exit Sub
        ElseIf Me.rd본지점.Checked = True Then
            MsgBox("점포를 선택후 다시 조회하여 주시기 바랍니다. ")
            Exit Sub
        End If

        GroupBox(True)

        ' A new print window is created on each click and added to al독립폼 with an empty string.
        print = New frmPRINT
        al독립폼.Add(New Object() {print, ""})
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Runs after all checks pass and the print window exists; the wait cursor is not reset in
        ' this handler.
        Call F구매수금지출일보()
    End Sub

End Class
