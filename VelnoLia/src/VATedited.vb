Public Class VATedited
    Public p수정사유 As Integer
    Public c작성일자 As String = ""
    Public c사용사업자 As String = ""
    Public is건별수정계산서 As Boolean = False

    Private ismode As Boolean = False
    ''' <summary>
    ''' 초기화
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub VATedited_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clears every reason, including the designer's default on rd기재착오정정, so in normal mode no
        ' reason starts checked and the send button asks for one.
        rd기재착오정정.Checked = False
        rd공급가변동.Checked = False
        rd환입.Checked = False
        rd계약해제.Checked = False
        rd신용장사후개설.Checked = False
        rd착오이중발급.Checked = False

        ' In per-item mode only 공급가변동, 환입 and 계약해제 stay selectable, and 공급가변동 is preselected.
        If is건별수정계산서 Then
            rd기재착오정정.Enabled = False
            rd신용장사후개설.Enabled = False
            rd착오이중발급.Enabled = False
            bt작성일자.Enabled = False
            dt작성.Enabled = False

            rd공급가변동.Checked = True
        End If

        ' A non-empty c작성일자 relabels the send button.
        If Not c작성일자 = "" Then bt전자계산서.Text = "수정입력"

        ' Called directly because in normal mode no CheckedChanged fires during Load, and the date
        ' pickers still need their starting values.
        rd_change(sender, e)
    End Sub

    Private Sub bt전자계산서_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전자계산서.Click
        '''''전자계산서 서버상태 조사 
        If Not VatUtil.config전자계산서_서버정상() Then Exit Sub
        ' Buttons map to p수정사유 in this order, 기재착오정정 = 1 through 착오이중발급 = 6, which is not the
        ' order of the numbers shown in the labels.
        If rd기재착오정정.Checked = True Then
            p수정사유 = 1
        ElseIf rd공급가변동.Checked = True Then
            p수정사유 = 2
        ElseIf rd환입.Checked = True Then
            p수정사유 = 3
        ElseIf rd계약해제.Checked = True Then
            p수정사유 = 4
        ElseIf rd신용장사후개설.Checked = True Then
            p수정사유 = 5
        ElseIf rd착오이중발급.Checked = True Then
            p수정사유 = 6
        Else
            MsgBox("수정사유를 선택해 주세요")

            Exit Sub
        End If

        Select Case p수정사유

            Case 2, 3, 4
                ' Compares only the first five characters of each date's DTOC string; when they
                ' differ, answering Yes closes the dialog with Cancel.
                If Not util.drLEFT(util.DTOC(dt수정사유.Value), 5) = util.drLEFT(util.DTOC(dt작성.Value), 5) Then
                    If MsgBox("수정사유 발생일자가 작성일자보다 앞서면 경정청구서를 작성하여 관할세무서에 제출하시기 바랍니다" & Chr(13) & Chr(13) & "전자계산서 수정발행을 취소 하시겠습니까?", MsgBoxStyle.YesNo, "전자계산서") = MsgBoxResult.Yes Then
                        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                        Me.Close()
                        Exit Sub
                    End If
                End If
        End Select

        ' OK is returned only after a reason is chosen and the period warning is passed.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub bt도움말_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt도움말.Click
        Dim fm As New QNAhelp
        fm.url = UtilWebService.url_Help(1586)
        fm.Show()

    End Sub

    Private Sub rd_change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd착오이중발급.CheckedChanged, rd공급가변동.CheckedChanged, rd환입.CheckedChanged, rd계약해제.CheckedChanged, rd신용장사후개설.CheckedChanged, rd기재착오정정.CheckedChanged

        ' While ismode is True, radio changes leave the dates and enabled states alone.
        If ismode Then Exit Sub

        If Not is건별수정계산서 Then
            ' For 공급가변동, 환입 and 계약해제, the write date is the server clock and the reason date is
            ' c작성일자. For the other reasons the two are swapped.
            If rd계약해제.Checked Or rd환입.Checked Or rd공급가변동.Checked Then
                dt작성.Value = config.x서버시계
                dt수정사유.Value = util.CTOD(c작성일자)
            Else
                dt작성.Value = util.CTOD(c작성일자)
                dt수정사유.Value = config.x서버시계
            End If
        End If


        If rd기재착오정정.Checked Or rd신용장사후개설.Checked Then
            dt작성.Enabled = False
        Else
            dt작성.Enabled = Not is건별수정계산서
        End If
    End Sub
End Class
