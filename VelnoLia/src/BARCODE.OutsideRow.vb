Imports DrarilioUT.Util
Imports FarPoint.Win.Spread
Imports VelnoLia.BARCODE_Map

Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills grid row `row` from entry `idx` of al출력사항외부제작. It first copies and formats the list
    ''' values, then reads item fields through ItemUT.ItemReadFast using the item code from element
    ''' 4, and finally calls 사업장출력. Each entry must hold at least 20 elements, because element 19 is
    ''' read.
    ''' </summary>
    Private Sub F외부제작행출력(ByVal conn As OleDb.OleDbConnection, ByVal row As Integer, ByVal idx As Integer)
        ' With this command-line flag present, the row is left untouched and 사업장출력 is not called.
        If CmdArgs.Contains("UseVanIValve") Then
            Return
        End If
        fpS.Cells(row, fp외부제작유틸.pos(F_선택, True, True)).Value = True
        fpS.Cells(row, fp외부제작유틸.pos(F_상품명, True, True)).Text = al출력사항외부제작(idx)(0)
        fpS.Cells(row, fp외부제작유틸.pos(F_품목, True, True)).Text = al출력사항외부제작(idx)(1)
        ' Element 2 fills both the tax and remark columns, and is used again to build the 발행
        ' value.
        fpS.Cells(row, fp외부제작유틸.pos(F_과세여부, True, True)).Text = al출력사항외부제작(idx)(2)
        fpS.Cells(row, fp외부제작유틸.pos(F_비고, True, True)).Text = al출력사항외부제작(idx)(2)
        ' Item code for every database lookup below; it is implicitly converted to Integer, so a
        ' non-numeric element 4 throws here before any item data is read.
        Dim s01 As Integer = al출력사항외부제작(idx)(4)
        fpS.Cells(row, fp외부제작유틸.pos(F_원가, True, True)).Text = util.TRA(al출력사항외부제작(idx)(5), config.xxPICEA, "", -1, -1).Trim
        ' The configured number decides how the unit and count columns are filled. 2 gives a unit
        ' of 1, 4 copies element 13 into both, and any other value derives the unit from element
        ' 5. The count always comes from element 13, formatted "#,##0" (1200 shows as "1,200").
        Select Case util.cfg숫자("SET_금액표현", "", "")
            Case 2
                fpS.Cells(row, fp외부제작유틸.pos(F_단위, True, True)).Text = 1
                fpS.Cells(row, fp외부제작유틸.pos(F_입수, True, True)).Text = util.TRA(al출력사항외부제작(idx)(13), "#,##0", "", -1, -1).Trim
            Case 4
                fpS.Cells(row, fp외부제작유틸.pos(F_단위, True, True)).Text = util.TRA(al출력사항외부제작(idx)(13), "#,##0", "", -1, -1).Trim
                fpS.Cells(row, fp외부제작유틸.pos(F_입수, True, True)).Text = util.TRA(al출력사항외부제작(idx)(13), "#,##0", "", -1, -1).Trim
            Case Else
                fpS.Cells(row, fp외부제작유틸.pos(F_단위, True, True)).Text = util.TRA(util.미만소수올림1이상버림(al출력사항외부제작(idx)(5)), "#,##0", "", -1, -1).Trim
                fpS.Cells(row, fp외부제작유틸.pos(F_입수, True, True)).Text = util.TRA(al출력사항외부제작(idx)(13), "#,##0", "", -1, -1).Trim
        End Select
        fpS.Cells(row, fp외부제작유틸.pos(F_판매, True, True)).Text = util.TRA(al출력사항외부제작(idx)(6), config.xxPICPR, "", -1, -1)
        ' Reads back the already formatted sale text, so it must run after the 판매 cell is set.
        fpS.Cells(row, fp외부제작유틸.pos(F_재고명기, True, True)).Text = "명" & fpS.Cells(row, fp외부제작유틸.pos(F_판매, True, True)).Text.Trim
        ' Tail price is element 6 times 1.1: 1000 gives 1100, formatted with the same pattern as
        ' the sale price.
        fpS.Cells(row, fp외부제작유틸.pos(F_꼬리판매, True, True)).Text = util.TRA(al출력사항외부제작(idx)(6) * 1.1, config.xxPICPR, "", -1, -1)
        fpS.Cells(row, fp외부제작유틸.pos(F_꼬리명기, True, True)).Text = "명" & fpS.Cells(row, fp외부제작유틸.pos(F_꼬리판매, True, True)).Text.Trim
        fpS.Cells(row, fp외부제작유틸.pos(F_금액명, True, True)).Text = al출력사항외부제작(idx)(7)
        ' The same element 7 is split twice; the Boolean selects which part 금액분리 returns.
        fpS.Cells(row, fp외부제작유틸.pos(F_금액손금, True, True)).Text = Me.금액분리(al출력사항외부제작(idx)(7), True)
        fpS.Cells(row, fp외부제작유틸.pos(F_금액상금, True, True)).Text = Me.금액분리(al출력사항외부제작(idx)(7), False)
        ' The buyer name is looked up only for a positive code. Otherwise this column is not
        ' written. The configured column name serves as both the SQL column and the grid column
        ' key.
        If al출력사항외부제작(idx)(8) > 0 Then
            fpS.Cells(row, fp외부제작유틸.pos(config.SaName("SaName.판매처"), True, True)).Text = DBUtil.SaReadFast(conn, "SELECT coDE, " & config.SaName("SaName.판매처") & " FROM buja WHERE 1=1 AND coDE=? ", CInt(al출력사항외부제작(idx)(8)), True)
        End If
        fpS.Cells(row, fp외부제작유틸.pos(F_fp세금계산서상호, True, True)).Text = al출력사항외부제작(idx)(9)
        ' The same 전표적요 text goes into two columns.
        fpS.Cells(row, fp외부제작유틸.pos(F_거래처범위비고, True, True)).Text = ILUTIL.F전표적요_lanlezo(al출력사항외부제작(idx)(7), "").Trim
        fpS.Cells(row, fp외부제작유틸.pos(F_fp비고2, True, True)).Text = ILUTIL.F전표적요_lanlezo(al출력사항외부제작(idx)(7), "").Trim
        fpS.Cells(row, fp외부제작유틸.pos(F_봉급생, True, True)).Text = al출력사항외부제작(idx)(10)
        fpS.Cells(row, fp외부제작유틸.pos(F_재직증명, True, True)).Text = al출력사항외부제작(idx)(11)
        fpS.Cells(row, fp외부제작유틸.pos(F_재직증빙, True, True)).Text = al출력사항외부제작(idx)(12)
        ' Joins part of the processed element 2, a dash, and element 14 passed through STRZERO
        ' with width 5.
        fpS.Cells(row, fp외부제작유틸.pos(F_발행, True, True)).Text = util.SUBS(util.STRT(al출력사항외부제작(idx)(2), "", ""), 3, 10000000) & "-" & util.STRZERO(al출력사항외부제작(idx)(14), 5)
        fpS.Cells(row, fp외부제작유틸.pos(F_행수, True, True)).Text = al출력사항외부제작(idx)(15)
        fpS.Cells(row, fp외부제작유틸.pos(F_a, True, True)).Text = s01
        ' Each ItemReadFast call reads one field of item s01. The barcode is read three times, and
        ' two copies are passed through F바코드체크.
        fpS.Cells(row, fp외부제작유틸.pos(F_아이템명, True, True)).Text = ItemUT.ItemReadFast(conn, ITEM.품명, s01, False, False)
        fpS.Cells(row, fp외부제작유틸.pos(F_전자바코드, True, True)).Text = ItemUT.ItemReadFast(conn, ITEM.바코드, s01, False, False)
        fpS.Cells(row, fp외부제작유틸.pos(F_전자바코드2, True, True)).Text = util.F바코드체크(ItemUT.ItemReadFast(conn, ITEM.바코드, s01, False, False))
        fpS.Cells(row, fp외부제작유틸.pos(F_전자바코드3, True, True)).Text = util.F바코드체크(ItemUT.ItemReadFast(conn, ITEM.바코드, s01, False, False))
        fpS.Cells(row, fp외부제작유틸.pos(F_원가단가, True, True)).Text = util.TRA(ItemUT.ItemReadFast(conn, ITEM.원가, s01, False, False), config.xxPICEA, "", -1, -1)
        fpS.Cells(row, fp외부제작유틸.pos(F_매출단가, True, True)).Text = ItemUT.ItemReadFast(conn, ITEM.매출, s01, False, False)
        fpS.Cells(row, fp외부제작유틸.pos(F_재고단가, True, True)).Text = ItemUT.ItemReadFast(conn, ITEM.재고, s01, False, False)
        fpS.Cells(row, fp외부제작유틸.pos(F_과세카운터, True, True)).Text = ItemUT.ItemReadFast(conn, ITEM.카운터, s01, False, False)
        ' Wrapping is applied only when the box is checked. An unchecked box does not reset a cell
        ' type set earlier.
        If ck줄바꿈인식.Checked = True Then
            fpS.Cells(row, fp외부제작유틸.pos(F_전자바코드3, True, True)).CellType = util_Farpoint.TxtCellWordwrap
        End If
        fpS.Cells(row, fp외부제작유틸.pos(F_출력제목옵션, True, True)).Text = al출력사항외부제작(idx)(3)
        fpS.Cells(row, fp외부제작유틸.pos(F_로고이미지번호, True, True)).Text = al출력사항외부제작(idx)(17)
        fpS.Cells(row, fp외부제작유틸.pos(F_F출력테이블, True, True)).Text = al출력사항외부제작(idx)(18)
        fpS.Cells(row, fp외부제작유틸.pos(F_전표직위유형, True, True)).Text = al출력사항외부제작(idx)(19)
        ' The category code is converted with CInt, so the item needs a numeric category code or
        ' this line throws.
        fpS.Cells(row, fp외부제작유틸.pos(F_대분류명, True, True)).Text = ItemUT.F대분류명(conn, CInt(ItemUT.ItemReadFast(conn, ITEM.대분류코드, s01, False, False)), 0)
        fpS.Cells(row, fp외부제작유틸.pos(F_납품처, True, True)).Text = util.NullToStr(ItemUT.ItemReadFast(conn, ITEM.납품처코드, s01, False, False))
        ' These price columns are formatted with xxPICPR, trimmed, and prefixed with "(".
        fpS.Cells(row, fp외부제작유틸.pos(F_사업장양식, True, True)).Text = "(" & util.TRA(ItemUT.ItemReadFast(conn, ITEM.구매처, s01, False, False), config.xxPICPR, "", -1, -1).Trim
        fpS.Cells(row, fp외부제작유틸.pos(F_판매단가, True, True)).Text = "(" & util.TRA(ItemUT.ItemReadFast(conn, ITEM.매출, s01, False, False), config.xxPICPR, "", -1, -1).Trim
        fpS.Cells(row, fp외부제작유틸.pos(F_재고단가2, True, True)).Text = "(" & util.TRA(ItemUT.ItemReadFast(conn, ITEM.재고, s01, False, False), config.xxPICPR, "", -1, -1).Trim
        fpS.Cells(row, fp외부제작유틸.pos(F_거래처단가2, True, True)).Text = "(" & util.TRA(ItemUT.ItemReadFast(conn, ITEM.거래처, s01, False, False), config.xxPICPR, "", -1, -1).Trim
        fpS.Cells(row, fp외부제작유틸.pos(F_보험외, True, True)).Text = "(" & util.TRA(ItemUT.ItemReadFast(conn, ITEM.보험가, s01, False, False), config.xxPICPR, "", -1, -1).Trim
        fpS.Cells(row, fp외부제작유틸.pos(F_보험내, True, True)).Text = "(" & util.TRA(ItemUT.ItemReadFast(conn, ITEM.보험원가, s01, False, False), config.xxPICPR, "", -1, -1).Trim
        ' Overwrites the element 9 value written earlier in this column, so the cell ends with
        ' elements 0 and 1 joined. All cells are set before 사업장출력 runs.
        fpS.Cells(row, fp외부제작유틸.pos(F_fp세금계산서상호, True, True)).Text = al출력사항외부제작(idx)(0) & "" & al출력사항외부제작(idx)(1)
        사업장출력()
    End Sub

End Class
