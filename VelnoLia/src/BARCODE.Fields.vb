Partial Public Class BARCODE

    ' The sort choices of the five barcode-1 sort combos (cb바코드1_정렬1 .. 정렬5 and 정렬1_2).
    Dim p정렬(5) As Integer
    ' Column widths of the main and transaction grids, filled in by fpUTIL.F폭디자인.
    Dim 주폭목록() As Integer
    Dim 거래폭목록() As Integer
    ' The branch choice, set to 1 or 2 in BARCODE.GridSetup.
    Dim 지점선택구분 As Integer
    ' Layout of each barcode-2 format (rows, columns, margins, flags), edited on the barcode-2 tab.
    Dim a바코드2설정(4) As String
End Class
