Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form

    Private d기초수량 As Decimal
    Private d전입수량 As Decimal
    Private d입고수량 As Decimal
    Private d이동입고수량 As Decimal
    Private d반품수량 As Decimal
    Private d부품입고수량 As Decimal
    Private d전출수량 As Decimal
    Private d출고수량 As Decimal
    Private d이동출고수량 As Decimal
    Private d주문수량 As Decimal
    Private d기말수량 As Decimal
    Private d입출고차이 As Decimal
    Private d전출원가 As Decimal
    Private d전입원가 As Decimal
    Private d입고원가 As Decimal
    Private d반품원가 As Decimal
    Private d이동입고원가 As Decimal
    Private d출고원가 As Decimal
    Private d이동출고원가 As Decimal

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
            d기초수량 = NullToNum(reader.Item("본사기초수량"))
            d전입수량 = NullToNum(reader.Item("본사전입수량"))
            d입고수량 = NullToNum(reader.Item("본사입고수량"))
            d이동입고수량 = NullToNum(reader.Item("본사이동입고수량"))
            d반품수량 = NullToNum(reader.Item("본사반품수량"))
            d부품입고수량 = NullToNum(reader.Item("본사부품입고수량"))

            d전출수량 = NullToNum(reader.Item("본사전출수량"))
            d출고수량 = NullToNum(reader.Item("본사출고수량"))
            d이동출고수량 = NullToNum(reader.Item("본사이동출고수량"))
            d주문수량 = NullToNum(reader.Item("본사주문수량"))
            d기말수량 = NullToNum(reader.Item("본사기말수량"))
            d입출고차이 = NullToNum(reader.Item("본사입출고차이"))
            d전출원가 = NullToNum(reader.Item("본사전출원가"))
            d전입원가 = NullToNum(reader.Item("본사전입원가"))
            d입고원가 = NullToNum(reader.Item("본사입고원가"))
            d반품원가 = NullToNum(reader.Item("본사반품원가"))
            d이동입고원가 = NullToNum(reader.Item("본사이동입고원가"))
            d출고원가 = NullToNum(reader.Item("본사출고원가"))
            d이동출고원가 = NullToNum(reader.Item("본사이동출고원가"))
        ElseIf rd지점.Checked Then
            d기초수량 = NullToNum(reader.Item("지점기초수량"))
            d전입수량 = NullToNum(reader.Item("지점전입수량"))
            d입고수량 = NullToNum(reader.Item("지점입고수량"))
            d이동입고수량 = NullToNum(reader.Item("지점이동입고수량"))
            d반품수량 = NullToNum(reader.Item("지점반품수량"))
            d부품입고수량 = NullToNum(reader.Item("지점부품입고수량"))

            d전출수량 = NullToNum(reader.Item("지점전출수량"))
            d출고수량 = NullToNum(reader.Item("지점출고수량"))
            d이동출고수량 = NullToNum(reader.Item("지점이동출고수량"))
            d주문수량 = NullToNum(reader.Item("지점주문수량"))
            d기말수량 = NullToNum(reader.Item("지점기말수량"))
            d입출고차이 = NullToNum(reader.Item("지점입출고차이"))
            d전출원가 = NullToNum(reader.Item("지점전출원가"))
            d전입원가 = NullToNum(reader.Item("지점전입원가"))
            d입고원가 = NullToNum(reader.Item("지점입고원가"))
            d반품원가 = NullToNum(reader.Item("지점반품원가"))
            d이동입고원가 = NullToNum(reader.Item("지점이동입고원가"))
            d출고원가 = NullToNum(reader.Item("지점출고원가"))
            d이동출고원가 = NullToNum(reader.Item("지점이동출고원가"))
        Else
            ' When neither site button is checked, the two sites are summed. For example, 본사기말수량 5
            ' plus 지점기말수량 -2 gives d기말수량 3, so one site's negative stock can be offset by the other
            ' site's stock in the tests below.
            d기초수량 = NullToNum(reader.Item("본사기초수량")) + NullToNum(reader.Item("지점기초수량"))
            d전입수량 = NullToNum(reader.Item("본사전입수량")) + NullToNum(reader.Item("지점전입수량"))
            d입고수량 = NullToNum(reader.Item("본사입고수량")) + NullToNum(reader.Item("지점입고수량"))
            d이동입고수량 = NullToNum(reader.Item("본사이동입고수량")) + NullToNum(reader.Item("지점이동입고수량"))
            d반품수량 = NullToNum(reader.Item("본사반품수량")) + NullToNum(reader.Item("지점반품수량"))
            d부품입고수량 = NullToNum(reader.Item("본사부품입고수량")) + NullToNum(reader.Item("지점부품입고수량"))

            d전출수량 = NullToNum(reader.Item("본사전출수량")) + NullToNum(reader.Item("지점전출수량"))
            d출고수량 = NullToNum(reader.Item("본사출고수량")) + NullToNum(reader.Item("지점출고수량"))
            d이동출고수량 = NullToNum(reader.Item("본사이동출고수량")) + NullToNum(reader.Item("지점이동출고수량"))
            d주문수량 = NullToNum(reader.Item("본사주문수량")) + NullToNum(reader.Item("지점주문수량"))
            d기말수량 = NullToNum(reader.Item("본사기말수량")) + NullToNum(reader.Item("지점기말수량"))
            d입출고차이 = NullToNum(reader.Item("본사입출고차이")) + NullToNum(reader.Item("지점입출고차이"))
            d전출원가 = NullToNum(reader.Item("본사전출원가")) + NullToNum(reader.Item("지점전출원가"))
            d전입원가 = NullToNum(reader.Item("본사전입원가")) + NullToNum(reader.Item("지점전입원가"))
            d입고원가 = NullToNum(reader.Item("본사입고원가")) + NullToNum(reader.Item("지점입고원가"))
            d반품원가 = NullToNum(reader.Item("본사반품원가")) + NullToNum(reader.Item("지점반품원가"))
            d이동입고원가 = NullToNum(reader.Item("본사이동입고원가")) + NullToNum(reader.Item("지점이동입고원가"))
            d출고원가 = NullToNum(reader.Item("본사출고원가")) + NullToNum(reader.Item("지점출고원가"))
            d이동출고원가 = NullToNum(reader.Item("본사이동출고원가")) + NullToNum(reader.Item("지점이동출고원가"))
        End If

        ' For rows with 분류 99, opening stock, closing stock and d입출고차이 are zeroed before filtering.
        ' Such a row can therefore pass only on movement: it always fails rd기말재고 and rd마이너스현재고only
        ' unless ck전체출력 is checked.
        If reader.Item("분류") = 99 Then
            abmd = 0
            d작업재공량 = 0
            d금가공 = 0
            abmf = 0
            abmg = 0
            abmm = 0
            d부적합폐기수량 = 0
            d기초수량 = 0
            d기말수량 = 0
            d입출고차이 = 0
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
        ' or no stock. For example, d기말수량 -3 with all movements 0 fails rd기말재고 here but passes it
        ' in the Else branch, where only d기말수량 = 0 fails.
        If ck마이너스재고제외.Checked Then
            ' Movement means any of d전입수량, d입고수량, d이동입고수량, d전출수량, d출고수량 or d이동출고수량. d반품수량, d부품입고수량 and d주문수량 are
            ' not part of any test.
            If nRet AndAlso rd입출고있는품목only.Checked AndAlso Not (d전입수량 > 0 Or d입고수량 > 0 Or d이동입고수량 > 0 Or d전출수량 > 0 Or d출고수량 > 0 Or d이동출고수량 > 0) Then
                nRet = False
            End If

            If nRet AndAlso rd기말재고.Checked AndAlso d기말수량 <= 0 Then
                nRet = False
            End If

            If nRet AndAlso rd입출고OR재고있는품목only.Checked AndAlso Not ((d전입수량 > 0 Or d입고수량 > 0 Or d이동입고수량 > 0 Or d전출수량 > 0 Or d출고수량 > 0 Or d이동출고수량 > 0 Or d기말수량 > 0)) Then
                nRet = False
            End If

            ' Both conditions must hold here: some movement and positive closing stock.
            If nRet AndAlso rd입출고AND재고있는품목only.Checked AndAlso Not (((d전입수량 > 0 Or d입고수량 > 0 Or d이동입고수량 > 0 Or d전출수량 > 0 Or d출고수량 > 0 Or d이동출고수량 > 0) And (d기말수량 > 0))) Then
                nRet = False
            End If

            ' The row passes only with no movement at all and positive closing stock. For example,
            ' all movements 0 with d기말수량 4 passes, but d입고수량 1 fails.
            If nRet AndAlso rd입출고없고재고있는품목only.Checked AndAlso Not (d전입수량 = 0 And d입고수량 = 0 And d이동입고수량 = 0 And d전출수량 = 0 And d출고수량 = 0 And d이동출고수량 = 0 And d기말수량 > 0) Then
                nRet = False
            End If
        Else
            ' This branch uses <> 0, so any nonzero value counts whatever its sign.
            If nRet AndAlso rd입출고있는품목only.Checked AndAlso Not (d전입수량 <> 0 Or d입고수량 <> 0 Or d이동입고수량 <> 0 Or d전출수량 <> 0 Or d출고수량 <> 0 Or d이동출고수량 <> 0) Then
                nRet = False
            End If

            If nRet AndAlso rd기말재고.Checked AndAlso d기말수량 = 0 Then
                nRet = False
            End If

            If nRet AndAlso rd입출고OR재고있는품목only.Checked AndAlso Not ((d전입수량 <> 0 Or d입고수량 <> 0 Or d이동입고수량 <> 0 Or d전출수량 <> 0 Or d출고수량 <> 0 Or d이동출고수량 <> 0 Or d기말수량 <> 0)) Then
                nRet = False
            End If

            If nRet AndAlso rd입출고AND재고있는품목only.Checked AndAlso Not (((d전입수량 <> 0 Or d입고수량 <> 0 Or d이동입고수량 <> 0 Or d전출수량 <> 0 Or d출고수량 <> 0 Or d이동출고수량 <> 0) And (d기말수량 <> 0))) Then
                nRet = False
            End If

            If nRet AndAlso rd입출고없고재고있는품목only.Checked AndAlso Not (d전입수량 = 0 And d입고수량 = 0 And d이동입고수량 = 0 And d전출수량 = 0 And d출고수량 = 0 And d이동출고수량 = 0 And d기말수량 <> 0) Then
                nRet = False
            End If
        End If

        ' This test runs after either branch, whether or not ck마이너스재고제외 is checked. It keeps only
        ' rows whose d입출고차이 is below zero: d입출고차이 -1 passes, while 0 or more fails.
        If nRet AndAlso rd마이너스현재고only.Checked AndAlso Not d입출고차이 < 0 Then
            nRet = False
        End If

        Return nRet
    End Function
End Class
