Imports System.IO
Imports System.Threading

Partial Public Class PDA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the base-data download button by checking the device link unless isScheduleTransMode
    ''' is set, then passing a sort-order check and the MISUCHECK gate. It then copies two XDIR
    ''' files to arsPath on the device through mRapi, calls F진행현황끝(True), and starts F기초자료만들기 on a
    ''' background thread.
    ''' </summary>
    Dim mRapi As OpenNETCF.Desktop.Communication.RAPI

    Dim arsPath As String

    Dim guitherad As Thread
    Dim isScheduleTransMode As Boolean

    ''' <summary>
    ''' Connects the device link (the same RAPI object the connect button uses) when it is not
    ''' connected yet, and tells whether a device answered.
    ''' </summary>
    Private Function F연결() As Boolean
        If mRapi Is Nothing Then mRapi = airj
        If Not mRapi.Connected Then mRapi.Connect(False, -1)
        Return mRapi.Connected
    End Function

    Private Sub bt기초자료다운로드_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt기초자료다운로드.Click
        If Not isScheduleTransMode Then
            ' OrElse reads mRapi.Connected only after F연결 returns True.
            If Not F연결() OrElse Not mRapi.Connected Then
                MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2969822), MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2969850))
                Exit Sub
            End If
        End If

        '품목정렬기준이 거리 기준인경우 전체거리기준으로 바꾼 후 다시 PDA전송
        If cb품목정렬.SelectedIndex = 5 Then
            ' Returning here copies nothing, so the button must be pressed again.
            cb품목정렬.SelectedIndex = 3
            util.SIGN(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2969862), 2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2969904), True, False, True)
            Exit Sub
        End If

        ' A False result ends the handler before the wait cursor is shown.
        If Not MISUCHECK(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2969916), "", Nothing) Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim xPath As String = XDIR & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2969930)
        Dim xPath1 As String = XDIR & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2969958)
        Dim fname As String = arsPath + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2969978)
        Dim fname1 As String = arsPath + ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970020)
        Try
            ' If either file is missing, neither is copied and no message appears, but the later
            ' steps still run.
            If File.Exists(xPath) AndAlso File.Exists(xPath1) Then
                mRapi.CopyFileToDevice(xPath, fname, True)
                mRapi.CopyFileToDevice(xPath1, fname1, True)
            End If
        Catch ex As Exception
            ' A failed copy is only reported, and the first file may already be on the device.
            MsgBox(ex.Message, MsgBoxStyle.Critical, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2970054))

        End Try
        Me.Cursor = Cursors.Arrow

        F진행현황끝(True)

        ' Each click stores a new thread in guitherad without waiting for an earlier one.
        guitherad = New Thread(AddressOf F기초자료만들기)
        guitherad.Start()

    End Sub


End Class
