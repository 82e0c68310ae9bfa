Public Class ITEM_로트

    ''' <summary>
    ''' Lot stock rows, one per item and shop; the view is sorted by ITEMCODE so 로트수량 can use Find.
    ''' </summary>
    Dim lotTable As DataTable
    ''' <summary>
    ''' Loop counter shared by lot_view and 로트수량.
    ''' </summary>
    Private rowIndex As Integer
    Private lotCount As Integer

    Private findIndex As Integer
    Public Sub New(ByVal 폼 As Form, Optional ByVal is본사전용 As Boolean = False)
        폼.Cursor = Cursors.WaitCursor
        Call lot_view(is본사전용)
        폼.Cursor = Cursors.Arrow
    End Sub

    Public Function 로트수량(ByVal itemcode As Integer) As Decimal
        Dim lotQty As Integer
        If lotTable Is Nothing Then Return 0
        findIndex = lotTable.DefaultView.Find(itemcode)
        If findIndex > -1 Then
            ' Find relies on the ITEMCODE sort, and matching rows sit together, so the walk stops
            ' at the first row with another code. Each row is one shop's total, so this counts
            ' shops holding at least one whole unit.
            For rowIndex = findIndex To (lotTable.DefaultView.Count() - 1)
                If lotTable.DefaultView(rowIndex).Item("ITEMCODE") <> itemcode Then Exit For
                If lotTable.DefaultView(rowIndex).Item("QYT") >= 1 Then
                    lotQty += 1
                End If
            Next
        End If
        Return lotQty
    End Function
    Private Sub lot_view(ByVal is본사전용 As Boolean)
        Dim sql As String
        ' Otherwise sql stays Nothing, which VB string concatenation treats as empty.
        If is본사전용 = True Then sql = config.STR_본사_단독
        Dim query As String = ""
        ' QYT is the summed HAA divided by the item's HAI, rounded to two places.
        query = "SELECT CL.ITEMCODE, ROUND(SUM(CL.HAA)/MAX(IM.HAI),2) AS QYT FROM TC06LA1 CL, TC03IM1 IM WHERE CL.ITEMCODE = IM.ITEMCODE AND CL.HAA <> 0 AND IM.HEC<90 AND CL.SYG IN ("
        ' The IN list covers 2014 through the current year, with commas only between entries.
        For rowIndex = 2014 To Today.Year
            query += "(" + util.cYY(rowIndex) + ") "
            If rowIndex < Today.Year Then
                query += ", "
            End If
        Next
        query += ") GROUP BY CL.ITEMCODE, CL.SHOPCODE "
        sql += query
        Using conn As New OleDb.OleDbConnection(config.ConnStr), adapter As New OleDb.OleDbDataAdapter(sql, conn)
            lotTable = New DataTable
            Try
                ' On failure lotTable stays empty, so 로트수량 returns 0 for every item.
                adapter.Fill(lotTable)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        lotTable.DefaultView.Sort = "ITEMCODE ASC"
    End Sub
End Class

Public Class BOM멀티_ITSUB2
    Public 제조경비 As Decimal
    Public 제조원가 As Decimal
    Public 제조수량 As Decimal
    Public 명칭변경 As String
    Public Function Encoding() As String
        ' 90-character record: three numbers padded to 20 each, then the name to 30, matching
        ' Decoding's offsets 1, 21, 41 and 61.
        Return util.ASPACE(util.TRA(제조경비, "₩#,##0;[Red]₩-#,##0;₩#,##0;₩#,##0", "", -1, -1), 20) + util.ASPACE(util.TRA(제조원가, config.xxPICPR, "", -1, -1), 20) + util.ASPACE(util.TRA(제조수량, config.xxPICEA, "", -1, -1), 20) + util.ASPACE(명칭변경, 30)
    End Function
    Public Function Decoding(ByVal BOM As String) As String
        제조경비 = util.drVAL(util.SUBS(BOM, 1, 20), True)
        제조원가 = util.drVAL(util.SUBS(BOM, 21, 20), True)
        제조수량 = util.drVAL(util.SUBS(BOM, 41, 20), True)
        명칭변경 = util.SUBS(BOM, 61, 30).TrimEnd
    End Function
End Class
Public Class ITEM_CODE4
    Public isLOT As Boolean
    Public is포인트 As Boolean

    Public 주문수량제한_총주문 As Decimal
    Public 주문수량제한_지점별주문 As Decimal
    Public is샵연동 As Boolean
    ''' <summary>
    ''' 33-character record: two flags, two 15-wide limits, then the shop-link flag.
    ''' </summary>
    Public Function Encoding() As String
        Dim this As String()
        ReDim this(4)
        this(0) = util.StrIF(isLOT, "Y", "N")
        ' Points are written as N when cfgFWORK is 55, and Decoding clears them the same way.
        this(1) = util.StrIF(is포인트 AndAlso config.cfgFWORK <> 55, "Y", "N")
        this(2) = util.ASPACE(util.TRA(주문수량제한_총주문, config.xxPICEA, "", -1, -1), 15)
        this(3) = util.ASPACE(util.TRA(주문수량제한_지점별주문, config.xxPICEA, "", -1, -1), 15)
        this(4) = util.StrIF(is샵연동, "Y", "N") '샵연동
        Return String.Concat(this)
    End Function
    Public Function Decoding(ByVal CODE4 As String) As String
        ' Any character but N reads as true here, while the shop-link flag needs Y.
        isLOT = util.BooIF(util.SUBS(CODE4, 1, 1) <> "N", True, False)
        is포인트 = util.BooIF(util.SUBS(CODE4, 2, 1) <> "N", True, False) AndAlso config.cfgFWORK <> 55
        주문수량제한_총주문 = util.drVAL(util.SUBS(CODE4, 3, 15), True)
        주문수량제한_지점별주문 = util.drVAL(util.SUBS(CODE4, 18, 15), True)
        is샵연동 = util.BooIF(util.SUBS(CODE4, 33, 1) = "Y", True, False)
    End Function
End Class
