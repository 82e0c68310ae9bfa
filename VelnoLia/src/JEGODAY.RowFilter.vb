Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the row should be printed, rereading the option controls on every call and
    ''' testing them against the Decimal fields.
    ''' </summary>
    Private Function is출력행(ByVal row As Integer) As Boolean

        ' When this check returns True, the row is rejected before any option is looked at.
        If (VelnoLia.BdmAuthClass.msbAuth(12864)) Then Return False

        If ck전체출력.Checked Then
            Return True
        Else
            ' Runs before any of the Decimal fields below are read for this row.
            Call subg_월단위읽(row)
            is출력행 = True

            ' With exclusion on, the tests use > 0, so negatives count as empty; for example, d작업재공량
            ' = -3 under rd기말재고 is dropped here but kept by the Else branch, which tests <> 0.
            If ck마이너스재고제외.Checked = True Then

                ' Each clause is True unless its radio is checked, so only the checked radio's
                ' condition applies; the eight abn fields form the movement test and abmd or d작업재공량
                ' the stock test.
                is출력행 = is출력행 _
                    AndAlso (Not rd입출고있는품목only.Checked OrElse (d전공수량 > 0 Or d당일출고 > 0 Or d전도 > 0 Or d미가공 > 0 Or abns > 0 Or d공량입고 > 0 Or abnw > 0 Or abnx > 0)) _
                    AndAlso (Not rd기말재고.Checked OrElse d작업재공량 > 0) _
                    AndAlso (Not rd입출고OR재고있는품목only.Checked OrElse (abmd > 0 Or d작업재공량 > 0 Or d전공수량 > 0 Or d당일출고 > 0 Or d전도 > 0 Or d미가공 > 0 Or abns > 0 Or d공량입고 > 0 Or abnw > 0 Or abnx > 0)) _
                    AndAlso (Not rd입출고AND재고있는품목only.Checked OrElse ((abmd > 0 Or d작업재공량 > 0) And (d전공수량 > 0 Or d당일출고 > 0 Or d전도 > 0 Or d미가공 > 0 Or abns > 0 Or d공량입고 > 0 Or abnw > 0 Or abnx > 0))) _
                    AndAlso (Not rd입출고없고재고있는품목only.Checked OrElse ((abmd > 0 Or d작업재공량 > 0) And (d전공수량 = 0 And d당일출고 = 0 And d전도 = 0 And d미가공 = 0 And abns = 0 And d공량입고 = 0 And abnw = 0 And abnx = 0)))
            Else
                is출력행 = is출력행 _
                    AndAlso (Not rd입출고있는품목only.Checked OrElse (d전공수량 <> 0 Or d당일출고 <> 0 Or d전도 <> 0 Or d미가공 <> 0 Or abns <> 0 Or d공량입고 <> 0 Or abnw <> 0 Or abnx <> 0)) _
                    AndAlso (Not rd기말재고.Checked OrElse d작업재공량 <> 0) _
                    AndAlso (Not rd입출고OR재고있는품목only.Checked OrElse (abmd <> 0 Or d작업재공량 <> 0 Or d전공수량 <> 0 Or d당일출고 <> 0 Or d전도 <> 0 Or d미가공 <> 0 Or abns <> 0 Or d공량입고 <> 0 Or abnw <> 0 Or abnx <> 0)) _
                    AndAlso (Not rd입출고AND재고있는품목only.Checked OrElse ((abmd <> 0 Or d작업재공량 <> 0) And (d전공수량 <> 0 Or d당일출고 <> 0 Or d전도 <> 0 Or d미가공 <> 0 Or abns <> 0 Or d공량입고 <> 0 Or abnw <> 0 Or abnx <> 0))) _
                    AndAlso (Not rd입출고없고재고있는품목only.Checked OrElse ((abmd <> 0 Or d작업재공량 <> 0) And (d전공수량 = 0 And d당일출고 = 0 And d전도 = 0 And d미가공 = 0 And abns = 0 And d공량입고 = 0 And abnw = 0 And abnx = 0)))

            End If
            ' Applies in both branches, and d금가공 is read only here.
            is출력행 = is출력행 _
             AndAlso (Not rd마이너스현재고only.Checked OrElse d금가공 < 0)
        End If
    End Function

End Class
