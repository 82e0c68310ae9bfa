Partial Public Class POSconfig
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Turning VAT-calc printing on clears the no-calc box so both are never on after this handler;
    ''' turning it off leaves the other box as it is.
    ''' </summary>
    Private Sub chkPrtVatCalc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrtVatCalc.CheckedChanged
        If chkPrtVatCalc.Checked Then
            chkPrtVatNoCalc.Checked = False
        End If
    End Sub

    Private Sub btSearchSomaeCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSearchSomaeCode.Click
        Dim sCode As Integer
        Dim STRS() As String
        STRS = G_EDIT(0, "", False, True, True, False)

        ' Element 0 of the returned array is read as an Integer code and element 1 as its name; a
        ' code of zero or less leaves both labels unchanged.
        sCode = STRS(0)
        If sCode > 0 Then
            lblSomaeCode.Text = sCode
            lblSomaeName.Text = STRS(1)
        End If
    End Sub

    Private Sub btSearchDcCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSearchDcCode.Click
        Dim sCode As Integer, Strs() As String = Nothing
        ' POS품목검색 is given Strs and its elements are read afterwards in the same code-and-name
        ' layout as the other searches.
        POS품목검색("", Strs)
        sCode = Strs(0)

        If sCode > 0 Then
            lblDcCode.Text = sCode
            lblDcName.Text = Strs(1)
        End If

    End Sub

    Private Sub btSearchJiJomCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSearchJiJomCode.Click
        Dim sCode As Integer
        Dim STRS() As String
        STRS = G_EDIT(0, "", False, True, True, False)

        sCode = STRS(0)
        If sCode > 0 Then
            ' The picked code is accepted only if SetInfo.IsJijomCode passes it; otherwise an
            ' error box appears and the previous branch stays in the labels.
            If SetInfo.IsJijomCode(sCode) Then
                lblJijomCode.Text = sCode
                lblJiJomName.Text = STRS(1)
            Else
                MessageBox.Show("지점코드는 1~1000번 이어야 합니다.", "확인요청", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub

    Private Sub btSearchSawonCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSearchSawonCode.Click
        Dim sCode As Integer
        Dim STRS() As String
        Dim Msg As String

        STRS = S_EDIT(0, "", False, True)

        sCode = STRS(0)
        ' Msg is built before the labels are overwritten, so the log text names the old employee;
        ' for example, old code 12 changed to code 30 logs a line naming 12 and then 30.
        Msg = lblSawonName.Text & " 사원(" & lblSawonCode.Text & ")을"

        If sCode > 0 Then
            lblSawonCode.Text = sCode
            lblSawonName.Text = STRS(1)

            ' This connection is created only for the log call and is closed right after it.
            Dim conn As New OleDb.OleDbConnection(ConnStr)
            F작업로그기록(conn, "사원변경: " & Msg & "-> " & lblSawonName.Text & "(코드=" & lblSawonCode.Text & ")로 변경.", "사원번호변경(조회)", False, "", 0, "사원번호변경")
            conn.Close()

        End If
    End Sub

    ''' <summary>
    ''' The handler runs on both check and uncheck, so PanmeType always follows the radio: 지점형 when
    ''' rbJijom is checked, 직영형 otherwise.
    ''' </summary>
    Private Sub rbJijom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbJijom.CheckedChanged
        If rbJijom.Checked Then
            SetInfo.PanmeType = clsSetInfo.ePanmeType.지점형
        Else
            SetInfo.PanmeType = clsSetInfo.ePanmeType.직영형
        End If

    End Sub


    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        PARTSEL(True)
    End Sub

    ''' <summary>
    ''' Both point radios share this handler; the card and cash/non-card boxes are editable only
    ''' while 결재방법별 is selected.
    ''' </summary>
    Private Sub rd포인트_거래처별_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd포인트_거래처별.CheckedChanged, rd포인트_결재방법별.CheckedChanged
        tb포인트_카드.Enabled = rd포인트_결재방법별.Checked
        tb포인트_현금비카드.Enabled = rd포인트_결재방법별.Checked
    End Sub

End Class

''' <summary>
''' Callers set mDate and mJunNo to name the voucher before calling either method; GASE filters the
''' tax type in F세금계산서인쇄, and is전자계산서 chooses electronic over paper.
''' </summary>
Public Class POSprint
    Public mDate As String, mJunNo As Integer, GASE As Integer, is미리보기 As Boolean, is전자계산서 As Boolean
    Public Sub F세금계산서인쇄()
        ' Without manager approval from ChkPass, a message is shown and nothing is printed.
        If Not ChkPass("세금계산서 출력 Offline", 66, "") Then MsgBox("관리자승인이 필요합니다.") : Exit Sub
        With New XVAT
            .WORK = 1 : .mDate = mDate : .mJunNo = mJunNo : .is미리보기 = is미리보기
            ' The date is wrapped in # marks as a date literal; mJunNo 15 with GASE 1 ends the
            ' query with "전표번호=15 AND 과세구분=1".
            .sqlPOS = "Select * from VIEW_VAT_EACH where 전표일=#" & mDate & "# and 전표번호=" & mJunNo & " AND 과세구분=" & GASE
            .F로딩초기화()
            .F읽기("")

            Dim i As Integer
            ' Column 0 of every loaded row is set True, so all lines are selected before printing
            ' or sending.
            For i = 0 To .fpS.RowCount - 1
                .fpS.Cells(i, 0).Value = True
            Next

            If is전자계산서 Then '전자계산서
                ' Electronic output runs only when its button is enabled; otherwise the user is
                ' told there is nothing to send.
                If .bt전자계산서.Enabled Then
                    .bt전자계산서_Click(New Object, New EventArgs)
                Else
                    MsgBox("전자세금계산서 출력할 자료가 없습니다.", MsgBoxStyle.Information, "확인요청")
                End If
            Else
                .bt인쇄_Click(New Object, New EventArgs)
            End If
        End With
    End Sub

    ''' <summary>
    ''' A TIOSHEET form is loaded without being shown to gather the voucher, its counterparty and
    ''' reissue data, which are then handed to a modal Tio계산서 dialog.
    ''' </summary>
    Public Sub SUB계산서(ByVal n과세구분 As Integer)
        If Not ChkPass("세금계산서 출력 Offline", 66, "") Then MsgBox("관리자승인이 필요합니다.") : Exit Sub
        Dim conn As New System.Data.OleDb.OleDbConnection(ConnStr)
        conn.Open()

        Dim frmSheet As New TIOSHEET
        With frmSheet
            ' The load handler is called directly because this form is never displayed.
            .TIOSHEET_Load(New Object, New System.EventArgs)

            .mDate = mDate : .mJunNo = mJunNo : .UpDownNO.Value = mJunNo
            Dim lngCount As Integer = 0

            .PDAprint(conn, lngCount, n과세구분)

            ' When PDAprint leaves the count at zero, the connection is closed and nothing else
            ' happens.
            If lngCount = 0 Then conn.Close() : Exit Sub

            Dim CODE As Integer

            CODE = .mCust
            ' For these four work kinds the invoice goes to mJi instead of mCust; the same rule
            ' picks the name further down.
            If .InWorkKind = POSdata.eTio.온라인대리 Or .InWorkKind = POSdata.eTio.중간거래 _
                Or .InWorkKind = POSdata.eTio.PC외상 Or .InWorkKind = POSdata.eTio.온라인대리품수 Then
                CODE = .mJi
            End If

            Dim STATUS As String = "", eTaxSeq As Integer, VAT_TAXID As Integer
            Dim dtRESEND As New DataTable
            ' If the reissue check fails, the connection is closed and no dialog opens.
            If F계산서재발행(conn, mDate, CODE, mJunNo, True, eTaxSeq, 0, VAT_TAXID, STATUS, dtRESEND) = False Then conn.Close() : Exit Sub

            ' The connection is closed before the dialog so it is not held open while the user
            ' works.
            conn.Close()

            With New Tio계산서
                .mDate = frmSheet.mDate : .mJunNo = frmSheet.mJunNo
                .InWorkKind = frmSheet.InWorkKind
                .InWork = frmSheet.InWork
                .mSa = frmSheet.mSa

                .eTAX_SEQ = eTaxSeq : .autokeyVAT = VAT_TAXID : .STATUS = STATUS
                .dt재발행 = dtRESEND

                If frmSheet.InWorkKind = POSdata.eTio.온라인대리 Or frmSheet.InWorkKind = POSdata.eTio.중간거래 _
                    Or frmSheet.InWorkKind = POSdata.eTio.PC외상 Or frmSheet.InWorkKind = POSdata.eTio.온라인대리품수 Then
                    .mCust = frmSheet.mJi
                    .mCustName = frmSheet.mJiName
                Else
                    .mCust = frmSheet.mCust
                    .mCustName = frmSheet.mCustName
                End If

                .is과세 = True

                ' The dialog receives the sheet's f and fpS.
                .f전표 = frmSheet.f
                .FpS전표 = frmSheet.fpS

                .MinimizeBox = False
                .ShowDialog()
                .Dispose()
            End With
            frmSheet.Dispose()
        End With
    End Sub


End Class
