Imports VelnoLia

''' <summary>
''' The hold dialog of the POS (fmAsk보류저장), opened as clsPanme.doWait opens it for a slip with rows: its guards
''' give the value with which its view and its Load run (Ask____.HiddenNames.vb).
''' </summary>
Public Class Open3Tests

    Public Sub New()
        ProgramStart.BehindLicenceCheck()
    End Sub

    ''' <summary>
    ''' The dialog shows the slip's customer and totals, shows the keep box only while detail printing is checked, keeps
    ''' that choice in SetInfo, and answers OK to Enter.
    ''' </summary>
    <Fact>
    Public Sub 보류저장창이_전표합계를_보이고_인쇄선택을_남긴다()
        Dim ini As String = IO.Path.Combine(Application.StartupPath, "SetInfo.ini")
        modCommon.SetInfo = New clsSetInfo
        Try
            SetInfo.SujuPrint = False
            Dim fm As New fmAsk보류저장
            fm.lblCust.Text = "소매" : fm.lblTotEa.Text = NumStr(2D) : fm.lblTotGum.Text = NumStr(3000D)
            ProgramStart.Thrown.Clear()
            Dim answer = ProgramStart.AnswerDialog(fm, Keys.Enter, Sub()
                                                                       Assert.True(fm.Visible)
                                                                       Assert.False(fm.ck인쇄보관용.Visible)
                                                                       fm.ck내역인쇄.Checked = True
                                                                       Assert.True(fm.ck인쇄보관용.Visible)
                                                                   End Sub)
            Assert.Empty(ProgramStart.Thrown)
            Assert.Equal(DialogResult.OK, answer)
            Assert.StartsWith(SetInfo.SujuName, fm.Text)
            Assert.Equal("3,000", fm.lblTotGum.Text)
            Assert.True(New clsSetInfo().SujuPrint)
            fm.Dispose()
        Finally
            If IO.File.Exists(ini) Then IO.File.Delete(ini)
        End Try
    End Sub

    ''' <summary>
    ''' The cash payment as clsPanme.Pay일반현금카드 makes it: the cash taken in gives the change, and closing it leaves
    ''' both for the caller and shows the change message on the POS message line.
    ''' </summary>
    <Fact>
    Public Sub 현금결재창은_닫을때_받은금액과_거스름돈을_남긴다()
        modCommon.SetInfo = New clsSetInfo
        Dim line As New Label
        modMessage.MakeMessage(line)
        Using fm As New fmPay(New DataTable, 1000D, clsPanme.ePayKind.현금결재, Nothing, 0D)
            fm.Show()
            Application.DoEvents()
            fm.Controls.Find("tbCashGum", True).Single.Text = "5000"
            fm.Close()
            Assert.Equal(5000D, fm.n받은금액)
            Assert.Equal(4000D, fm.n거스름돈)
        End Using
        Assert.NotEqual("", line.Text)
    End Sub

    ''' <summary>
    ''' The account dialog as GitaSuper's account-inquiry button opens it: entering the masked inquiry password box
    ''' selects its old text, so what the user types replaces it instead of adding to a password nobody can see.
    ''' </summary>
    <Fact>
    Public Sub 계좌조회창의_조회암호칸은_들어갈때_글을_모두_고른다()
        Using fm As New TeltaDexACC
            Dim selected As Integer = -1
            ProgramStart.AnswerDialog(fm, Keys.None, Sub()
                                                         fm.tb계좌조회암호.Text = "abcd1234"
                                                         fm.tb계좌조회아이디.Focus()
                                                         Application.DoEvents()
                                                         fm.tb계좌조회암호.Select(0, 0)
                                                         fm.tb계좌조회암호.Focus()
                                                         Application.DoEvents()
                                                         selected = fm.tb계좌조회암호.SelectionLength
                                                         fm.bt취소.PerformClick()
                                                     End Sub)
            Assert.Equal(8, selected)
        End Using
    End Sub

    ''' <summary>
    ''' The revised-invoice form (XVATedit) as XVAT hands it its reason dialog: Enter in the last column of the first
    ''' item row goes on to the first column of the next item row, as it does from the other item rows.
    ''' </summary>
    <Fact>
    Public Sub 수정계산서_첫_품목행_끝칸의_엔터는_다음_품목행으로_간다()
        Using f As New XVATedit With {.oVATedited = New VATedited With {.p수정사유 = 1}, .al입력위치 = New ArrayList}
            f.Show()
            Application.DoEvents()
            Dim grid = f.Fp수정1.Controls.OfType(Of DataGridView)().Single()
            grid.CurrentCell = grid(30, 13)
            Application.DoEvents()
            GetType(DataGridView).GetMethod("OnKeyUp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, New Object() {New KeyEventArgs(Keys.Enter)})
            Assert.Equal({14, 2}, {f.Fp수정1S.ActiveRowIndex, f.Fp수정1S.ActiveColumnIndex})
        End Using
    End Sub

End Class
