' Fills or rewrites rows of the slip grid on oTio, addressing columns by name through oTio.f.pos.
' ctm주문내역 loads open order lines for the slip's customer and order number into new locked rows,
' then recalculates totals once. The box routine turns a spec string into a piece count. F철강통합 and
' s7n39윈텍 open price dialogs for one row and write back the unit price and remark. The 3x routine
' recomputes a row's amount from the number after the third X in its unit.
Imports System.Data.OleDb
Partial Public Class Cilutil

    Public Sub ctm주문내역()
        Dim mJuN As String = oTio.tb주문번호.Text.Trim()   '주문번호 
        ' An empty order number stops here with a message and focus on the box, before any
        ' database work.
        If mJuN = "" Then util.SIGN("주문번호 가 미입력되었습니다", 2, "", True, False, True) : oTio.tb주문번호.Focus() : Exit Sub
        Dim rs As OleDbDataReader = Nothing
        Dim mInQty As Decimal
        Dim mInPri, mInGum As Decimal
        Dim nRow, MEA As Integer

        Dim cSSQL As String
        Dim cCust As String

        ' Work kinds 2, 4 and 23 match the customer against column JS, and all others against CH.
        ' The fragment is appended directly after b.p납품처코드, so the clause reads "... = b.p납품처코드
        ' and a.JS = ?".
        If oTio.InWorkKind = 2 Or oTio.InWorkKind = 4 Or oTio.InWorkKind = 23 Then  '건설 
            cCust = "  and a.JS"
        Else
            cCust = "  and a.CH"
        End If

        ' The first ? takes oTio.mCust and the second the order number, in the order they are
        ' added below. Rows are sorted by CJNO, then BOMSEQ.
        cSSQL = "SELECT * FROM T31CHUMD a, T11BOMPP b WHERE a.JAYANG > 0 AND a.CJNO = b.p납품처코드" & cCust & " = ?" & " AND a.CJYY = ?" & " ORDER BY a.CJNO, b.BOMSEQ"

        Dim cn As New OleDbConnection(config.ConnStr)
        Try
        cn.Open()
        Dim cm As OleDbCommand = cn.CreateCommand()
        cm.CommandText = cSSQL
        cm.Parameters.AddWithValue("?", oTio.mCust)
        cm.Parameters.AddWithValue("?", mJuN)
        rs = cm.ExecuteReader()
        Do While rs.Read()
            If rs("JAYANG") > 0 Then
                ' Row증가 adds one row, and EmptyRow then returns the index the line is written
                ' into.
                oTio.Row증가(1, True)
                nRow = oTio.EmptyRow()
                mInPri = rs("INPRI")
                mInQty = rs("JAYANG")
                ' The amount is unit price times remaining quantity, e.g. 1,200 × 5 = 6,000.
                mInGum = mInPri * mInQty

                oTio.fpS.Cells(nRow, oTio.f.pos("품목코드", True, True)).Text = CStr(ItemUT.ItemRead("cpcode", MEA, False, False))

                ' Setting cfgFWORK 38 appends bigo3 to the item name after a slash.
                If config.cfgFWORK = 38 Then  '철강일경우 명기사항 추가
                    oTio.fpS.Cells(nRow, oTio.f.pos("품목명", True, True)).Text = CStr(ItemUT.ItemRead("cpname", MEA, False, False) + "/" + ItemUT.ItemRead("bigo3", MEA, False, False))
                Else
                    oTio.fpS.Cells(nRow, oTio.f.pos("품목명", True, True)).Text = CStr(ItemUT.ItemRead("cpname", MEA, False, False))
                End If
                oTio.fpS.Cells(nRow, oTio.f.pos("규격", True, True)).Text = CStr(ItemUT.ItemRead("CPSIZ", MEA, False, False))

                ' The formatted text for price, quantity, amount and tax is written first. The
                ' numeric Values for quantity, amount and tax are then set further down.
                oTio.fpS.Cells(nRow, oTio.f.pos("단가", True, True)).Text = util.TRA(mInPri, config.xxPICEA, "", -1, -1)
                oTio.fpS.Cells(nRow, oTio.f.pos("수량", True, True)).Text = util.TRA(mInQty, config.xxPICPR, "", -1, -1)
                oTio.fpS.Cells(nRow, oTio.f.pos("금액", True, True)).Text = util.TRG(mInGum, config.xxPICGUM, "")
                oTio.fpS.Cells(nRow, oTio.f.pos("세액", True, True)).Text = util.TRG(0, config.xxPICVAT, "")
                oTio.fpS.Cells(nRow, oTio.f.pos("비고", True, True)).Text = ""
                oTio.fpS.Cells(nRow, oTio.f.pos("과세구분", True, True)).Text = "1"   '과세 

                oTio.fpS.Cells(nRow, oTio.f.pos("제조사", True, True)).Text = oTio.mJunNo
                oTio.fpS.Cells(nRow, oTio.f.pos("순번", True, True)).Text = 0
                oTio.fpS.Cells(nRow, oTio.f.pos("작업단계", True, True)).Text = oTio.InWorkKind
                oTio.fpS.Cells(nRow, oTio.f.pos("고객", True, True)).Text = oTio.mCust
                oTio.fpS.Cells(nRow, oTio.f.pos("EA", True, True)).Value = mInPri
                oTio.fpS.Cells(nRow, oTio.f.pos("EAA", True, True)).Text = ""
                oTio.fpS.Cells(nRow, oTio.f.pos("수량", True, True)).Value = mInQty
                oTio.fpS.Cells(nRow, oTio.f.pos("금액", True, True)).Value = mInGum
                oTio.fpS.Cells(nRow, oTio.f.pos("세액", True, True)).Value = 0
                oTio.fpS.Cells(nRow, oTio.f.pos("창고", True, True)).Value = oTio.mSa

                ' The branch is written only when the slip is not a warehouse in/out transaction.
                If oTio.is입출고창고용거래() = False Then
                    oTio.fpS.Cells(nRow, oTio.f.pos("지시", True, True)).Value = oTio.mJi
                End If
                oTio.fpS.Cells(nRow, oTio.f.pos("EA9", True, True)).Text = MEA

                ' Cost is the amount times svFBUGA, written only when svFBANOL3 ≤ 1 and svFBUGA >
                ' 0. If svFBUGA were 0.1, an amount of 6,000 gives 600.
                If config.svFBANOL3 <= 1 And config.svFBUGA > 0 Then
                    oTio.fpS.Cells(nRow, oTio.f.pos("원가", True, True)).Text = mInGum * config.svFBUGA
                End If
                '단위환산후 원가 안구해지는 문제 해결
                oTio.fpS.Cells(nRow, oTio.f.pos("reQTY", True, True)).Text = oTio.fpS.Cells(nRow, oTio.f.pos("수량", True, True)).Text

                F단위컬럼레코드(nRow)
                ' Each filled row is locked with Lock쉬트 as soon as it is written.
                oTio.Lock쉬트(nRow, nRow, -1)
            End If
        Loop
        Finally
            ' The reader and connection are closed even when reading throws. The totals below run
            ' only when the loop finished without an exception.
            If rs IsNot Nothing Then rs.Close()
            cn.Close()
        End Try
        oTio.SCR_SUM전체재계산()
        oTio.SumDisp(False)
        oTio.GoEmptyRow(-1)
    End Sub

    'syladex 박스환산 
    Public Function s26경화기업_박스환산(ByVal MEA As Decimal, ByVal MGYU As String) As Decimal
        ' Multiplies the number before 박스 by the numbers after it, rounded to a whole number. With
        ' an x after 박스 there are three factors, so 10, 20 and 3 give 600. Without an x there are
        ' two factors, so 12 and 10 give 120.
        Dim cA, cB, cC As String
        Dim nPos, nPos2 As Integer
        cA = "" : cB = "" : cC = ""
        Dim ff As String = ""

        nPos = util.drAT("박스", MGYU, False)
        ' A spec with no 박스 returns the count passed in unchanged.
        If nPos = 0 Then Return MEA '규격에 박스가 없으면 리턴 
        ff = util.SUBS(MGYU, nPos + 1, 10000000)
        cA = util.SUBS(MGYU, 1, nPos - 1)

        nPos2 = util.drAT("x", ff, False)
        If nPos2 <> 0 Then
            ff = util.SUBS(ff, nPos2 + 1, 10000000)
            cC = util.TRIM(ff)
            ' cB is cut from MGYU starting after nPos, with nPos2 - 1 characters, so it ends just
            ' before the x.
            cB = util.SUBS(MGYU, nPos + 1, nPos2 - 1)
            cA = CStr(util.drVAL(cA, True))
            cB = CStr(util.drVAL(cB, True))
            cC = CStr(util.drVAL(cC, True))
            MEA = util.ROUND(CDec(CDbl(cA) * CDbl(cB) * CDbl(cC)), 0)
            Return MEA
        End If
        cB = util.SUBS(MGYU, nPos + 1, 10000000)

        cA = CStr(util.drVAL(cA, True))
        cB = CStr(util.drVAL(cB, True))

        MEA = util.ROUND(CDec(CDbl(cA) * CDbl(cB)), 0)
        Return MEA
    End Function

    Public Sub F철강통합(ByVal mSel As Integer)
        Dim rr As Integer, cC As String
        cC = ""
        ' The row's item code and remark go to the steel dialog. OK writes cGet to the price and
        ' BIGO3 to the remark, and any other result leaves the row unchanged. The dialog is
        ' disposed either way.
        rr = Me.oTio.fpS.Cells(mSel, Me.oTio.f.pos("품목코드", True, True)).Value
        cC = Me.oTio.fpS.Cells(mSel, Me.oTio.f.pos("비고", True, True)).Text

        Dim pform As New PrilerexSteel()
        pform.p품목코드 = rr
        pform.BIGO3 = cC
        pform.MinimizeBox = False
        If pform.ShowDialog() = DialogResult.OK Then
            Me.oTio.fpS.Cells(mSel, Me.oTio.f.pos("단가", True, True)).Text = pform.cGet
            Me.oTio.fpS.Cells(mSel, Me.oTio.f.pos("비고", True, True)).Text = pform.BIGO3
        End If
        pform.Dispose()
    End Sub

    Public Sub s7n39윈텍(ByVal mSel As Integer, ByVal RET_BIGO As String)
        Dim CMD As OleDbDataAdapter
        Dim cn As OleDbConnection

        Dim rr, cc As Integer
        rr = oTio.fpS.Cells(mSel, oTio.f.pos("품목코드", True, True)).Value
        cc = oTio.fpS.Cells(mSel, oTio.f.pos("고객", True, True)).Value
        cn = New OleDbConnection(config.ConnStr)
        ' The WHERE clause is whatever ItemRead returns for the row's item code.
        Dim cSSQL As String = "SELECT * FROM VIEW_SA_CHCROSS WHERE " & ItemUT.ItemRead("품목코드", rr, False, False)
        CMD = New OleDbDataAdapter(cSSQL, cn)
        Dim dt As DataTable = New DataTable
        ' Fill opens the closed connection itself for the query.
        CMD.Fill(dt)
        If dt.Rows.Count > 0 Then
            ' The dialog opens only when the first row's FLACOST is above zero; otherwise the row
            ' is left as it is.
            If util.NullToNum(dt.Rows(0)("FLACOST")) > 0 Then
                Dim Frm As New Prilerex()
                Frm.p품목코드 = rr
                Frm.p거래처코드 = cc
                Frm.dt = dt
                Frm.pKIND = oTio.InWorkKind '2007.09.03

                Frm.RET_BIGO = RET_BIGO
                Frm.MinimizeBox = False
                If Frm.ShowDialog() <> DialogResult.OK Then Frm.Dispose() : Exit Sub
                ' For special business 39 only the remark receives cGet. Other setups write cGet
                ' to the price and Bigo to the remark.
                If MainUt.F특수업종(39) Then
                    oTio.fpS.Cells(mSel, oTio.f.pos("비고", True, True)).Text = Frm.cGet
                Else
                    oTio.fpS.Cells(mSel, oTio.f.pos("단가", True, True)).Text = Frm.cGet
                    oTio.fpS.Cells(mSel, oTio.f.pos("비고", True, True)).Text = Frm.Bigo
                End If
                Frm.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when no conversion is made and the row is unchanged. The unit text is cut after
    ''' each of three X marks and 묶음 is removed. For a unit of "1X2X3X50묶음", 4 in the quantity and a
    ''' price of 10, the result is 50 × 4 = 200 pieces and an amount of 2,000.
    ''' </summary>
    Public Function s50진도기업_3x규격환산(ByVal mSel As Integer) As Boolean  '띠지 환산 
        Dim mPos As Integer
        Dim mCC, mCYU As String
        Dim mQty, mPri, mGum, mTemp, mBoxQ As Decimal

        Dim mCHK As Boolean = False
        mCYU = oTio.fpS.Cells(mSel, oTio.f.pos("단위", True, True)).Text
        mBoxQ = util.drVAL(oTio.fpS.Cells(mSel, oTio.f.pos("수량", True, True)).Text, True)
        mPri = util.drVAL(oTio.fpS.Cells(mSel, oTio.f.pos("단가", True, True)).Text, True)
        Dim nFF As String = mCYU
        For c As Integer = 1 To 3
            mPos = util.drAT("X", nFF, False)
            nFF = util.SUBS(nFF, mPos + 1, 10000000)
        Next
        nFF = util.STRT(nFF, "묶음", "")
        mTemp = util.drVAL(nFF, True)
        ' mPos comes from the third search, so a unit with fewer X marks, or with no number after
        ' them, is not converted.
        If mTemp > 0 AndAlso mPos > 0 Then
            mQty = mTemp * mBoxQ '수량 
            mCC = util.TRA(mQty, "섰기오기와", "수랑과곱하여", -1, -1)
            ' The amount keeps two decimals before it is formatted into the amount cell.
            mGum = util.ROUND(mPri * mQty, 2)
            oTio.fpS.Cells(mSel, oTio.f.pos("금액", True, True)).Text = util.TRG(mGum, config.xxPICGUM, "金額을입력합니다")
            ' The remark receives the converted piece quantity as formatted by TRA.
            oTio.fpS.Cells(mSel, oTio.f.pos("비고", True, True)).Text = mCC
        Else
            mCHK = True
        End If
        Return mCHK
    End Function

End Class
