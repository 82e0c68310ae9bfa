' Provides the dialog for one client, identified by p거래처코드, with four actions: topping up the
' electronic-charge count, signing up for a special-industry service, extending that service by a
' year, and extending the cloud service. On load, DeskDealer_Load reads the client's name and
' business number into fields. DisplayEX then queries three tables through UtilWebService.QryHome,
' fills the labels, stores the found row ids in svFCODE..svFCODE3 and enables only the buttons
' that apply. Each action handler asks for confirmation and, except the cloud extension, gets a
' release id from F출고기록업체H. It then edits or inserts one row through an OleDbDataAdapter and a
' command builder, writes two ledger rows with F건수추가 and a log row with F출력로그테이블추가, and calls
' DisplayEX again. The price tables List_전자충전금액 and List_신규품목 are read by row index and column
' position, so their column layout is shared by every handler.
Imports System.Data.OleDb

Public Class DeskDealer
  Inherits System.Windows.Forms.Form

#Region " 직원좌석상단 "
  ''' <summary>
  ''' Must be set by the caller before the form loads; DeskDealer_Load uses it for all three client
  ''' lookups, and the signup handler writes it into the new service row.
  ''' </summary>
  Public p거래처코드 As Int32             ' 매개변수로 받는 거래처코드값
  ''' <summary>
  ''' Shared adapter that each handler reassigns before it reads or writes a table; Update on it
  ''' only works because CB거래처기본 is rebuilt from the same adapter right after.
  ''' </summary>
  Dim d4거래처기본 As OleDbDataAdapter
  Dim CB거래처기본 As OleDbCommandBuilder

  ''' <summary>
  ''' Reused command: F출력로그테이블추가 uses it for the log insert and F출고기록업체H for the release-record
  ''' update, each replacing whatever it held before.
  ''' </summary>
  Dim cmd_비고 As OleDbCommand

  '선택된 거래처 정보
  Dim ssnSANG As String  '선택된거래처 상호
  ''' <summary>
  ''' Together with ssnSANG, filled once in DeskDealer_Load and then used as the lookup key in every
  ''' query and as text in ledger, log and message box titles.
  ''' </summary>
  Dim ssnSNUM As String  '선택된거래처 사업번호
  Dim ssnFCODE As String

  ''' <summary>
  ''' Row ids captured by DisplayEX: svFCODE for the remaining-count row, svFCODE2 for the
  ''' special-industry row and svFCODE3 for the cloud row; DisplayEX resets each to 0 first, so 0
  ''' means no row was found on the last refresh.
  ''' </summary>
  Dim svFCODE As Integer
  Dim svFCODE2 As Integer
  Dim svFCODE3 As Integer
  ''' <summary>
  ''' Id returned by F출고기록업체H for the current action; 0 means the release record could not be found
  ''' or created, and every handler that calls it stops at that point.
  ''' </summary>
  Dim svFCODE4 As Integer
  ''' <summary>
  ''' Results of DisplayEX's three queries, of which only row 0 is read; List_거래처계책 is also replaced
  ''' by cb특수업종_SelectedIndexChanged with a query narrowed to the chosen code.
  ''' </summary>
  Dim List_거래처잔여건 As System.Data.DataTable
  Dim List_거래처계책 As System.Data.DataTable
  Dim List_거래처클라우드 As System.Data.DataTable

  ''' <summary>
  ''' Stays False until DeskDealer_Load has finished its first DisplayEX, so the
  ''' SelectedIndexChanged raised when that call sets cb특수업종.SelectedIndex returns at once instead
  ''' of running a second query.
  ''' </summary>
  Dim bCBLCHECK As Boolean ' 콤보박스 갱신에 따른 메서드 실행 or 프로그래머실행 판별
  ''' <summary>
  ''' Set by F출고기록업체H: True only when its first lookup, by name and business number together,
  ''' returned rows.
  ''' </summary>
  Dim bSVLCHECK As Boolean ' 서비스 자료유무 검색관련 체크
  Dim sv특수업종정보 As String
  Dim sv출고목록_클라우드 As String
  ''' <summary>
  ''' Charge packages indexed by nBuCount: column 0 is the count per unit, column 1 the item code
  ''' and column 2 the price per unit; the count and price are each multiplied by up배수 where used.
  ''' </summary>
  Dim List_전자충전금액 As Object(,)
  ''' <summary>
  ''' -1 means no package button has been pressed yet; up배수_ValueChanged returns early in that case.
  ''' </summary>
  Dim nBuCount As Integer = -1
  Dim nBuGubn As Integer
  ''' <summary>
  ''' Service catalogue: column 0 is the code compared with the year/code value, column 1 the item
  ''' code, column 2 the price and column 3 the display name; row order equals the combo box order,
  ''' so SelectedIndex indexes it directly.
  ''' </summary>
  Dim List_신규품목 As Object(,)
  ''' <summary>
  ''' Loop counter kept as a field and reused by every method that scans List_신규품목.
  ''' </summary>
  Dim ix As Integer
  ''' <summary>
  ''' Service code of the current action, parsed from the combo text; it is 1-based, because
  ''' config.aFWORK is indexed with it minus 1.
  ''' </summary>
  Dim n특수업종코드 As Integer
#End Region

#Region " 폼 초기화 관련 Sub "

  ''' <summary>
  ''' Reloads the three client tables and rebuilds the display from them. Labels are blanked, the
  ''' three action buttons are disabled and svFCODE..svFCODE4 are zeroed first, so anything not
  ''' found again stays empty and unavailable. Called at load and after each completed action.
  ''' </summary>
  Private Sub DisplayEX()
    Dim x만기일 As String
    Dim x특수업종상세 As String
    Dim n특수업종사용년수 As Integer
    Dim n금액 As Integer
    Dim n추가업무 As Integer
    Dim strQuery As String
    ' ssnSANG and ssnSNUM are passed through util.STRT before being concatenated into the query;
    ' the same pattern is used for all three lookups.
    strQuery = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634680) & util.STRT(ssnSANG, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634802), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634808) & util.STRT(ssnSNUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634868), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634874)
    ' Rows.Count is read on the result without a Nothing check, so QryHome is expected to return a
    ' table even when nothing matches.
    List_거래처잔여건 = UtilWebService.QryHome(strQuery, True)
    strQuery = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634954) & util.STRT(ssnSANG, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635076), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635082) & util.STRT(ssnSNUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635142), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635148)
    List_거래처계책 = UtilWebService.QryHome(strQuery, True)
    strQuery = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635272) & util.STRT(ssnSANG, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635390), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635396) & util.STRT(ssnSNUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635456), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635462)
    List_거래처클라우드 = UtilWebService.QryHome(strQuery, True)

    lb만기일특수업종.Text = "" '특수업종만기일
    lb현재잔여건수.Text = "" '현재잔여건수
    lb충전후잔여건수.Text = "" '전자충전 입력 후 잔여건수
    lb전자충전금액.Text = "" '전자충전 비용
    lb특수업종금액.Text = "" '특수업종 비용
    '
    bt1년연장특수업종.Enabled = False '1년연장버튼 불가
    bt전자충전.Enabled = False '전자충전 버튼 불가
    bt특수업종신규가입.Enabled = False '신규가입버튼 불가
    '
    svFCODE = 0 '전자충전거래처코드
    svFCODE2 = 0 '특수업종거래처코드
    svFCODE3 = 0 '클라우드거래처코드
    svFCODE4 = 0
    sv특수업종정보 = ""

    '전자충전-잔여건수 계산후 화면출력
    If List_거래처잔여건.Rows.Count > 0 Then
      bt전자충전.Enabled = True
      With List_거래처잔여건.Rows(0)
        svFCODE = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635508)))
        ' tb기존 holds the stored total in display form; tb충전_TextChanged later adds the charge
        ' count to it to produce tb합계.
        tb기존.Text = util.TRA(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635526))), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635546), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635562), -1, -1).Trim
        tb합계.Text = tb기존.Text

        ' Remaining count is the difference of two columns of the row, each read through
        ' util.NullToNum, e.g. 500 and 120 give 380.
        n추가업무 = CInt(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635568))) - util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635588))))
        lb현재잔여건수.Text = util.TRA(n추가업무, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635610), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635626), -1, -1).Trim '전자충전 잔여건수
        '입력후 건수
        lb충전후잔여건수.Text = lb현재잔여건수.Text
      End With
    End If

    '특수업종-만기확인
    If List_거래처계책.Rows.Count > 0 Then
      With List_거래처계책.Rows(0)
        svFCODE2 = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635632)))
        n특수업종사용년수 = CInt(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635650))))
        x특수업종상세 = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635664)))
        x만기일 = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635678)))
        lb만기일특수업종.Text = x만기일
        n금액 = CInt(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635694))))
        sv특수업종정보 = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635704)))

        ' Amounts of 1000 or less mean the catalogue price applies. The List_신규품목 row whose column
        ' 0 equals the stored year value supplies the price, and extension is enabled only if such
        ' a row exists. Larger amounts are shown as they are with the yearly-increase suffix, and
        ' extension is always enabled, e.g. 800 uses the catalogue but 55000 is shown itself.
        If n금액 <= 1000 Then
          For ix = 0 To List_신규품목.GetUpperBound(0)
            If n특수업종사용년수 = List_신규품목(ix, 0) Then '특수업종 금액보여주기
              lb특수업종금액.Text = util.TRA(List_신규품목(ix, 2), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635716), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635734), -1, -1).Trim
              bt1년연장특수업종.Enabled = True '특수업종 연장가능
              Exit For
            End If
          Next
        Else
          lb특수업종금액.Text = util.TRA(n금액, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635740), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635758), -1, -1).Trim & "년마다 인상"
          bt1년연장특수업종.Enabled = True '특수업종 연장가능
        End If
      End With
    ElseIf List_거래처잔여건.Rows.Count = 0 Then
      n특수업종사용년수 = 4
      bt특수업종신규가입.Enabled = True
      lb특수업종금액.Text = util.TRA(0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635772), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635790), -1, -1).Trim
    Else
      ' With no special-industry row but a remaining-count row present, the default code is 5 and
      ' its catalogue price is shown.
      n특수업종사용년수 = 5
      bt특수업종신규가입.Enabled = True
      For ix = 0 To List_신규품목.GetUpperBound(0)
        If n특수업종사용년수 = List_신규품목(ix, 0) Then
          lb특수업종금액.Text = util.TRA(List_신규품목(ix, 2), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635796), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635814), -1, -1).Trim
          Exit For
        End If
      Next
    End If

    '콤보박스 선택하기
    For ix = 0 To List_신규품목.GetUpperBound(0)
      If n특수업종사용년수 = List_신규품목(ix, 0) Then
        cb특수업종.SelectedIndex = ix
      End If
    Next

    '클라우드-거래처클라우드에서 읽어온다.
    If List_거래처클라우드.Rows.Count > 0 Then
      With List_거래처클라우드.Rows(0)
        sv출고목록_클라우드 = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635820)))
        ' The cloud block runs only when util.drAT returns above 0 for the given text in the row's
        ' release list. Otherwise the cloud labels keep their earlier text, and the extend button
        ' is left as it was, since it is not reset above.
        If util.drAT(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635832), sv출고목록_클라우드, False) > 0 Then
          svFCODE3 = CInt(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635840)))
          x만기일 = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635858))) '클라우드만기일
          lb만기일클라우드.Text = x만기일
          '부가가치세 제외-이익=원가의 70%로 계산
          n금액 = CInt(util.NullToNum(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635870))) / 1.1 * 0.7)
          lb클라우드금액.Text = util.TRA(n금액, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635884), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635906), -1, -1).Trim
          lb클라우드DB정보.Text = util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635912))) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635932) & util.NullToStr(.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635938)))
          bt1년연장클라우드.Enabled = True
        End If
      End With
    End If
  End Sub
#End Region

#Region " 각종 event 정의 "

  ''' <summary>
  ''' Reads name, business number and phone for p거래처코드 through DBUtil.GuraeRead, taking each value
  ''' from the returned object by name with CallByName, then builds the display. bCBLCHECK is set
  ''' only after DisplayEX, so the change handler ignores the combo selection made during the first
  ''' display.
  ''' </summary>
  Private Sub DeskDealer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    '선택된 거래처코드와 거래처의 정보를 전역변수에 담아둔다.
    ssnSANG = CStr(CallByName(DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635954), p거래처코드, False, False), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635966), CallType.Get)) '거래처  상호
    ssnSNUM = CStr(CallByName(DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635978), p거래처코드, False, False), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(635990), CallType.Get)) '거래처  사업번호
    lb상호.Text = ssnSANG
    lb사업번호.Text = ssnSNUM
    lb전화.Text = CStr(CallByName(DBUtil.GuraeRead(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636002), p거래처코드, False, False), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636012), CallType.Get))

    DisplayEX()
    bCBLCHECK = True
  End Sub

  Private Sub cb특수업종_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb특수업종.DropDown
    ' For one value of config.xJIGWON, the before and total boxes are hidden when the list opens.
    If config.xJIGWON = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636024) Then
      Me.lb기존.Visible = False
      Me.lb합계.Visible = False
      Me.tb기존.Visible = False
      Me.tb합계.Visible = False
    End If
    ' The list is rebuilt on each open, so item i always matches List_신규품목 row i. Each entry
    ' starts with the code padded by util.drSTR to 3 characters, which cb특수업종_SelectedIndexChanged
    ' reads back with drLEFT(…, 3).
    cb특수업종.Items.Clear()
    For ix = 0 To List_신규품목.GetUpperBound(0)
      cb특수업종.Items.Add(util.drSTR(List_신규품목(ix, 0), 3) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636030) & util.prtASPACE(CStr(List_신규품목(ix, 3)), 16, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636036)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636042) & util.TRA(List_신규품목(ix, 2), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636048), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636066), -1, -1))
    Next
  End Sub

  ''' <summary>
  ''' Recomputes charge count, new total, price and remaining count from the chosen package row and
  ''' up배수. It needs nBuCount set by a package button first. bt150_Click also calls it directly.
  ''' </summary>
  Private Sub tb충전_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb충전.TextChanged
    '충전할 잔여건수 입력후 변경시 계산 
    tb충전.Text = List_전자충전금액(nBuCount, 0) * up배수.Value
    ' Total is existing plus charge, both parsed with util.drVAL, e.g. existing 1000 and a charge
    ' of 300 × 2 = 600 give 1600.
    tb합계.Text = util.TRA(util.drVAL(tb기존.Text, True) + util.drVAL(tb충전.Text, True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636072), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636088), -1, -1).Trim
    ' Price uses column 2 of the same package row, e.g. a unit price of 10000 with up배수 at 3 gives
    ' 30000, formatted by util.TRA.
    lb전자충전금액.Text = util.TRA(List_전자충전금액(nBuCount, 2) * up배수.Value, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636094), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636112), -1, -1).Trim
    ' Remaining after the charge is the current remaining count plus the charge count, e.g. 380 +
    ' 600 = 980.
    lb충전후잔여건수.Text = util.TRA(util.drVAL(lb현재잔여건수.Text, True) + util.drVAL(tb충전.Text, True), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636118), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636134), -1, -1).Trim
  End Sub

  ''' <summary>
  ''' One handler serves all six package buttons. A property of the sender, read by name through
  ''' CallByName, is parsed as a number and mapped to a row of List_전자충전금액, e.g. 385 → row 4. Any
  ''' other value leaves nBuCount as it was.
  ''' </summary>
  Private Sub bt150_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt150.Click, bt300.Click, bt650.Click, bt215.Click, bt385.Click, bt830.Click
    Select Case util.drVAL(CStr(CallByName(sender, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636140), CallType.Get)), True)
      Case 150
        nBuCount = 0
      Case 300
        nBuCount = 1
      Case 650
        nBuCount = 2
      Case 215
        nBuCount = 3
      Case 385
        nBuCount = 4
      Case 830
        nBuCount = 5
    End Select
    ' Calls the recompute directly, so the labels update even when tb충전's text ends up unchanged
    ' and TextChanged would not fire.
    tb충전_TextChanged(sender, e)
  End Sub

  ''' <summary>
  ''' The release id is obtained before the stored count is touched, so a failure there returns with
  ''' nothing written for this client.
  ''' </summary>
  Private Sub bt전자충전_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt전자충전.Click
    '충전할 잔여건수 입력 여부 체크
    If util.drVAL(tb충전.Text, True) = 0 Then
      MsgBox("충전건수를 입력하세요!")
      tb충전.Focus()
      Return
    End If
    If MsgBox(tb충전.Text & "  전자충전 하시겠습니까?", MsgBoxStyle.YesNo, ssnSANG) <> MsgBoxResult.Yes Then Return

    n특수업종코드 = CInt(util.drVAL(cb특수업종.Text, True))
    Dim x출고내용 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636204)
    ' Passing False means the release record is only looked up or created; no text is appended to
    ' an existing one.
    svFCODE4 = F출고기록업체H(False, x출고내용)
    If svFCODE4 = 0 Then
      MsgBox("출고하는 동안 에러가 발생되었습니다.  다시 시도해 주세요!", MsgBoxStyle.Information, "오류!")
      Return
    End If

    Dim x기록내용 As String
    Dim dt잔여건 As DataTable
    Dim n건수 As Decimal
    Dim cn클라우드 As OleDbConnection
    Dim n품목코드 As Integer
    Dim n금액 As Decimal
    ' Selects the remaining-count row by the id that DisplayEX saved in svFCODE.
    Dim strQuery As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636266) & CStr(svFCODE)
    cn클라우드 = New System.Data.OleDb.OleDbConnection(config.HostConnStr)
    d4거래처기본 = New System.Data.OleDb.OleDbDataAdapter(strQuery, cn클라우드)
    ' The command builder generates the update command that the Update below needs to write the
    ' edited row back.
    CB거래처기본 = New System.Data.OleDb.OleDbCommandBuilder(d4거래처기본)
    dt잔여건 = New System.Data.DataTable
    d4거래처기본.Fill(dt잔여건)
    ' If the row no longer exists, the handler stops before any ledger or log entry is written.
    If dt잔여건.Rows.Count = 0 Then
      MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636342), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636366))
      Return
    End If

    '건수 update
    Dim x출력 As String
    With dt잔여건.Rows(0)
      ' Stores the value of tb합계, which already includes the charge count.
      .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636390)) = util.drVAL(tb합계.Text, True)
    End With
    d4거래처기본.Update(dt잔여건)

    ' Item code comes from column 1 of the chosen package row.
    n품목코드 = CInt(List_전자충전금액(nBuCount, 1))
    n건수 = 1
    n금액 = util.drVAL(lb전자충전금액.Text, True)
    ' First ledger row: nFRegi 3 with nFID 26039, one unit at the charge price, under the client's
    ' name.
    F건수추가(3, 26039, n품목코드, n건수, n금액, ssnSANG)
    x기록내용 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636410) & tb기존.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636426) & tb충전.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636438) & tb합계.Text
    ' Second ledger row: nFRegi 32 against the release id, item 205, value 0, carrying the before,
    ' charge and total text plus the client's name.
    F건수추가(32, svFCODE4, 205, 1, 0, x기록내용 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636450) & ssnSANG)

    x출력 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636462) & ssnSANG & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636498) & ssnSNUM & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636522) & tb충전.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636544) & lb전자충전금액.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636564) & tb비고.Text
    F출력로그테이블추가(x출력)

    ' The display is refreshed only when the box returns OK.
    If MsgBox(tb충전.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636582), MsgBoxStyle.Information, ssnSANG) <> MsgBoxResult.Ok Then Return
    DisplayEX()
  End Sub

  Private Sub bt닫기_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    DialogResult = DialogResult.Cancel
    Me.Close()
  End Sub
  '
  Private Sub up배수_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles up배수.ValueChanged
    '충전수량의 변경에 따라서 변하는 전자충전수량과 금액  
    If nBuCount = -1 Then Return
    ' Only the charge count is set here; the other labels follow when this raises tb충전's
    ' TextChanged.
    tb충전.Text = List_전자충전금액(nBuCount, 0) * up배수.Value
  End Sub
  '
  Private Sub cb특수업종_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb특수업종.SelectedIndexChanged
    '특수업종 항목에 따라서 변하는 금액 출력
    If bCBLCHECK = False Then Return

    ' The code is taken from the first three characters of the combo text, matching the padded
    ' prefix built in cb특수업종_DropDown.
    n특수업종코드 = CInt(util.drVAL(util.drLEFT(cb특수업종.Text, 3), True))

    ' Code 4 is refused for a client that has a remaining-count row: both service buttons are
    ' disabled and a message is shown instead of querying.
    If List_거래처잔여건.Rows.Count > 0 And n특수업종코드 = 4 Then
      bt1년연장특수업종.Enabled = False
      bt특수업종신규가입.Enabled = False
      MsgBox("해당 거래처는 하나로 통신 거래처로 등록" & vbCr & "되어 있으므로 신규 가입 및 1년 연장이" & vbCr & "불가능 합니다 !!!")
    Else
      Dim nNewCost As Integer
      Dim strQuery As String
      ' Same lookup as in DisplayEX but narrowed to the selected code; it replaces List_거래처계책,
      ' which changes what later actions see.
      strQuery = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636668) & util.STRT(ssnSANG, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636790), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636796) & util.STRT(ssnSNUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636856), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636862) & n특수업종코드 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636890)
      List_거래처계책 = UtilWebService.QryHome(strQuery, True)
      lb만기일특수업종.Text = ""
      bt1년연장특수업종.Enabled = False
      bt특수업종신규가입.Enabled = False
      If List_거래처계책.Rows.Count > 0 Then
        ' svFCODE2 now refers to the row for the selected code, which bt1년연장특수업종_Click extends.
        svFCODE2 = CInt(List_거래처계책.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636936)))
        '버튼 활성
        bt1년연장특수업종.Enabled = True
        lb만기일특수업종.Text = util.NullToStr(List_거래처계책.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636954)))
        '특수업종 금액처리하기
        nNewCost = CInt(util.NullToNum(List_거래처계책.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636970))))
        ' Same price rule as in DisplayEX, but keyed by the selected code instead of the stored
        ' year value.
        If nNewCost <= 1000 Then
          For ix = 0 To List_신규품목.GetUpperBound(0)
            If n특수업종코드 = List_신규품목(ix, 0) Then '특수업종 금액보여주기
              lb특수업종금액.Text = util.TRA(List_신규품목(ix, 2), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636980), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(636998), -1, -1).Trim
              Exit For
            End If
          Next
        Else
          lb특수업종금액.Text = util.TRA(nNewCost, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637004), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637022), -1, -1).Trim & "년마다 인상"
          bt1년연장특수업종.Enabled = True
        End If
      Else
        ' No row exists for this code, so only signup is offered, at the catalogue price.
        bt특수업종신규가입.Enabled = True
        For ix = 0 To List_신규품목.GetUpperBound(0)
          If n특수업종코드 = List_신규품목(ix, 0) Then '특수업종 금액보여주기
            lb특수업종금액.Text = util.TRA(List_신규품목(ix, 2), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637036), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637054), -1, -1).Trim
            Exit For
          End If
        Next
      End If
    End If
  End Sub

  ''' <summary>
  ''' Signs the client up for the selected code. It gets a release id with nFRegi True, inserts a
  ''' new service row whose expiry is one year ahead with the day rounded up to a 5-day mark, then
  ''' writes ledger and log rows.
  ''' </summary>
  Private Sub bt특수업종신규가입_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt특수업종신규가입.Click
    If MsgBox(cb특수업종.Text & "   신규서비스 가입 하시겠습니까?", MsgBoxStyle.YesNo, ssnSANG) <> MsgBoxResult.Yes Then Return

    n특수업종코드 = CInt(util.drVAL(cb특수업종.Text, True))
    ' True makes F출고기록업체H append this text to an existing release record; the name comes from
    ' column 3 of the selected catalogue row, so a selection is required.
    svFCODE4 = F출고기록업체H(True, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637090) & List_신규품목(cb특수업종.SelectedIndex, 3).ToString.Trim & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637096))

    If svFCODE4 = 0 Then
      MsgBox("출고하는 동안 에러가 발생되었습니다.  다시 시도해 주세요!", MsgBoxStyle.Information, "오류!")
      Return
    End If

    Dim dt만기일 As String
    Dim x기록내용 As String
    Dim dt거래처계책테이블 As DataTable
    Dim n건수 As Decimal
    Dim cn클라우드 As New System.Data.OleDb.OleDbConnection(config.HostConnStr)
    ' Filled so that NewRow gets the table's columns; because filled rows are unchanged, the
    ' Update below sends only the added row, as an insert.
    d4거래처기본 = New System.Data.OleDb.OleDbDataAdapter(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637152), cn클라우드)
    CB거래처기본 = New System.Data.OleDb.OleDbCommandBuilder(d4거래처기본)
    dt거래처계책테이블 = New System.Data.DataTable
    d4거래처기본.Fill(dt거래처계책테이블)

    Dim n품목코드 As Integer
    Dim dr거래처계책테이블 As DataRow
    Dim DRM As Integer
    Dim DRY As Integer
    Dim n금액 As Decimal
    Dim x출력 As String

    ' Day and month are taken from the server clock one year ahead.
    DRY = config.x서버시계.AddYears(1).Day
    DRM = config.x서버시계.AddYears(1).Month
    dt만기일 = util.DTOC4(config.x서버시계.AddYears(1), False)

    ' Rounds the day up to the next multiple of 5, capped at 30, or at 28 in February: e.g. day 17
    ' → 20, day 27 of March → 30, day 27 of February → 28.
    If DRY >= 1 And DRY <= 5 Then
      DRY = 5
    ElseIf DRY >= 6 And DRY <= 10 Then
      DRY = 10
    ElseIf DRY >= 11 And DRY <= 15 Then
      DRY = 15
    ElseIf DRY >= 16 And DRY <= 20 Then
      DRY = 20
    ElseIf DRY >= 21 And DRY <= 25 Then
      DRY = 25
    ElseIf DRY >= 26 And DRY <= 31 Then
      DRY = 30
      If DRM = 2 Then DRY = 28
    End If

    ' Keeps the first 8 characters of the formatted date and appends the rounded day as two
    ' digits, so this relies on util.DTOC4 placing the day last.
    dt만기일 = util.drLEFT(dt만기일, 8) & util.STRZERO(DRY, 2)

    ' Every column of the new row is set explicitly, with 0 or empty text for those not used here.
    dr거래처계책테이블 = dt거래처계책테이블.NewRow()
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637210)) = config.xJIGWON명 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637220) & Format(config.x가상시계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637226))
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637268)) = ssnSANG
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637286)) = ssnSNUM
    ' Links the new row to the release id from F출고기록업체H; the next two columns hold today's date
    ' and the computed expiry.
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637298)) = svFCODE4
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637310)) = util.DTOC4(config.x서버시계, False)
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637324)) = dt만기일
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637340)) = n특수업종코드
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637354)) = p거래처코드
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637366)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637378)
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637386)) = 0
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637396)) = 0
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637406)) = 0
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637418)) = ""
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637430)) = ""
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637444)) = ""
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637464)) = ""
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637478)) = 0
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637500)) = 0
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637526)) = ""
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637552)) = 0
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637572)) = 0
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637594)) = ""
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637616)) = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637636)
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637656)) = ""
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637668)) = ""
    dr거래처계책테이블.Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637688)) = ""
    dt거래처계책테이블.Rows.Add(dr거래처계책테이블)
    d4거래처기본.Update(dt거래처계책테이블)

    ' Item code comes from column 1 of the selected catalogue row; the amount is read back from
    ' the price label, so that label must hold the price for the current selection.
    n품목코드 = CInt(List_신규품목(cb특수업종.SelectedIndex, 1))
    n건수 = 1
    n금액 = util.drVAL(lb특수업종금액.Text, True)
    F건수추가(3, 26039, n품목코드, n건수, n금액, ssnSANG)
    ' config.aFWORK is indexed with the code minus 1, so code 1 maps to element 0.
    x기록내용 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637708) & config.aFWORK(n특수업종코드 - 1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637724) & dt만기일
    F건수추가(32, svFCODE4, 205, 1, 0, x기록내용 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637742) & ssnSANG)

    x출력 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637754) & ssnSANG & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637802) & ssnSNUM & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637826) & config.aFWORK(n특수업종코드 - 1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637848) & dt만기일 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637868) & lb특수업종금액.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637884) & tb비고.Text
    F출력로그테이블추가(x출력)

    ' The display is refreshed only when the box returns OK.
    If MsgBox(cb특수업종.Text & "  신규가입 완료했습니다..", MsgBoxStyle.Information, ssnSANG) <> MsgBoxResult.Ok Then Return
    DisplayEX()
  End Sub

  ''' <summary>
  ''' Inserts one ledger row whose command text includes util.cYY of the server clock's year. The
  ''' values are a new row number, nFTip, nFID, nFRegi, the name, the unit value and count, their
  ''' product and 10% of that product rounded by util.ROUND to 0 places. For example, 1 × 33000
  ''' gives 33000 and 3300.
  ''' </summary>
  Private Function F건수추가(ByVal nFRegi As Integer, ByVal nFID As Integer, ByVal nFTip As Integer, ByVal nFCT As Decimal, ByVal nFVal As Decimal, ByVal x상호 As String) As Object
    Dim nREV2 As Integer
    Dim nREV1 As Integer
    Dim cmd클라우드 As OleDbCommand
    Dim n신규번호 As Integer
    Dim nREV1FX As Integer
    Dim cn클라우드 As New System.Data.OleDb.OleDbConnection(config.VipConnStr)
    cn클라우드.Open()
    ' The three config values are saved before ILUTIL.F신규번호 and put back right after it, so any
    ' change the call makes to them does not outlast this insert.
    nREV1 = config.cfgFCODE_JUNN
    nREV2 = config.cfgFCODE_JUN2
    nREV1FX = config.svJUNNO

    '신규번호 + 1
    n신규번호 = ILUTIL.F신규번호(cn클라우드, util.DTOC(config.x서버시계, False, 0))
    config.cfgFCODE_JUNN = nREV1
    config.cfgFCODE_JUN2 = nREV2
    config.svJUNNO = nREV1FX

    cmd클라우드 = cn클라우드.CreateCommand()
    ' OleDb binds parameters by position, so the order in which they are added must match the
    ' placeholders in the command text.
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638512), OleDbType.Integer)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638524), OleDbType.Integer)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638542), OleDbType.VarChar, 8)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638558), OleDbType.Integer)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638580), OleDbType.Integer)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638594), OleDbType.Integer)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638608), OleDbType.VarChar, 255)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638622), OleDbType.Decimal)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638638), OleDbType.Decimal)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638648), OleDbType.Decimal)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638660), OleDbType.Decimal)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638672), OleDbType.Integer)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638682), OleDbType.Integer)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638700), OleDbType.Decimal)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638712), OleDbType.VarChar, 255)
    cmd클라우드.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638728), OleDbType.Integer)

    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638744)).Value = n신규번호
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638756)).Value = 0
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638774)).Value = util.DTOC(config.x서버시계, False, 0)
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638790)).Value = nFTip
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638812)).Value = nFID
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638826)).Value = nFRegi
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638840)).Value = x상호
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638854)).Value = nFVal
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638870)).Value = nFCT
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638880)).Value = nFCT * nFVal
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638892)).Value = util.ROUND(nFCT * nFVal * 0.1, 0)
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638904)).Value = 59
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638914)).Value = 0
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638932)).Value = 0
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638944)).Value = util.TimeStamp()
    cmd클라우드.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638960)).Value = 0

    cmd클라우드.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638976) & util.cYY(config.x서버시계.Year) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639008) & util.REPL(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639202), 15) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639210)
    ' An error during the insert is caught and dropped; the function returns Nothing on every
    ' path, and the callers shown here ignore the result.
    Try
      cmd클라우드.ExecuteNonQuery()
    Catch ex As Exception
    End Try
  End Function

  ''' <summary>
  ''' Writes one log row holding the message and identifying values from config. It then sets
  ''' config.cfgQNA to 1 and saves it through util.cfg, and finally may mail the message, depending
  ''' on the first three characters of config.xJIGWON명.
  ''' </summary>
  Private Function F출력로그테이블추가(ByVal sv출력 As String) As Object
    Dim cn클라우드 As New System.Data.OleDb.OleDbConnection(config.HostConnStr)
    cn클라우드.Open()
    cmd_비고 = cn클라우드.CreateCommand()

    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639218), OleDbType.VarChar, 50)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639236), OleDbType.VarChar, 50)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639256), OleDbType.VarChar, 3000)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639276), OleDbType.VarChar, 3000)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639298), OleDbType.VarChar, 50)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639318), OleDbType.VarChar, 50)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639332), OleDbType.VarChar, 50)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639344), OleDbType.VarChar, 50)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639356), OleDbType.VarChar, 50)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639370), OleDbType.VarChar, 50)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639382), OleDbType.VarChar, 50)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639400), OleDbType.VarChar, 50)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639420), OleDbType.Integer, 50)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639436), OleDbType.VarChar, 50)
    cmd_비고.Parameters.Add(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639448), OleDbType.Binary)

    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639462)).Value = config.sv데모실상호.Trim
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639480)).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639500)
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639512)).Value = sv출력
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639532)).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639554)
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639602)).Value = config.sv데모실상호.Trim
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639622)).Value = config.svCOMPNO
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639636)).Value = config.sv데모실전화.Trim
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639648)).Value = config.xCPU
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639660)).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639674)
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639682)).Value = ""
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639694)).Value = ""
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639712)).Value = ""
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639732)).Value = 0
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639748)).Value = ""
    cmd_비고.Parameters(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639760)).Value = Nothing

    ' config.StrGetDate is spliced into the command text twice.
    cmd_비고.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(639774) & config.StrGetDate & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640048) & config.StrGetDate & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640054)
    ' On failure the function returns False and skips the flag and mail steps; the Finally closes
    ' the connection on both paths.
    Try
      cmd_비고.ExecuteNonQuery()
    Catch ex As Exception
      F출력로그테이블추가 = False
      Exit Function
    Finally
      cn클라우드.Close()
    End Try

    config.cfgQNA = 1
    util.cfg(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640126), CStr(1))
    ' Of the three prefixes listed, the first does nothing and the other two send the message with
    ' their own fixed arguments; any other prefix sends no mail.
    Select Case util.drLEFT(config.xJIGWON명, 3)
      Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640136)
      Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640146)
        util.F메일송신(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640156), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640200), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640240), util.STRT(sv출력, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640284), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640292)), "", False)
      Case ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640306)
        util.F메일송신(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640316), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640360), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640392), util.STRT(sv출력, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640436), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640444)), "", False)
    End Select
  End Function

#End Region

  ''' <summary>
  ''' Extends the selected service by one year on the row saved in svFCODE2, after getting a release
  ''' id. The base date is the current expiry, or today if that expiry is more than 30 days past.
  ''' </summary>
  Private Sub bt1년연장특수업종_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt1년연장특수업종.Click
    If MsgBox(cb특수업종.Text & "   서비스 가입 연장 하시겠습니까?", MsgBoxStyle.YesNo, ssnSANG) <> MsgBoxResult.Yes Then Return
    n특수업종코드 = CInt(util.drVAL(cb특수업종.Text, True))
    Dim x출고내용 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637986) & List_신규품목(cb특수업종.SelectedIndex, 3).ToString.Trim & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(637992)
    svFCODE4 = F출고기록업체H(False, x출고내용)

    If svFCODE4 = 0 Then
      MsgBox("출고하는 동안 에러가 발생되었습니다.  다시 시도해 주세요!", MsgBoxStyle.Information, "오류!")
      Return
    End If

    '특수업종 기존자료읽기
    Dim dt거래처계책만기일 As String
    Dim dt거래처계책기존만기일 As String
    Dim x기록내용 As String
    Dim dt거래처계책테이블 As DataTable
    Dim n건수 As Decimal
    Dim cn클라우드 As OleDbConnection
    Dim n품목코드 As Integer
    Dim n금액 As Decimal
    ' Selects the service row by the id that DisplayEX or the combo handler saved in svFCODE2.
    Dim str거래처계책 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638048) & CStr(svFCODE2)
    cn클라우드 = New System.Data.OleDb.OleDbConnection(config.HostConnStr)
    d4거래처기본 = New System.Data.OleDb.OleDbDataAdapter(str거래처계책, cn클라우드)
    CB거래처기본 = New System.Data.OleDb.OleDbCommandBuilder(d4거래처기본)
    dt거래처계책테이블 = New System.Data.DataTable
    d4거래처기본.Fill(dt거래처계책테이블)

    If dt거래처계책테이블.Rows.Count = 0 Then
      MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638124), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638148))
      Return
    End If

    '만료일만료전 만료일부터 1년연장 / 만료일만료후 현재일부터 1년연장
    dt거래처계책기존만기일 = lb만기일특수업종.Text
    Dim x출력 As String
    ' Dates are compared as util.DTOC4 strings, so this works only while both sides share that
    ' layout. For example, an expiry 40 days ago is replaced by today, while one 10 days ago is
    ' kept and the year is added to it.
    If dt거래처계책기존만기일 < util.DTOC4(Today.AddDays(-30), False) Then dt거래처계책기존만기일 = util.DTOC4(Today, False)

    ' New expiry is the base date parsed by util.CTOD, plus one year, formatted back with
    ' util.DTOC4.
    dt거래처계책만기일 = util.DTOC4(util.CTOD(dt거래처계책기존만기일).AddYears(1), False)

    With dt거래처계책테이블.Rows(0)
      .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638172)) = dt거래처계책만기일
      .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638188)) = config.xJIGWON명 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638198) & Format(config.x가상시계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638204))
    End With
    d4거래처기본.Update(dt거래처계책테이블)

    n품목코드 = CInt(List_신규품목(cb특수업종.SelectedIndex, 1))
    n건수 = 1
    n금액 = util.drVAL(lb특수업종금액.Text, True)
    F건수추가(3, 26039, n품목코드, n건수, n금액, ssnSANG)
    ' The second ledger row's text carries the service name, the old base date and the new expiry.
    x기록내용 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638246) & config.aFWORK(n특수업종코드 - 1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638262) & dt거래처계책기존만기일 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638280) & dt거래처계책만기일
    F건수추가(32, svFCODE4, 205, 1, 0, x기록내용 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638298) & ssnSANG)

    x출력 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638310) & ssnSANG & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638358) & ssnSNUM & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638382) & config.aFWORK(n특수업종코드 - 1) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638404) & dt거래처계책만기일 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638424) & lb특수업종금액.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(638440) & tb비고.Text
    F출력로그테이블추가(x출력)
    MsgBox(cb특수업종.Text & "   연장 완료했습니다..", MsgBoxStyle.Information, ssnSANG)
    DisplayEX()
  End Sub

  ''' <summary>
  ''' Finds the client's release record on the VipConnStr database, first by name and business
  ''' number, then by business number alone, and creates one through F출고기록업체 when neither finds a
  ''' row. It returns the id from row 0, the id of the new record, or 0 when the fallback query or
  ''' the creation fails.
  ''' </summary>
  Private Function F출고기록업체H(ByVal nFRegi As Boolean, ByVal nFID As String) As Integer
    Dim n결과 As Integer
    Dim dt1 As DataTable
    Dim str클라우드 As String
    Dim cn클라우드 As New System.Data.OleDb.OleDbConnection(config.VipConnStr)
    bSVLCHECK = False

    str클라우드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640458) & util.STRT(ssnSANG, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640558), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640564) & util.STRT(ssnSNUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640624), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640630)
    cn클라우드.Open()
    d4거래처기본 = New System.Data.OleDb.OleDbDataAdapter(str클라우드, cn클라우드)
    dt1 = New System.Data.DataTable
    d4거래처기본.Fill(dt1)

    If dt1.Rows.Count = 0 Then
      str클라우드 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640674) & util.STRT(ssnSNUM, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640774), "") & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640780)
      d4거래처기본 = New System.Data.OleDb.OleDbDataAdapter(str클라우드, cn클라우드)
      dt1 = New System.Data.DataTable
      ' Only the fallback fill is guarded: if it throws, the connection is closed and 0 is
      ' returned.
      Try
        d4거래처기본.Fill(dt1)
      Catch ex As Exception
        cn클라우드.Close()
        Return 0
      End Try
    Else
      bSVLCHECK = True
    End If

    ' Creation reuses the open connection, which is closed after the new id comes back.
    If dt1.Rows.Count = 0 Then
      n결과 = F출고기록업체(cn클라우드, nFRegi, nFID)
      cn클라우드.Close()
      Return n결과
    End If

    ' With nFRegi True, the nFID text and two columns of the found row are built into an update
    ' command before the id is returned.
    If nFRegi Then
      cmd_비고 = cn클라우드.CreateCommand()
      cmd_비고.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640824) & nFID & dt1.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640892)) & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640906) & dt1.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640936))
      cmd_비고.ExecuteNonQuery()
      cn클라우드.Close()
    End If
    Return CInt(dt1.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640948)))
  End Function

  ''' <summary>
  ''' Inserts a new release record built from the client's name, the nFID text, a registration kind
  ''' chosen by nFRegi, the displayed name and the business number, then runs a second command that
  ''' reads back the new id. The n항목 variables are never assigned, so they go in as 0, and the x예비
  ''' values go in as empty text. Any exception returns 0.
  ''' </summary>
  Private Function F출고기록업체(ByVal cn클라우드 As OleDbConnection, ByVal nFRegi As Boolean, ByVal nFID As String) As Integer
    Dim n항목1, n항목2, n항목3, n항목4, n항목5, n항목6, n항목7 As Integer
    Dim cmd클라우드 As OleDbCommand
    Dim x등록구분 As String
    Dim n신규번호 As Integer
    Dim x상호 As String = ssnSANG
    Dim x내용 As String
    Dim x사업번호 As String = ssnSNUM
    Dim x예비1, x예비4 As String
    Dim x표시상호 As String = lb상호.Text
    x내용 = nFID
    x예비1 = ""
    Dim x예비2 As String = ""
    Dim x예비3 As String = ""
    x예비4 = ""
    ' util.IntIF picks one of two parsed values according to nFRegi, and the result is stored as
    ' text.
    x등록구분 = CStr(util.IntIF(nFRegi, CInt(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640960)), CInt(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640966))))
    Try
      cmd클라우드 = cn클라우드.CreateCommand()
      cmd클라우드.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(640972) & x상호 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641200) & x내용 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641210) & x등록구분 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641218) & n항목1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641224) & n항목3 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641230) & n항목4 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641236) & n항목5 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641242) & n항목2 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641248) & x표시상호 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641256) & x예비1 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641266) & x예비2 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641276) & x예비3 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641286) & x예비4 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641296) & n항목7 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641304) & n항목6 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641310) & x사업번호 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641318)
      cmd클라우드.ExecuteNonQuery()
      cmd클라우드.CommandText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641326)
      ' The id read back by ExecuteScalar becomes the return value; callers treat 0 as failure.
      n신규번호 = CInt(cmd클라우드.ExecuteScalar())
    Catch ex As Exception
      Return 0
    End Try
    Return n신규번호
  End Function

  ''' <summary>
  ''' Extends the cloud row saved in svFCODE3 by one year, using the same 30-day rule as the
  ''' special-industry extension. No release record is obtained: the second ledger row uses an id
  ''' column of the cloud row itself, and the item code is fixed.
  ''' </summary>
  Private Sub bt클라우드연장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt1년연장클라우드.Click
    If MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641364), MsgBoxStyle.YesNo, ssnSANG) <> MsgBoxResult.Yes Then Return
    Dim dt거래처계책만기일 As String
    Dim dt거래처계책기존만기일 As String
    Dim x기록내용 As String
    Dim dt거래처계책테이블 As DataTable
    Dim n건수 As Decimal
    Dim cn클라우드 As OleDbConnection
    Dim n품목코드 As Integer
    Dim n금액 As Decimal
    Dim str거래처계책 As String = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641398) & CStr(svFCODE3)

    cn클라우드 = New System.Data.OleDb.OleDbConnection(config.HostConnStr)
    d4거래처기본 = New System.Data.OleDb.OleDbDataAdapter(str거래처계책, cn클라우드)
    CB거래처기본 = New System.Data.OleDb.OleDbCommandBuilder(d4거래처기본)
    dt거래처계책테이블 = New System.Data.DataTable
    d4거래처기본.Fill(dt거래처계책테이블)

    If dt거래처계책테이블.Rows.Count = 0 Then
      MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641476), MsgBoxStyle.Information, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641500))
      Return
    End If

    '만료일만료전 만료일부터 1년연장 / 만료일만료후 현재일부터 1년연장
    dt거래처계책기존만기일 = lb만기일클라우드.Text
    Dim x출력 As String
    If dt거래처계책기존만기일 < util.DTOC4(Today.AddDays(-30), False) Then dt거래처계책기존만기일 = util.DTOC4(Today, False)

    dt거래처계책만기일 = util.DTOC4(util.CTOD(dt거래처계책기존만기일).AddYears(1), False)

    With dt거래처계책테이블.Rows(0)
      .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641524)) = dt거래처계책만기일
      .Item(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641536)) = config.xJIGWON명 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641548) & Format(config.x가상시계, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641554))
    End With
    d4거래처기본.Update(dt거래처계책테이블)

    '클라우드금액 입력
    n품목코드 = 1354
    n건수 = 1
    ' The amount comes from lb클라우드금액, which DisplayEX set to the stored price without VAT at 70%.
    n금액 = util.drVAL(lb클라우드금액.Text, True)
    F건수추가(3, 26039, n품목코드, n건수, n금액, ssnSANG)
    x기록내용 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641596) & dt거래처계책기존만기일 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641624) & dt거래처계책만기일
    ' Unlike the other actions, the id for this ledger row is read from the just-updated cloud row
    ' rather than from F출고기록업체H.
    F건수추가(32, CInt(dt거래처계책테이블.Rows(0)(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641642))), 205, 1, 0, x기록내용 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641654) & ssnSANG)

    x출력 = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641666) & ssnSANG & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641708) & ssnSNUM & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641732) & dt거래처계책만기일 & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641752) & lb클라우드금액.Text & ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641768)
    F출력로그테이블추가(x출력)

    MsgBox(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(641776), MsgBoxStyle.Information, ssnSANG)
    ' Refreshes the display after the message is closed, with no check of the box result.
    DisplayEX()
  End Sub

End Class
