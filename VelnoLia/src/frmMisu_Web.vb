Option Strict Off
Option Explicit On
''' <summary>
''' Drives the closing run. OutSideExe loads the ledger, budget, statement, capital and trial tables
''' once. It then calls MISUQ for each month in aMisuStat. MISUQ runs LoadSlips, which passes every
''' voucher row through AddAccount, AddBudget, AccCDarr and AddCapital by way of shared module
''' fields. MISUQ then writes the gathered totals into the loaded tables and saves them through
''' their OLE DB adapters.
''' </summary>
Public Class frmMisu_Web
   Public oDr As VelnoLia.Dr_Web
   Public is강제총결산 As Boolean = False
   Public is응급SOS As Boolean = False
   ''' <summary>
   ''' When True, every account, statement, budget and capital row is written whether or not it
   ''' holds amounts. OutSideExe sets it to False before any month is processed.
   ''' </summary>
   Public isMakeAll As Boolean
   ''' <summary>
   ''' Each entry is a month key: it is passed to MISUQ as MMON and named in the vacuum command. The
   ''' first two characters of entry 0 become the table-name prefix for the whole run, so the array
   ''' must hold at least one entry before OutSideExe is called.
   ''' </summary>
   Public aMisuStat(-1) As String
   '/////////////////////////////////////////////////////////////////////////////////////////////////////////
   Dim mNewRow As DataRow
   ''' <summary>
   ''' Set on every MISUQ call: the closing kind passed in, or the total-close key when none is
   ''' given.
   ''' </summary>
   Dim mEndGubun As String
   ''' <summary>
   ''' mIsTotal and mIsInsert are only ever set to True. Once a month sets them, they stay set for
   ''' every later month in the same run.
   ''' </summary>
   Dim mIsTotal As Boolean = False
   Dim mIsInsert As Boolean = False
   ''' <summary>
   ''' Indexed directly by account code (0..mAccCount). It holds the amounts accumulated by
   ''' AddAccount for the month being closed, and MISUQ reallocates it for each month.
   ''' </summary>
   Dim mAccAmt() As Decimal '계정DB배열
   Dim mAccAmt2() As Decimal
   ''' <summary>
   ''' Filled in OutSideExe from the trial view, one value per account code. AccCDarr reads it as
   ''' the fallback LC_NO when a voucher names no explicit target.
   ''' </summary>
   Dim mBaseAmt() As Decimal
   Dim mBudgetAmt() As Decimal
   ''' <summary>
   ''' mDebit and mCredit are indexed by statement code. MISUQ reallocates both with config.x계정최대인덱스
   ''' + 1 elements, so the 700 bound only holds until the first month starts.
   ''' </summary>
   Dim mDebit(700) As Decimal '해당Statement배열
   Dim mCredit(700) As Decimal '해당Statement배열
   ''' <summary>
   ''' A value of -1 marks a code whose row must be written. OutSideExe allocates mAccSend and
   ''' mBudgetSend once and nothing clears them, so a code flagged in one month stays flagged for
   ''' later months of the run.
   ''' </summary>
   Dim mAccSend() As Integer '전송계정체크배열
   Dim mBudgetSend() As Integer
   ''' <summary>
   ''' Uses the same -1 flag as mAccSend, but is never reallocated: its size stays at 701 and flags
   ''' carry across months.
   ''' </summary>
   Dim mStatSend(700) As Integer
   ''' <summary>
   ''' True when the capital code count exceeds 2,000,000. Capital flags and amounts are then kept
   ''' in sorted DataTables keyed by code instead of arrays sized to the count.
   ''' </summary>
   Dim mUseTable As Boolean = False '스레드테이블대체여부
   ''' <summary>
   ''' Array form of the capital-code flags, where -1 means the capital row must be refreshed.
   ''' mEditTable/mEditView replace it when mUseTable is True.
   ''' </summary>
   Dim mEditItem() As Integer '스레드
   Dim mEditView As DataView, mEditTable As DataTable '스레드
   ''' <summary>
   ''' Array form of the per-capital-code amounts summed by AddItemMARR for the current month.
   ''' mMarrTable/mMarrView replace it when mUseTable is True.
   ''' </summary>
   Dim mMarr() As Decimal '스레드
   Dim mMarrView As DataView, mMarrTable As DataTable '스레드
   Dim mAccTable As DataTable '계정DB임시테이블
   Dim mBudgetTable As DataTable '스레드
   Dim mCapitalTable As DataTable '자본계정
   Dim mStatTable As DataTable '스레드
   Dim mMisuDb As String '불러올DB배열
   Dim mAccDb As String '불러올DB배열
   Dim mThreadDb As String '불러올DB배열
   Dim mBudgetDb As String '불러올DB배열

   Dim mAccCount As Integer '계정DB배열수
   Dim mBudgetCount As Integer '예산배열수
   Dim mThreadCount As Integer '스레드배열수
   Dim mDataSet As DataSet
   Dim mAccBuilder As System.Data.OleDb.OleDbCommandBuilder
   Dim mBuilder As System.Data.OleDb.OleDbCommandBuilder
   Dim mCapitalBuilder As System.Data.OleDb.OleDbCommandBuilder
   Dim mCmd As System.Data.OleDb.OleDbCommand '1건읽기및SQL문자열과DB에쓰기때사용
   Dim mReader As System.Data.OleDb.OleDbDataReader '1건읽기때사용
   Dim mAccAdapter As System.Data.OleDb.OleDbDataAdapter '업데이트용
   Dim mAccView As DataView '계정DB임시테이블용
   Dim mTrialAdapter As System.Data.OleDb.OleDbDataAdapter
   Dim mTrialView As DataView
   Dim mBudgetAdapter As System.Data.OleDb.OleDbDataAdapter
   Dim mBudgetView As DataView
   Dim mTrial2Adapter As System.Data.OleDb.OleDbDataAdapter
   Dim mTrial2View As DataView
   Dim mStatAdapter As System.Data.OleDb.OleDbDataAdapter
   Dim mStatView As DataView
   Dim mCapitalAdapter As System.Data.OleDb.OleDbDataAdapter
   Dim mCapitalView As DataView
   Dim mSlipAdapter As System.Data.OleDb.OleDbDataAdapter
   Dim mSlipView As DataView
   ''' <summary>
   ''' The fields from here to mMarrAmt hold the current voucher row. LoadSlips fills them one row
   ''' at a time, and AddAccount, AddBudget, AccCDarr and AddCapital read them, so these methods
   ''' work only in the middle of that loop.
   ''' </summary>
   Dim mWorkKind As String
   Dim mCapCode As Integer
   Dim mSpare As Integer
   Dim mSlipType As Integer
   Dim mAccCode As Integer
   Dim mSubCode As Integer
   Dim mBudgetCode As Integer
   Dim mOName As Integer
   Dim mDeptCode As Integer
   Dim mAmount As Decimal
   Dim mSeqAmt As Decimal
   Dim mDebitAmt As Decimal
   Dim mCreditAmt As Decimal
   Dim mSpare2 As Integer
   Dim mMarrAmt As Decimal
   ''' <summary>
   ''' Read from configuration in OutSideExe. A value of 1 selects the proportional branch for slip
   ''' types 17, 18 and 26 in AccCDarr; any other value selects the slip type 19 branch.
   ''' </summary>
   Dim mCarryOpt As Integer
   '/////////////////////////////////////////////////////////////////////////////////////////////////////////
   Public Function OutSideExe() As Boolean
      mCarryOpt = CInt(oDr.cfg숫자(meEnd.숫자88잔액이월, 0, ""))
      isMakeAll = False
      ' The two-character prefix is appended to each table name, so every month in the run shares
      ' the tables of aMisuStat(0).
      Dim psPrefix As String = util.drLEFT(aMisuStat(0), 2)
      mMisuDb = meEnd.잔액이월접수DB & psPrefix
      mAccDb = meEnd.계정DB & psPrefix
      mThreadDb = meEnd.스레드DB & psPrefix
      mBudgetDb = meEnd.예산DB & psPrefix
      mCmd = oDr.Conn.CreateCommand
      mCmd.CommandText = meEnd.SQL_계정DB계정수
      mAccCount = CInt(mCmd.ExecuteScalar)  '계정DB계정수
      mCmd = oDr.Conn.CreateCommand
      mCmd.CommandText = meEnd.SQL_예산DB계정수
      mBudgetCount = CInt(mCmd.ExecuteScalar)  '예산DB계정수
      mCmd = oDr.Conn.CreateCommand
      ' VB array bounds are inclusive, so a count of 500 gives indices 0..500 and codes 1..500 can
      ' index the array directly.
      mAccSend = New Integer(mAccCount) {} 'DB대치계정배열 초기화.
      mBudgetSend = New Integer(mBudgetCount) {} 'DB대치계정배열 초기화.

      Dim psCmd As String = ""
      Dim psInd As Integer
      Dim IsOK As Boolean
      Dim psAcc As String
      Dim lnCnt As Integer
      Dim q As Integer = mThreadCount
      ' svFJEGO = 1 turns on capital-account processing: the thread count, the capital tables, the
      ' slip table and AddCapital all depend on it.
      If oDr.svFJEGO = 1 Then
         mCmd.CommandText = meEnd.SQL_스레드DB전체
         mThreadCount = CInt(mCmd.ExecuteScalar)  '스레드DB계정수
         q = mThreadCount
         ' When the count is 2,000,000 or less, mEditItem is allocated with one slot per code;
         ' above it, the table-backed view is built instead.
         If q > 2000000 Then '백만이상은 직접테이블로
            mUseTable = True
         End If
         If Not mUseTable Then
            mEditItem = New Integer(mThreadCount) {} 'DB대치계정배열 초기화.
         Else
            mEditTable = New DataTable()

            mEditTable.Columns.Add(New DataColumn(meEnd.컬럼_계정코드, Type.GetType(meEnd.컬럼TYPE_INT32)))
            mEditTable.Columns.Add(New DataColumn(meEnd.컬럼_금액, Type.GetType(meEnd.컬럼TYPE_금액)))
            mEditView = New DataView(mEditTable)
            mEditView.RowStateFilter = DataViewRowState.CurrentRows
            ' The sort on the code column is what lets mEditView.Find(nCode) in isEditITEM읽기 and
            ' SetEditItem locate a code.
            mEditView.Sort = meEnd.컬럼_계정코드
         End If
      End If
      mDataSet = New DataSet
      ' The command builder generates the update commands that MISUQ later uses through
      ' mAccAdapter.Update. The table is filled once here and then written again after each month.
      mAccAdapter = New System.Data.OleDb.OleDbDataAdapter(meEnd.SQL_백업M & psPrefix, oDr.Conn)
      mAccBuilder = New System.Data.OleDb.OleDbCommandBuilder(mAccAdapter)
      Try
         mAccTable = New DataTable
         mAccAdapter.Fill(mAccTable)
      Catch ex As Exception
         MsgBox(ex.Message, MsgBoxStyle.Critical, "잔액이월 전표접수")
         Return False
      End Try
      mAccView = New DataView(mAccTable)
      mAccView.RowStateFilter = DataViewRowState.CurrentRows
      mAccView.Sort = meEnd.콤마_계정코드
      '계정DB M값 초기화
      mAccView.RowFilter = meEnd.초기화_retVal
      ' svFACC2 = 2 turns on the budget ledger; mBudgetView and mTrial2View exist only in that
      ' mode.
      If oDr.svFACC2 = 2 Then
         mBudgetAdapter = New System.Data.OleDb.OleDbDataAdapter(meEnd.SQL_백업MJE & psPrefix, oDr.Conn)
         mBuilder = New System.Data.OleDb.OleDbCommandBuilder(mBudgetAdapter)
         mBudgetTable = New DataTable
         mBudgetAdapter.Fill(mBudgetTable)
         mBudgetView = New DataView(mBudgetTable)
         mBudgetView.RowStateFilter = DataViewRowState.CurrentRows
         mBudgetView.Sort = meEnd.콤마_계정코드
         mBudgetView.RowFilter = meEnd.초기화_retVal
      End If
      mStatAdapter = New System.Data.OleDb.OleDbDataAdapter(meEnd.SQL_백업D & psPrefix, oDr.Conn)
      mBuilder = New System.Data.OleDb.OleDbCommandBuilder(mStatAdapter)
      mStatTable = New DataTable
      mStatAdapter.Fill(mStatTable)
      mStatView = New DataView(mStatTable)
      mStatView.RowStateFilter = DataViewRowState.CurrentRows
      mStatView.Sort = meEnd.콤마_계정코드
      mStatView.RowFilter = meEnd.초기화_retVal
      ' The capital table and the slip table are needed only when capital processing is on.
      If oDr.svFJEGO = 1 Then '계정별 기초금액 생성(누적)
         mCapitalAdapter = New System.Data.OleDb.OleDbDataAdapter(meEnd.SQL_백업J & psPrefix, oDr.Conn)
         mCapitalBuilder = New System.Data.OleDb.OleDbCommandBuilder(mCapitalAdapter)
         mCapitalTable = New DataTable
         mCapitalAdapter.Fill(mCapitalTable)
         mCapitalView = New DataView(mCapitalTable)
         mCapitalView.RowStateFilter = DataViewRowState.CurrentRows
         mCapitalView.Sort = meEnd.콤마_계정코드
      End If
      If oDr.svFJEGO = 1 Then '자본계정잔액 초기화
         mSlipAdapter = New System.Data.OleDb.OleDbDataAdapter(meEnd.SQL_전표초기화, oDr.Conn)
         mBuilder = New System.Data.OleDb.OleDbCommandBuilder(mSlipAdapter)
         mSlipAdapter.Fill(mDataSet, meEnd.테이블_전표)
         mSlipView = New DataView(mDataSet.Tables(meEnd.테이블_전표))
         mSlipView.RowStateFilter = DataViewRowState.CurrentRows
         mSlipView.Sort = meEnd.콤마_계정코드
         mSlipView.RowFilter = meEnd.초기화_retVal
      End If

      mTrialAdapter = New System.Data.OleDb.OleDbDataAdapter(meEnd.SQL_시산표, oDr.Conn)
      mBuilder = New System.Data.OleDb.OleDbCommandBuilder(mTrialAdapter)
      mTrialAdapter.Fill(mDataSet, meEnd.테이블_시산표)
      mTrialView = New DataView(mDataSet.Tables(meEnd.테이블_시산표))
      mTrialView.RowStateFilter = DataViewRowState.CurrentRows
      mTrialView.Sort = meEnd.콤마_계정코드
      mTrialView.RowFilter = meEnd.초기화_retVal
      mBaseAmt = New Decimal(mAccCount) {}
      ' Each trial row's code is used directly as an index, so codes in the trial view must lie
      ' within 0..mAccCount.
      For lnCnt = 0 To mTrialView.Count - 1 '합계잔액시산표로부터 상위계정의 기초금액을 모두읽는다.
         psInd = mTrialView.Item(lnCnt).Item(meEnd.컬럼_계정코드)
         mBaseAmt(psInd) = mTrialView.Item(lnCnt).Item(meEnd.컬럼_잔액)
      Next
      If oDr.svFACC2 = 2 Then
         mTrial2Adapter = New System.Data.OleDb.OleDbDataAdapter(meEnd.SQL_시산표2, oDr.Conn)
         mBuilder = New System.Data.OleDb.OleDbCommandBuilder(mTrial2Adapter)
         mTrial2Adapter.Fill(mDataSet, meEnd.테이블_전표2)
         mTrial2View = New DataView(mDataSet.Tables(meEnd.테이블_전표2))
         mTrial2View.RowStateFilter = DataViewRowState.CurrentRows
         mTrial2View.Sort = meEnd.콤마_계정코드
         mTrial2View.RowFilter = meEnd.초기화_retVal
      End If

      '계정별 처리시작:: 분개접수(JOUR) ->잔액이월접수(MISU)(변경)
      IsOK = True
      psCmd = ""
      ' Months are closed in array order. The loop stops at the first month MISUQ rejects, and
      ' months already closed keep their written tables.
      For lnCnt = 0 To aMisuStat.Length - 1
         psAcc = aMisuStat(lnCnt)
         If Not MISUQ(psAcc, psCmd) Then
            IsOK = False
            Exit For
         End If
      Next
      ' The vacuum command runs once per month, and only when every month succeeded.
      If IsOK Then
         Dim psTmp As System.Data.OleDb.OleDbCommand
         psTmp = oDr.Conn.CreateCommand()
         For lnCnt = 0 To aMisuStat.Length - 1
            psTmp.CommandText = "vacuum " & aMisuStat(lnCnt) & meEnd.SQL_VACUUM_END
            psTmp.ExecuteNonQuery()
         Next
      End If
      Return IsOK
   End Function
   ''' <summary>
   ''' Closes one month MMON. It accumulates voucher totals through LoadSlips, flags which rows need
   ''' writing, copies the totals into the month columns and, on total close, recomputes year
   ''' balances. It then saves all tables. Returns False when LoadSlips fails or a table save fails.
   ''' </summary>
   Public Function MISUQ(ByVal MMON As String, ByVal END_MON As String) As Boolean
      Dim lnM As Decimal
      Dim psMonNo As String
      Dim sNo As String
      Dim UpdateView As DataView
      Dim lnCnt As Integer
      Dim IsSend As Boolean
      Dim i As Integer
      Dim nCode As Integer
      Dim psInd As Integer
      Dim q As Integer
      Dim arrMonMD(5) As Decimal
      Dim sDM As String
      Dim sCM As String
      Dim lnDM As Decimal
      Dim lnCM As Decimal
      Dim pRow As DataRow
      Dim pSlip As DataRow
      '1. 모듈변수 조정.
      If END_MON = "" Then
         mEndGubun = meEnd.키_월결산구분_총결산 '월마감구분 :: 월. 월마감/ 00.총결산
      Else
         mEndGubun = END_MON
      End If
      If mEndGubun = meEnd.키_월결산구분_총결산 Then
         mIsTotal = True
         ' The comparison is a string comparison of MMON with the first five characters of the
         ' current date as formatted by util.DTOC.
         If MMON >= util.drLEFT(util.DTOC(Now, False, 0), 5) Then
            mIsInsert = True '결산해당월인경우 L_DB 입력가능
         End If
      End If

      '2.2 계정배열생성(DB ==>> 메모리배열) ***:기초잔액불러옴
      mAccAmt = New Decimal(mAccCount) {}
      mBudgetAmt = New Decimal(mBudgetCount) {}
      If oDr.svFJEGO = 1 Then
         If Not mUseTable Then
            mMarr = New Decimal(mThreadCount) {}
         Else
            mMarrTable = New DataTable()

            mMarrTable.Columns.Add(New DataColumn(meEnd.컬럼_계정코드, Type.GetType(meEnd.컬럼TYPE_INT32)))
            mMarrTable.Columns.Add(New DataColumn(meEnd.컬럼_금액, Type.GetType(meEnd.컬럼TYPE_금액)))
            mMarrView = New DataView(mMarrTable)
            mMarrView.RowStateFilter = DataViewRowState.CurrentRows
            mMarrView.Sort = meEnd.콜론
         End If
      End If
      ' mDebit and mCredit get one slot per statement code up to config.x계정최대인덱스.
      mDebit = New Decimal(config.x계정최대인덱스) {}
      mCredit = New Decimal(config.x계정최대인덱스) {}
      ' LoadSlips must run before the flag and copy loops below, because they read the arrays it
      ' fills. A failure returns before any table is changed.
      If Not LoadSlips(MMON) Then
         Return False
      End If

      ' The two-character month taken from MMON. Appended to column prefixes it selects the
      ' month's column, just as STRZERO(i, 2) gives 01..12 in the total-close sums.
      psMonNo = util.SUBS(MMON, 4, 2)

      ' Flags every account row whose selected month column, DM or DM_누적 column is nonzero, or
      ' every row when isMakeAll is True. Codes of zero or below, or beyond mAccSend, are skipped.
      For lnCnt = 0 To mAccView.Count - 1
         Dim dr As DataRowView = mAccView.Item(lnCnt)
         nCode = CInt(util.NullToNum(dr.Item("CODE")))
         If isMakeAll = False Then
            If Not dr.Item(meEnd.컬럼M + psMonNo) <> 0 Then '선택한 통계월 의 계정만체크
               If Not dr.Item(meEnd.컬럼_DM) <> 0 Then
                  If Not dr.Item(meEnd.컬럼_DM_누적) <> 0 Then
                     Continue For
                  End If
               End If
            End If
         End If
         If nCode > 0 Then
            If nCode < mAccSend.Length Then
               mAccSend(nCode) = -1 '전송요
            End If
         End If
      Next

      ' For each flagged code, the row is found or created with every column zeroed before the
      ' code is set. The month column is then overwritten, not added to, with the month's
      ' accumulated amount.
      For psInd = 1 To mAccCount '계정 갯수
         q = -1
         If mAccSend(psInd) = -1 Then '전송요
            q = mAccView.Find(psInd)
            If q = -1 Then '없으면 추가
               mNewRow = mAccTable.NewRow
               For i = 0 To mAccTable.Columns.Count - 1
                  mNewRow.Item(i) = 0
               Next
               mNewRow.Item(meEnd.컬럼_계정코드) = psInd
               mAccTable.Rows.Add(mNewRow)
               q = mAccView.Find(psInd) '있는 데이터인지 다시 체크
            End If
            mAccView.Item(q).Item(meEnd.컬럼M + psMonNo) = mAccAmt(psInd) 'moving

            '총결산인 경우 해당월 MDM에 월간 MDM 합계 반영
            If mEndGubun = meEnd.키_월결산구분_총결산 Then
               If mIsTotal Then '총결산인 경우
                  ReDim arrMonMD(5)
                  For i = 1 To 12 '월간 M 반영
                     sNo = util.STRZERO(i, 2) '월문자열 하드코딩을 막기위해
                     arrMonMD(5) = arrMonMD(5) + mAccView.Item(q).Item(meEnd.컬럼M + sNo)
                  Next
                  ' The DM column becomes the balance column plus the sum of M01..M12. For
                  ' example, a balance of 100 with months totalling 30 gives 130.
                  arrMonMD(0) = mAccView.Item(q).Item(meEnd.컬럼잔액) + arrMonMD(5)
                  mAccView.Item(q).Item(meEnd.컬럼DM) = arrMonMD(0) '월DM
               End If
            End If
         End If
      Next

      '계정DB 각계정별 DM,CM update (당월 계정이동)
      sDM = meEnd.컬럼_DM & psMonNo
      sCM = meEnd.컬럼_DM_누적 & psMonNo

      For psInd = 1 To config.x계정최대인덱스
         q = mStatView.Find(psInd)
         If q > -1 Then '업데이트
            With mStatView.Item(q)
               ' A row is newly flagged only if it isn't already flagged, isMakeAll is False, and
               ' its month or year-to-date columns hold a nonzero amount.
               IsSend = Not (isMakeAll OrElse mStatSend(psInd) <> 0)
               '금액이 있는 계정만 전송
               IsSend = IsSend AndAlso (.Item(sDM) + .Item(sCM) <> 0 OrElse .Item(meEnd.컬럼M월차) <> 0 OrElse .Item(meEnd.컬럼DM_누적월차) <> 0)
            End With
            If IsSend Then
               mStatSend(psInd) = -1
            End If
            If isMakeAll Or mStatSend(psInd) = -1 Then '전송자료인경우
               ' 해당월 DM, DM 누적의 업데이트
               mStatView.Item(q).Item(sDM) = mDebit(psInd)     '해당월 DM 합계
               mStatView.Item(q).Item(sCM) = mCredit(psInd)     '해당월 DM 누적 합계
               If mEndGubun = meEnd.키_월결산구분_총결산 Then
                  If mIsTotal Then '총결산인 경우
                     lnDM = 0
                     lnCM = 0
                     For i = 1 To 12 '계정_DM,DM_누적 합계
                        lnDM = lnDM + mStatView.Item(q).Item(meEnd.컬럼_DM + util.STRZERO(i, 2))
                        lnCM = lnCM + mStatView.Item(q).Item(meEnd.컬럼_DM_누적 + util.STRZERO(i, 2))
                     Next
                     ' oDr.isCHA picks the sign. With a balance of 1000, a 12-month DM of 300 and
                     ' a DM_누적 of 100, the result is 1200 when it returns True and 800 otherwise.
                     If oDr.isCHA(psInd) Then '자산
                        mStatView.Item(q).Item(meEnd.컬럼M월차) = mStatView.Item(q).Item(meEnd.컬럼잔액) + lnDM - lnCM
                     Else
                        mStatView.Item(q).Item(meEnd.컬럼M월차) = mStatView.Item(q).Item(meEnd.컬럼잔액) + lnCM - lnDM
                     End If
                  End If
               End If
            End If
         End If
      Next
      ' The budget ledger goes through the same flag, create and copy steps as the account ledger,
      ' driven by mBudgetSend and mBudgetAmt.
      If oDr.svFACC2 = 2 Then
         For lnCnt = 0 To mBudgetView.Count - 1
            With mBudgetView(lnCnt)
               nCode = CInt(.Item(meEnd.컬럼_계정코드))
               If isMakeAll = False Then
                  If Not .Item(meEnd.컬럼M + psMonNo) <> 0 Then
                     If Not .Item(meEnd.컬럼_DM) <> 0 Then
                        If Not .Item(meEnd.콜론CM_DM) <> 0 Then
                           Continue For
                        End If
                     End If
                  End If
               End If
               If nCode < mBudgetSend.Length Then
                  mBudgetSend(nCode) = -1 '전송요구
               End If
            End With
         Next

         For psInd = 1 To mBudgetCount
            q = -1
            If mBudgetSend(psInd) = -1 Then '전송요
               q = mBudgetView.Find(psInd)
               If q = -1 Then '없으면 추가
                  mNewRow = mBudgetTable.NewRow
                  mNewRow.Item(meEnd.컬럼_계정코드) = psInd
                  ' Zeroing starts at column 1, so the code written above survives only when the
                  ' code is column 0.
                  For i = 1 To mBudgetTable.Columns.Count - 1
                     mNewRow.Item(i) = 0
                  Next
                  mBudgetTable.Rows.Add(mNewRow)
                  q = mBudgetView.Find(psInd) '있는 데이터인지 다시 체크
               End If
               mBudgetView.Item(q).Item(meEnd.컬럼M + psMonNo) = mBudgetAmt(psInd) 'moving

               '총결산인 경우 해당월 MDM에 월간 MDM 합계 반영
               If mEndGubun = meEnd.키_월결산구분_총결산 Then
                  If mIsTotal Then '총결산인 경우
                     ReDim arrMonMD(5)
                     For i = 1 To 12 '월간 M 반영
                        sNo = util.STRZERO(i, 2) '월문자열 하드코딩을 막기위해
                        arrMonMD(5) = arrMonMD(5) + mBudgetView.Item(q).Item(meEnd.컬럼M + sNo)
                     Next
                     arrMonMD(0) = mBudgetView.Item(q).Item(meEnd.컬럼잔액) + arrMonMD(5)
                     mBudgetView.Item(q).Item(meEnd.컬럼DM) = arrMonMD(0)
                  End If
               End If
            End If
         Next
      End If


      ' Flags capital codes whose month, DM or CM column is nonzero, or all codes when isMakeAll
      ' is True. Rows without a code are reported through util.F에러리포트 instead.
      If oDr.svFJEGO = 1 Then '자본계정 초기화, 역순처리(공백라인제거)
         For lnCnt = mCapitalView.Count - 1 To 0 Step -1
            With mCapitalView.Item(lnCnt)
               nCode = CInt(util.NullToNum(.Item(meEnd.콤마_계정코드)))
               If nCode > 0 Then
                  If isMakeAll = False Then '자본계정 잔액이 없는 계정 제외
                     If util.NullToNum(.Item(meEnd.콤마M + psMonNo)) = 0 Then
                        If Not .Item(meEnd.콤마DM) <> 0 Then
                           If util.NullToNum(.Item(meEnd.콤마CM)) = 0 Then
                              Continue For
                           End If
                        End If
                     End If
                  End If
                  '자본계정별 마감처리
                  SetEditItem(nCode, -1)
               Else
                  util.F에러리포트(meEnd.계정코드가_지정되지않음_1 & util.drLEFT(MMON, 2) & meEnd.계정코드가_지정되지않음_2 & nCode, meEnd.계정코드가_지정되지않음_제목, False)
               End If
            End With
         Next

         '과목별 M,DM,CM,전기이월금CM,차기이월금CM update(자본계정)
         Dim ColsResult(0) As DataColumn
         Dim ColsTable3(0) As DataColumn
         ColsResult(0) = mDataSet.Tables(meEnd.테이블_전표).Columns(meEnd.컬럼_계정코드)
         ColsTable3(0) = mCapitalTable.Columns(meEnd.컬럼_계정코드)
         ' The primary keys are set so that Rows.Find(nCode) can look up the slip and capital rows
         ' below.
         mDataSet.Tables(meEnd.테이블_전표).PrimaryKey = ColsResult
         mCapitalTable.PrimaryKey = ColsTable3
         ' Only codes flagged in mEditItem, either by AddCapital, by the loop above or by the
         ' mIsInsert check, reach the capital update.
         For lnCnt = 0 To mSlipView.Count - 1
            nCode = CInt(mSlipView.Item(lnCnt).Item(meEnd.콤마_계정코드))
            q = -1
            If mIsInsert Then
               If mSlipView.Item(lnCnt).Item(meEnd.콤마DM) <> 0 Then
                  SetEditItem(nCode, -1)
               End If
            End If

            If nCode > 0 Then
               If isEditITEM읽기(nCode) = -1 Then '전송(갱신)해야하는 계정
                  ' A missing capital row is created with zeros, and its month MARR column is set
                  ' to the amount AddItemMARR summed for this code.
                  pRow = mCapitalTable.Rows.Find(nCode)

                  If pRow Is Nothing Then
                     '없으면 추가
                     mNewRow = mCapitalTable.NewRow
                     mNewRow.Item(meEnd.콤마_계정코드) = nCode
                     For i = 1 To mCapitalTable.Columns.Count - 1
                        mNewRow.Item(i) = 0
                     Next
                     mNewRow.Item(meEnd.콤마MARR + psMonNo) = ItemMARR읽기(nCode)
                     mCapitalTable.Rows.Add(mNewRow)
                     pRow = mCapitalTable.Rows.Find(nCode)
                  Else
                     '전월 전기이월금액체크
                     mMarrAmt = ItemMARR읽기(nCode)
                     ' The month MARR column is written only when it differs from the summed
                     ' amount.
                     If pRow.Item(meEnd.콤마MARR + psMonNo) <> mMarrAmt Then
                        pRow.Item(meEnd.콤마MARR + psMonNo) = mMarrAmt
                     End If
                  End If

                  If mEndGubun = meEnd.키_월결산구분_총결산 Then
                     If mIsTotal Then '총결산인 경우
                        ' On total close, code 99 has its MARR and month columns cleared instead
                        ' of getting a carry-forward.
                        If mSlipView.Item(lnCnt).Item(meEnd.콤마_계정코드) = 99 Then
                           If pRow.Item(meEnd.콤마MARR) <> 0 OrElse pRow.Item(meEnd.콤마M + psMonNo) <> 0 Then
                              pRow.Item(meEnd.콤마MARR) = 0
                              pRow.Item(meEnd.콤마M + psMonNo) = 0
                           End If
                        Else
                           '마감처리
                           lnM = pRow.Item(meEnd.콤마MARR) '전기이월금
                           ' CARR is MARR plus the sum of the twelve month columns. For example, a
                           ' MARR of 500 with months of 10 and 20 and the rest zero gives 530.
                           For i = 1 To 12
                              lnM = lnM + util.NullToNum(pRow.Item(meEnd.콤마M + util.STRZERO(i, 2)))
                           Next
                           If pRow.Item(meEnd.콤마CARR) <> lnM Then
                              pRow.Item(meEnd.콤마CARR) = lnM
                           End If
                        End If
                        If mIsInsert Then
                           'DB에 차기이월 금액 반영
                           pSlip = mDataSet.Tables(meEnd.테이블_전표).Rows.Find(nCode)
                           ' When the slip row's MARR differs from the capital row's MARR, the
                           ' database value is updated by a command built from the capital MARR
                           ' and the code.
                           If pSlip.Item(meEnd.콤마MARR) <> pRow.Item(meEnd.콤마MARR) Then
                              mCmd = oDr.Conn.CreateCommand
                              mCmd.CommandText = meEnd.SQL_ZALT & pRow.Item(meEnd.콤마MARR) & meEnd.SQL_ZALT_END & nCode
                              mCmd.ExecuteNonQuery()
                           End If
                        End If
                     End If
                  End If
               End If
            End If
         Next '자본계정기초금액
      End If
      ' Tables are saved in a fixed order: account, budget, statement, capital, then slip.
      ' UpdateTbName tracks the table in progress, so a failure leaves the failing table's name.
      Dim UpdateTbName As String = ""
      Dim UpdateError As String = ""
      Try
         UpdateTbName = meEnd.파일이름_BAKM & util.drLEFT(MMON, 2)
         UpdateView = mAccView
         ' The command builder attached in OutSideExe turns the added and changed rows into
         ' inserts and updates.
         mAccAdapter.Update(mAccTable)
         UpdateTbName = meEnd.파일이름_BAKMJE & util.drLEFT(MMON, 2)
         UpdateView = mBudgetView
         If oDr.svFACC2 = 2 Then
            mBudgetAdapter.Update(mBudgetTable)
         End If
         UpdateTbName = meEnd.파일이름_BAKD & util.drLEFT(MMON, 2)
         UpdateView = mStatView
         mStatAdapter.Update(mStatTable)
         UpdateTbName = meEnd.파일이름_BAKJ & util.drLEFT(MMON, 2)
         UpdateView = mCapitalView
         If oDr.svFJEGO = 1 Then
            mCapitalAdapter.Update(mCapitalTable)
         End If
         UpdateTbName = meEnd.파일이름_시산표
         UpdateView = Nothing
         If oDr.svFJEGO = 1 Then
            mSlipAdapter.Update(mDataSet, meEnd.테이블_전표)
         End If
      Catch ex As Exception
         ' An exception stops the remaining saves. The failing table's name is kept in
         ' UpdateError, shown with the error, and the method returns False.
         UpdateError = UpdateTbName
         MsgBox(UpdateError & " : " & ex.Message, MsgBoxStyle.Critical, "잔액이월 전표접수")
         Return False
      End Try
      Return True
   End Function
   ''' <summary>
   ''' Runs the month's voucher query and passes each row, in sequence order, through the
   ''' accumulators. Returns False only if the query fails, after showing the error.
   ''' </summary>
   Private Function LoadSlips(ByVal psMon As String) As Boolean
      Dim psPrefix As String = util.drLEFT(aMisuStat(0), 2)
      Dim lnCnt As Integer
      Dim vw1 As String = ""
      Dim vw2 As String = ""
      If oDr.svFACC2 = 2 Then
         vw1 = meEnd.콤마ZAMF
      End If

      vw2 = meEnd.SQL_예산DB문자열
      Dim vMemo As String = meEnd.SQL_스레드 & psPrefix & meEnd.SQL_스레드_2 '체크조건 SELECT문자열구성
      ' The query text is concatenated from constants, the optional budget column list, the table
      ' prefix and the month psMon.
      vMemo = meEnd.SQL_부속문자열1 & vw1 & meEnd.SQL_부속문자열_중간 & vw2 & meEnd.SQL_예산보조문자열 & vMemo & meEnd.SQL_부속문자열2 & psMon & meEnd.SQL_부속문자열_END

      Dim dtSlip As New DataTable
      Dim j8 As New System.Data.OleDb.OleDbDataAdapter(vMemo, oDr.Conn)
      Try
         j8.Fill(dtSlip)
      Catch ex As Exception
         MsgBox(meEnd.에러보고_오류 & ex.Message, MsgBoxStyle.Critical, meEnd.전표에러입니다 & psMon)
         Return False
      End Try
      Dim dvSlip As DataView
      dvSlip = New DataView(dtSlip)
      dvSlip.RowStateFilter = DataViewRowState.CurrentRows
      ' Rows are processed in ascending sequence order.
      dvSlip.Sort = meEnd.컬럼_순번
      For lnCnt = 0 To dvSlip.Count - 1
         ' Each row is copied into the shared module fields first, because the Add methods and
         ' AccCDarr take their inputs only from those fields.
         mWorkKind = dvSlip.Item(lnCnt).Item(meEnd.컬럼_업무구분)
         mSlipType = dvSlip.Item(lnCnt).Item(meEnd.컬럼_전표구분)
         mAccCode = dvSlip.Item(lnCnt).Item(meEnd.컬럼_계정코드)
         mCapCode = dvSlip.Item(lnCnt).Item(meEnd.코드param_대변우선)
         mAmount = dvSlip.Item(lnCnt).Item(meEnd.컬럼_금액)
         mDebitAmt = dvSlip.Item(lnCnt).Item(meEnd.컬럼_금액_차)
         mCreditAmt = dvSlip.Item(lnCnt).Item(meEnd.컬럼_금액_대)
         mSubCode = dvSlip.Item(lnCnt).Item(meEnd.컬럼_계정스트링코드)
         ' The ONAME and department values are read only when the credit-priority code is 1 or
         ' more; otherwise they are 0.
         If mCapCode >= 1 Then
            mOName = CInt(util.NullToNum(dvSlip.Item(lnCnt).Item(meEnd.컬럼_ONAME)))
         Else
            mOName = 0
         End If
         ' Account codes above mAccCount are skipped, which keeps AddAccount within the bounds of
         ' mAccSend and mAccAmt.
         If mAccCode <= mAccCount Then '백업되는 중에있는 전표 과목
            AddAccount()
         End If
         '전송파일작성
         If oDr.svFACC2 = 2 Then
            ' AddBudget runs after AddAccount, so it sees mSubCode after AddAccount may have set
            ' it to 0 for the excluded slip types.
            mBudgetCode = CInt(dvSlip.Item(lnCnt).Item(meEnd.컬럼_내부코드))
            If mBudgetCode >= 1 AndAlso mBudgetCode <= mBudgetCount Then
               AddBudget()
            End If
         Else
            mBudgetCode = 0
         End If
         ' mSeqAmt and mDeptCode are set after the account and budget steps, because only AccCDarr
         ' and later steps use them.
         mSeqAmt = dvSlip.Item(lnCnt).Item(meEnd.컬럼_select순번)
         If mCapCode >= 1 Then
            mDeptCode = CInt(util.NullToNum(dvSlip.Item(lnCnt).Item(meEnd.컬럼_ONAME_DEPT)))
         Else
            mDeptCode = 0
         End If
         ' AccCDarr runs for every row, whatever the account code, and builds the statement debit
         ' and credit totals.
         AccCDarr()  ' 모든전송파일 배열작성
         ' Capital amounts are gathered only in capital mode and only for codes within the thread
         ' count.
         If (oDr.svFJEGO = 1) And (mCapCode <= mThreadCount) Then
            AddCapital()
         End If '자본계정 배열만들기
      Next
      Return True
   End Function
   ''' <summary>
   ''' Adds the voucher's amount to its account and, when present, its sub-account. The amount comes
   ''' from oDr.DAECHAF and DAECHAF2 applied to the slip type and the debit and credit amounts. Does
   ''' nothing when meChkSum.pr1(7152) returns True.
   ''' </summary>
   Private Sub AddAccount()
      If meChkSum.pr1(7152) Then Return
      ' For slip types 3, 15, 16, 98 and 99 the sub-account is cleared, so only the main account
      ' receives the amount. AddBudget later sees the cleared value.
      If mSlipType = 3 Or mSlipType = 15 Or mSlipType = 16 Or mSlipType = 99 Or mSlipType = 98 Then
         mSubCode = 0   '전월이월, 전기이월 , 차기이월금 , 총결산, 짜투리 제외
      End If
      ' The caller already limits mAccCode to at most mAccCount, so only codes of 0 or below are
      ' filtered here.
      If mAccCode > 0 Then
         mAccSend(mAccCode) = -1
         mAccAmt(mAccCode) = mAccAmt(mAccCode) + oDr.DAECHAF(mSlipType, mSubCode, mDebitAmt, mCreditAmt)
      End If
      ' The sub-account is bounds-checked against mAccSend, and out-of-range codes are skipped.
      If mSubCode > 0 Then
         If mSubCode <= mAccSend.GetUpperBound(0) Then
            mAccSend(mSubCode) = -1
            mAccAmt(mSubCode) = mAccAmt(mSubCode) + oDr.DAECHAF2(mSlipType, mDebitAmt, mCreditAmt)
         End If
      End If
   End Sub

   ''' <summary>
   ''' Flags the budget code and adds the DAECHAF amount to it. The caller guarantees 1 ≤
   ''' mBudgetCode ≤ mBudgetCount.
   ''' </summary>
   Private Sub AddBudget()
      mBudgetSend(mBudgetCode) = -1
      ' Slip type 8 flags the budget row but adds nothing to it.
      If mSlipType = 8 Then
      Else
         mBudgetAmt(mBudgetCode) = mBudgetAmt(mBudgetCode) + oDr.DAECHAF(mSlipType, mSubCode, mDebitAmt, mCreditAmt)
      End If
   End Sub

   ''' <summary>
   ''' Posts the current voucher to the statement arrays mDebit and mCredit and flags each touched
   ''' code in mStatSend. The slip type picks the codes, and LC_NO is the target computed first.
   ''' Does nothing when meChkSum.pr1(7156) returns True.
   ''' </summary>
   Public Sub AccCDarr()
      If meChkSum.pr1(7156) Then Return
      Dim LC_NO As Integer '이월/신규/대체 처리계정
      Dim tmpint As Integer
      Dim lnM As Decimal
      Dim lnTsp As Decimal
      Dim lnSangt As Decimal
      Dim lnT As Decimal
      ' An account code beyond mBaseAmt shows a warning and leaves LC_NO at 0. The slip-type
      ' postings below still run, but the LC_NO block is skipped.
      If mAccCode > mBaseAmt.GetUpperBound(0) Then
         MsgBox(meEnd.인덱스_X_실패T & util.PSTR(mSlipType) & meEnd.인덱스_X_실패C & util.PSTR(mAccCode) & meEnd.계정설정_확인요청 & mWorkKind, MsgBoxStyle.Information, meEnd.계정체크경고창_m_T)
         LC_NO = 0
      Else
         ' A value counts as a usable target only if it lies between 10 and config.x계정최대인덱스.
         Dim IsAmtAcc As Boolean = mAmount >= 10 And mAmount <= config.x계정최대인덱스
         Dim IsAmtSlip As Boolean = IsAmtAcc And util.ASCAN({6, 12, 29}, mSlipType) > -1
         Dim IsSeqAcc As Boolean = mSeqAmt >= 10 And mSeqAmt <= config.x계정최대인덱스
         ' And binds tighter than Or, so this reads as IsAmtSlip, or (IsSeqAcc and type
         ' 5/7/8/11/30), or (type 7/8 and mSeqAmt > 0).
         If IsAmtSlip Or IsSeqAcc And util.ASCAN({5, 7, 8, 11, 30}, mSlipType) > -1 Or (mSlipType = 7 Or mSlipType = 8) And mSeqAmt > 0 Then
            If util.ASCAN({5, 7, 8, 11, 30}, mSlipType) > -1 Then
               LC_NO = CInt(mSeqAmt)
            Else
               LC_NO = CInt(mAmount)
            End If
            ' Types 5, 7, 8, 11 and 30 take the target from mSeqAmt, and the rest from mAmount.
            ' Out-of-range results become 1. For example, type 7 with mSeqAmt 5 passes the type
            ' 7/8 test but is replaced by 1.
            LC_NO = CInt(IIf(LC_NO < 10 Or LC_NO > config.x계정최대인덱스, 1, LC_NO))
         ElseIf mAccCode = 0 Then
            LC_NO = 0
         Else
            ' With no explicit target, LC_NO is the mBaseAmt value for the voucher's account,
            ' converted by CInt.
            LC_NO = CInt(mBaseAmt(mAccCode))
         End If
      End If
      ' Types 7 and 8 post the credit amount to debit 56, and the debit amount to the debit code
      ' ILUTIL.BI계정변환 returns for mAmount. An mAmount outside oDr.BIARR's range is replaced by 98
      ' before conversion.
      If ((mSlipType = 7) Or (mSlipType = 8)) Then
         mDebit(56) = mDebit(56) + mCreditAmt
         mStatSend(56) = -1
         tmpint = CInt(mAmount)
         If tmpint < 1 Or tmpint > oDr.BIARR.GetUpperBound(0) Then
            tmpint = 98
         End If
         mDebit(ILUTIL.BI계정변환(tmpint, False)) += mDebitAmt
         mStatSend(ILUTIL.BI계정변환(tmpint, False)) = -1

         If mSlipType = 7 Then
            mCredit(10) = mCredit(10) + mDebitAmt + mCreditAmt
            mStatSend(10) = -1
         Else
            ' For type 8, the combined amount goes to credit 132 when LC_NO is 9 or below
            ' (including 0 and 1), and to credit LC_NO otherwise.
            If LC_NO <= 9 Then
               mCredit(132) = mCredit(132) + mDebitAmt + mCreditAmt
               mStatSend(132) = -1
            Else
               mCredit(LC_NO) = mCredit(LC_NO) + mDebitAmt + mCreditAmt
               mStatSend(LC_NO) = -1
            End If
         End If
      ElseIf mSlipType = 9 Then
         ' A positive debit amount posts to credit 186 and debit 126. Zero or negative amounts
         ' post their negation to debit 330 and credit 16. For example, -50 adds 50 to each.
         If mDebitAmt > 0 Then
            mCredit(186) = mCredit(186) + mDebitAmt
            mDebit(126) = mDebit(126) + mDebitAmt
            mStatSend(186) = -1
            mStatSend(126) = -1
         Else
            mDebit(330) = mDebit(330) + mDebitAmt * -1
            mCredit(16) = mCredit(16) + mDebitAmt * -1
            mStatSend(330) = -1
            mStatSend(16) = -1
         End If
      ElseIf (mSlipType = 10) Or (mSlipType = 27) Then
         ' Types 10 and 27 use the same sign split between 209 and 51, and flag both codes in
         ' either case.
         If mDebitAmt > 0 Then
            mCredit(209) = mCredit(209) + mDebitAmt
            mDebit(51) = mDebit(51) + mDebitAmt
         Else
            mDebit(209) = mDebit(209) + mDebitAmt * -1
            mCredit(51) = mCredit(51) + mDebitAmt * -1
         End If
         mStatSend(209) = -1
         mStatSend(51) = -1
      End If

      ' Everything from here on runs only when LC_NO is a valid index of at least 1. This includes
      ' the fallback 1, but excludes 0 from a missing account.
      If LC_NO >= 1 AndAlso LC_NO <= config.x계정최대인덱스 Then
         If (mSlipType = 5) Or (mSlipType = 30) Then
            ' A fallback target (9 or below) routes through code 16, with the sign of mDebitAmt
            ' choosing credit or debit. A real target takes the debit amount as a credit.
            If LC_NO <= 9 Then
               If mDebitAmt > 0 Then
                  mCredit(16) = mCredit(16) + mDebitAmt
               Else
                  mDebit(16) = mDebit(16) + mDebitAmt * -1
               End If
               mStatSend(16) = -1
            Else
               mCredit(LC_NO) = mCredit(LC_NO) + mDebitAmt
               mStatSend(LC_NO) = -1
            End If
            If mSlipType = 5 Then
               mDebit(10) = mDebit(10) + mDebitAmt
               mStatSend(10) = -1
            End If
         ElseIf (mSlipType = 6) Or (mSlipType = 29) Then
            ' Types 6 and 29 mirror types 5 and 30 on the other side, using 126 as the fallback
            ' code. Type 6 also credits 10.
            If LC_NO <= 9 Then
               If mDebitAmt > 0 Then
                  mDebit(126) = mDebit(126) + mDebitAmt
               Else
                  mCredit(126) = mCredit(126) + mDebitAmt * -1
               End If
               mStatSend(126) = -1
            Else
               mDebit(LC_NO) = mDebit(LC_NO) + mDebitAmt
               mStatSend(LC_NO) = -1
            End If
            If mSlipType = 6 Then
               mCredit(10) = mCredit(10) + mDebitAmt
               mStatSend(10) = -1
            End If
         End If

         ' Types 11 and 12 each post twice with two targets. The first pass takes type 11's target
         ' from mSeqAmt and type 12's from mAmount; the second pass swaps the sources. For
         ' example, type 11 with mSeqAmt 200, mAmount 300, debit 1000 and credit 20 credits 1020
         ' to 200 and debits 20 to 253, then debits 1000 to 300.
         If mSlipType = 11 Or mSlipType = 12 Then '예금손익, 송금수수료
            If mSlipType = 11 Then '예금손익
               ' LC_NO is recomputed here and replaces the value found earlier.
               LC_NO = CInt(mSeqAmt)
            Else
               LC_NO = CInt(mAmount)
            End If
            LC_NO = CInt(IIf(LC_NO < 10 Or LC_NO > config.x계정최대인덱스, 1, LC_NO))
            If mSlipType = 11 Then
               If LC_NO <= 9 Then
                  ' In this fallback, both the debit and the credit amount go to code 16, and the
                  ' sign of mDebitAmt alone chooses the side for each.
                  If mDebitAmt > 0 Then
                     mCredit(16) = mCredit(16) + mDebitAmt
                  Else
                     mDebit(16) = mDebit(16) + mDebitAmt * -1
                  End If
                  If mDebitAmt > 0 Then
                     mCredit(16) = mCredit(16) + mCreditAmt
                  Else
                     mDebit(16) = mDebit(16) + mCreditAmt * -1
                  End If
                  mStatSend(16) = -1
               Else
                  mCredit(LC_NO) = mCredit(LC_NO) + mDebitAmt + mCreditAmt
                  mStatSend(LC_NO) = -1
               End If
               mDebit(253) = mDebit(253) + mCreditAmt
               mStatSend(253) = -1
            Else
               If LC_NO <= 9 Then
                  If mDebitAmt > 0 Then
                     mDebit(126) = mDebit(126) + mDebitAmt
                  Else
                     mCredit(126) = mCredit(126) + mDebitAmt * -1
                  End If
                  mStatSend(126) = -1
               Else
                  mDebit(LC_NO) = mDebit(LC_NO) + mDebitAmt
                  mStatSend(LC_NO) = -1
               End If
            End If
            ' For the second pass the target sources are swapped, so the type that was posted to
            ' the credit side above now posts to the debit side, and the reverse.
            If mSlipType = 12 Then
               LC_NO = CInt(mSeqAmt)
            Else
               LC_NO = CInt(mAmount)
            End If
            LC_NO = CInt(IIf(LC_NO < 10 Or LC_NO > config.x계정최대인덱스, 1, LC_NO))

            If mSlipType = 12 Then
               If LC_NO <= 9 Then
                  If mDebitAmt > 0 Then
                     mCredit(16) = mCredit(16) + mDebitAmt
                  Else
                     mDebit(16) = mDebit(16) + mDebitAmt * -1
                  End If
                  If mDebitAmt > 0 Then
                     mCredit(16) = mCredit(16) + mCreditAmt
                  Else
                     mDebit(16) = mDebit(16) + mCreditAmt * -1
                  End If
                  mStatSend(16) = -1
               Else
                  mCredit(LC_NO) = mCredit(LC_NO) + mDebitAmt + mCreditAmt
                  mStatSend(LC_NO) = -1
               End If
               mDebit(253) = mDebit(253) + mCreditAmt
               mStatSend(253) = -1
            Else
               If LC_NO <= 9 Then
                  If mDebitAmt > 0 Then
                     mDebit(126) = mDebit(126) + mDebitAmt
                  Else
                     mCredit(126) = mCredit(126) + mDebitAmt * -1
                  End If
                  mStatSend(126) = -1
               Else
                  mDebit(LC_NO) = mDebit(LC_NO) + mDebitAmt
                  mStatSend(LC_NO) = -1
               End If
            End If
         End If

         ' Types 1, 3 and 22 split on the sign of mDebitAmt. Non-negative amounts credit 138 and
         ' 172 (or 175) and debit 10 or 16; negative amounts post the negated values to the
         ' opposite sides.
         If ((mSlipType = 1) Or (mSlipType = 3) Or (mSlipType = 22)) And mDebitAmt >= 0 Then
            mCredit(138) = mCredit(138) + mCreditAmt
            mStatSend(138) = -1

            If oDr.svFJEJO = 1 Then
               ' With oDr.svFJEJO = 1, department 1 uses 175 instead of 172.
               If mDeptCode = 1 Then
                  mCredit(175) = mCredit(175) + mDebitAmt
                  mStatSend(175) = -1
               Else
                  mCredit(172) = mCredit(172) + mDebitAmt
                  mStatSend(172) = -1
               End If
            Else
               mCredit(172) = mCredit(172) + mDebitAmt
               mStatSend(172) = -1
            End If
            If mSlipType = 1 Then
               mDebit(10) = mDebit(10) + mDebitAmt + mCreditAmt
               mStatSend(10) = -1
            End If
            If (mSlipType = 3) Or (mSlipType = 22) Then
               mDebit(16) = mDebit(16) + mDebitAmt + mCreditAmt
               mStatSend(16) = -1
            End If
         ElseIf ((mSlipType = 1) Or (mSlipType = 3) Or (mSlipType = 22)) And mDebitAmt < 0 Then
            mDebit(138) = mDebit(138) + (-mCreditAmt)
            mStatSend(138) = -1

            If oDr.svFJEJO = 1 Then
               If mDeptCode = 1 Then
                  mDebit(175) = mDebit(175) + (-mDebitAmt)
                  mStatSend(175) = -1
               Else
                  mDebit(172) = mDebit(172) + (-mDebitAmt)
                  mStatSend(172) = -1
               End If
            Else
               mDebit(172) = mDebit(172) + (-mDebitAmt)
               mStatSend(172) = -1
            End If
            If mSlipType = 1 Then
               mCredit(10) = mCredit(10) + (-(mDebitAmt + mCreditAmt))
               mStatSend(10) = -1
            End If
            If (mSlipType = 3) Or (mSlipType = 22) Then
               mCredit(16) = mCredit(16) + (-(mDebitAmt + mCreditAmt))
               mStatSend(16) = -1
            End If
         ElseIf ((mSlipType = 2) Or (mSlipType = 4) Or (mSlipType = 23)) And mDebitAmt >= 0 Then
            ' Types 2, 4 and 23 mirror types 1, 3 and 22. They use 56 and 193, with 10 for type 2
            ' and 126 for types 4 and 23 on the other side.
            mDebit(56) = mDebit(56) + mCreditAmt
            mStatSend(56) = -1

            If oDr.svFJEJO = 1 Then
               ' With oDr.svFJEJO = 1, departments 2 to 5 post to codes 42 to 45 instead of 193.
               If (mDeptCode >= 2) AndAlso (mDeptCode <= 5) Then
                  mDebit(mDeptCode + 40) = mDebit(mDeptCode + 40) + mDebitAmt
                  mStatSend(mDeptCode + 40) = -1
               Else
                  mDebit(193) = mDebit(193) + mDebitAmt
                  mStatSend(193) = -1
               End If
            Else
               mDebit(193) = mDebit(193) + mDebitAmt
               mStatSend(193) = -1
            End If
            If mSlipType = 2 Then
               mCredit(10) = mCredit(10) + mDebitAmt + mCreditAmt
               mStatSend(10) = -1
            End If
            If (mSlipType = 4) Or (mSlipType = 23) Then
               mCredit(126) = mCredit(126) + mDebitAmt + mCreditAmt
               mStatSend(126) = -1
            End If
         ElseIf ((mSlipType = 2) Or (mSlipType = 4) Or (mSlipType = 23)) And mDebitAmt < 0 Then
            mCredit(56) = mCredit(56) + (-mCreditAmt)
            mStatSend(56) = -1

            If oDr.svFJEJO = 1 Then
               If (mDeptCode >= 2) AndAlso (mDeptCode <= 5) Then
                  ' For negative amounts, departments 2 and 3 add the negative debit amount to
                  ' mDebit as it is, while departments 4 and 5 add its negation to mCredit.
                  If mDeptCode = 2 OrElse mDeptCode = 3 Then
                     mDebit(mDeptCode + 40) = mDebit(mDeptCode + 40) + mDebitAmt
                  Else
                     mCredit(mDeptCode + 40) = mCredit(mDeptCode + 40) + (-mDebitAmt)
                  End If
                  mStatSend(mDeptCode + 40) = -1
               Else
                  mCredit(193) = mCredit(193) + (-mDebitAmt)
                  mStatSend(193) = -1
               End If
            Else
               mCredit(193) = mCredit(193) + (-mDebitAmt)
               mStatSend(193) = -1
            End If
            If mSlipType = 2 Then
               mDebit(10) = mDebit(10) + (-(mDebitAmt + mCreditAmt))
               mStatSend(10) = -1
            End If
            If (mSlipType = 4) Or (mSlipType = 23) Then
               mDebit(126) = mDebit(126) + (-(mDebitAmt + mCreditAmt))
               mStatSend(126) = -1
            End If
         End If

         ' For slip types 17, 18 and 26 with mCarryOpt = 1, the posted amounts are derived from
         ' mSeqAmt, the credit-to-debit ratio and mAmount. They are split into lnM and lnT, with
         ' lnT equal to lnM times 0.1.
         If (mCarryOpt = 1) AndAlso (mSlipType = 17 Or mSlipType = 18 Or mSlipType = 26) Then
            If mCreditAmt = 0 Then
               lnM = mDebitAmt
               lnT = 0
            Else
               If mDebitAmt = 0 Then
                  lnTsp = 0
               Else
                  ' The ratio is rounded to two places and taken as 0 when the debit amount is 0.
                  lnTsp = util.ROUND(mCreditAmt / mDebitAmt, 2)
               End If
               ' Example: mSeqAmt 1100 with debit 1000 and credit 100 gives a ratio of 0.1 and
               ' 1100 / 1.1 × 0.9 = 900. With mAmount 2 that makes lnM 1800 and lnT 180.
               lnSangt = util.ROUND(CDec((mSeqAmt) / 1.1 * (1 - lnTsp)), 4)
               lnSangt = Int(lnSangt)
               lnM = lnSangt * mAmount
               lnT = CDec(lnM * 0.1)
            End If
            If mSlipType = 17 Or mSlipType = 26 Then
               mCredit(172) = mCredit(172) + lnM '차
               mCredit(138) = mCredit(138) + lnT '차
               mDebit(16) = mDebit(16) + lnM + lnT '대
            Else
               mDebit(172) = mDebit(172) + lnM '차
               mDebit(138) = mDebit(138) + lnT '차
               mCredit(16) = mCredit(16) + lnM + lnT '대
            End If
            mStatSend(172) = -1
            mStatSend(138) = -1
            mStatSend(16) = -1
         ElseIf mCarryOpt <> 1 AndAlso mSlipType = 19 Then
            ' With any other mCarryOpt, slip type 19 posts debit minus credit to credit 172 and
            ' debit 16.
            lnM = mDebitAmt - mCreditAmt
            If mSlipType = 19 Then
               mCredit(172) = mCredit(172) + lnM '차
               mDebit(16) = mDebit(16) + lnM '대
            Else
               mDebit(172) = mDebit(172) + lnM '차
               mCredit(16) = mCredit(16) + lnM '대
            End If
            mStatSend(172) = -1
            mStatSend(16) = -1
         End If
      End If
   End Sub

   ''' <summary>
   ''' Returns -1 when the capital code is flagged, and 0 when it isn't or is out of range. Reads
   ''' the array or the sorted table, depending on mUseTable.
   ''' </summary>
   Public Function isEditITEM읽기(ByVal nCode As Integer) As Decimal
      If Not mUseTable Then
         If nCode <= mEditItem.GetUpperBound(0) Then
            Return mEditItem(nCode)
         Else
            Return 0
         End If
      Else
         Dim q As Integer
         q = mEditView.Find(nCode)
         If q > -1 Then
            Return mEditView.Item(q).Item(meEnd.컬럼_금액)
         Else
            Return 0
         End If
      End If
   End Function
   ''' <summary>
   ''' Stores the flag value for a capital code: in the array, where out-of-range codes are skipped,
   ''' or in the table, where missing codes are added. Does nothing unless meChkSum.pr1(7160)
   ''' returns True.
   ''' </summary>
   Private Sub SetEditItem(ByVal nCode As Integer, ByVal nAmount As Decimal)
      Dim q As Integer
      Dim w2 As DataRow
      If meChkSum.pr1(7160) Then
         If Not mUseTable Then
            If nCode <= mEditItem.GetUpperBound(0) Then
               mEditItem(nCode) = CInt(nAmount)
            End If
            Return
         End If
         q = mEditView.Find(nCode)
         If q = -1 Then
            w2 = mEditTable.NewRow
            w2.Item(meEnd.컬럼_계정코드) = nCode
            w2.Item(meEnd.컬럼_금액) = nAmount
            mEditTable.Rows.Add(w2)
            Return
         End If
         mEditView.Item(q).Item(meEnd.컬럼_금액) = nAmount
      End If
   End Sub
   ''' <summary>
   ''' Returns the amount summed for a capital code in the current month, and 0 for unknown or
   ''' out-of-range codes.
   ''' </summary>
   Public Function ItemMARR읽기(ByVal nCode As Integer) As Decimal
      '자본계정별
      If Not mUseTable Then
         If nCode <= mMarr.GetUpperBound(0) Then
            Return mMarr(nCode)
         Else
            Return 0
         End If
      Else
         Dim q As Integer
         q = mMarrView.Find(nCode)
         If q > -1 Then
            Return mMarrView.Item(q).Item(meEnd.컬럼_금액)
         Else
            Return 0
         End If
      End If
   End Function

   ''' <summary>
   ''' Adds nAmount to the capital code's month total, in the array or in the table (where a missing
   ''' code starts a new row). Does nothing unless meChkSum.pr1(7164) returns True.
   ''' </summary>
   Private Sub AddItemMARR(ByVal nCode As Integer, ByVal nAmount As Decimal)
      Dim q As Integer
      Dim p As DataRowView
      If meChkSum.pr1(7164) Then
         If Not mUseTable Then
            If nCode <= mMarr.GetUpperBound(0) Then
               mMarr(nCode) = mMarr(nCode) + nAmount
            End If
         Else
            q = mMarrView.Find(nCode)
            Dim w2 As DataRow
            If q = -1 Then
               w2 = mMarrTable.NewRow
               w2.Item(meEnd.컬럼_계정코드) = nCode
               w2.Item(meEnd.컬럼_금액) = nAmount
               mMarrTable.Rows.Add(w2)
               Return
            End If
            p = mMarrView.Item(q)
            p.Item(meEnd.컬럼_금액) = p.Item(meEnd.컬럼_금액) + nAmount
         End If
      End If
   End Sub
   ''' <summary>
   ''' Converts the current voucher into a signed capital amount and flags its capital code for
   ''' refresh. Does nothing unless meChkSum.pr1(7168) returns True.
   ''' </summary>
   Private Sub AddCapital()
      Dim lnM_DB As Decimal
      Dim lnM_CR As Decimal
      Dim lnM_ALT As Decimal
      If meChkSum.pr1(7168) Then
         ' Vouchers without a capital code, or with ONAME 99, never reach the capital totals.
         If mCapCode = 0 Or mOName = 99 Then '대변우선이 없거나,전기이월,총결산,짜투리
            Return
         End If
         ' Slip types 1 and 3 add the negated amount, unless the amount is already negative and
         ' oDr.svBANIB = 1, in which case the voucher is skipped entirely.
         If mSlipType = 1 Or mSlipType = 3 Then '음수(역분개)
            If mAmount < 0 AndAlso oDr.svBANIB = 1 Then
               Return
            End If
            lnM_DB = -mAmount
         ElseIf mSlipType = 99 Then '총결산비례배분
            ' Types 99 and 17 also add the negated amount, while types 2, 4, 10, 15, 16 and 18 add
            ' it unchanged. For example, type 17 with amount 500 adds -500.
            lnM_DB = -mAmount
         ElseIf (mSlipType = 2 Or mSlipType = 4 Or mSlipType = 10 Or mSlipType = 15) Or mSlipType = 16 Then
            lnM_DB = mAmount '양수(정분개)
         ElseIf mSlipType = 17 Then
            lnM_DB = -mAmount
            lnM_CR = mAmount
         ElseIf mSlipType = 18 Then
            lnM_DB = mAmount
            lnM_CR = -mAmount
         ElseIf mSlipType = 20 Then
            lnM_ALT = mAmount
         ElseIf mSlipType = 19 Or mSlipType = 22 Or mSlipType = 98 Then
            lnM_CR = -mAmount
         ElseIf (mSlipType = 23 Or mSlipType = 27) Then
            lnM_CR = mAmount
         ElseIf mSlipType = 26 Then
            lnM_CR = -mAmount
            lnM_ALT = mAmount
         Else
            Return
         End If
         ' Types 19, 20, 22, 23, 26, 27 and 98 leave lnM_DB at 0, so they flag the code but add
         ' nothing. Any slip type not listed returns above without flagging.
         SetEditItem(mCapCode, -1)
         AddItemMARR(mCapCode, lnM_DB) '월간 DM입력
      End If
   End Sub
End Class
