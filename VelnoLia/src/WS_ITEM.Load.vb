Imports VelnoLia.MainUt
Imports FarPoint.Win

Partial Public Class WS_ITEM
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Window settings string as read at load: height (4 chars), width (4), top (5), left (5), then
   ''' from position 19 the category panel width and item column widths (3 chars each). It is
   ''' compared on close so the setting is rewritten only when something changed.
   ''' </summary>
   Dim s창설정 As String
   ''' <summary>
   ''' Tail of the window settings string from position 19, holding the panel width and the column
   ''' widths read by F컬럼폭복원.
   ''' </summary>
   Dim s컬럼폭설정 As String
   ''' <summary>
   ''' Grid settings string as read at load: item row height (3 chars) and a 36-char font block,
   ''' then the same pair for the category grid.
   ''' </summary>
   Dim s그리드설정 As String
   ''' <summary>
   ''' Search settings string as read at load, one "1"/"0" flag per option in the order the closing
   ''' handler writes them.
   ''' </summary>
   Dim s검색설정 As String

   ''' <summary>
   ''' Sender and event arguments of the load event, kept so later code can reuse them.
   ''' </summary>
   Dim asom As Object
   Dim ason As System.EventArgs

   ''' <summary>
   ''' Set to True only as the last step of loading the window's settings.
   ''' </summary>
   Dim is설정로드완료 As Boolean

   ''' <summary>
   ''' Row heights read from the grid settings, i대분류행높이 for the category grid and i품목행높이 for the item
   ''' grid. On close they are saved again when a grid has no rows to measure.
   ''' </summary>
   Dim i대분류행높이, i품목행높이 As Int32

   Private Sub WS_ITEM_FormClosing(a As Object, b As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

      ' Normal state first, so that a maximized or minimized window saves its normal bounds and
      ' not the screen size.
      WindowState = FormWindowState.Normal

      Dim t As String, hH As Integer

      t = ""
      t += drSTR(Height, 4)
      t += drSTR(Width, 4)
      t += drSTR(Top, 5)
      t += drSTR(Left, 5)
      t += drSTR(pn대분류.Width, 3)

      ' Columns from index 3 on are saved at 3 chars each; F컬럼폭복원 reads them back in the same order,
      ' so the two loops must cover the same columns.
      For hH = 3 To lstItem.Columns.Count - 1
         t += drSTR(lstItem.Columns(hH).Width, 3)
      Next

      If s창설정 <> t Then
         cfg("WS_ITEM.화면환경", t)
      End If


      t = ""

      ' An empty grid has no row to measure, so the row height read at load is saved again
      ' unchanged.
      If lstItem.RowCount = 0 Then
         t += drSTR(i품목행높이, 3) & TRANS(lstItem.DefaultStyle.Font.SizeInPoints, "F2") & _
              drSTR(lstItem.DefaultStyle.Font.Style, 1) & _
              ASPACE(lstItem.DefaultStyle.Font.Name, 30)
      Else
         t += drSTR(lstItem.Rows(0).Height, 3) & TRANS(lstItem.DefaultStyle.Font.SizeInPoints, "F2") & _
              drSTR(lstItem.DefaultStyle.Font.Style, 1) & _
              ASPACE(lstItem.DefaultStyle.Font.Name, 30)
      End If


      If lstPart.RowCount = 0 Then
         t += drSTR(i대분류행높이, 3) & TRANS(lstPart.Columns(1).Font.SizeInPoints, "F2") & _
              drSTR(lstPart.Columns(1).Font.Style, 1) & _
              ASPACE(lstPart.Columns(1).Font.Name, 30)
      Else
         t += drSTR(lstPart.Rows(0).Height, 3) & TRANS(lstPart.Columns(1).Font.SizeInPoints, "F2") & _
              drSTR(lstPart.Columns(1).Font.Style, 1) & _
              ASPACE(lstPart.Columns(1).Font.Name, 30)
      End If

      If s그리드설정 <> t Then
         cfg("WS_ITEM.그리드환경", t)
      End If

      t = ""
      ' Six flags in fixed positions; F조회환경 reads them back by position, so their order here must
      ' match it.
      t += StrIF(ctm공란보기.Checked, "1", "0")
      t += StrIF(ctm중간문자검색.Checked, "1", "0")
      t += StrIF(ctm제외품목보기.Checked, "1", "0")
      t += StrIF(ctm특수코드보기.Checked, "1", "0")
      t += StrIF(ctm다중선택모드.Checked, "1", "0")
      t += StrIF(ck정렬연동.Checked, "1", "0")
      If s검색설정 <> t Then
         cfg("WS_ITEM.검색조건", t)
      End If

      t = ""
      t += STRZERO(cb검색.SelectedIndex, 2)
      If cfgRead("WS_ITEM.필드검색") <> t Then
         cfg("WS_ITEM.필드검색", t)
      End If


   End Sub


   Private Sub WS_ITEM_Load(a As Object, b As System.EventArgs) Handles MyBase.Load
      ' Raises the shared count of open modal windows while this one is open.
      config.x모달창카운트 += 1
      Me.KeyPreview = True
      Me.Cursor = Cursors.WaitCursor

      ctm제외품목보기.Enabled = ChkPass("24.13", 18, "")
      ctm대분류제외복구ToolStripMenuItem.Enabled = ChkPass("24.14", 18, "")
      ctm제외복구.Enabled = ChkPass("11.4", 18, "")
      ctm품목최근거래.Enabled = ChkPass("24.2", 23, "")
      ctm최근판매현황.Enabled = ChkPass("26.1", 71, "") AndAlso ChkPass("26.11", 72, "") ' 품목별 
      ctm품목연간거래현황.Enabled = ChkPass("26.1", 71, "") AndAlso ChkPass("26.11", 72, "") ' 품목별 
      ctm품목원장.Enabled = ChkPass("26.1", 3, "") AndAlso ChkPass("26.11", 4, "") ' 품목별
      ctm재료별제품소속현황.Enabled = ChkPass("26.1", 9, "") ' 품목별

      ctm양식변경.Enabled = ChkPass("24.6", 24, "")
      ctm품목처리법.Enabled = ChkPass("24.8", 6, "")
      ctm지점재고조회.Enabled = ChkPass("24.1", 20, "")
      ' Discount-by-category menu shows only with the right, outside the one named work, and when
      ' cfgFWORK is greater than 1.
      ctm대분류별할인.Visible = ChkPass("20.8.7", 16, "") And Not (MAINWORK = "garnozo") And cfgFWORK > 1

      bt최근거래.Enabled = ChkPass("24.2", 23, "") ' 상품코드 및 최신 판매매입가

      bt품목추가.Enabled = ChkPass("24.1", 15, "") AndAlso is데모용량범위내()
      bt품목수정.Enabled = ChkPass("24.1", 16, "")
      ctm품목복사본만들기.Enabled = bt품목추가.Enabled And bt품목수정.Enabled
      bt삭제.Enabled = ChkPass("24.1", 17, "")
      bt품목조회.Enabled = ChkPass("24.1", 19, "")
      ctm품목사진보기.Enabled = bt품목조회.Enabled

      ' Registration approval mode overrides the rights: 1 blocks adding, 2 blocks adding,
      ' editing, deleting and three menus. It comes after the rights checks so it can turn off
      ' what they allowed.
      Select Case cfg숫자("24.032", "등록요청승인모드")
         Case 1
            bt품목추가.Enabled = False
         Case 2
            bt품목수정.Enabled = False
            bt품목추가.Enabled = False
            bt삭제.Enabled = False

            ctm품목최근거래.Enabled = False
            ctm제외복구.Enabled = False
            ctm양식변경.Enabled = False
      End Select

      ' Category buttons and context menus copy the item buttons after the approval override, so
      ' they inherit it. Copying before the Select Case would skip the mode's restrictions.
      bt대분류명추가.Enabled = bt품목추가.Enabled
      bt대분류명수정.Enabled = bt품목수정.Enabled
      bt대분류명삭제.Enabled = bt삭제.Enabled

      ctm품목추가.Enabled = bt품목추가.Enabled
      ctm품목수정.Enabled = bt품목수정.Enabled
      ctm품목삭제.Enabled = bt삭제.Enabled
      ctm품목조회.Enabled = bt품목조회.Enabled
      If MAINWORK = "midanix" Then
         ctm양식변경.Enabled = False
         ctm특수코드보기.Checked = True
         ctm특수코드보기.Enabled = False
         ctm바코드인쇄.Enabled = False
         ctm다중선택모드.Enabled = False
         ctm지점재고조회.Enabled = False
      End If
      If is포스 = False Then
         bt위로.Visible = False
         bt아래로.Visible = False
      End If

      Dim t_아이디 As String = "", t_이름 As String = ""
      ' A non-empty ID from this call hides the print-category selection menu.
      PART아이디별LOAD(t_아이디, t_이름)
      If t_아이디.Length > 0 Then
         ctm출력대분류선택.Visible = False '20230309
      End If


      ck전체검색.Checked = True
      cb검색.DataSource = {"대분류명", "약어명", "품목코드", "바코드번호", "매입처코드", "특수코드", "원산지코드"}
      ' F조회환경 runs later and can replace this index with the saved one.
      If cfgFWORK = 38 Then cb검색.SelectedIndex = 2

      asom = a : ason = b

      ' With no saved window settings, is대분류명변경 is used and written back so the next read finds a
      ' value.
      s창설정 = cfgRead("WS_ITEM.화면환경") : If s창설정.Trim = "" Then s창설정 = is대분류명변경 : cfg("WS_ITEM.화면환경", s창설정)
      ' Layout fields are taken by position: top at 9, left at 14, width at 5, height at 1.
      F폼조정_독립(Me, drVAL(SUBS(s창설정, 9, 5)), drVAL(SUBS(s창설정, 14, 5)), drVAL(SUBS(s창설정, 5, 4)), drVAL(SUBS(s창설정, 1, 4)))

      ' Both selection arrays start empty at length zero.
      ReDim selITEM(-1)
      ReDim selITEMea(-1)

      If is메인메뉴 = False Then
         Me.MinimizeBox = False
         ctm다중선택모드.Enabled = False
      End If

      ' Search options must be restored before F초기설정 runs. F컬럼폭복원 needs s컬럼폭설정, so s컬럼폭설정 is set just
      ' before it.
      F조회환경()
      F초기설정()

      s컬럼폭설정 = SUBS(s창설정, 19, 10000000) : F컬럼폭복원()

      bt반복.Enabled = False

      is설정로드완료 = True

      ' Example: with INITCODE 0 and a most recent item code of 120, the window opens on item 120
      ' and on the category that ItemRead returns for it.
      If INITCODE = 0 And xItem최근선택코드 > 0 Then INITCODE = xItem최근선택코드

      If INITCODE > 0 Then
         Now대분류코드 = ItemRead("WS_ITEM", INITCODE)
         Now품목코드 = INITCODE
      End If

      부품그리드자료불러오기()

      FpPart.Focus()

      Me.Cursor = Cursors.Arrow

   End Sub

   Private Sub F컬럼폭복원()

      Dim hH폰트 As String
      Dim hH, p, x1, x2 As Integer

      pn대분류.Width = drVAL(SUBS(s컬럼폭설정, 1, 3))
      For hH = 3 To lstItem.Columns.Count - 1
         ' Column hH reads its width at position (hH-2)*3+1: column 3 reads chars 4-6 right after
         ' the panel width. A stored 0 becomes 2 so the column stays there but is almost hidden.
         x1 = drVAL(SUBS(s컬럼폭설정, (hH + 1 - 3) * 3 + 1, 3)) : lstItem.Columns(hH).Width = IIf(x1 = 0, 2, x1)
      Next


      s그리드설정 = cfgRead("WS_ITEM.그리드환경") : If s그리드설정.Trim = "" Then s그리드설정 = is대분류편집중 : cfg("WS_ITEM.그리드환경", s그리드설정)

      ' Missing or zero row heights fall back to 20. Example: "000" gives 20, "025" gives 25.
      p = 1 : x1 = drVAL(SUBS(s그리드설정, p, 3)) : x1 = IntIF(x1 < 1, 20, x1) : i품목행높이 = x1
      p += 3 : hH폰트 = SUBS(s그리드설정, p, 36)
      lstItem.DefaultStyle.Font = F폰트변환(hH폰트)
      p += 36 : x2 = drVAL(SUBS(s그리드설정, p, 3)) : x2 = IntIF(x2 < 1, 20, x2) : i대분류행높이 = x2
      p += 3 : hH폰트 = SUBS(s그리드설정, p, 36)

      lstPart.Columns(1).Font = F폰트변환(hH폰트)


      ' In POS mode both grids always use a row height of 30 and ignore the saved heights.
      If is포스 Then '포스는 매우 중요 2020부터는 내역서식처럼 윈도우 기본 30으로 
         lstItem.Rows.Default.Height = 30 : lstPart.Rows.Default.Height = 30
      Else
         lstItem.Rows.Default.Height = x1
         lstPart.Rows.Default.Height = x2
      End If

   End Sub

   Public Sub F조회환경()
      s검색설정 = cfgRead("WS_ITEM.검색조건")
      ctm공란보기.Checked = BooIF(SUBS(s검색설정, 1, 1) = "1", True, False)
      ctm중간문자검색.Checked = BooIF(SUBS(s검색설정, 2, 1) = "1", True, False)
      ' The hidden-items option is restored only if the user's right left that menu enabled.
      ctm제외품목보기.Checked = BooIF(SUBS(s검색설정, 3, 1) = "1", True, False) AndAlso ctm제외품목보기.Enabled
      ctm특수코드보기.Checked = BooIF(SUBS(s검색설정, 4, 1) = "1", True, False) '특수코드보기
      If SUBS(s검색설정, 5, 1) = "1" Then
         ctm다중선택모드.Checked = True : is멀티체크 = True
      End If
      ck정렬연동.Checked = BooIF(SUBS(s검색설정, 6, 1) = "1", True, False) '정렬연동

      ' A fixed-link setting above zero turns sort linking off and locks it, whatever was saved.
      If cfg숫자("24.1023", "연동고정") > 0 Then
         ck정렬연동.Enabled = False : ck정렬연동.Checked = False
      End If

      Dim selIDX As Int32

      selIDX = drVAL(SUBS(cfgRead("WS_ITEM.필드검색"), 1, 2))
      ' The first two chars of the search setting give the search field. Values of 10 or more are
      ' divided by 10: "02" selects index 2, "10" gives 1.
      selIDX = IntIF(selIDX >= 10, selIDX / 10, selIDX)

      ' An index beyond the search field list is ignored, and the current selection is kept.
      If cb검색.Items.Count - 1 >= selIDX Then
         cb검색.SelectedIndex = selIDX
      End If


   End Sub


End Class
