Imports System.Data.OleDb
Imports FarPoint.Win.Spread

Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    Private Sub bt세금서_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt세금서.Click

        Dim ac As Integer

        ' With the electronic-invoice flags all set, xTaxWay above zero and a program number other
        ' than 888, the button exits silently without any message.
        If config.xFAST전자세금계산서 AndAlso config.xTaxWay > 0 AndAlso config.xEpos AndAlso (config.gsProgramNo <> 888) Then
            Exit Sub
        End If

        If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            MsgBox("설치된 출력장치가 없어 출력이 불가능 합니다" & vbCrLf & "프린터 포트에 연결 또는 네트웍상태를" & vbCrLf & "확인하시기 바랍니다", vbCritical, "출력상태확인")
            Exit Sub
        End If

        If Not config.ChkPass("계산서인쇄", 66, "") Then
            MsgBox("사용 권한이 없습니다", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' When there are pending edits (mUpdate) and F마감 rejects the slip date, the slip is
        ' refused before anything is saved or opened.
        If mUpdate AndAlso (Not F마감(util.CTOD(Me.mDate))) Then
            util.SIGN("마감된 자료는 수정할수 없습니다", 2, "마감확인", True, False, True)
            Exit Sub
        End If

        ' The slip must be saved before the invoice dialog opens; on failure focus returns to the
        ' grid through GoNextRow and nothing else runs.
        If Not SaveData(True, False) Then
            GoNextRow(True, True)
            Exit Sub
        End If

        Dim iseTAX_WAY As Integer
        Dim iseTAX_SEQ As Integer
        Dim sTEMP As String

        Dim autokeyVAT As Integer
        Dim newTable As New DataTable
        Dim pCN As New OleDbConnection(config.ConnStr)
        Try
        pCN.Open()

        F전표읽기(pCN, "", ac, -1)
        '수정불가능
        EditMode(pCN, True, False)

        ' ac is read after F전표읽기; without the 계산서수정 permission its first ac rows are locked across
        ' every column, e.g. ac = 3 locks rows 0 to 2.
        If ac > 0 Then
            If Not config.ChkPass("계산서수정", 26, "") Then
                Me.fpS.Cells(0, 0, ac - 1, fpS.ColumnCount - 1).Locked = True
            End If
        End If


        F전표잠금(pCN)

        Dim m As Integer
        m = Me.mCust
        ' For InWorkKind 22, 23, 28 and 31 the invoice counterpart is mJi rather than mCust; the
        ' same choice is repeated when the dialog's customer is filled in below.
        If InWorkKind = 22 Or InWorkKind = 23 Or InWorkKind = 28 Or InWorkKind = 31 Then
            m = Me.mJi
        End If

        sTEMP = ""

        '전자세금계산서 점검및 재발행,세금서만 발행
        If VatUtil.F계산서재발행(pCN, Me.mDate, m, Me.mJunNo, True, iseTAX_SEQ, iseTAX_WAY, autokeyVAT, sTEMP, newTable) = False Then
            GoNextRow(True, True)
            Exit Sub
        End If
        Finally
            pCN.Close()
        End Try

        config.Page = 0
        Dim frm계산서 As New Tio계산서

        frm계산서.mDate = Me.mDate
        frm계산서.mJunNo = Me.mJunNo
        frm계산서.InWorkKind = Me.InWorkKind
        frm계산서.InWork = Me.InWork
        frm계산서.mSa = Me.mSa
        frm계산서.eTAX_SEQ = iseTAX_SEQ
        frm계산서.eTAX_WAY = iseTAX_WAY
        frm계산서.STATUS = sTEMP
        frm계산서.autokeyVAT = autokeyVAT
        frm계산서.dt재발행 = newTable
        frm계산서.tb비고.Text = tb비고2.Text.TrimEnd()
        If MainUt.F특수업종(24) Then
            frm계산서.tb사원 = tb사원.Text
        End If
        If InWorkKind = 22 Or InWorkKind = 23 Or InWorkKind = 28 Or InWorkKind = 31 Then
            frm계산서.mCust = Me.mJi
            frm계산서.mCustName = Me.mJiName
        Else
            frm계산서.mCust = Me.mCust
            frm계산서.mCustName = Me.mCustName
        End If
        frm계산서.f전표 = Me.f
        frm계산서.FpS전표 = Me.fpS

        frm계산서.MinimizeBox = False
        ' Only an OK result refreshes the caption: it first resets it, then adds the status from
        ' column 5 of the electronic invoice record, and only when that status is listed in
        ' config.e전자계산서상태.
        If frm계산서.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.bt세금서.Text = "세금계산서"
            If frm계산서.eTAX_SEQ > 0 Then
                Dim dt As New System.Data.DataTable
                dt = VatUtil.P전자계산서SEQ레코드(frm계산서.eTAX_SEQ, config.xTaxWay, True)
                If dt.Rows.Count > 0 Then
                    sTEMP = util.NullToStr(dt.Rows(0)(5))
                    If Array.IndexOf(config.e전자계산서상태, sTEMP) > -1 Then
                        Me.bt세금서.Text = "전자발행(" & VatUtil.P전자계산서상태(sTEMP, False) & ")"
                    End If
                End If
            End If
        End If

        frm계산서.Dispose()
        GoNextRow(True, True)
    End Sub

    Private Sub bt조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt조회.Click
        ' Both menus are placed using bt기타's width; with a width of 60 the menu for 조회 opens at x
        ' = 375 and the one for 기타 at x = 435 on the tool strip.
        ct조회.Show(ToolStrip1, New Point(bt기타.Size.Width * 6 + 15, 15))
    End Sub
    Private Sub bt기타_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt기타.Click
        ct기타.Show(ToolStrip1, New Point(bt기타.Size.Width * 7 + 15, 15))
    End Sub
    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
        Cursor = Cursors.WaitCursor

        Me.Close()
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Returns False to keep the form open, either after Cancel or after a failed save; answering
    ''' No skips saving and continues closing.
    ''' </summary>
    Private Function F닫기확인() As Boolean

        If mUpdate AndAlso (Not F마감(util.CTOD(Me.mDate))) Then
            util.SIGN("마감된 자료는 수정할수 없습니다", 2, "마감확인", True, False, True)
            mUpdate = False
        End If

        If mUpdate Then
            Dim iAnswer As MsgBoxResult
            Dim arow As Integer
            Dim acol As Integer

            arow = fpS.ActiveRowIndex
            acol = fpS.ActiveColumnIndex
            fp포커스(arow, acol)
            iAnswer = MsgBox("자료가 수정되었습니다" & vbCrLf & "전표를 닫기전에 저장하시겠습니까?", MsgBoxStyle.YesNoCancel, "저장확인")

            Cursor = Cursors.WaitCursor

            Select Case iAnswer
                Case MsgBoxResult.Yes
                    If Not SaveData(False, False) Then
                        GoNextRow(True, True)
                        Me.Cursor = Cursors.Arrow
                        Return False
                    End If
                Case MsgBoxResult.No
                Case Else
                    GoNextRow(True, True)
                    Me.Cursor = Cursors.Arrow
                    Return False
            End Select
        End If

        Dim pCN001 As New OleDbConnection(config.ConnStr)
        Try
            pCN001.Open()

            ' A failure here is only reported, so the close still goes ahead, and the connection
            ' is closed in every case.
            F전표보호(pCN001, True)
        Catch e As System.Exception
            MsgBox("테이블을 다른곳에서 사용중입니다" & vbCrLf & e.Message)
        Finally
            pCN001.Close()
        End Try

        ' The layout is saved and the grid font is reset to 돋움 10 only when closing proceeds.
        F_폭저장()
        util.fpSpread폰트(fp, fpS, "돋움", "10")

        Cursor = Cursors.Arrow
        Return True
    End Function
    Private Sub F_폭저장()
        If Not config.허세포_그리드 Then
            Exit Sub
        End If
        If Not Me.isFormLoad Then
            '폴더바뀌면서 이벤트 트리거로 발생됨
            Exit Sub
        End If


        Dim i As Integer
        Dim sNewValue, wid As String
        sNewValue = ""

        ' The layout string is height (4), width (4), top (5) and left (5), each formatted with
        ' util.drSTR, followed by 3 characters per column width.
        sNewValue = sNewValue & util.drSTR(Me.Height, 4)
        sNewValue = sNewValue & util.drSTR(Me.Width, 4)
        sNewValue = sNewValue & util.drSTR(Me.Top, 5)
        sNewValue = sNewValue & util.drSTR(Me.Left, 5)
        ' When 전표컬럼너비저장 is 0 the 품명 column is left out of the string; otherwise every column is
        ' written.
        If util.cfg숫자("전표컬럼너비저장", "", "") = 0 Then
            For i = 0 To fpS.Columns.Count - 1
                If i = Me.f.pos("품명", True, True) Then Continue For

                wid = util.drSTR(fpS.Columns(i).Width, 3)
                sNewValue = sNewValue & wid
            Next
        Else
            For i = 0 To fpS.Columns.Count - 1
                wid = util.drSTR(fpS.Columns(i).Width, 3)
                sNewValue = sNewValue & wid
            Next
        End If

        If Me.aocw <> sNewValue Then
            util.cfg(aoct, sNewValue)
        End If
    End Sub
End Class
