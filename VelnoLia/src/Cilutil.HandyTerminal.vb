Imports VelnoLia.MainUt
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports VB = Microsoft.VisualBasic
Imports dznet.dzMath
Partial Public Class Cilutil

  Sub ctm핸디터미널변환()

    Dim stdInputs As System.IO.StreamReader

    ' Leaves before anything is opened when special business flag 44 is off or the file is absent,
    ' so the sheet stays untouched.
    If F특수업종(44) = False Or File.Exists(config.XDIR & ID1884370) = False Then
      MsgBox(ID1884388)
      Return
    End If

    Dim oJunList As New ArrayList

    stdInputs = New System.IO.StreamReader(ID1884444)
    Try

    Dim A As String
    Dim SR As String
    A = ""

    ' A keeps its initial empty value for work kinds not listed here, or when the customer or
    ' branch id is zero.
    Select Case oTio.InWorkKind
      Case 1, 2, 3, 4, 17, 18, 27
        If oTio.mCust > 0 Then A = GuraeRead(ID1884462, oTio.mCust, False, False)

      Case 19, 22, 23
        If oTio.mJi > 0 Then A = GuraeRead(ID1884476, oTio.mJi, False, False)

    End Select

    Dim teMp() As String
    Do While stdInputs.Peek >= 0
      SR = stdInputs.ReadLine()
      teMp = Split(SR, ID1884490)
      ' Lines that do not split into exactly five fields are skipped silently: field 0 is the
      ' record type, 1 the partner code, 2 the lookup key, 3 the quantity and 4 the text put into
      ' the description cells.
      If teMp.Length <> 5 Then Continue Do
      Dim 조건통과 As Boolean = False

      ' Each record type is accepted only for certain work kinds, and every case but the last also
      ' requires the partner code to equal A.
      Select Case teMp(0)
        Case ID1884496 '대할인
          조건통과 = ((oTio.InWorkKind = 1 Or oTio.InWorkKind = 19) And (A = teMp(1)))

        Case ID1884504
          조건통과 = (oTio.InWorkKind = 2 And (A = teMp(1)))

        Case ID1884512
          조건통과 = ((oTio.InWorkKind = 3 Or oTio.InWorkKind = 22) And (A = teMp(1)))

        Case ID1884520
          조건통과 = ((oTio.InWorkKind = 4 Or oTio.InWorkKind = 23) And A = teMp(1))

        Case ID1884528
          조건통과 = ((oTio.InWorkKind = 4 Or oTio.InWorkKind = 23) And (A = teMp(1)))

        Case ID1884536
          조건통과 = ((oTio.InWorkKind = 1 Or oTio.InWorkKind = 3 Or oTio.InWorkKind = 19 Or oTio.InWorkKind = 22) And (A = teMp(1)))

        Case ID1884544 '반품할인
          조건통과 = (oTio.InWorkKind = 17 And A = teMp(1))

        Case ID1884552 '  반입할인
          조건통과 = (oTio.InWorkKind = 18 And A = teMp(1))

        ' For work kind 10 the partner code is compared with 0 instead of A, so that kind needs no
        ' customer or branch.
        Case ID1884560 '세액변경
          조건통과 = (((oTio.InWorkKind = 10) And teMp(1) = 0) Or ((oTio.InWorkKind = 27) And (A = teMp(1))))
        Case Else
          조건통과 = False

      End Select

      If 조건통과 Then oJunList.Add(SR) '리스트에 추가 

    Loop
    Finally
      stdInputs.Close()
    End Try

    ' When no line qualifies, only a message is shown and the slip is left unchanged.
    If oJunList.Count = 0 Then
      MsgBox(ID1884568)
      Return

    End If

    oTio.Cursor = System.Windows.Forms.Cursors.WaitCursor

    ' The connection stays open through the whole loop because PriceConv receives it for every
    ' row; it is closed after the loop.
    Dim SqlCON As OleDbConnection = New OleDbConnection(ConnStr)
    Dim SqlStr As String = ID1884592
    Try
    SqlCON.Open()
    Dim myAdapter As OleDbDataAdapter = New OleDbDataAdapter(SqlStr, SqlCON)
    Dim dSet As DataTable = New DataTable()

    myAdapter.Fill(dSet)
    Dim dView As New DataView(dSet)
    dView.RowStateFilter = DataViewRowState.CurrentRows
    ' Find below needs this sort order and matches the lookup key exactly against it.
    dView.Sort = ID1884726
    Dim iBnUMASTset As Boolean

    iBnUMASTset = False

    Dim 비고2 As New IL91_BIGO2

    Dim mPRICE1 As Decimal
    Dim mPRICE2 As String
    Dim mSUM1 As Decimal
    Dim mSUM2 As Decimal
    Dim mSUM3 As Decimal
    Dim H As Integer
    Dim V1, V2 As String
    Dim iBnNO, iWORKKIND As Integer

    Dim data() As String
    Dim iRET As Integer

    ' Rows are reserved for every kept line, including lines whose item is later not found.
    oTio.Row증가(oJunList.Count, True)
    For i As Integer = 0 To oJunList.Count - 1

      data = Split(oJunList(i).ToString, ID1884740)
      ' Clears the fallback filter set for the previous line so that Find searches the full view
      ' again.
      If iBnUMASTset Then
        dView.RowFilter = Nothing
        iBnUMASTset = False
      End If

      iRET = dView.Find(data(2)) '' 조건 찾은 인덱스가 리턴돼요~~~

      ' With no exact match, a filter built from field 2 is tried and its first row is used; if
      ' the filter leaves nothing, the line adds no row.
      If iRET = -1 Then
        dView.RowFilter = ID1884746 & data(2) & ID1884776
        iBnUMASTset = True
        If dView.Count = 0 Then
          iRET = (-1)
        Else
          iRET = 0
        End If
      End If

      If iRET > -1 Then '''찾

        oTio.mUpdate = True

        iBnNO = dView(iRET)(ID1884784)
        iWORKKIND = dView(iRET)(ID1884796)

        ' These two record types negate the quantity, so 5 becomes -5; a zero quantity becomes -1
        ' for them and 1 for all others, so a row never carries zero.
        If data(0) = ID1884806 Or data(0) = ID1884814 Then  '대할인
          mSUM1 = drVAL(data(3), True) * (-1)
          If mSUM1 = 0 Then mSUM1 = -1

        Else
          mSUM1 = drVAL(data(3), True)
          If mSUM1 = 0 Then mSUM1 = 1

        End If

        ' Price, amount and tax start at zero and are written that way first; final values are
        ' written after PriceConv.
        mPRICE2 = ""
        mSUM3 = 0
        mSUM2 = 0
        mPRICE1 = 0

        V1 = data(4)

        H = oTio.EmptyRow() ''H라인에 넣어요.
        oTio.fpS.Cells(H, oTio.f.pos(ID1884822, True, True)).Text = CStr(dView(iRET)(ID1884830))
        oTio.fpS.Cells(H, oTio.f.pos(ID1884842, True, True)).Text = CStr(dView(iRET)(ID1884850))
        oTio.fpS.Cells(H, oTio.f.pos(ID1884860, True, True)).Text = TRA(mSUM1, config.xxPICEA, ID1884868, -1, -1)
        oTio.fpS.Cells(H, oTio.f.pos(ID1884874, True, True)).Text = mPRICE2
        oTio.fpS.Cells(H, oTio.f.pos(ID1884884, True, True)).Text = TRA(mSUM2, config.xxPICPR, ID1884892, -1, -1)
        oTio.fpS.Cells(H, oTio.f.pos(ID1884898, True, True)).Text = TRG(mSUM3, config.xxPICGUM, ID1884906)
        oTio.fpS.Cells(H, oTio.f.pos(ID1884912, True, True)).Text = TRG(mPRICE1, config.xxPICVAT, ID1884922)

        ' The description layout follows this setting: case 4 appends a formatted price, case 6
        ' appends another item column, and otherwise only the handheld text is used.
        Select Case config.cfgFJUNINP12
          Case 4 'DESC와 단가를 따로 
            V2 = TRA(CDec(dView(iRET)(ID1884928)), config.xxPICPR, ID1884940, -1, -1).Trim
            oTio.fpS.Cells(H, oTio.f.pos(ID1884946, True, True)).Text = V1 & ID1884954 & V2
            oTio.fpS.Cells(H, oTio.f.pos(ID1884960, True, True)).Text = V1 & ID1884972 & V2

          Case 6 'DESC.ItemName
            V2 = CStr(dView(iRET)(ID1884978))
            oTio.fpS.Cells(H, oTio.f.pos(ID1884990, True, True)).Text = V1 & ID1884998 & V2
            oTio.fpS.Cells(H, oTio.f.pos(ID1885004, True, True)).Text = V1 & ID1885016 & V2

          Case Else
            oTio.fpS.Cells(H, oTio.f.pos(ID1885022, True, True)).Text = V1 & ID1885030
            oTio.fpS.Cells(H, oTio.f.pos(ID1885036, True, True)).Text = V1 & ID1885048

        End Select

        oTio.fpS.Cells(H, oTio.f.pos(ID1885054, True, True)).Text = ""
        oTio.fpS.Cells(H, oTio.f.pos(ID1885072, True, True)).Text = ID1885084
        oTio.fpS.Cells(H, oTio.f.pos(ID1885094, True, True)).Text = CStr(oTio.mJunNo)
        oTio.fpS.Cells(H, oTio.f.pos(ID1885104, True, True)).Value = 0
        oTio.fpS.Cells(H, oTio.f.pos(ID1885120, True, True)).Value = oTio.InWorkKind
        oTio.fpS.Cells(H, oTio.f.pos(ID1885132, True, True)).Value = oTio.mCust
        oTio.fpS.Cells(H, oTio.f.pos(ID1885144, True, True)).Value = mSUM1
        oTio.fpS.Cells(H, oTio.f.pos(ID1885152, True, True)).Value = mSUM2
        ' The slip's employee is filled in only when the row has none and the slip has one.
        If oTio.fpS.Cells(H, oTio.f.pos(ID1885166, True, True)).Value = 0 AndAlso oTio.mSa > 0 Then
          oTio.fpS.Cells(H, oTio.f.pos(ID1885174, True, True)).Value = oTio.mSa
          oTio.fpS.Cells(H, oTio.f.pos(ID1885182, True, True)).Text = oTio.lb사원.Text
        End If

        If Not oTio.is입출고창고용거래() Then
          oTio.fpS.Cells(H, oTio.f.pos(ID1885190, True, True)).Value = oTio.mJi
        End If

        oTio.fpS.Cells(H, oTio.f.pos(ID1885200, True, True)).Value = iBnNO
        oTio.fpS.Cells(H, oTio.f.pos(ID1885212, True, True)).Value = dView(iRET)(ID1885224)

        F단위컬럼레코드(H)

        ' PriceConv receives the row index along with quantity, unit price and tax; the amount
        ' below uses mSUM2 as it stands after this call.
        ILUTIL.PriceConv(SqlCON, H, oTio.mDate, oTio.InWorkKind, iBnNO,
                        oTio.mCust, mSUM1, mSUM2, mPRICE1, oTio.mJi, oTio.mSa, wss, True, False, False, Nothing)

        ' Amount is quantity times unit price, for example 3 × 1,500 = 4,500; tax is zero when the
        ' item's work kind is 1 or 3 or the partner's VAT flag is 1, otherwise drINT(4,500 ×
        ' svFBUGA), which is 450 at a rate of 0.1.
        mSUM3 = mSUM1 * mSUM2
        If (iWORKKIND = 1) Or (iWORKKIND = 3) Or (oTio.guraeVAT = 1) Then
          mPRICE1 = 0

        Else
          mPRICE1 = drINT(mSUM3 * svFBUGA)

        End If

        ' Both the shown text and the numeric values are rewritten with the final figures.
        oTio.fpS.Cells(H, oTio.f.pos(ID1885244, True, True)).Text = TRA(mSUM1, config.xxPICEA, ID1885252, -1, -1)
        oTio.fpS.Cells(H, oTio.f.pos(ID1885258, True, True)).Text = mPRICE2
        oTio.fpS.Cells(H, oTio.f.pos(ID1885268, True, True)).Text = TRA(mSUM2, config.xxPICPR, ID1885276, -1, -1)
        oTio.fpS.Cells(H, oTio.f.pos(ID1885282, True, True)).Text = TRG(mSUM3, config.xxPICGUM, ID1885290)
        oTio.fpS.Cells(H, oTio.f.pos(ID1885296, True, True)).Text = TRG(mPRICE1, config.xxPICVAT, ID1885306)
        oTio.fpS.Cells(H, oTio.f.pos(ID1885312, True, True)).Value = mSUM1
        oTio.fpS.Cells(H, oTio.f.pos(ID1885320, True, True)).Text = mPRICE2
        oTio.fpS.Cells(H, oTio.f.pos(ID1885330, True, True)).Value = mSUM2
        oTio.fpS.Cells(H, oTio.f.pos(ID1885344, True, True)).Value = mSUM3
        oTio.fpS.Cells(H, oTio.f.pos(ID1885354, True, True)).Value = mPRICE1

        비고2.TimeStamp = util.TimeStamp()
        비고2.PDA_엑셀변환표식 = ID1885364
        ' Stores an encoded remark that holds a fresh timestamp and a fixed marker.
        oTio.fpS.Cells(H, oTio.f.pos(ID1885374, True, True)).Value = 비고2.Encoding()
        ' Locks the finished row.
        oTio.Lock쉬트(H, H, -1)


      End If
    Next
    SqlCON.Close()

    ' Totals are recalculated once after all rows are in; the wait cursor set earlier is restored
    ' in the Finally block.
    oTio.SCR_SUM전체재계산()
    oTio.SumDisp(False)
    oTio.GoEmptyRow(-1)
    Finally
      SqlCON.Close()
      oTio.Cursor = System.Windows.Forms.Cursors.Arrow
    End Try
  End Sub

End Class
