Imports System.Data.OleDb
Imports EXS
Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form

    Private fp외부제작유틸 As fp유틸

    Private Sub F외부제작수정채우기()

        ' The check comes before the grid is cleared, so a denied user keeps the previous rows.
        If enFormSec.FormSecRead(FORM_NAME, CTRL_NAME, "출력_수정") = "False" Then Exit Sub

        Dim i As Integer
        '컨트롤
        Me.fpS.RowCount = 0

        '컨넥션생성후 오픈
        Dim Conn As New OleDbConnection(config.ConnStr)
        ' One connection serves every ItemReadFast and F외부제작행출력 call for all items.
        Conn.Open()
        Try

        For i = 0 To al출력사항외부제작.Count - 1

            '최소 포장단위
            Dim qty As Decimal
            Dim minPOKqty As Integer
            qty = al출력사항외부제작(i)(5)
            Dim code As Integer = al출력사항외부제작(i)(4)

            minPOKqty = ItemUT.ItemReadFast(Conn, FLD_물푸k, code, False, False)
            Dim poKing, inqtyCNT As Integer
            ' A pack size of 0 or less means no split: one pass with a package count of 1.
            If minPOKqty > 0 Then
                ' A zero drMOD means whole packs only, so only one pass runs. Otherwise a second
                ' pass adds a leftover row.
                If util.drMOD(qty, minPOKqty) = 0 Then
                    poKing = 1
                Else
                    poKing = 2
                End If
                inqtyCNT = util.ROUND버림(qty / minPOKqty, 0)
            Else
                poKing = 1
                inqtyCNT = 1
            End If

            Dim j, Temprowindex As Integer

            For j = 1 To poKing

                ' When inqtyCNT is 0, the first pass adds no row. An item smaller than one pack
                ' then gets only the leftover row from pass 2.
                If j = 2 Or inqtyCNT > 0 Then
                    Me.fpS.RowCount += 1
                    Temprowindex = Me.fpS.RowCount - 1
                    F외부제작행출력(Conn, Temprowindex, i)
                End If

                If j = 2 Then
                    Me.fpS.Cells(Temprowindex, fp외부제작유틸.pos(FLD_QTY_CNT, True, True)).Text = 1
                    ' The leftover row always has a package count of 1 and holds the drMOD value,
                    ' formatted with config.xxPICEA.
                    Me.fpS.Cells(Temprowindex, fp외부제작유틸.pos(FLD_QTY, True, True)).Text = util.TRA(util.drMOD(qty, minPOKqty), config.xxPICEA, , -1, -1).Trim
                ElseIf inqtyCNT > 0 Then
                    Me.fpS.Cells(Temprowindex, fp외부제작유틸.pos(FLD_QTY_CNT, True, True)).Text = inqtyCNT
                    Me.fpS.Cells(Temprowindex, fp외부제작유틸.pos(FLD_QTY, True, True)).Text = util.TRA(minPOKqty, config.xxPICEA, , -1, -1).Trim
                End If
            Next
        Next

        Finally
            Conn.Close()
        End Try

        ' F외부제작수정채우기 and F외부제작입고채우기 call qty변동 once the grid is filled. F외부제작채우기 does not.
        qty변동()

    End Sub

    Private Sub F외부제작입고채우기()

        If enFormSec.FormSecRead(FORM_NAME, CTRL_NAME, "출력_입고") = "False" Then Exit Sub

        '5번째 qty,4번째 코드
        Dim i, j, inqtyCNT, Temprowindex As Integer
        ' Created once and re-decoded for each item, so isLOT always reflects the current item.
        Dim TTTDe As New ITEM_CODE4
        '컨트롤
        Me.fpS.RowCount = 0

        '컨넥션생성후 오픈
        Dim Conn As New OleDbConnection(config.ConnStr)
        Conn.Open()
        Try

        For i = 0 To al출력사항외부제작.Count - 1

            '최소 포장단위
            Dim qty As Decimal
            Dim minPOKqty As Integer
            qty = al출력사항외부제작(i)(5)
            Dim code As Integer = al출력사항외부제작(i)(4)

            ' The pack size comes from ItemLOT.FLD_포장k, not the FLD_물푸k field that F외부제작수정채우기 reads.
            minPOKqty = ItemUT.ItemReadFast(Conn, ItemLOT.FLD_포장k, code, False, False)
            TTTDe.Decoding(ItemUT.ItemReadFast(Conn, FLD_lotB, code, False, False))
            Dim Lotqty As Decimal
            Dim TmpQty As Decimal

            Lotqty = qty
            Dim Lot_number As String = ItemUT.ItemReadFast(Conn, ItemLOT.FLD_LOT번호, code, False, False).ToString.Trim

            ' Lot-tracked items get a single row carrying the whole quantity. Other items get one
            ' row per pack, with the count rounded by 소수올림.
            If TTTDe.isLOT Then
                inqtyCNT = 1
                TmpQty = qty
            Else
                If minPOKqty > 0 Then
                    inqtyCNT = util.소수올림(qty / minPOKqty)
                    TmpQty = minPOKqty
                Else
                    TmpQty = qty
                    inqtyCNT = 1
                End If
            End If

            Dim RepStr As String
            Dim LLen As Integer
            Dim RLen As Integer
            Dim hhh As Integer
            Dim bbb As String

            ' Splits config.xxPICEA at its ".": RLen counts the characters after it and LLen those
            ' before. For example, length 6 with the "." found at 4 gives RLen 2 and LLen 3.
            ' Without a ".", RepStr still ends with ".".
            hhh = util.drAT(".", config.xxPICEA, False)
            RLen = 0
            If hhh > 0 Then
                RLen = util.LEN(config.xxPICEA) - hhh
                LLen = util.LEN(config.xxPICEA) - RLen - 1
            Else
                LLen = util.LEN(config.xxPICEA)
            End If
            RepStr = util.REPL(NumStep001, LLen) & "." & util.REPL(NumStep001, RLen)
            For j = 1 To inqtyCNT
                ' Caps the last package at what remains. If the count comes out at 3 for qty 10
                ' and pack 4, TmpQty runs 4, 4, 2.
                If TmpQty > Lotqty Then
                    TmpQty = Lotqty
                End If
                Lotqty = Lotqty - TmpQty

                Me.fpS.RowCount += 1
                Temprowindex = Me.fpS.RowCount - 1
                F외부제작행출력(Conn, Temprowindex, i)
                Me.fpS.Cells(Temprowindex, fp외부제작유틸.pos(FLD_QTY_CNT, True, True)).Text = 1
                ' Every row gets minPOKqty here. The capped TmpQty is used only in the lot barcode
                ' text.
                Me.fpS.Cells(Temprowindex, fp외부제작유틸.pos(FLD_QTY, True, True)).Text = minPOKqty
                If TTTDe.isLOT Then
                    bbb = util.TRA(TmpQty, RepStr, , -1, -1)
                    bbb = util.STRT(bbb, config.xxPICEA, "")
                    bbb = util.STRT(bbb, xxZeroe, Symbol1)
                    ' The full barcode is Lot_number, then column 16, then the formatted quantity.
                    ' The two 1D fields leave the quantity out.
                    Me.fpS.Cells(Temprowindex, fp외부제작유틸.pos(FLD_BARCODE3, True, True)).Text = Lot_number & al출력사항외부제작(i)(16) & bbb
                    Me.fpS.Cells(Temprowindex, fp외부제작유틸.pos(FLD_BARCODE3_1D, True, True)).Text = Lot_number & al출력사항외부제작(i)(16)
                    Me.fpS.Cells(Temprowindex, fp외부제작유틸.pos(FLD_BARCODE3_1DD, True, True)).Text = al출력사항외부제작(i)(16)
                End If
            Next
        Next

        Finally
            Conn.Close()
        End Try

        qty변동()

    End Sub

    ''' <summary>
    ''' Adds one row per item, with no permission check and no quantity split.
    ''' </summary>
    Private Sub F외부제작채우기()

        Me.fpS.RowCount = 0

        '컨넥션생성후 오픈
        Dim Conn As New OleDbConnection(config.ConnStr)
        Conn.Open()
        Try

        Dim i, Temprowindex As Integer

        For i = 0 To al출력사항외부제작.Count - 1

            Me.fpS.RowCount += 1
            Temprowindex = Me.fpS.RowCount - 1
            F외부제작행출력(Conn, Temprowindex, i)

        Next

        Finally
            Conn.Close()
        End Try

    End Sub

End Class
