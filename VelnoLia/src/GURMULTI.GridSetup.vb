Imports System.Data.OleDb

Partial Public Class GURMULTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of these three fields is assigned an fp유틸 in F그리드정의: fp검색창유틸 wraps Fp, fpDB유틸 wraps FpDB, and fp전표kp유틸
    ''' wraps a spread created locally. All three stay Nothing until F그리드정의 runs with vkk.일반 True.
    ''' </summary>
    Private fp검색창유틸 As fp유틸
    Private fpDB유틸 As fp유틸
    Private fp전표kp유틸 As fp유틸

    ''' <summary>
    ''' The whole setup runs only when vkk.일반 is True. Otherwise nothing is defined or styled, and
    ''' later use of fp검색창유틸, fpDB유틸 or fp전표kp유틸 meets Nothing.
    ''' </summary>
    Private Sub F그리드정의()
        If vkk.일반 = True Then
            Dim valCheck As FarPoint.Win.Spread.CellType.CheckBoxCellType
            ' kp and ks are locals that never go onto the form. The sheet is added before the fp유틸
            ' is built around kp, so the wrapper receives a spread that already holds a sheet. fp전표kp유틸
            ' keeps the only reference.
            Dim kp As New FarPoint.Win.Spread.FpSpread
            Dim ks As New FarPoint.Win.Spread.SheetView
            kp.Sheets.Add(ks)


            fp전표kp유틸 = New fp유틸(kp)
            With fp전표kp유틸
                ' Each row gives a column key, a format string, and a third entry that is blank
                ' for all ten columns here.
                .spFIELD = {{"_kp", "", ""}, _
                            {"_DP1", "", ""}, _
                            {"_DP2", "", ""}, _
                             {"_Code", config.xxPICEA, ""}, _
                              {"_SPC", "", ""}, _
                               {"_숨제", config.xxPICPR, ""}, _
                                  {"_개별", config.xxPICGUM, ""}, _
                                   {"_수제", config.xxPICGUM, ""}, _
                                    {"_도입", "", ""}, _
                                     {"_붙이", "", ""}}

                ' Each pair is a setting key and its default. Both date bounds start empty, and
                ' most range filters default to 전체.
                .spEXTEND = {{"gubun", "빈도"}, _
                             {"fromdate", ""}, _
                             {"todate", ""}, _
                             {"대상", "개별/수제"}, _
                             {"약품", "전체"}, _
                             {"단가", "총수량"}, _
                            {"명칭범위", "전체"}, _
                            {"코드범위", "전체"}, _
                              {"SPC범위", "전체"}, _
                               {"약품분류범위", "전체"}, _
                               {"정렬", ""}, _
                               {"청구처분류", "전체"}, _
                                {"결제방법", "전체"}, _
                                 {"원외/원내", "전체"}, _
                                 {"약품명", ""}, _
                                  {"과", "전체"}, _
                                   {"환자", "전체"}, _
                                    {"공비", "공비포함"}, _
                                     {"출력", "전체출력"}, _
                                     {"그룹", "전체"}, _
                                     {"합계", "합계포함"}, _
                                     {"비고", ""}}
                ' fp정의 runs only after both spFIELD and spEXTEND are assigned, and all three grids
                ' pass the same (False, True).
                .fp정의(False, True)
            End With
            fp검색창유틸 = New fp유틸(Fp)

            With fp검색창유틸
                ' Unlike fp전표kp유틸's table, several rows here carry a non-blank third entry, such as 단가
                ' for both unit-price columns.
                .spFIELD = {{"_No", "", ""}, _
                            {"_name", "#,##0", ""}, _
                            {"_GC", "", ""}, _
                             {"_CC", "", ""}, _
                              {"_AC", "", ""}, _
                               {"_TC", "", ""}, _
                                {"_약초", config.xxPICGUM, "결제방법"}, _
                                 {"_발주단가", config.xxPICGUM, "단가"}, _
                                  {"_매출단가", config.xxPICGUM, "단가"}, _
                                   {"_수량", config.xxPICGUM, "수량"}, _
                                    {"_금액", "", ""}, _
                                     {"_비고", "#,##0", ""}, _
                                      {"_수익율", "", ""}, _
                                       {"_순번", "", ""}, _
                                        {"_공단별도", "", ""}, _
                                         {"_날짜", "", ""}, _
                                          {"_구분", "", ""}}

                .spEXTEND = {{"gubun", ""}, _
                             {"Check", "Y"}, _
                             {"대상", "개별/수제"}, _
                             {"약품", "전체"}, _
                             {"단가", "총수량"}, _
                            {"명칭범위", "전체"}, _
                            {"코드범위", "전체"}, _
                              {"SPC범위", "전체"}, _
                               {"약품분류범위", "전체"}, _
                               {"청구처분류", "전체"}, _
                                {"결제방법", "전체"}, _
                                 {"원외/원내", "전체"}}
                .fp정의(False, True)
            End With
            ' The header text comes from config.SaName rather than the field table. The column is
            ' found by its key through fp검색창유틸.pos, so its index isn't hard-coded.
            FpS.ColumnHeader.Cells(0, fp검색창유틸.pos("_약초", True, True)).Text = config.SaName("공단사랑")
            ' A cfgFCOLOR of 0 selects the black skin and resets the form background to the system
            ' control colour. Any other value selects the yellow skin and leaves BackColor as it
            ' was.
            If config.cfgFCOLOR = 0 Then
                FpS.ActiveSkin = util_Farpoint.BlackSkin
                Me.BackColor = SystemColors.Control
            Else
                FpS.ActiveSkin = util_Farpoint.YellowSkin
            End If
            
            ' A single two-state instance shows "Y" when checked and an empty string otherwise.
            ' The same object is later assigned to FpsDB column 0, so changing it affects both
            ' grids.
            valCheck = New FarPoint.Win.Spread.CellType.CheckBoxCellType
            valCheck.ThreeState = False
            valCheck.TextTrue = "Y"
            valCheck.TextFalse = ""
            FpS.Columns(0).CellType = valCheck

            Fp.ScrollBarTrackPolicy = FarPoint.Win.Spread.ScrollBarTrackPolicy.Both
            FpS.Rows.Default.Resizable = False
            ' Two columns stay fixed while scrolling horizontally, and column 0 among them holds
            ' the check box.
            FpS.FrozenColumnCount = 2
            If config.xTEST = False Then
                ' Outside test mode, every column from the position fp검색창유틸.pos returns for "Check"
                ' through the last column is hidden in one range call.
                FpS.Columns(fp검색창유틸.pos("Check", True, True), FpS.Columns.Count - 1).Visible = False
            End If

            ' The loop starts at 1, so check-box column 0 stays editable and unsorted, while every
            ' other column, hidden ones included, is locked and auto-sortable.
            For i As Integer = 1 To FpS.ColumnCount - 1
                FpS.Columns(i).AllowAutoSort = True
                FpS.Columns(i).Locked = True
            Next i
            fpDB유틸 = New fp유틸(FpDB)
            With fpDB유틸
                ' This base table has 36 rows. No fp정의 call is made inside this block, so the
                ' definition waits until the period rows are appended.
                .spFIELD = {{"_No", "", ""}, _
                            {"_구정약방", "", ""}, _
                            {"_삽입약방", "", ""}, _
                             {"_약종", "", ""}, _
                              {"_국산약", "", ""}, _
                               {"_수입약", "", ""}, _
                                  {"_수제약", "", ""}, _
                                   {"_청약", "", ""}, _
                                    {"_백청", "", ""}, _
                                     {"_절편", "", ""}, _
                                      {"_밀봉약종", config.xxPICGUM, "금액"}, _
                                       {"_약초류", config.xxPICGUM, "금액"}, _
                                    {"_개별", config.xxPICGUM, "금액"}, _
                                    {"_수량", config.xxPICGUM, "금액"}, _
                                    {"_도입", config.xxPICGUM, "금액"}, _
                                    {"_기타", "", ""}, _
                                    {"_단가", config.xxPICEA, "수량"}, _
                                    {"_금액", "0.00", "비율"}, _
                                    {"_가격1", "0.00", "비율"}, _
                                    {"_매출금액", config.xxPICEA, "수량"}, _
                                    {"_할증액", config.xxPICGUM, "금액"}, _
                                    {"_지득신약", config.xxPICGUM, "금액"}, _
                                      {"_수익액", config.xxPICEA, "수량"}, _
                                       {"_수익율", config.xxPICGUM, "금액"}, _
                                        {"_DSC", config.xxPICGUM, "금액"}, _
                                         {"_재고액", config.xxPICGUM, "금액"}, _
                                          {"_재고율", "", ""}, _
                                           {"_원가액1", "", ""}, _
                                    {"_ABC", "", ""}, _
                                             {"_배당", "", ""}, _
                                    {"_마약", "", ""}, _
                                    {"_항암", "", ""}, _
                                    {"_붙이", "", ""}, _
                                     {"_정밀", "", ""}, _
                                      {"_제약사", "", ""}, _
                                    {"_직전금액", "", ""}}
            End With

            ' Each pass appends six keys that share the suffix util.PSTR(i), one for each prefix.
            ' Over 48 passes that adds 288 rows after the 36 base rows.
            For i As Integer = 1 To 48
                util.AADD2(fpDB유틸.spFIELD, {"_목" & util.PSTR(i), "", ""})
                util.AADD2(fpDB유틸.spFIELD, {"_수" & util.PSTR(i), "", ""})
                util.AADD2(fpDB유틸.spFIELD, {"_금" & util.PSTR(i), "", ""})
                util.AADD2(fpDB유틸.spFIELD, {"_단" & util.PSTR(i), "", ""})
                util.AADD2(fpDB유틸.spFIELD, {"_율" & util.PSTR(i), "", ""})
                util.AADD2(fpDB유틸.spFIELD, {"_비" & util.PSTR(i), "", ""})
            Next i
            With fpDB유틸
                ' spEXTEND is assigned after the loop, and fp정의 follows it, so the definition sees
                ' both the full field table and these defaults.
                .spEXTEND = {{"구정약방", "빈도"}, _
                             {"Check", "Y"}, _
                             {"대상", "개별/수제"}, _
                             {"약품", "전체"}, _
                             {"단가", "총수량"}, _
                            {"명칭범위", "전체"}, _
                            {"코드범위", "전체"}, _
                              {"SPC범위", "전체"}}
                .fp정의(False, True)
            End With
            FpsDB.Columns(0).CellType = valCheck

        End If
    End Sub


End Class
