Imports VelnoLia

''' <summary>
''' The hold dialog of the POS (fmAsk보류저장), opened as clsPanme.doWait opens it for a slip with rows: its guards
''' give the value with which its view and its Load run (fmAsk보류저장.HiddenNames.vb).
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

    ''' <summary>
    ''' The POS slip table (clsPanmeTable) as clsPanme.IncEa hands it a row's new quantity: the row keeps its unit price
    ''' (Naeyuk), and its amount is that price times the new quantity.
    ''' </summary>
    <Fact>
    Public Sub 판매전표_행의_수량을_바꾸면_단가는_그대로_금액만_다시_계산한다()
        Dim ini As String = IO.Path.Combine(Application.StartupPath, "SetInfo.ini")
        modCommon.SetInfo = New clsSetInfo
        modMessage.MakeMessage(New Label)
        Try
            Dim slip As New DataTable
            Dim t As New clsPanmeTable(slip, New DataTable)
            Dim cust As New DataTable
            cust.Columns.Add("Bcode", GetType(Integer)) : cust.Columns.Add("pIpsu", GetType(Integer)) : cust.Columns.Add("PanmeType1", GetType(Integer))
            t.DtRow판매거래처 = cust.Rows.Add(1, 0, 0)
            Dim r As DataRow = slip.NewRow
            r("itName") = "콜라" : r("itemCode") = "1001" : r("Vatsauceip") = clsSetInfo.eItemVat.면세 : r("jackyo") = 0
            r("Naeyuk") = 1000D : r("qty") = 1D : r("gongeup") = 1000D : r("Vat") = 0D : r("Gum") = 1000D
            slip.Rows.Add(r)
            t.CalcDatas()
            t(CInt(r("Bcode"))) = 3D
            Assert.Equal(3D, CDec(r("qty")))
            Assert.Equal(1000D, CDec(r("Naeyuk")))
            Assert.Equal(3000D, CDec(r("Gum")))
        Finally
            If IO.File.Exists(ini) Then IO.File.Delete(ini)
        End Try
    End Sub

    ''' <summary>
    ''' The single payment as fmPay feeds it to clsPayment, cash box first and then the card box: when the card leaves
    ''' change, the cash kept is the cash typed less that change, so all that is received is the bill.
    ''' </summary>
    <Fact>
    Public Sub 현금_뒤에_카드를_넣어_거스름이_나면_받은_합계는_결제금액이다()
        Dim pay As New clsPayment(New DataTable, 50000D)
        pay.MoneyKeyInCash = "40000"
        pay.MoneyKeyInCard = "20000"
        Assert.Equal("20000", pay.MoneyKeyInCard)
        Assert.Equal("10,000", pay.MoneyChange)
        Assert.Equal("30000", pay.MoneyCash)
        Assert.Equal("50,000", pay.MoneyTotIpgum)
    End Sub

    ''' <summary>
    ''' The account statement as fmAskPrtRecieptWin has clsGuraePrt fill it: a cash receipt row is listed with both of
    ''' its amounts, and both count in the cash total, the total received and the closing balance.
    ''' </summary>
    <Fact>
    Public Sub 거래명세서의_현금입금_행은_두_금액을_모두_입금합계에_넣는다()
        Dim ini As String = IO.Path.Combine(Application.StartupPath, "SetInfo.ini")
        Dim prt As String = IO.Path.Combine(Application.StartupPath, modCommon.PrtFile)
        modCommon.SetInfo = New clsSetInfo
        Try
            Dim dt As New DataTable
            For Each c In {"juminNumber", "sangho", "Daepyoja", "post1", "address1", "address2", "Uptae", "UpJong", "ippoomja", "AdminName"}
                dt.Columns.Add(c, GetType(String))
            Next
            dt.Columns.Add("Gubun", GetType(Integer)) : dt.Columns.Add("HyungTaeCode", GetType(Integer))
            dt.Columns.Add("Yubal1Nam", GetType(Decimal)) : dt.Columns.Add("Yubal2Nam", GetType(Decimal))
            dt.Columns.Add("sugeumJuyun", GetType(Integer)) : dt.Columns.Add("ChulgeumIlja", GetType(Date))
            Dim kind As Integer = clsSetInfo.eKindOfJunpo.현금입금
            dt.Rows.Add("123-45-67890", "가게", "홍길동", "12345", "서울", "1층", "소매", "잡화", "본점", "관리자", kind, kind, 1000D, 500D, 1, Today)
            Dim data As New Collection
            Assert.True(New clsGuraePrt(dt).PrintGurae(data))
            Assert.Equal(1500D, CDec(data("GeumAmt")))
            Assert.Equal(1500D, CDec(data("HapGeum")))
            Assert.Equal(CDec(data("BefCarry")) - 1500D, CDec(data("JanAmt")))
        Finally
            If IO.File.Exists(prt) Then IO.File.Delete(prt)
            If IO.File.Exists(ini) Then IO.File.Delete(ini)
        End Try
    End Sub

End Class
