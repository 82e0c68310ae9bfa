Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports VelnoLia.util

Partial Module FreeFormUtil

  ''' <summary>
  ''' Returns the report layout as a rectangular Object(,) array typed only As Object, so a caller
  ''' must cast it before indexing. A new array is built on every call, so changing one result does
  ''' not affect the next. Row 0 holds only FreeFormTitle, with its other five cells Nothing. Every
  ''' later row is one item: column 0 is Nothing, column 1 is always FreeFormListNo, column 2 picks
  ''' the width kind, and columns 3 to 5 give the width, format and caption.
  ''' </summary>
  Public Function F007_거래처판매현황() As Object

    ' The literal is 55 rows by six columns, indexed (0..54, 0..5). Every row must keep exactly
    ' six cells or the literal will not compile, and inserting or removing a row shifts the index
    ' of every later item. Where the format is a picture such as xxPICPR or xxPICEA, the width is
    ' LEN of that same picture, so a 12-character picture gives a width of 12. Rows formatted
    ' through GUMPIC take a fixed width of 11, 13 or 14 instead and pass their caption value to
    ' GUMPIC as well.
    F007_거래처판매현황 = New Object(,) { _
 {FreeFormTitle, Nothing, Nothing, Nothing, Nothing, Nothing}, _
 {Nothing, FreeFormListNo, FreeFormColWidth, 6, 출력일, ""}, _
 {Nothing, FreeFormListNo, FreeFormColWidth, 20, "", ""}, _
 {Nothing, FreeFormListNo, FreeFormColWidth, 15, "", ""}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, LEN(xxPICEA), xxPICEA, 단품수량}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, LEN(xxPICEA), xxPICEA, ""}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, LEN(xxPICEA), xxPICEA, ""}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, LEN(xxPICEA), xxPICEA, ""}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 14, GUMPIC(총판매수량), 총판매수량}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 14, GUMPIC(배치량), 배치량}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 14, GUMPIC(재고량), 재고량}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 14, GUMPIC(현재고량), 현재고량}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 14, GUMPIC(차변합계), 차변합계}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 14, GUMPIC(""), ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, 15, "", ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, 15, "", ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, 10, "", ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICEA), xxPICEA, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, 13, "", ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, 16, "", ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, 16, "", ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, 13, GUMPIC(총출고수량), 총출고수량}, _
 {Nothing, FreeFormListNo, FreeFormColWidth, 10, FreeFormListCount, ""}, _
 {Nothing, FreeFormListNo, FreeFormColWidth, 10, FreeFormListCount, ""}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 7, xxPIC박스, FreeFormSuffix_Rep}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 7, xxPIC박스, FreeFormSuffix}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 7, xxPIC박스, FreeFormSuffix}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 7, xxPIC박스, FreeFormSuffix}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 10, FreeFormListCount, ""}, _
 {Nothing, FreeFormListNo, FreeFormColWidth, 6, 단품수량, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, 11, GUMPIC(생산수량), 생산수량}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, 14, GUMPIC(사용량합계), 사용량합계}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 14, GUMPIC(기초재고), 기초재고}, _
 {Nothing, FreeFormListNo, FreeFormColWidth, 6, "", ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, Nothing}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 14, GUMPIC(기타입출합계), 기타입출합계}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 13, GUMPIC(현재고), 현재고}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICEA), xxPICEA, 단품수량}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, LEN(xxPICPR), xxPICPR, ""}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, 16, "", ""}, _
 {Nothing, FreeFormListNo, FreeFormContentColWidth, 7, xxPIC박스, FreeFormSuffix}, _
 {Nothing, FreeFormListNo, FreeFormListColWidth, 16, "", ""}}
  End Function

End Module
