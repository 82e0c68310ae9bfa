Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills a set of integer print positions for the form in one pass through init_Pos, asking the
    ''' frmPRINT instance in Print1 for each position from a decimal string. In the shown code,
    ''' init_Pos is the only place that writes these fields, so until it has run with the flag on,
    ''' every field holds the Integer default of 0. Print1 must refer to a frmPRINT instance before
    ''' init_Pos runs, because every assignment calls its pos method and a Nothing reference would
    ''' raise a NullReferenceException.
    ''' </summary>
    Dim Print1 As frmPRINT
    ''' <summary>
    ''' Ipos1 to Ipos81 form one numbered series. Only Ipos1 to Ipos4 receive a non-empty string in
    ''' init_Pos; the rest are all given an empty one.
    ''' </summary>
    Dim Ipos1 As Integer
    Dim Ipos2 As Integer
    Dim Ipos3 As Integer
    Dim Ipos4 As Integer
    Dim Ipos5 As Integer
    Dim Ipos6 As Integer
    Dim Ipos7 As Integer
    Dim Ipos8 As Integer
    Dim Ipos9 As Integer
    Dim Ipos10 As Integer
    Dim Ipos11 As Integer
    Dim Ipos12 As Integer
    Dim Ipos13 As Integer
    Dim Ipos14 As Integer
    Dim Ipos15 As Integer
    Dim Ipos16 As Integer
    Dim Ipos17 As Integer
    Dim Ipos18 As Integer
    Dim Ipos19 As Integer
    Dim Ipos20 As Integer
    Dim Ipos21 As Integer
    Dim Ipos22 As Integer
    Dim Ipos23 As Integer
    Dim Ipos24 As Integer
    Dim Ipos25 As Integer
    Dim Ipos26 As Integer
    Dim Ipos27 As Integer
    Dim Ipos28 As Integer
    Dim Ipos29 As Integer
    Dim Ipos30 As Integer
    Dim Ipos31 As Integer
    Dim Ipos32 As Integer
    Dim Ipos33 As Integer
    Dim Ipos34 As Integer
    Dim Ipos35 As Integer
    Dim Ipos36 As Integer
    Dim Ipos37 As Integer
    Dim Ipos38 As Integer
    Dim Ipos39 As Integer
    Dim Ipos40 As Integer
    Dim Ipos41 As Integer
    Dim Ipos42 As Integer
    Dim Ipos43 As Integer
    Dim Ipos44 As Integer
    Dim Ipos45 As Integer
    Dim Ipos46 As Integer
    Dim Ipos47 As Integer
    Dim Ipos48 As Integer
    Dim Ipos49 As Integer
    Dim Ipos50 As Integer
    Dim Ipos51 As Integer
    Dim Ipos52 As Integer
    Dim Ipos53 As Integer
    Dim Ipos54 As Integer
    Dim Ipos55 As Integer
    Dim Ipos56 As Integer
    Dim Ipos57 As Integer
    Dim Ipos58 As Integer
    Dim Ipos59 As Integer
    Dim Ipos60 As Integer
    Dim Ipos61 As Integer
    Dim Ipos62 As Integer
    Dim Ipos63 As Integer
    Dim Ipos64 As Integer
    Dim Ipos65 As Integer
    Dim Ipos66 As Integer
    Dim Ipos67 As Integer
    Dim Ipos68 As Integer
    Dim Ipos69 As Integer
    Dim Ipos70 As Integer
    Dim Ipos71 As Integer
    Dim Ipos72 As Integer
    Dim Ipos73 As Integer
    Dim Ipos74 As Integer
    Dim Ipos75 As Integer
    Dim Ipos76 As Integer
    Dim Ipos77 As Integer
    Dim Ipos78 As Integer
    Dim Ipos79 As Integer
    Dim Ipos80 As Integer
    Dim Ipos81 As Integer
    ''' <summary>
    ''' Ipos_Gub1, Ipos_Gub2 and Ipos_Name continue the rising sequence begun by Ipos1 to Ipos4,
    ''' whose strings run 0.20, 0.90, 1.25, 1.95, 3.35, 4.00, 4.63.
    ''' </summary>
    Dim Ipos_Gub1 As Integer
    Dim Ipos_Gub2 As Integer
    Dim Ipos_Name As Integer
    ''' <summary>
    ''' Ipos_cnt1 to Ipos_cnt20 are a second series whose strings start low again at 0.35, so they
    ''' are not ordered after Ipos_Name. Only cnt1 to cnt8 get non-empty strings.
    ''' </summary>
    Dim Ipos_cnt1 As Integer
    Dim Ipos_cnt2 As Integer
    Dim Ipos_cnt3 As Integer
    Dim Ipos_cnt4 As Integer
    Dim Ipos_cnt5 As Integer
    Dim Ipos_cnt6 As Integer
    Dim Ipos_cnt7 As Integer
    Dim Ipos_cnt8 As Integer
    Dim Ipos_cnt9 As Integer
    Dim Ipos_cnt10 As Integer
    Dim Ipos_cnt11 As Integer
    Dim Ipos_cnt12 As Integer
    Dim Ipos_cnt13 As Integer
    Dim Ipos_cnt14 As Integer
    Dim Ipos_cnt15 As Integer
    Dim Ipos_cnt16 As Integer
    Dim Ipos_cnt17 As Integer
    Dim Ipos_cnt18 As Integer
    Dim Ipos_cnt19 As Integer
    Dim Ipos_cnt20 As Integer

    ''' <summary>
    ''' Makes one Print1.pos call per field and passes True as the second argument every time, so
    ''' all positions come from the same mode.
    ''' </summary>
    Private Sub init_Pos()
        ' Only a True flag does anything. When it is False, no pos call is made and every field
        ' keeps its previous value.
        If USE_JEGODAY_REV102 = True Then
            ' For example, Ipos3 gets pos("1.25", True) and Ipos4 gets pos("1.95", True); those
            ' strings differ by 0.70, the same gap as between Ipos1 and Ipos2.
            Ipos1 = Print1.pos("0.20", True)
            Ipos2 = Print1.pos("0.90", True)
            Ipos3 = Print1.pos("1.25", True)
            Ipos4 = Print1.pos("1.95", True)
            ' The gaps narrow here: 1.95 to 3.35 is 1.40, 3.35 to 4.00 is 0.65, and 4.00 to 4.63
            ' is 0.63.
            Ipos_Gub1 = Print1.pos("3.35", True)
            Ipos_Gub2 = Print1.pos("4.00", True)
            Ipos_Name = Print1.pos("4.63", True)
            ' The cnt strings step by about 0.73: 0.35, 1.08, 1.81 and 2.54, then 3.30 after a
            ' step of 0.76, then 4.02 and 4.75, and cnt8 jumps 0.85 to 5.60.
            Ipos_cnt1 = Print1.pos("0.35", True)
            Ipos_cnt2 = Print1.pos("1.08", True)
            Ipos_cnt3 = Print1.pos("1.81", True)
            Ipos_cnt4 = Print1.pos("2.54", True)
            Ipos_cnt5 = Print1.pos("3.30", True)
            Ipos_cnt6 = Print1.pos("4.02", True)
            Ipos_cnt7 = Print1.pos("4.75", True)
            Ipos_cnt8 = Print1.pos("5.60", True)
            ' From here on, every call passes an empty string. The field is still overwritten with
            ' the result of pos, so its earlier value is not kept.
            Ipos_cnt9 = Print1.pos("", True)
            ' cnt17 to cnt20 are assigned before cnt10 to cnt16. The calls run in the written
            ' order, which matters only if pos keeps state between calls.
            Ipos_cnt17 = Print1.pos("", True)
            Ipos_cnt18 = Print1.pos("", True)
            Ipos_cnt19 = Print1.pos("", True)
            Ipos_cnt20 = Print1.pos("", True)
            Ipos_cnt10 = Print1.pos("", True)
            Ipos_cnt11 = Print1.pos("", True)
            Ipos_cnt12 = Print1.pos("", True)
            Ipos_cnt13 = Print1.pos("", True)
            Ipos_cnt14 = Print1.pos("", True)
            Ipos_cnt15 = Print1.pos("", True)
            Ipos_cnt16 = Print1.pos("", True)
            ' Ipos5 to Ipos81 follow in numeric order, each with an empty string and True, so
            ' every field declared above is written once per call of init_Pos.
            Ipos5 = Print1.pos("", True)
            Ipos6 = Print1.pos("", True)
            Ipos7 = Print1.pos("", True)
            Ipos8 = Print1.pos("", True)
            Ipos9 = Print1.pos("", True)
            Ipos10 = Print1.pos("", True)
            Ipos11 = Print1.pos("", True)
            Ipos12 = Print1.pos("", True)
            Ipos13 = Print1.pos("", True)
            Ipos14 = Print1.pos("", True)
            Ipos15 = Print1.pos("", True)
            Ipos16 = Print1.pos("", True)
            Ipos17 = Print1.pos("", True)
            Ipos18 = Print1.pos("", True)
            Ipos19 = Print1.pos("", True)
            Ipos20 = Print1.pos("", True)
            Ipos21 = Print1.pos("", True)
            Ipos22 = Print1.pos("", True)
            Ipos23 = Print1.pos("", True)
            Ipos24 = Print1.pos("", True)
            Ipos25 = Print1.pos("", True)
            Ipos26 = Print1.pos("", True)
            Ipos27 = Print1.pos("", True)
            Ipos28 = Print1.pos("", True)
            Ipos29 = Print1.pos("", True)
            Ipos30 = Print1.pos("", True)
            Ipos31 = Print1.pos("", True)
            Ipos32 = Print1.pos("", True)
            Ipos33 = Print1.pos("", True)
            Ipos34 = Print1.pos("", True)
            Ipos35 = Print1.pos("", True)
            Ipos36 = Print1.pos("", True)
            Ipos37 = Print1.pos("", True)
            Ipos38 = Print1.pos("", True)
            Ipos39 = Print1.pos("", True)
            Ipos40 = Print1.pos("", True)
            Ipos41 = Print1.pos("", True)
            Ipos42 = Print1.pos("", True)
            Ipos43 = Print1.pos("", True)
            Ipos44 = Print1.pos("", True)
            Ipos45 = Print1.pos("", True)
            Ipos46 = Print1.pos("", True)
            Ipos47 = Print1.pos("", True)
            Ipos48 = Print1.pos("", True)
            Ipos49 = Print1.pos("", True)
            Ipos50 = Print1.pos("", True)
            Ipos51 = Print1.pos("", True)
            Ipos52 = Print1.pos("", True)
            Ipos53 = Print1.pos("", True)
            Ipos54 = Print1.pos("", True)
            Ipos55 = Print1.pos("", True)
            Ipos56 = Print1.pos("", True)
            Ipos57 = Print1.pos("", True)
            Ipos58 = Print1.pos("", True)
            Ipos59 = Print1.pos("", True)
            Ipos60 = Print1.pos("", True)
            Ipos61 = Print1.pos("", True)
            Ipos62 = Print1.pos("", True)
            Ipos63 = Print1.pos("", True)
            Ipos64 = Print1.pos("", True)
            Ipos65 = Print1.pos("", True)
            Ipos66 = Print1.pos("", True)
            Ipos67 = Print1.pos("", True)
            Ipos68 = Print1.pos("", True)
            Ipos69 = Print1.pos("", True)
            Ipos70 = Print1.pos("", True)
            Ipos71 = Print1.pos("", True)
            Ipos72 = Print1.pos("", True)
            Ipos73 = Print1.pos("", True)
            Ipos74 = Print1.pos("", True)
            Ipos75 = Print1.pos("", True)
            Ipos76 = Print1.pos("", True)
            Ipos77 = Print1.pos("", True)
            Ipos78 = Print1.pos("", True)
            Ipos79 = Print1.pos("", True)
            Ipos80 = Print1.pos("", True)
            Ipos81 = Print1.pos("", True)
        End If
    End Sub
End Class
