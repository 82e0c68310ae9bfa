Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form

    Private absq As Decimal
    Private absr As Decimal
    Private abss As Decimal
    Private abst As Decimal
    Private absu As Decimal
    Private absv As Decimal
    Private absw As Decimal
    Private absx As Decimal
    Private absy As Decimal
    Private absz As Decimal
    Private abta As Decimal
    Private abtb As Decimal
    Private abte As Decimal
    Private abtf As Decimal
    Private abtg As Decimal
    Private abth As Decimal
    Private abti As Decimal
    Private abtj As Decimal
    Private abtk As Decimal

    ''' <summary>
    ''' The result comes from four steps in order: load the fields, zero some of them for 분류 99,
    ''' return early when ck전체출력 is checked, then run a chain of filter tests that can only clear
    ''' the result.
    ''' </summary>
    Private Function F행자료읽기(ByVal reader As OleDb.OleDbDataReader, ByVal index As Integer) As Boolean
        '≪2007년 12월 07일 금요일≫
        'rd본사 처리 추가
        If rd본사.Checked Then
            ' Each branch fills the same fields in the same order, so every field always holds the
            ' same measure whichever site is selected.
            absq = NullToNum(reader.Item("본사기초수량"))
            absr = NullToNum(reader.Item("본사전입수량"))
            abss = NullToNum(reader.Item("본사입고수량"))
            abst = NullToNum(reader.Item("본사이동입고수량"))
            absu = NullToNum(reader.Item("본사반품수량"))
            absv = NullToNum(reader.Item("본사부품입고수량"))

            absw = NullToNum(reader.Item("본사전출수량"))
            absx = NullToNum(reader.Item("본사출고수량"))
            absy = NullToNum(reader.Item("본사이동출고수량"))
            absz = NullToNum(reader.Item("본사주문수량"))
            abta = NullToNum(reader.Item("본사기말수량"))
            abtb = NullToNum(reader.Item("본사입출고차이"))
            abte = NullToNum(reader.Item("본사전출원가"))
            abtf = NullToNum(reader.Item("본사전입원가"))
            abtg = NullToNum(reader.Item("본사입고원가"))
            abth = NullToNum(reader.Item("본사반품원가"))
            abti = NullToNum(reader.Item("본사이동입고원가"))
            abtj = NullToNum(reader.Item("본사출고원가"))
            abtk = NullToNum(reader.Item("본사이동출고원가"))
        ElseIf rd지점.Checked Then
            absq = NullToNum(reader.Item("지점기초수량"))
            absr = NullToNum(reader.Item("지점전입수량"))
            abss = NullToNum(reader.Item("지점입고수량"))
            abst = NullToNum(reader.Item("지점이동입고수량"))
            absu = NullToNum(reader.Item("지점반품수량"))
            absv = NullToNum(reader.Item("지점부품입고수량"))

            absw = NullToNum(reader.Item("지점전출수량"))
            absx = NullToNum(reader.Item("지점출고수량"))
            absy = NullToNum(reader.Item("지점이동출고수량"))
            absz = NullToNum(reader.Item("지점주문수량"))
            abta = NullToNum(reader.Item("지점기말수량"))
            abtb = NullToNum(reader.Item("지점입출고차이"))
            abte = NullToNum(reader.Item("지점전출원가"))
            abtf = NullToNum(reader.Item("지점전입원가"))
            abtg = NullToNum(reader.Item("지점입고원가"))
            abth = NullToNum(reader.Item("지점반품원가"))
            abti = NullToNum(reader.Item("지점이동입고원가"))
            abtj = NullToNum(reader.Item("지점출고원가"))
            abtk = NullToNum(reader.Item("지점이동출고원가"))
        Else
            ' When neither site button is checked, the two sites are summed. For example, 본사기말수량 5
            ' plus 지점기말수량 -2 gives abta 3, so one site's negative stock can be offset by the other
            ' site's stock in the tests below.
            absq = NullToNum(reader.Item("본사기초수량")) + NullToNum(reader.Item("지점기초수량"))
            absr = NullToNum(reader.Item("본사전입수량")) + NullToNum(reader.Item("지점전입수량"))
            abss = NullToNum(reader.Item("본사입고수량")) + NullToNum(reader.Item("지점입고수량"))
            abst = NullToNum(reader.Item("본사이동입고수량")) + NullToNum(reader.Item("지점이동입고수량"))
            absu = NullToNum(reader.Item("본사반품수량")) + NullToNum(reader.Item("지점반품수량"))
            absv = NullToNum(reader.Item("본사부품입고수량")) + NullToNum(reader.Item("지점부품입고수량"))

            absw = NullToNum(reader.Item("본사전출수량")) + NullToNum(reader.Item("지점전출수량"))
            absx = NullToNum(reader.Item("본사출고수량")) + NullToNum(reader.Item("지점출고수량"))
            absy = NullToNum(reader.Item("본사이동출고수량")) + NullToNum(reader.Item("지점이동출고수량"))
            absz = NullToNum(reader.Item("본사주문수량")) + NullToNum(reader.Item("지점주문수량"))
            abta = NullToNum(reader.Item("본사기말수량")) + NullToNum(reader.Item("지점기말수량"))
            abtb = NullToNum(reader.Item("본사입출고차이")) + NullToNum(reader.Item("지점입출고차이"))
            abte = NullToNum(reader.Item("본사전출원가")) + NullToNum(reader.Item("지점전출원가"))
            abtf = NullToNum(reader.Item("본사전입원가")) + NullToNum(reader.Item("지점전입원가"))
            abtg = NullToNum(reader.Item("본사입고원가")) + NullToNum(reader.Item("지점입고원가"))
            abth = NullToNum(reader.Item("본사반품원가")) + NullToNum(reader.Item("지점반품원가"))
            abti = NullToNum(reader.Item("본사이동입고원가")) + NullToNum(reader.Item("지점이동입고원가"))
            abtj = NullToNum(reader.Item("본사출고원가")) + NullToNum(reader.Item("지점출고원가"))
            abtk = NullToNum(reader.Item("본사이동출고원가")) + NullToNum(reader.Item("지점이동출고원가"))
        End If

        ' For rows with 분류 99, opening stock, closing stock and abtb are zeroed before filtering.
        ' Such a row can therefore pass only on movement: it always fails rd기말재고 and rd마이너스현재고only
        ' unless ck전체출력 is checked.
        If reader.Item("분류") = 99 Then
            abmd = 0
            abmh = 0
            abmj = 0
            abmf = 0
            abmg = 0
            abmm = 0
            abmo = 0
            absq = 0
            abta = 0
            abtb = 0
        End If

        ' This return comes after the fields are loaded, so they still hold this row's values when
        ' every row is output.
        If ck전체출력.Checked Then
            Return True
        End If

        ' nRet starts True and each test below runs only while it is still True. If none of the
        ' filter radio buttons is checked, the row passes.
        Dim nRet As Boolean = True

        ' With ck마이너스재고제외 checked, the tests use > 0, so negative quantities count as no movement
        ' or no stock. For example, abta -3 with all movements 0 fails rd기말재고 here but passes it
        ' in the Else branch, where only abta = 0 fails.
        If ck마이너스재고제외.Checked Then
            ' Movement means any of absr, abss, abst, absw, absx or absy. absu, absv and absz are
            ' not part of any test.
            If nRet AndAlso rd입출고있는품목only.Checked AndAlso Not (absr > 0 Or abss > 0 Or abst > 0 Or absw > 0 Or absx > 0 Or absy > 0) Then
                nRet = False
            End If

            If nRet AndAlso rd기말재고.Checked AndAlso abta <= 0 Then
                nRet = False
            End If

            If nRet AndAlso rd입출고OR재고있는품목only.Checked AndAlso Not ((absr > 0 Or abss > 0 Or abst > 0 Or absw > 0 Or absx > 0 Or absy > 0 Or abta > 0)) Then
                nRet = False
            End If

            ' Both conditions must hold here: some movement and positive closing stock.
            If nRet AndAlso rd입출고AND재고있는품목only.Checked AndAlso Not (((absr > 0 Or abss > 0 Or abst > 0 Or absw > 0 Or absx > 0 Or absy > 0) And (abta > 0))) Then
                nRet = False
            End If

            ' The row passes only with no movement at all and positive closing stock. For example,
            ' all movements 0 with abta 4 passes, but abss 1 fails.
            If nRet AndAlso rd입출고없고재고있는품목only.Checked AndAlso Not (absr = 0 And abss = 0 And abst = 0 And absw = 0 And absx = 0 And absy = 0 And abta > 0) Then
                nRet = False
            End If
        Else
            ' This branch uses <> 0, so any nonzero value counts whatever its sign.
            If nRet AndAlso rd입출고있는품목only.Checked AndAlso Not (absr <> 0 Or abss <> 0 Or abst <> 0 Or absw <> 0 Or absx <> 0 Or absy <> 0) Then
                nRet = False
            End If

            If nRet AndAlso rd기말재고.Checked AndAlso abta = 0 Then
                nRet = False
            End If

            If nRet AndAlso rd입출고OR재고있는품목only.Checked AndAlso Not ((absr <> 0 Or abss <> 0 Or abst <> 0 Or absw <> 0 Or absx <> 0 Or absy <> 0 Or abta <> 0)) Then
                nRet = False
            End If

            If nRet AndAlso rd입출고AND재고있는품목only.Checked AndAlso Not (((absr <> 0 Or abss <> 0 Or abst <> 0 Or absw <> 0 Or absx <> 0 Or absy <> 0) And (abta <> 0))) Then
                nRet = False
            End If

            If nRet AndAlso rd입출고없고재고있는품목only.Checked AndAlso Not (absr = 0 And abss = 0 And abst = 0 And absw = 0 And absx = 0 And absy = 0 And abta <> 0) Then
                nRet = False
            End If
        End If

        ' This test runs after either branch, whether or not ck마이너스재고제외 is checked. It keeps only
        ' rows whose abtb is below zero: abtb -1 passes, while 0 or more fails.
        If nRet AndAlso rd마이너스현재고only.Checked AndAlso Not abtb < 0 Then
            nRet = False
        End If

        Return nRet
    End Function
End Class
