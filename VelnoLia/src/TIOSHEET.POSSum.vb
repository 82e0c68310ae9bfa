Imports Microsoft.Office.Interop
Imports System.Xml.Serialization
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Partial Public Class TIOSHEET

    Inherits System.Windows.Forms.Form


    Public Sub POS품목합산()
        Dim RO As Integer
        Dim ROW5 As Integer
        Dim B10 As Boolean
        Dim KEYIN As Integer
        Dim xPICEA As Decimal
        Dim xPICBOX As Decimal
        Dim xPICGUM As Decimal
        Dim xFILNCODE As Decimal
        Dim xPIC부가세 As Decimal
        Dim xNAMES As String


        For RO = 0 To fpS.RowCount - 1
            B10 = False
            KEYIN = CInt(fpS.Cells(RO, f.pos(PV.ITEM코드, True, True)).Value)
            xPICEA = CDec(fpS.Cells(RO, f.pos(PV.ITEM_EA, True, True)).Value)
            xPICBOX = util.drVAL(fpS.Cells(RO, f.pos(PV.ITEM_박스, True, True)).Text, True)
            xFILNCODE = CDec(fpS.Cells(RO, f.pos(PV.ITEM단가, True, True)).Value)
            xPICGUM = CDec(fpS.Cells(RO, f.pos(PV.ITEM금액, True, True)).Value)
            xPIC부가세 = CDec(fpS.Cells(RO, f.pos(PV.ITEM세액, True, True)).Value)
            xNAMES = fpS.Cells(RO, f.pos(PV.ITEM품명, True, True)).Text

            ' Rows with a zero or negative code are never merged and never act as the base row.
            If KEYIN > 0 Then
                For ROW5 = RO + 1 To fpS.RowCount - 1

                    ' Example: two rows with code 12, the same name and a unit price of 1000,
                    ' holding 2 and 3 EA, leave xPICEA at 5 for the first row.
                    If KEYIN = fpS.Cells(ROW5, f.pos(PV.ITEM코드, True, True)).Value And xNAMES.TrimEnd = fpS.Cells(ROW5, f.pos(PV.ITEM품명, True, True)).Text.TrimEnd And xFILNCODE = fpS.Cells(ROW5, f.pos(PV.ITEM단가, True, True)).Value Then
                        B10 = True
                        xPICEA = xPICEA + fpS.Cells(ROW5, f.pos(PV.ITEM_EA, True, True)).Value
                        xPICBOX = xPICBOX + util.drVAL(fpS.Cells(ROW5, f.pos(PV.ITEM_박스, True, True)).Text, True)
                        xPICGUM = xPICGUM + fpS.Cells(ROW5, f.pos(PV.ITEM금액, True, True)).Value
                        xPIC부가세 = xPIC부가세 + fpS.Cells(ROW5, f.pos(PV.ITEM세액, True, True)).Value

                        ' The triple is added only while the base row's service cell is above
                        ' zero; the absorbed row's service cell is then zeroed either way.
                        If fpS.Cells(RO, f.pos(PV.ITEM_서비스, True, True)).Value > 0 Then aDelete.Add(New Integer() {CInt(fpS.Cells(ROW5, f.pos(PV.ITEM_인덱스, True, True)).Value), CInt(fpS.Cells(ROW5, f.pos(PV.ITEM순번, True, True)).Value), CInt(fpS.Cells(ROW5, f.pos(PV.ITEM참조네트워크순번, True, True)).Value)})
                        fpS.Cells(ROW5, f.pos(PV.ITEM_서비스, True, True)).Value = 0
                    End If
                Next ROW5

                ' B10 makes sure rows without a match keep their original cell text.
                If B10 Then
                    fpS.Cells(RO, f.pos(PV.ITEM_PACK, True, True)).Text = ""
                    fpS.Cells(RO, f.pos(PV.ITEM_EA, True, True)).Value = xPICEA
                    fpS.Cells(RO, f.pos(PV.ITEM_EA, True, True)).Text = util.TRA(xPICEA, config.xxPICEA, ".", -1, -1).TrimStart
                    ' The box total is written only when cfgFJUNINP5 is 5, into both the box and
                    ' quantity cells; otherwise the summed box value is dropped.
                    If config.cfgFJUNINP5 = 5 Then
                        fpS.Cells(RO, f.pos(PV.ITEM_박스, True, True)).Text = util.TRA(xPICBOX, config.xxPIC박스)
                        fpS.Cells(RO, f.pos(PV.ITEM수량, True, True)).Text = util.TRA(xPICBOX, config.xxPIC박스)
                    End If
                    fpS.Cells(RO, f.pos(PV.ITEM금액, True, True)).Value = xPICGUM
                    fpS.Cells(RO, f.pos(PV.ITEM금액, True, True)).Text = util.TRA(xPICGUM, config.xxPICGUM, ".", -1, -1).TrimStart
                    fpS.Cells(RO, f.pos(PV.ITEM세액, True, True)).Value = xPIC부가세
                    fpS.Cells(RO, f.pos(PV.ITEM세액, True, True)).Text = util.TRA(xPIC부가세, config.xxPICVAT, ".", -1, -1).TrimStart
                End If
            End If
        Next RO
    End Sub
End Class
