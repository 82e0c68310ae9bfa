''' <summary>
''' Saves one slip received from the web service by comparing the original rows (al원본전표, 18 values
''' each) with the rows now on the sheet fpS and writing the differences over the connection given
''' to the constructor. Execute전표저장 runs the steps in a fixed order: Delete전표Extra, 주문번호입력,
''' 전표Delete_Phase1, 전표저장중 and then F주문상태갱신. It stops early only when a step returns a message whose
''' first five characters are "ERROR". The steps share private fields (Cmd, Reader, ii, nWorkKind,
''' nItemSi, nAutoNo), so one instance must not run two saves at once. The caller must fill the
''' public fields the constructor leaves unset (tb주문번호, tb비고1, tb비고2, dt납품예정일, lb출고액값, old납품예정일,
''' 주문번호TAG, is전체입력, aDelete) before saving, because several are trimmed without a Nothing check.
''' F재고월결산 and F전표HIS기록 are public but not run by Execute전표저장, so the caller invokes them
''' separately.
''' </summary>
Public Class COrder_Web
    '#######################################################
    '###   date: 2011-08-07 11:29
    '#######################################################

    Public mDate As String
    ''' <summary>
    ''' Written as JunNo in the juns/jun header lookups, inserts and deletes, together with the year
    ''' of mDate, the kind and mCust.
    ''' </summary>
    Public mJunNo As Integer
    ''' <summary>
    ''' Used as S1 in the header record, and as the customer code in F주문상태갱신 except for kinds 22 and
    ''' 23, which use mJi.
    ''' </summary>
    Public mCust As Integer
    ''' <summary>
    ''' Replaces mCust as the customer code for kinds 22 and 23, and is added to the branch list in
    ''' F재고월결산 for kinds 20 and 26.
    ''' </summary>
    Public mJi As Integer
    ''' <summary>
    ''' Written to column S2 of the juns header when it is updated or inserted.
    ''' </summary>
    Public mSa As Integer

    ''' <summary>
    ''' Slip kind; it picks which header table and which kind lists apply in every step.
    ''' </summary>
    Public InWorkKind As Integer
    ''' <summary>
    ''' String form of InWorkKind, used only in the reference text of deleted-row history records.
    ''' </summary>
    Public InWork As String
    ''' <summary>
    ''' ParamConn and Conn both receive the constructor's pConn. Execute전표저장 and 주문번호입력 build their
    ''' commands from oDr.Conn instead.
    ''' </summary>
    Public ParamConn As OleDb.OleDbConnection
    Public Conn As OleDb.OleDbConnection
    ''' <summary>
    ''' Element indexes used by the code: 0 is the row serial matched against the sheet and aDelete,
    ''' 1 the kind, 2 and 3 the code and partner, 4 the item code (0 means no item), and 5 the auto
    ''' number (99 skips FILLauto).
    ''' </summary>
    Public al원본전표 As ArrayList      '무조건 비어있고 입력을 시작해야함
    ''' <summary>
    ''' Chooses the reference wording in F전표HIS기록. When it is False and oDr.cfgFWORK = 38, BAL_PLUS
    ''' builds the remark from three sheet columns.
    ''' </summary>
    Public is전체입력 As Boolean

    ''' <summary>
    ''' A blank (after Trim) value switches off BAL_CHULGO, BAL_PLUS and both parts of F주문상태갱신.
    ''' </summary>
    Public tb주문번호 As String
    Public tb비고1 As String
    Public tb비고2 As String
    Public dt납품예정일 As String
    Public is납품예정일체크 As Boolean

    ''' <summary>
    ''' Appended to the first row's item name for the ju2 column when the kind is 13 or 21.
    ''' </summary>
    Public lb출고액값 As String

    ''' <summary>
    ''' F주문상태갱신 runs its date update only when this differs from dt납품예정일.
    ''' </summary>
    Public old납품예정일 As String
    ''' <summary>
    ''' For kind 21, a non-blank value puts the sGubun text into the new header's SubCode.
    ''' </summary>
    Public 주문번호TAG As String

    '======================================================
    '
    '   전표  입력
    '
    '======================================================
    Public oDr As Dr_Web
    ''' <summary>
    ''' Cells are addressed by fpS.Pos(column key), so each step reads the same column by key and
    ''' not by a fixed index.
    ''' </summary>
    Public fpS As Cfps
    ''' <summary>
    ''' Indexed by sheet row in BAL_PLUS, so it needs at least fpS.RowCount entries.
    ''' </summary>
    Public a새전표autokey() As Integer
    ''' <summary>
    ''' Starts empty. Each entry is indexable: 0 is the row serial matched to al원본전표(…)(0), 1 the
    ''' LSEQ and 2 the SEQ used in Delete전표Extra.
    ''' </summary>
    Public aDelete As ArrayList

    ''' <summary>
    ''' Used as the LDATE value in Delete전표Extra and in the date update of F주문상태갱신.
    ''' </summary>
    Private sLDate As String
    ''' <summary>
    ''' Reassigned by several steps (Delete전표Extra, 주문번호입력, FILLauto). F주문상태갱신 reuses whichever
    ''' command it holds at that point.
    ''' </summary>
    Private Cmd As OleDb.OleDbCommand
    Private Reader As OleDb.OleDbDataReader
    ''' <summary>
    ''' Loop counter shared by the step methods. BAL_CHULGO, BAL_PLUS and FILLauto do not touch it,
    ''' which is why they can be called from inside those loops; a helper that looped on ii would
    ''' corrupt the caller's loop.
    ''' </summary>
    Private ii As Integer
    Private nTemp As Integer
    Private nSaNum As Integer
    Private nWorkKind As Integer
    Private nItemSi As Integer
    Private nAutoNo As Integer
    Private nFindRow As Integer
    Private sItemText As String
    Private Msg As String
    Private oSheet As sTioSheet

    ''' <summary>
    ''' Payment rows ({serial, order key, item code}) handed over by the web service; kept for the
    ''' caller, the save itself does not read them.
    ''' </summary>
    Public al수금전표 As ArrayList

    ''' <summary>
    ''' Takes one slip as the web service holds it: date, number, customer, branch and staff codes,
    ''' slip kind, the open connection (pConn), the sheet, the original rows (18 values each, read by
    ''' the save), the new rows' auto keys and the payment rows.
    ''' </summary>
    Public Sub New(ByVal pDr As Dr_Web, ByVal pDate As String, ByVal pJunNo As Integer, ByVal pCust As Integer, ByVal pJi As Integer, ByVal pSa As Integer, ByVal pWorkKind As Integer, ByVal pConn As OleDb.OleDbConnection, ByVal pSheet As Cfps, ByVal p원본전표 As ArrayList, ByVal p새전표autokey() As Integer, ByVal p수금전표 As ArrayList)
        oDr = pDr
        mDate = pDate
        mJunNo = pJunNo
        mCust = pCust
        mJi = pJi
        mSa = pSa
        InWorkKind = pWorkKind
        InWork = CStr(pWorkKind)
        ParamConn = pConn
        ' Conn and ParamConn refer to the same connection object.
        Conn = pConn
        fpS = pSheet
        al원본전표 = p원본전표
        a새전표autokey = p새전표autokey
        al수금전표 = p수금전표
        ' The caller adds deleted rows after construction; with none, the delete paths do nothing.
        aDelete = New ArrayList
    End Sub

#Region " 전표  입력"
    ''' <summary>
    ''' Returns "OKOK" when every step finishes, or the first message that starts with "ERROR". A
    ''' database exception thrown inside a step without its own Try propagates out of this function.
    ''' </summary>
    Public Function Execute전표저장() As String
        '-------------------------------------------------------------------------------
        Cmd = oDr.Conn.CreateCommand

        Msg = ""
        Msg = Delete전표Extra()
        If util.drLEFT(Msg, 5) = "ERROR" Then Return Msg
        Msg = 주문번호입력()
        If util.drLEFT(Msg, 5) = "ERROR" Then Return Msg
        ' Original rows are processed here (FILLauto in "Sou" mode negates their quantity) before
        ' 전표저장중 processes the sheet rows, so an unchanged row is taken out and then put back.
        Msg = 전표Delete_Phase1()
        If util.drLEFT(Msg, 5) = "ERROR" Then Return Msg
        Msg = 전표저장중()
        If util.drLEFT(Msg, 5) = "ERROR" Then Return Msg

        ' Its failures are shown in a message box and do not change the returned "OKOK".
        F주문상태갱신()
        '-------------------------------------------------------------------------------

        Return "OKOK"
    End Function

    ''' <summary>
    ''' Undoes one original row's effect on its linked order record. The key comes from the row's
    ''' decoded remark code, or is looked up when svFS_BALJU = 1. An update using nGambo runs only
    ''' when a key is found. It always returns ""; database errors are not caught here.
    ''' </summary>
    Private Function BAL_CHULGO(ByVal a As Integer) As String
        Dim nBaljuKey As Integer
        Dim nSeq As Integer
        Dim sSubCode, sBigo, sItemHis As String
        Dim cmdB As OleDb.OleDbCommand
        Dim sTable As String
        Dim nCode, nPartner, nChasu As Integer
        Dim nGambo, nOrderQty2 As Decimal
        Dim nGamCause As Integer
        Dim nOrderQty As Decimal
        Dim nSi, nSa, nKind, nCustNo As Integer
        Dim oBigo As IL91_BIGO2
        Dim nAuto As Integer
        Dim nGamsu As Decimal
        Dim nXroot As Integer
        Dim nGamsu2 As Decimal

        ' al원본전표(a) must hold at least 18 values. CInt and CDec throw on values they cannot
        ' convert.
        nSeq = CInt(al원본전표(a)(0))
        nKind = CInt(al원본전표(a)(1))
        nCode = CInt(al원본전표(a)(2))
        nPartner = CInt(al원본전표(a)(3))
        nSi = CInt(al원본전표(a)(4))
        nAuto = CInt(al원본전표(a)(5))
        nGambo = CDec(al원본전표(a)(6))
        nGamsu = CDec(al원본전표(a)(7))
        sSubCode = CStr(al원본전표(a)(8))
        nXroot = CInt(al원본전표(a)(9))
        nChasu = CInt(al원본전표(a)(10))
        nOrderQty2 = CDec(al원본전표(a)(11))
        nOrderQty = CDec(al원본전표(a)(12))
        nGamsu2 = CDec(al원본전표(a)(13))
        nGamCause = CInt(al원본전표(a)(14))
        sBigo = CStr(al원본전표(a)(15))
        nSa = CInt(al원본전표(a)(16))
        sItemHis = CStr(al원본전표(a)(17))
        oBigo = New IL91_BIGO2
        oBigo.Decoding(sBigo)
        ' A key of 0 means the remark code carried no linked order record.
        nBaljuKey = oBigo.autokey발주

        ' The kind list decides the sTable text, which is concatenated into every command below.
        If util.ASCAN(New Integer() {13, 2, 4, 16, 18, 20, 23}, nKind) > -1 Then
            sTable = ""
        Else
            sTable = ""
        End If
        ' Kinds 22 and 23 take the partner (index 3) as the customer; all others take the code
        ' (index 2). Example: kind 22, code 500, partner 7 gives 7.
        nCustNo = util.IntIF(nKind = 22 Or nKind = 23, nPartner, nCode)
        cmdB = ParamConn.CreateCommand
        If oDr.svFS_BALJU = 1 And nBaljuKey = 0 Then
            cmdB.CommandText = "" & sTable & "" & tb주문번호 & "" & nSi & "" & nCustNo
            ' NullToNum turns a missing result into 0, so no match leaves nBaljuKey at 0 and the
            ' update below is skipped.
            nBaljuKey = Convert.ToInt32(util.NullToNum(cmdB.ExecuteScalar()))
        End If
        If nBaljuKey > 0 Then
            ' Kinds 13 and 21 and all other kinds run separate update commands with the same
            ' values.
            If nKind = 13 Or nKind = 21 Then
                cmdB.CommandText = "" & sTable & "" & nGambo & "" & nGambo & "" & nBaljuKey
                cmdB.ExecuteNonQuery()
            Else
                cmdB.CommandText = "" & sTable & "" & nGambo & "" & nGambo & "" & nBaljuKey
                cmdB.ExecuteNonQuery()
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Applies one sheet row to its linked order record. Without a key it inserts a record (kinds
    ''' 13 and 21 only), reads a key back and stores it into the row's remark code. With a key it
    ''' updates the record with the row's quantity. It always returns "".
    ''' </summary>
    Public Function BAL_PLUS(ByVal mSel As Integer) As String
        Dim nSeq, nBaljuKey, nNewKey As Integer
        Dim sBigo, sBigoCode As String
        Dim bUpdate As Boolean
        Dim nIn, nOut, nNet As Decimal
        Dim cmdB As OleDb.OleDbCommand
        Dim sTable As String
        Dim nFS, nJi As Integer
        Dim nQty, nQty2 As Decimal
        Dim nSi, nKind, nCustNo As Integer
        Dim oBigo As IL91_BIGO2
        Dim nDanga As Decimal
        Dim nAuto As Integer
        Dim sYearTable As String

        ' Each value is read from the row's cell text through drVAL, so a blank cell yields the
        ' numeric value drVAL returns for it.
        nSeq = CInt(util.drVAL(fpS.Cells(mSel, fpS.Pos("")).Text, True))
        nKind = CInt(util.drVAL(fpS.Cells(mSel, fpS.Pos("")).Text, True))
        nFS = CInt(util.drVAL(fpS.Cells(mSel, fpS.Pos("")).Text, True))
        nAuto = CInt(util.drVAL(fpS.Cells(mSel, fpS.Pos("")).Text, True))
        nJi = CInt(util.drVAL(fpS.Cells(mSel, fpS.Pos("")).Text, True))
        nSi = CInt(util.drVAL(fpS.Cells(mSel, fpS.Pos("")).Text, True))
        nQty = CDec(util.drVAL(fpS.Cells(mSel, fpS.Pos("")).Text, True))
        nQty2 = 0
        nDanga = CDec(util.drVAL(fpS.Cells(mSel, fpS.Pos("")).Text, True))
        sBigo = fpS.Cells(mSel, fpS.Pos("")).Text
        sBigoCode = fpS.Cells(mSel, fpS.Pos("")).Text
        oBigo = New IL91_BIGO2
        oBigo.Decoding(sBigoCode)
        nBaljuKey = oBigo.autokey발주
        ' Key of the saved row in the year table; the re-encoded remark is written to this record.
        nNewKey = a새전표autokey(mSel)
        If oDr.cfgFWORK = 38 And Not is전체입력 Then
            sBigo = fpS.Cells(mSel, fpS.Pos("")).Text & "" & fpS.Cells(mSel, fpS.Pos("")).Text & "" & fpS.Cells(mSel, fpS.Pos("")).Text
        End If
        If util.ASCAN(New Integer() {13, 2, 4, 16, 18, 20, 23}, nKind) > -1 Then
            sTable = ""
        Else
            sTable = ""
        End If
        ' Same customer rule as BAL_CHULGO, but from sheet values: kinds 22 and 23 use nJi, others
        ' nFS.
        nCustNo = util.IntIF(nKind = 22 Or nKind = 23, nJi, nFS)
        cmdB = ParamConn.CreateCommand

        ' bUpdate is set here too, so a key found by the lookup is written back into the row's
        ' remark. A later save then gets it from Decoding and skips the lookup.
        If oDr.svFS_BALJU = 1 And nBaljuKey = 0 Then
            bUpdate = True
            cmdB.CommandText = "" & sTable & "" & tb주문번호 & "" & nSi & "" & nCustNo
            nBaljuKey = Convert.ToInt32(util.NullToNum(cmdB.ExecuteScalar()))
        End If
        ' OleDb binds "?" placeholders by position, so this single parameter carries sBigo into
        ' whichever command below uses it.
        cmdB.Parameters.Clear()
        cmdB.Parameters.Add("", OleDb.OleDbType.VarChar, 255).Value = sBigo
        If nBaljuKey = 0 Then
            ' Kinds 13 and 21 count the quantity as incoming, others as outgoing. Example: kind
            ' 13, qty 5 gives in 5, out 0, net 5; kind 2, qty 5 gives in 0, out 5, net -5.
            If nKind = 13 Or nKind = 21 Then
                nIn = nQty
                nOut = 0
            Else
                nIn = 0
                nOut = nQty
            End If
            nNet = nIn - nOut
            If util.ASCAN(New Integer() {13, 21}, nKind) > -1 Then
                cmdB.CommandText = "" & sTable & "" & mDate & "" & nSi & "" & nFS & "" & nAuto & "" & nDanga & "" & dt납품예정일 & "" & nIn & "" & nOut & "" & nNet & "" & tb주문번호 & "" & nNewKey & ""
                cmdB.ExecuteNonQuery()
            End If
            cmdB.CommandText = ""
            ' Runs for every kind in this branch and takes the scalar result as the new key; CInt
            ' throws if the result cannot be converted.
            nBaljuKey = CInt(cmdB.ExecuteScalar())
            bUpdate = True
        ElseIf nKind = 13 Or nKind = 21 Then
            ' Kinds 13 and 21 update with dt납품예정일; other kinds use mDate.
            cmdB.CommandText = "" & sTable & "" & dt납품예정일 & "" & nQty & "" & nQty & "" & nDanga & "" & nSi & "" & nBaljuKey
            cmdB.ExecuteNonQuery()
        Else
            cmdB.CommandText = "" & sTable & "" & mDate & "" & nQty & "" & nQty & "" & nDanga & "" & nSi & "" & nBaljuKey
            cmdB.ExecuteNonQuery()
        End If
        If bUpdate Then
            ' The first two characters of mDate are appended to the table prefix, so each year's
            ' records are written to their own table.
            sYearTable = "" & util.drLEFT(mDate, 2)
            oBigo.autokey발주 = nBaljuKey
            cmdB.Parameters.Clear()
            ' The parameters are cleared first so that only the encoded remark, now carrying
            ' nBaljuKey, is bound.
            cmdB.Parameters.Add("", OleDb.OleDbType.VarChar, 255).Value = oBigo.Encoding()
            cmdB.CommandText = "" & sYearTable & "" & nNewKey
            cmdB.ExecuteNonQuery()
        End If
        Return ""
    End Function
#End Region

#Region " 재고 월결산  처리 "
    ''' <summary>
    ''' Collects distinct item codes from the original rows (index 4) and the sheet's cItem column,
    ''' plus the branch codes for this kind, and passes them to MainUt.JEGOCHECK. Returns "" when
    ''' there are no items or the check succeeds, otherwise a message built from the exception.
    ''' </summary>
    Public Function F재고월결산() As String
        Dim aiJi As ArrayList '기존 지점
        Dim aiItem As New ArrayList
        aiJi = New ArrayList
        Dim sMsg As String

        '전표에 있는 품목가져옴
        For ii = 0 To al원본전표.Count - 1
            nItemSi = CInt(al원본전표(ii)(4))
            ' ArrayList.IndexOf compares with Equals, so duplicates are found by value. Example:
            ' item codes 12, 12, 0 give the list {12}.
            If nItemSi > 0 AndAlso aiItem.IndexOf(nItemSi) = -1 Then aiItem.Add(nItemSi)
        Next

        '화면에 있는 품목가져옴
        For ii = 0 To fpS.RowCount - 1
            nItemSi = CInt(util.drVAL(fpS.Cells(ii, fpS.Pos("cItem")).Value, True))
            If nItemSi > 0 AndAlso aiItem.IndexOf(nItemSi) = -1 Then aiItem.Add(nItemSi)
        Next

        '기존 지점
        If util.ASCAN(ILUTIL.a지점관련전표, InWorkKind) > -1 Then
            aiJi.Add(mCust)
        End If
        ' A kind listed in ILUTIL.a지점관련전표 and also 20 or 26 adds both mCust and mJi.
        If util.ASCAN(New Integer() {20, 26}, InWorkKind) > -1 Then
            aiJi.Add(mJi)
        End If

        If aiItem.Count > 0 Then
            Try
                MainUt.JEGOCHECK(oDr, aiItem, aiJi)
            Catch ex As Exception
                sMsg = "재고월결산 API ERROR" & ex.Message
                Return sMsg
            End Try
        End If

        Return ""
    End Function
#End Region

    ''' <summary>
    ''' Builds a message for the item from the kind and the configuration flags and writes it to
    ''' Item.BIGO. With s_phase "Sou" it reads original row mSel with its quantity negated;
    ''' otherwise it reads sheet row mSel. Database errors are reported through util.F에러리포트 and not
    ''' passed on.
    ''' </summary>
    Private Sub FILLauto(ByVal s_phase As String, ByVal mSel As Integer)
        Dim 입력된품명 As String
        Dim mFS, mRow As Integer
        Dim nGambo As Decimal
        Dim blJe As Boolean
        Dim State품목, mKind, mAuto As Integer
        Dim mJegoSum As Decimal
        Dim sMsg품절 As String
        Dim mPameSi, mCheol, nPameSi As Decimal

        If s_phase = "Sou" Then
            mKind = CInt(al원본전표(mSel)(1))
            mFS = CInt(al원본전표(mSel)(2))
            mRow = CInt(al원본전표(mSel)(3))
            State품목 = CInt(al원본전표(mSel)(4))
            mAuto = CInt(al원본전표(mSel)(5))
            ' Negating lets the undo pass describe the reverse change. Example: an original
            ' quantity of 4 becomes -4.
            nGambo = CDec(al원본전표(mSel)(6) * -1)
            mJegoSum = CDec(al원본전표(mSel)(7))
            입력된품명 = CStr(al원본전표(mSel)(8))
            If al원본전표(mSel)(6) < 0 Then blJe = True ' 출고전표의 음수 전표
        Else
            mKind = CInt(util.drVAL(fpS.Cells(mSel, fpS.Pos("6")).Value, True))
            mFS = CInt(util.drVAL(fpS.Cells(mSel, fpS.Pos("5")).Value, True))
            mRow = CInt(util.drVAL(fpS.Cells(mSel, fpS.Pos("4")).Value, True))
            State품목 = CInt(util.drVAL(fpS.Cells(mSel, fpS.Pos("8")).Value, True))
            mAuto = CInt(util.drVAL(fpS.Cells(mSel, fpS.Pos("16")).Value, True))
            nGambo = CDec(util.drVAL(fpS.Cells(mSel, fpS.Pos("9")).Value, True))
            mJegoSum = CDec(util.drVAL(fpS.Cells(mSel, fpS.Pos("10")).Value, True))
            입력된품명 = fpS.Cells(mSel, fpS.Pos("현품명")).Text
            If nGambo < 0 Then blJe = True
        End If

        ' Rows with auto number 99 write nothing; both callers already skip them.
        If mAuto = 99 Then Exit Sub
        '------------------------------------------------------
        '처리 조건
        '------------------------------------------------------
        sMsg품절 = ""
        ' Only one of these three kind cases can set the text; any other kind starts with an empty
        ' message.
        If mKind = 3 And nGambo < 0 And oDr.cfgFWORK = 31 Then
            sMsg품절 = "■ △피스출고시 재고가 -" & nGambo & "개로 감소합니다."
        ElseIf mKind = 24 Then
            If oDr.cfgFWORK = 31 Then
                sMsg품절 = "■ 발주시 재고가 " & nGambo & "이 증가하였습니다."
            Else
                sMsg품절 = "■ 발주시 미입고가 " & nGambo & "이 증가하였습니다."
            End If
        ElseIf mKind = 25 Then
            sMsg품절 = "■ 미납입력시 미출고가 " & nGambo & "개 증가하였습니다."
        End If

        If oDr.svFWONGA = 1 OrElse oDr.svFWONGA = 2 Then
            If util.ASCAN(New Integer() {2, 4, 15, 16, 20, 23}, mKind) > -1 Then
                ' In the "Sou" pass with svFWONGA 2, the remaining quantity is appended when it is
                ' positive. The sheet pass adds nothing for svFWONGA 2.
                If s_phase = "Sou" AndAlso oDr.svFWONGA = 2 AndAlso mJegoSum > 0 Then '전표입력
                    If sMsg품절 = "" Then
                        sMsg품절 = sMsg품절 & "주문잔량: " & mJegoSum
                    Else
                        sMsg품절 = sMsg품절 & "미출고 잔량: " & mJegoSum
                    End If
                ElseIf oDr.svFWONGA = 1 Then
                    If oDr.svFJEGO = 0 Then
                        ' With svFJEGO 0 the base is the absolute head-office stock figure minus
                        ' nGambo; otherwise it is the absolute CheolSu of the item.
                        mCheol = util.ABS(C본사재고.F본사재고(oDr, False, State품목, -1)(1)) - nGambo
                    Else
                        mCheol = util.ABS(CDec(ItemUT.ItemReadFast(ParamConn, "CheolSu", State품목, False, False)))
                    End If
                    ' Weighted average of the current base at juSa and the new quantity at
                    ' mJegoSum. Example: mCheol 10, juSa 1000, nGambo 5, mJegoSum 1200 gives
                    ' (10000 + 6000) / 15 ≈ 1066.67.
                    nPameSi = CDec(mCheol * ItemUT.ItemReadFast(ParamConn, "juSa", State품목, False, False) + nGambo * mJegoSum)
                    ' A zero total quantity yields 0, and only a positive result adds text.
                    If mCheol + nGambo <> 0 Then
                        mPameSi = nPameSi / (mCheol + nGambo)
                    Else
                        mPameSi = 0
                    End If
                    If mPameSi > 0 Then
                        If sMsg품절 = "" Then
                            sMsg품절 = sMsg품절 & "주문차감후원가: " & mPameSi
                        Else
                            sMsg품절 = sMsg품절 & "" & mPameSi
                        End If
                    End If
                End If
            End If
        End If

        If sMsg품절 <> "" Then
            Try
                Cmd = ParamConn.CreateCommand
                ' Replaces the item's BIGO entirely; items for which no message was built keep
                ' their old text.
                Cmd.CommandText = "UPDATE Item SET BIGO='" & sMsg품절 & "'  WHERE si = " & State품목
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                util.F에러리포트("FILLauto:" & ex.Message, "", False)
            End Try
        End If
    End Sub

#Region " 전표 HIS기록"
    ''' <summary>
    ''' Writes a history record for each complete sheet row that matches an original row, using the
    ''' original values, then one for each aDelete entry that matches an original row. svILHIS = 1
    ''' returns True without writing. The first failed insert shows a message box and returns False,
    ''' leaving earlier records written.
    ''' </summary>
    Public Function F전표HIS기록() As Boolean
        Dim sSubCode, bigo, mItemHis As String
        Dim nChasu As Integer
        Dim nGambo, nOrderQty2 As Decimal
        Dim nGamCause, mSa As Integer
        Dim nGamsu As Decimal
        Dim nXroot As Integer

        If oDr.svILHIS = 1 Then Return True

        Dim mSel As Integer
        Dim RtnSTR As String
        Dim nCode As Integer
        Dim sComment, sQuery As String
        Dim nPartner As Integer
        Dim bResult As Boolean
        Dim nOrderQty As Decimal
        Dim nRow As Integer
        Dim Phase1 As Boolean
        Dim mRow, nIdx, mKind As Integer
        Dim sSQL As String = ""
        Dim nRemain As Decimal

        sComment = "전표"
        ' The parameters are added once and their values overwritten for each record. Their Add
        ' order must match the placeholder order of the command text, since OleDb binds by
        ' position.
        Cmd = ParamConn.CreateCommand
        Cmd.Parameters.Add("@참조", OleDb.OleDbType.VarWChar, 255)
        Cmd.Parameters.Add("@FS", OleDb.OleDbType.Integer)
        Cmd.Parameters.Add("@SA", OleDb.OleDbType.Integer)
        Cmd.Parameters.Add("@XDATE", OleDb.OleDbType.VarWChar, 8)
        Cmd.Parameters.Add("@SI", OleDb.OleDbType.Integer)
        Cmd.Parameters.Add("@ORDERSI", OleDb.OleDbType.Integer)
        Cmd.Parameters.Add("@ORG", OleDb.OleDbType.Integer)
        Cmd.Parameters.Add("@주문번호", OleDb.OleDbType.VarWChar, 255)
        Cmd.Parameters.Add("@DCSU", OleDb.OleDbType.Decimal)
        Cmd.Parameters.Add("@GAMSU", OleDb.OleDbType.Decimal)
        Cmd.Parameters.Add("@BAKSU", OleDb.OleDbType.Decimal)
        Cmd.Parameters.Add("@SUM", OleDb.OleDbType.Decimal)
        Cmd.Parameters.Add("@AUTO", OleDb.OleDbType.Integer)
        Cmd.Parameters.Add("@GROUP", OleDb.OleDbType.Integer)
        Cmd.Parameters.Add("@AMT", OleDb.OleDbType.Decimal)
        Cmd.Parameters.Add("@BIGO", OleDb.OleDbType.VarWChar, 255)
        Cmd.Parameters.Add("@ORDER_QTY", OleDb.OleDbType.Integer)
        Cmd.Parameters.Add("@CODE", OleDb.OleDbType.VarWChar, 255)
        Cmd.Parameters.Add("@XROOT", OleDb.OleDbType.Integer)

        For nRow = 0 To fpS.RowCount - 1
            ' A serial of 0 has no original row, so RtnSTR stays "" and nothing is written for new
            ' rows.
            mSel = CInt(util.drVAL(fpS.Cells(nRow, fpS.Pos("4")).Value, True))
            mKind = CInt(util.drVAL(fpS.Cells(nRow, fpS.Pos("소망")).Value, True))
            nCode = CInt(util.drVAL(fpS.Cells(nRow, fpS.Pos("번호")).Value, True))
            nPartner = CInt(util.drVAL(fpS.Cells(nRow, fpS.Pos("QTY")).Value, True))
            mRow = CInt(util.drVAL(fpS.Cells(nRow, fpS.Pos("BALKMT")).Value, True))
            nOrderQty = CDec(util.drVAL(fpS.Cells(nRow, fpS.Pos("AMT")).Value, True))
            nRemain = CDec(util.drVAL(fpS.Cells(nRow, fpS.Pos("")).Value, True))
            ' A blank column "1" excludes the row before the kind checks.
            Phase1 = fpS.Cells(nRow, fpS.Pos("1")).Text.Trim <> ""

            If Phase1 Then
                ' Each kind has its own completeness rule. Example: kind 20 with mRow 3 and nCode
                ' 0 is excluded. For kinds 5, 6, 8 and 9, And binds tighter than Or, so a row is
                ' excluded when both quantities are 0 or when nCode is 0.
                Select Case mKind
                    Case 15, 99
                        If mRow = 0 Then Phase1 = False
                    Case 10, 27
                        If mRow = 0 And nCode = 0 Then Phase1 = False
                    Case 20, 26
                        If mRow = 0 Or nCode = 0 Or nPartner = 0 Then Phase1 = False
                    Case 28, 31
                        If nCode = 0 Or nPartner = 0 Then Phase1 = False
                    Case 5, 6, 8, 9
                        If nOrderQty = 0 And nRemain = 0 Or nCode = 0 Then Phase1 = False
                    Case 7, 11, 12, 29, 30
                        If nOrderQty = 0 And nRemain = 0 Then Phase1 = False
                    Case Else
                        If mRow = 0 Or nCode = 0 Then Phase1 = False
                End Select
            End If

            If Phase1 Then
                RtnSTR = ""
                If mSel > 0 Then
                    For nIdx = 0 To al원본전표.Count - 1
                        ' The original values overwrite the ones read from the sheet, so the
                        ' record shows the row as it was before editing; only the first match is
                        ' used.
                        If mSel = al원본전표(nIdx)(0) Then
                            mKind = CInt(al원본전표(nIdx)(1))
                            nCode = CInt(al원본전표(nIdx)(2))
                            nPartner = CInt(al원본전표(nIdx)(3))
                            mRow = CInt(al원본전표(nIdx)(4))
                            nGambo = CDec(al원본전표(nIdx)(6))
                            nGamsu = CDec(al원본전표(nIdx)(7))
                            sSubCode = CStr(al원본전표(nIdx)(8))
                            nXroot = CInt(al원본전표(nIdx)(9))
                            nChasu = CInt(al원본전표(nIdx)(10))
                            nOrderQty2 = CDec(al원본전표(nIdx)(11))
                            nOrderQty = CDec(al원본전표(nIdx)(12))
                            nRemain = CDec(al원본전표(nIdx)(13))
                            nGamCause = CInt(al원본전표(nIdx)(14))
                            bigo = CStr(al원본전표(nIdx)(15))
                            mSa = CInt(al원본전표(nIdx)(16))
                            mItemHis = CStr(al원본전표(nIdx)(17))
                            sQuery = util.DTOC(Now, False, 0) & " " & util.YOIL(Now, False) & " " & Format(Now, "HH:mm:ss") & sComment
                            ' Reference text: timestamp, weekday and time, sComment, the save or
                            ' edit wording by is전체입력, the kind, and oDr.xID twice.
                            RtnSTR = sQuery & util.StrIF(is전체입력, "전표수정", "전표저장") & InWorkKind & " " & oDr.xID & "=>" & oDr.xID
                            Exit For
                        End If
                    Next
                End If
                '-------------------------------------------------------------------------------
                If RtnSTR <> "" Then
                    sSQL = ""
                    Cmd.Parameters("@참조").Value = RtnSTR
                    ' Mapping by original-row index: @FS takes 10, @SA 14, @SI 4, @ORDERSI 2, @ORG
                    ' 1, @DCSU 7, @GAMSU 6, @BAKSU 12, @SUM 13, @AUTO 9, @GROUP 3, @AMT 11,
                    ' @ORDER_QTY 16, @CODE 17 and @XROOT the serial.
                    Cmd.Parameters("@FS").Value = nChasu
                    Cmd.Parameters("@SA").Value = nGamCause
                    Cmd.Parameters("@XDATE").Value = mDate
                    Cmd.Parameters("@SI").Value = mRow
                    Cmd.Parameters("@ORDERSI").Value = nCode
                    Cmd.Parameters("@ORG").Value = mKind
                    ' A blank sub code is stored as "Z" and a blank remark as "X".
                    Cmd.Parameters("@주문번호").Value = util.StrIF(sSubCode = "", "Z", sSubCode)
                    Cmd.Parameters("@DCSU").Value = nGamsu
                    Cmd.Parameters("@GAMSU").Value = nGambo
                    Cmd.Parameters("@BAKSU").Value = nOrderQty
                    Cmd.Parameters("@SUM").Value = nRemain
                    Cmd.Parameters("@AUTO").Value = nXroot
                    Cmd.Parameters("@GROUP").Value = nPartner
                    Cmd.Parameters("@AMT").Value = nOrderQty2
                    Cmd.Parameters("@BIGO").Value = util.StrIF(bigo = "", "X", bigo)
                    Cmd.Parameters("@ORDER_QTY").Value = mSa
                    Cmd.Parameters("@CODE").Value = mItemHis
                    Cmd.Parameters("@XROOT").Value = mSel
                    Cmd.CommandText = sSQL
                    Try
                        Cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message & "F전표수정: " & sSQL, MsgBoxStyle.Critical, "ERROR")
                        bResult = False
                        Return bResult
                    End Try
                End If
            End If
        Next

        '-------------------------------------------------------------------------------
        For nRow = 0 To aDelete.Count - 1
            ' Each aDelete entry writes at most one record, for its first matching original row;
            ' an entry with no match writes nothing.
            For nIdx = 0 To al원본전표.Count - 1
                mSel = CInt(al원본전표(nIdx)(0))
                If aDelete(nRow)(0) = mSel Then
                    mKind = CInt(al원본전표(nIdx)(1))
                    nCode = CInt(al원본전표(nIdx)(2))
                    nPartner = CInt(al원본전표(nIdx)(3))
                    mRow = CInt(al원본전표(nIdx)(4))
                    nGambo = CDec(al원본전표(nIdx)(6))
                    nGamsu = CDec(al원본전표(nIdx)(7))
                    sSubCode = CStr(al원본전표(nIdx)(8))
                    nXroot = CInt(al원본전표(nIdx)(9))
                    nChasu = CInt(al원본전표(nIdx)(10))
                    nOrderQty2 = CDec(al원본전표(nIdx)(11))
                    nOrderQty = CDec(al원본전표(nIdx)(12))
                    nRemain = CDec(al원본전표(nIdx)(13))
                    nGamCause = CInt(al원본전표(nIdx)(14))
                    bigo = CStr(al원본전표(nIdx)(15))
                    mSa = CInt(al원본전표(nIdx)(16))
                    mItemHis = CStr(al원본전표(nIdx)(17))

                    sSQL = ""
                    sQuery = util.DTOC(Now, False, 0) & " " & util.YOIL(Now, False) & " " & Format(Now, "HH:mm:ss") & sComment

                    ' Uses InWork instead of InWorkKind, and the second wording is empty when
                    ' is전체입력 is False.
                    Cmd.Parameters("@참조").Value = sQuery & util.StrIF(is전체입력, "전표수정", "") & InWork & " " & oDr.xID & "=>" & oDr.xID
                    Cmd.Parameters("@FS").Value = nChasu
                    Cmd.Parameters("@SA").Value = nGamCause
                    Cmd.Parameters("@XDATE").Value = mDate
                    Cmd.Parameters("@SI").Value = mRow
                    Cmd.Parameters("@ORDERSI").Value = nCode
                    Cmd.Parameters("@ORG").Value = mKind
                    Cmd.Parameters("@주문번호").Value = util.StrIF(sSubCode = "", "Z", sSubCode)
                    Cmd.Parameters("@DCSU").Value = nGamsu
                    Cmd.Parameters("@GAMSU").Value = nGambo
                    Cmd.Parameters("@BAKSU").Value = nOrderQty
                    Cmd.Parameters("@SUM").Value = nRemain
                    Cmd.Parameters("@AUTO").Value = nXroot
                    Cmd.Parameters("@GROUP").Value = nPartner
                    Cmd.Parameters("@AMT").Value = nOrderQty2
                    Cmd.Parameters("@BIGO").Value = util.StrIF(bigo = "", "X", bigo)
                    Cmd.Parameters("@ORDER_QTY").Value = mSa
                    Cmd.Parameters("@CODE").Value = mItemHis
                    Cmd.Parameters("@XROOT").Value = mSel

                    Cmd.CommandText = sSQL
                    Try
                        Cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message & "F전표삭제: " & sSQL, MsgBoxStyle.Critical, "ERROR")
                        bResult = False
                        Return bResult
                    End Try
                    Exit For
                End If
            Next
        Next
        Return True
    End Function
#End Region

    '------------------------------------------------------------
    '
    '     소비자주문/발주/주문번호
    '
    '------------------------------------------------------------
    Private Function Delete전표Extra() As String
        ' Runs only for kinds 13 and 21 with svFS_BALJU ≥ 1. For each deleted row it removes the
        ' juns record whose LSEQ is aDelete(ii)(1). The first error stops the loop and returns a
        ' message, keeping the deletes already done.
        Dim bCheck As Boolean
        Dim sMsg As String
        If oDr.svFS_BALJU >= 1 AndAlso (InWorkKind = 13 Or InWorkKind = 21) Then
            Try
                Cmd = ParamConn.CreateCommand
                For ii = 0 To aDelete.Count - 1
                    bCheck = False
                    ' With svFS_BALJU = 1 the delete runs only when the count query for this date,
                    ' number and SEQ aDelete(ii)(2) returns 0; higher values always delete.
                    If oDr.svFS_BALJU = 1 Then
                        Cmd.CommandText = "" & util.drLEFT(mDate, 2) & "" & mDate & "' AND JunNo=" & mJunNo & " AND SEQ=" & aDelete(ii)(2)
                        If Cmd.ExecuteScalar = 0 Then
                            bCheck = True
                        End If
                    Else
                        bCheck = True
                    End If

                    If bCheck Then
                        Cmd.CommandText = "DELETE FROM juns WHERE LDATE = '" & sLDate & "' AND LSEQ=" & aDelete(ii)(1)
                        Cmd.ExecuteNonQuery()
                    End If
                Next
            Catch ex As Exception
                sMsg = "F전표저장 Delete sScription: " & ex.Message
                Return sMsg
            End Try
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Writes or updates the header record for this slip. Kinds in the order-number list with
    ''' svFS_BALJU ≥ 1 use juns with six text columns; other kinds use jun with only ju3 and ju4.
    ''' Returns "" or a message containing the failed command text.
    ''' </summary>
    Private Function 주문번호입력() As String
        Dim sDumy As String
        Dim sNapum1, sNapum2, JU_SO, nItem, sName1, sName2, sMsg의뢰 As String
        Dim blExist As Boolean
        Dim 전산발주Str As String
        Dim sGubun As String = ""
        전산발주Str = ""
        Cmd = oDr.Conn.CreateCommand
        Dim nSi As Integer

        ' An empty sheet removes the header and skips the rest.
        If fpS.RowCount = 0 Then
            Cmd.CommandText = "DELETE FROM juns WHERE xDate ='" & util.YEAR4(mDate) & "' AND FKIND=" & InWorkKind & " AND JunNo=" & mJunNo & " AND S1=" & mCust
            Cmd.ExecuteNonQuery()
            Return ""
        End If

        Try
            ' Only the first matching record is read; its AKey becomes nSaNum, the key of the
            ' later UPDATE.
            Cmd.CommandText = "SELECT SA, NAPUM,AKey,cm4 FROM juns WHERE Left(xDate,4)='" & util.YEAR4(mDate) & "' AND FKIND=" & InWorkKind & " AND JunNo=" & mJunNo & " AND S1=" & mCust
            Reader = Cmd.ExecuteReader
            blExist = False
            If Reader.Read Then
                blExist = True
                nSaNum = CInt(Reader("AKey"))
                sDumy = util.NullToStr(Reader("NAPUM"))
                nItem = util.NullToStr(Reader("AKey"))
                sNapum1 = util.SUBS(sDumy, 1, 8)
                sNapum2 = util.SUBS(sDumy, 10, 8)
                ' Keeps the eight characters read from position 10 of NAPUM and puts dt납품예정일 in
                ' front of them for the updated AM1 value.
                sDumy = dt납품예정일 & sNapum2
            End If
            Reader.Close()
        Catch ex As Exception
            ' Closes the reader on error so that later commands on the same connection do not meet
            ' an open reader.
            If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
            sMsg의뢰 = "F전표저장: " & ex.Message
            Return sMsg의뢰
        End Try
        '-------------------------------------------------------------------------------

        sName1 = util.STRT(tb비고1.Trim, "<<", "")
        If sName1 = "" Then sName1 = " "

        sName2 = util.STRT(tb비고2.Trim, ">>", "")
        If sName2 = "" Then sName2 = " "

        전산발주Str = ""
        '-------------------------------------------------------------------------------
        If oDr.svFS_BALJU >= 1 And util.ASCAN(New Integer() {1, 2, 3, 4, 13, 16, 17, 18, 20, 21, 22, 23}, InWorkKind) > -1 Then
            Try
                ' Kinds 13 and 21 build ju2 from the first sheet row's item name and lb출고액값; other
                ' kinds store fixed text.
                If util.ASCAN(New Integer() {13, 21}, InWorkKind) > -1 Then
                    nSi = CInt(util.drVAL(fpS.Cells(0, fpS.Pos("4")).Value, True))
                    nItem = ItemUT.ItemReadFast(oDr.Conn, "품명", nSi, False, False).ToString.Trim & "   /   " & lb출고액값.Trim
                    nItem = util.STRT(nItem, "   /   ", "")
                Else
                    nItem = "빈줄입니다."
                End If
                JU_SO = tb주문번호.Trim
                ' A blank order number is stored as fixed text, so NK5 is never empty.
                If JU_SO = "" Then JU_SO = "빈줄입니다."
                If blExist Then
                    ' S2 is inlined and the five "?" values are bound in AddWithValue order, which
                    ' must match the SET list.
                    Cmd.CommandText = "UPDATE juns SET S2=" & mSa & ",NK5=?,AM1=?,ju2=?,ju3=?,ju4=? WHERE left(xDate,4)='" & util.YEAR4(mDate) _
                        & "' AND FKIND=" & InWorkKind _
                        & " AND JunNo=" & mJunNo _
                        & " AND S1=" & mCust _
                        & " AND AKey=" & nSaNum
                    Cmd.Parameters.Clear()
                    Cmd.Parameters.AddWithValue("@NK5", JU_SO)
                    ' If(x, String.Empty) sends an empty string when the variable is Nothing.
                    Cmd.Parameters.AddWithValue("@AM1", If(sDumy, String.Empty))
                    Cmd.Parameters.AddWithValue("@ju2", If(nItem, String.Empty))
                    Cmd.Parameters.AddWithValue("@ju3", sName1)
                    Cmd.Parameters.AddWithValue("@ju4", sName2)
                    전산발주Str = Cmd.CommandText
                    Cmd.ExecuteNonQuery()
                Else
                    If JU_SO.Trim = "" Then sDumy = util.SPACE(8) Else sDumy = dt납품예정일

                    ' VB And evaluates both sides, so 주문번호TAG must not be Nothing for any kind
                    ' that reaches this line, not only kind 21.
                    If InWorkKind = 21 And 주문번호TAG.Trim.Length > 0 Then
                        sGubun = "전산주문과대리점전산주문의 주문번호 구분"
                    End If
                    ' Six placeholders match the six AddWithValue calls below, in order.
                    Cmd.CommandText = "INSERT INTO juns (xDate,FKIND,JunNo,S1,S2,NK5,AM1,ju2,ju3,ju4,SubCode) VALUES ('" & util.YEAR4(mDate) _
                        & "'," & InWorkKind _
                        & "," & mJunNo _
                        & "," & mCust _
                        & "," & mSa _
                        & ",?,?,?,?,?,?)"
                    Cmd.Parameters.Clear()
                    Cmd.Parameters.AddWithValue("@NK5", JU_SO)
                    Cmd.Parameters.AddWithValue("@AM1", If(sDumy, String.Empty))
                    Cmd.Parameters.AddWithValue("@ju2", If(nItem, String.Empty))
                    Cmd.Parameters.AddWithValue("@ju3", sName1)
                    Cmd.Parameters.AddWithValue("@ju4", sName2)
                    Cmd.Parameters.AddWithValue("@SubCode", sGubun)
                    전산발주Str = Cmd.CommandText
                    Cmd.ExecuteNonQuery()
                    Cmd.Parameters.Clear()
                    Cmd.CommandText = "SELECT Max(Akey) FROM jun  Where  Akey Like  '20%'"
                    nSaNum = CInt(Cmd.ExecuteScalar)
                End If
            Catch ex As Exception
                sMsg의뢰 = "F전표저장: " & 전산발주Str & "=>" & ex.Message
                Return sMsg의뢰
            End Try
        Else
            Try
                If blExist Then
                    ' The update relies on nSaNum read from the juns lookup above.
                    Cmd.CommandText = "UPDATE jun SET ju3=?,ju4=? WHERE AKey=" & nSaNum
                Else
                    ' Here the numeric values are inserted as quoted text.
                    Cmd.CommandText = "INSERT INTO jun (xDate,FKIND,JunNo,S1,ju3,ju4) VALUES ('" & util.YEAR4(mDate) _
                        & "','" & InWorkKind _
                        & "','" & mJunNo _
                        & "','" & mCust _
                        & "',?,?) "
                End If
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@ju3", sName1)
                Cmd.Parameters.AddWithValue("@ju4", sName2)
                전산발주Str = Cmd.CommandText
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                sMsg의뢰 = "F전표저장: " & 전산발주Str & vbCrLf & ex.Message
                Return sMsg의뢰
            End Try
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Decides which original rows to reverse. A row is skipped when its kind is 견적 or its item is
    ''' 0. A deleted serial is always reversed. A row still on the sheet is skipped when the checked
    ''' column is blank. A row missing from the sheet is reversed. Always returns "".
    ''' </summary>
    Private Function 전표Delete_Phase1() As String
        Dim arrDel() As Integer
        Dim aScreen As ArrayList
        Dim bProcess As Boolean

        aScreen = New ArrayList
        For ii = 0 To fpS.RowCount - 1
            ' aScreen.IndexOf uses Equals, so the value drVAL returns and the serial in al원본전표
            ' must be the same boxed type to match.
            aScreen.Add(util.drVAL(fpS.Cells(ii, fpS.Pos("")).Text, True))
        Next

        arrDel = New Integer() {}
        If aDelete.Count > 0 Then
            arrDel = New Integer(aDelete.Count - 1) {}
            For ii = 0 To aDelete.Count - 1
                arrDel(ii) = CInt(aDelete(ii)(0))
            Next
        End If

        For ii = 0 To al원본전표.Count - 1
            bProcess = True
            ' Kind 견적 rows and rows without an item never change stock or orders.
            If al원본전표(ii)(1) = config.xKIND.견적 Or al원본전표(ii)(4) = 0 Then
                bProcess = False
            ElseIf Array.IndexOf(arrDel, al원본전표(ii)(0)) > -1 Then
            Else
                nFindRow = aScreen.IndexOf(al원본전표(ii)(0))
                If nFindRow > -1 AndAlso fpS.Cells(nFindRow, fpS.Pos("")).Value = "" Then
                    bProcess = False
                End If
            End If

            If bProcess Then
                nWorkKind = CInt(al원본전표(ii)(1))
                nItemSi = CInt(al원본전표(ii)(4))
                nAutoNo = CInt(al원본전표(ii)(5))
                ' This kind list has no 20, which 주문번호입력's list includes.
                If oDr.svFS_BALJU >= 1 And tb주문번호.Trim <> "" And util.ASCAN(New Integer() {1, 2, 3, 4, 13, 16, 17, 18, 21, 22, 23}, nWorkKind) > -1 Then
                    BAL_CHULGO(ii)
                End If
                ' FILLauto runs when svFWONGA is 1 or 2 or the kind is 24 or 25, provided the row
                ' has an item, its kind is not 13, 14 or 21, and its auto number is not 99.
                If (oDr.svFWONGA = 1 Or oDr.svFWONGA = 2 Or nWorkKind = 24 Or nWorkKind = 25) AndAlso nItemSi > 0 Then
                    If util.ASCAN(New Integer() {13, 14, 21}, nWorkKind) = -1 AndAlso nAutoNo <> 99 Then
                        FILLauto("Sou", ii)
                    End If
                End If
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Applies every sheet row that has an item, under the same conditions as 전표Delete_Phase1 but
    ''' with BAL_PLUS and FILLauto in sheet mode. ii is the sheet row, which BAL_PLUS also uses to
    ''' index a새전표autokey. Always returns "".
    ''' </summary>
    Private Function 전표저장중() As String
        For ii = 0 To fpS.RowCount - 1
            sItemText = fpS.Cells(ii, fpS.Pos("")).Text
            nWorkKind = CInt(util.drVAL(fpS.Cells(ii, fpS.Pos("")).Text, True))
            nItemSi = CInt(util.drVAL(fpS.Cells(ii, fpS.Pos("")).Text, True))
            nAutoNo = CInt(util.drVAL(fpS.Cells(ii, fpS.Pos("")).Text, True))
            If nItemSi > 0 Then
                If oDr.svFS_BALJU >= 1 And tb주문번호.Trim <> "" And util.ASCAN(New Integer() {1, 2, 3, 4, 13, 16, 17, 18, 21, 22, 23}, nWorkKind) > -1 Then
                    BAL_PLUS(ii)
                End If
                If (oDr.svFWONGA = 1 Or oDr.svFWONGA = 2 Or nWorkKind = 24 Or nWorkKind = 25) AndAlso nItemSi > 0 Then
                    If util.ASCAN(New Integer() {13, 14, 21}, nWorkKind) = -1 AndAlso nAutoNo <> 99 Then
                        FILLauto("", ii)
                    End If
                End If
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' First, if dt납품예정일 changed and an order number is set, it runs one date update when the first
    ''' sheet row's kind is 13 or 21. Then, for kinds 1, 3 and 22, it sets the order's state from
    ''' the loaded order rows. Errors are only shown in a message box.
    ''' </summary>
    Private Sub F주문상태갱신()
        Dim sJuNo, sNow As String
        Dim nCustNo As Integer
        Dim sState As String
        Dim da As OleDb.OleDbDataAdapter
        Dim nDone, nZero As Integer
        Dim dtJumun As DataTable
        Dim sSQL As String

        If old납품예정일 <> dt납품예정일 AndAlso tb주문번호.Trim <> "" Then
            For ii = 0 To fpS.RowCount - 1
                nWorkKind = CInt(util.drVAL(fpS.Cells(ii, fpS.Pos("")).Text, True))
                ' The loop ends after the first row either way. Example: a first row of kind 2
                ' runs no update.
                If Not (nWorkKind = 13 Or nWorkKind = 21) Then Exit For
                Cmd.CommandText = "" & sLDate & "" & dt납품예정일 & "" & tb주문번호 & ""
                Try
                    Cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                Exit For
            Next
        End If

        sJuNo = tb주문번호.Trim
        ' Kinds 22 and 23 use mJi as the customer; other kinds use mCust.
        nCustNo = util.IntIF(InWorkKind = 22 Or InWorkKind = 23, mJi, mCust)
        If (InWorkKind = 1 Or InWorkKind = 3 Or InWorkKind = 22) AndAlso sJuNo <> "" Then
            sSQL = "" & sJuNo & ""
            da = New OleDb.OleDbDataAdapter(sSQL, Conn)
            dtJumun = New DataTable
            da.Fill(dtJumun)
            sNow = Format(Now, "")
            For ii = 0 To dtJumun.Rows.Count - 1
                With dtJumun.Rows(ii)
                    If .Item("") = 0 Then nZero += 1
                    If .Item("") <> 0 Then nDone += 1
                End With
            Next
            ' No rows or all-zero rows take the first state with sNow cleared. Any nonzero value
            ' makes nDone positive and takes the last state. Example: values 0, 5, 0 give nZero 2
            ' and nDone 1, which takes the last state.
            If nZero = dtJumun.Rows.Count Then
                sState = ""
                sNow = ""
            ElseIf nDone = 0 Then
                sState = ""
            Else
                sState = ""
            End If
            Cmd.CommandText = "" & sState & "" & sNow & "" & nCustNo & "" & sJuNo & ""
            Try
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
End Class
