''' <summary>
''' Works out the cut weight of one steel item and hands it back as formatted text in cGet, with the
''' entered sizes kept in BIGO3. Load reads the item's spec and its fixed-width 구조율 record for
''' p품목코드, takes the shape code from it, shows or hides inputs to suit that shape, restores the
''' saved options, and fills the size boxes either from the spec or from a BIGO3 the caller passed
''' in. bt확인 computes a per-piece weight with a formula chosen by shape, applies the quantity and
''' the chosen rounding, then closes with OK. Every close, cancel included, rebuilds the options
''' string and writes it to the config key in cf자료기억경로 when it differs from what Load read.
''' </summary>
Public Class PrilerexSteel
    ''' <summary>
    ''' Item spec text read in Load. Its pieces, split on "-", fill the size boxes and give the
    ''' dimension factors in bt확인.
    ''' </summary>
    Dim 비중 As String
    ''' <summary>
    ''' Fixed-width record: columns 1-2 hold the shape code, 3-7 the unit-weight value and 8-12 the
    ''' value shown as 구조율.
    ''' </summary>
    Dim 구조율 As String
    ''' <summary>
    ''' Shape code from 구조율 columns 1-2. It picks the label text, the visible inputs and the formula
    ''' branch in bt확인, and is reset to 0 when the name table in Load has no entry for it.
    ''' </summary>
    Dim 철강종류 As Integer
    Dim 단위중량 As Decimal
    Dim 절단중량 As Decimal
    ''' <summary>
    ''' Result read by the caller: the total weight nTEMP2 after TRA formats it.
    ''' </summary>
    Public cGet As String
    Public Bigo As String
    Public p품목코드 As Integer
    ''' <summary>
    ''' The caller may set this before showing the dialog to restore earlier inputs. bt확인 overwrites
    ''' it with the inputs just used, separated by ";".
    ''' </summary>
    Public BIGO3 As String = ""
    Dim 단위명 As String = "비중 : "
    Dim cf자료기억경로 As String = "철강중량"
    ''' <summary>
    ''' Default options string used when the config key is empty: flag N, three combo indexes of 0,
    ''' two blank five-wide loss fields, unit KG and formula index 0.
    ''' </summary>
    Dim 초기값 As String = "N000          KG0"
    ''' <summary>
    ''' Options string as Load read it. The closing handler compares against it to decide whether to
    ''' write.
    ''' </summary>
    Dim 기억값 As String
    Dim 로드완료 As Boolean = False

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub
    '_____________________________________________________________________________________________________________
    Private Sub PrilerexSteel_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Built left to right in the fixed layout that Load slices with SUBS. Column 1 holds the
        ' remember flag and columns 2-4 hold one digit for each of the three combo indexes.
        ' Columns 5-9 and 10-14 hold the two loss texts padded to five, followed by the unit text
        ' and the formula index.
        Dim arg사용자화면사이즈 As String = ""

        arg사용자화면사이즈 = arg사용자화면사이즈 & StrIF(ck최근값기억.Checked, "Y", "N") '파일기억유무
        arg사용자화면사이즈 = arg사용자화면사이즈 & STRZERO(cb반올림.SelectedIndex, 1)
        arg사용자화면사이즈 = arg사용자화면사이즈 & STRZERO(cb수량적용전후.SelectedIndex, 1)
        arg사용자화면사이즈 = arg사용자화면사이즈 & STRZERO(cb소수이하처리.SelectedIndex, 1)
        arg사용자화면사이즈 = arg사용자화면사이즈 & ASPACE(tb가로로스.Text.Trim, 5)
        arg사용자화면사이즈 = arg사용자화면사이즈 & ASPACE(tb세로로스.Text.Trim, 5)
        arg사용자화면사이즈 = arg사용자화면사이즈 & StrIF(rdEA.Checked, "EA", "KG")
        arg사용자화면사이즈 = arg사용자화면사이즈 & STRZERO(cb구조율계산법.SelectedIndex, 1)

        ' Skips the config write when nothing changed, so opening and closing without edits leaves
        ' the stored value untouched.
        If 기억값 <> arg사용자화면사이즈 Then
            util.cfg(cf자료기억경로, arg사용자화면사이즈)
        End If
    End Sub
    '_____________________________________________________________________________________________________________
    Private Sub PrilerexSteel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim nRate As Decimal, nCnt As Decimal
        Dim asplit() As String, jsplit() As String

        ' Lets the form see Escape in its key handler even while a text box has focus.
        Me.KeyPreview = True
        ' A cfgFCOLOR of 0 keeps the system colour. Any other value paints the form with the menu
        ' colour and recolours both buttons to match.
        If config.cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt취소, bt확인)
        End If
        비중 = ItemUT.ItemRead("비중", p품목코드, False, False)
        구조율 = ItemUT.ItemRead("구조율", p품목코드, False, False)
        nCnt = drVAL(drSPLIT(비중, "-", 2, 1000)(0), True)
        nRate = drVAL(drSPLIT(비중, "-", 2, 1000)(1), True)

        철강종류 = drVAL(SUBS(구조율, 1, 2).Trim, True)

        단위중량 = drVAL(SUBS(구조율, 3, 5).Trim, True)
        절단중량 = drVAL(SUBS(구조율, 8, 5).Trim, True)
        ' The name table is indexed directly by the shape code. A code outside 0-12 throws, and
        ' the catch falls back to code 0 with the label 미확인 so the rest of Load still runs.
        Try
            lb분류.Text = (New String() {"원형", "패렐", "각파이프", "행거", "십자홈", _
             "사각", "각봉", "Angle", "조인트", "ㄷ형싱구", "ㄷ형", "", ""})(철강종류)


            ' Only the first table entry copies the column 8-12 value straight into the width box
            ' and labels the unit weight 비중. Every other code labels it 단위.
            If lb분류.Text = "원형" Then
                단위명 = "비중 : "
                tb가로실규격.Text = 절단중량
            Else
                단위명 = "단위 : "
            End If
        Catch ex As Exception
            철강종류 = 0
            lb분류.Text = "미확인"
        End Try
        lb규격.Text = "규    격 " & 비중
        lb비중.Text = 단위명 & 단위중량
        lb구조율.Text = "구조율 : " & 절단중량
        기억값 = cfgRead(cf자료기억경로, 초기값, "")
        ' An empty stored value falls back to 초기값, so the slicing below always has the full layout
        ' to read.
        If 기억값 = "" Then
            기억값 = 초기값
        End If
        '최근에 사용화면사이즈 적용
        ck최근값기억.Checked = BooIF(SUBS(기억값, 1, 1) = "Y", True, False) '클로징 함수에서 사용
        cb반올림.DataSource = New String() {"적용없음", "십미만 올림", "십미만 버림"}
        ' The saved index is a single digit. DataSource is set on the line before because
        ' SelectedIndex must fall inside a list that already has items.
        cb반올림.SelectedIndex = drVAL(SUBS(기억값, 2, 1), True) '클로징 함수에서 사용
        cb수량적용전후.DataSource = New String() {"단위중량에 적용", "최종금액 적용"}
        cb수량적용전후.SelectedIndex = drVAL(SUBS(기억값, 3, 1), True) '클로징 함수에서 사용
        cb소수이하처리.DataSource = New String() {"적용없음", "소수점 1절사", "소수점 2절사"}
        cb소수이하처리.SelectedIndex = drVAL(SUBS(기억값, 4, 1), True) '클로징 함수에서 사용


        ' Codes above 1 take a single size, so the height row is hidden. bt확인 later checks
        ' tb세로실규격.Visible to choose which BIGO3 layout to write.
        If 철강종류 > 1 Then
            lb가로.Text = "실규격"
            lb세로.Visible = False
            tb세로실규격.Visible = False
            tb세로로스.Visible = False
            Select Case 철강종류
                ' Code 9 is entered as a ready weight, so it shows no loss or mm field.
                Case 9
                    lb가로.Text = "실중량"
                    lb로스.Visible = False
                    tb가로로스.Visible = False
                    lb가로mm.Visible = False

                Case 12
                    lb로스.Visible = False
                    tb가로로스.Visible = False
                    lb가로mm.Visible = False
                    lb규격.Visible = False
                    lb비중.Visible = False
                    lb세로mm.Visible = False
                    rdKg.Visible = False

            End Select
        End If
        ' Only code 4 shows the 구조율 text.
        If Not 철강종류 = 4 Then
            lb구조율.Visible = False
        End If
        tb가로로스.Text = SUBS(기억값, 5, 5).Trim
        tb세로로스.Text = SUBS(기억값, 10, 5).Trim
        rdEA.Checked = BooIF(SUBS(기억값, 15, 2) = "EA", True, False) '클로징 함수에서 사용
        If 철강종류 = 12 Then rdEA.Checked = True
        cb구조율계산법.DataSource = New String() {"thk * 0.87 + O * 0.78", "(O - t) * t * 0.74", "((thk * 0.87) + (OD * 0.78)) / 2"}
        cb구조율계산법.SelectedIndex = drVAL(SUBS(기억값, 17, 1), True) '클로징 함수에서 사용
        ' With no BIGO3 from the caller, the width box gets the spec piece that suits the shape.
        ' Code 1 also fills the height box from the next piece.
        If BIGO3 = "" Then
            asplit = drSPLIT(비중, "-", 5, 1000)
            Select Case 철강종류
                Case 1
                    tb가로실규격.Text = asplit(1)
                    tb세로실규격.Text = asplit(2)
                Case 2
                    tb가로실규격.Text = asplit(1)
                Case 3
                    tb가로실규격.Text = asplit(2)
                Case 4
                    tb가로실규격.Text = asplit(2)
                Case 5, 10
                    tb가로실규격.Text = asplit(3)
                Case 6
                    tb가로실규격.Text = asplit(2)
                ' Code 9 shows the unit weight as the ready weight and locks the unit to Kg.
                Case 9
                    tb가로실규격.Text = 단위중량
                    rdKg.Checked = True
                    rdEA.Enabled = False
            End Select
        Else
            ' A caller-supplied BIGO3 is read in the order width, width loss, height, height loss,
            ' quantity, unit. This is the six-field form bt확인 writes.
            jsplit = drSPLIT(BIGO3, ";", 6, 1000)
            tb가로실규격.Text = jsplit(0)
            tb가로로스.Text = jsplit(1)
            tb세로실규격.Text = jsplit(2)
            tb세로로스.Text = jsplit(3)
            tb수량.Text = jsplit(4)
            If jsplit(5) = "Kg" Then
                rdKg.Checked = True
            Else
                rdEA.Checked = True
            End If
        End If
        ' The width box gets focus with its text selected, so typing replaces it.
        tb가로실규격.Focus()
        tb가로실규격.SelectAll()
        로드완료 = True

    End Sub


    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Dim nKg As Decimal, n가로 As Decimal, n세로 As Decimal, n가로로스 As Decimal
        Dim n세로로스 As Decimal, n수량 As Decimal, n소수이하 As Integer
        Dim nRa1 As Decimal, nRa2 As Decimal, nRa3 As Decimal, nRa4 As Decimal, nRa5 As Decimal
        Dim BIGO2 As String = ""
        Dim nTEMP1 As Decimal, nTEMP2 As Decimal, nTEMP3 As Decimal, nTEMP4 As Decimal
        Dim asplit() As String, a, b, c, d As Decimal

        ' The digit argument for the ROUND helpers is the decimal combo index plus one. 적용없음
        ' passes 1, 소수점 1절사 passes 2 and 소수점 2절사 passes 3.
        n소수이하 = cb소수이하처리.SelectedIndex + 1
        ' drVAL applied to the whole spec text. Codes 1, 2 and 7 use it as a factor.
        nKg = drVAL(비중, True)
        n가로 = drVAL(tb가로실규격.Text, True)
        n세로 = drVAL(tb세로실규격.Text, True)
        n가로로스 = drVAL(tb가로로스.Text, True)
        n세로로스 = drVAL(tb세로로스.Text, True)
        n수량 = drVAL(tb수량.Text, True)
        Bigo = ""
        ' Each branch computes nTEMP1, the weight of one piece, and nTEMP2, that weight times the
        ' quantity. Lengths are typed in mm and divided by 1000 with the loss added, so a 1000 mm
        ' cut with 20 mm loss counts as 1.02. cb수량적용전후 index 0 rounds the per-piece value before
        ' multiplying, and index 1 rounds the total after. cb반올림 1 picks ROUND올림, 2 picks ROUND버림
        ' and anything else picks ROUND.
        Select Case 철강종류
            Case 1 '원형    tb가로실규격 = a  , tb세로실규격 = b
                ' Both lengths are multiplied: the width and the height, each with its own loss.
                nTEMP1 = nKg * 단위중량 * ((n가로 / 1000) + (n가로로스 / 1000)) * ((n세로 / 1000) + (n세로로스 / 1000))
                If cb수량적용전후.SelectedIndex = 0 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP1 = ROUND올림(nTEMP1, n소수이하)
                        Case 2
                            nTEMP1 = ROUND버림(nTEMP1, n소수이하)
                        Case Else
                            nTEMP1 = ROUND(nTEMP1, n소수이하)
                    End Select
                End If
                '·	절단중량	수량*수식1의 결과값
                nTEMP2 = nTEMP1 * n수량
                '절단후 수량에 대한 값으로 표시할 경우에만 반올림을 취합니다.
                If cb수량적용전후.SelectedIndex = 1 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP2 = ROUND올림(nTEMP2, n소수이하)
                        Case 2
                            nTEMP2 = ROUND버림(nTEMP2, n소수이하)
                        Case Else
                            nTEMP2 = ROUND(nTEMP2, n소수이하)
                    End Select
                End If
            ' When a second spec piece is present it is averaged with nKg. Otherwise nKg alone is
            ' halved, and the result is squared below.
            Case 2 '패럴  tb가로실규격 = a  , tb세로실규격 = 계산식번호 1번
                asplit = drSPLIT(비중, "-", 2, 1000)
                If asplit(1).Trim <> "" Then
                    nTEMP3 = ((nKg + drVAL(asplit(1).Trim, True)) / 2)    '직경산출
                Else
                    nTEMP3 = nKg / 2
                End If
                nTEMP1 = nTEMP3 * nTEMP3 * 단위중량 * 0.00314 * ((n가로 / 1000) + (n가로로스 / 1000))
                '·   단위중량  수식1의 결과값
                If cb수량적용전후.SelectedIndex = 0 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP1 = ROUND올림(nTEMP1, n소수이하)
                        Case 2
                            nTEMP1 = ROUND버림(nTEMP1, n소수이하)
                        Case Else
                            nTEMP1 = ROUND(nTEMP1, n소수이하)
                    End Select
                End If
                '·	절단중량	수량*수식1의 결과값
                nTEMP2 = nTEMP1 * n수량
                '절단후 수량에 대한 값으로 표시할 경우에만 반올림을 취합니다.
                If cb수량적용전후.SelectedIndex = 1 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP2 = ROUND올림(nTEMP2, n소수이하)
                        Case 2
                            nTEMP2 = ROUND버림(nTEMP2, n소수이하)
                        Case Else
                            nTEMP2 = ROUND(nTEMP2, n소수이하)
                    End Select
                End If
            ' The first two spec pieces are multiplied, times the unit weight over 1000, per metre
            ' of cut.
            Case 3 '각파이프 tb가로실규격 = t 계산식번호 2번
                a = drVAL(drSPLIT(비중, "-", 2, 1000)(0), True)
                b = drVAL(drSPLIT(비중, "-", 2, 1000)(1), True)
                nTEMP1 = ((a * b) * 단위중량) / 1000 * ((n가로 / 1000) + (n가로로스 / 1000))
                '·   단위중량  수식1의 결과값
                If cb수량적용전후.SelectedIndex = 0 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP1 = ROUND올림(nTEMP1, n소수이하)
                        Case 2
                            nTEMP1 = ROUND버림(nTEMP1, n소수이하)
                        Case Else
                            nTEMP1 = ROUND(nTEMP1, n소수이하)
                    End Select
                End If
                '·	절단중량	수량*수식1의 결과값
                nTEMP2 = nTEMP1 * n수량
                '절단후 수량에 대한 값으로 표시할 경우에만 반올림을 취합니다.
                If cb수량적용전후.SelectedIndex = 1 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP2 = ROUND올림(nTEMP2, n소수이하)
                        Case 2
                            nTEMP2 = ROUND버림(nTEMP2, n소수이하)
                        Case Else
                            nTEMP2 = ROUND(nTEMP2, n소수이하)
                    End Select
                End If
            ' Example: pieces 60 and 3, unit weight 7.85, 1000 mm and no loss. (60-3)*3 = 171, and
            ' 171*7.85 = 1342.35. Times 0.00314 that gives 4.214979 per piece before rounding.
            Case 4 '행거
                nRa1 = drVAL(drSPLIT(비중, "-", 2, 1000)(0), True)
                nRa2 = drVAL(drSPLIT(비중, "-", 2, 1000)(1), True)
                nTEMP1 = (((nRa1 - nRa2) * nRa2) * 단위중량) * 0.00314 * ((n가로 / 1000) + (n가로로스 / 1000))
                If cb수량적용전후.SelectedIndex = 0 Then ' 0:단위중량에 적용
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP1 = ROUND올림(nTEMP1, n소수이하)
                        Case 2
                            nTEMP1 = ROUND버림(nTEMP1, n소수이하)
                        Case Else
                            nTEMP1 = ROUND(nTEMP1, n소수이하)
                    End Select
                End If
                nTEMP2 = nTEMP1 * n수량
                If cb수량적용전후.SelectedIndex = 1 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP2 = ROUND올림(nTEMP2, n소수이하)
                        Case 2
                            nTEMP2 = ROUND버림(nTEMP2, n소수이하)
                        Case Else
                            nTEMP2 = ROUND(nTEMP2, n소수이하)
                    End Select
                End If
            ' Three spec pieces are used. Code 10 doubles the second and the first inside the
            ' bracket. Example for code 10 with pieces 5, 50 and 100 and unit weight 7.85:
            ' 5*(100+100-10) = 950, and 950*7.85/1000 = 7.4575 per metre.
            Case 5, 10 '십자홈, 앵글
                nRa1 = drVAL(drSPLIT(비중, "-", 3, 1000)(0), True)
                nRa2 = drVAL(drSPLIT(비중, "-", 3, 1000)(1), True)
                nRa3 = drVAL(drSPLIT(비중, "-", 3, 1000)(2), True)
                If 철강종류 = 10 Then
                    nTEMP1 = (((nRa1 * ((nRa2 * 2) + nRa3 - (nRa1 * 2))) * 단위중량) / 1000) * ((n가로 / 1000) + (n가로로스 / 1000))
                Else
                    nTEMP1 = (((nRa1 * ((nRa2 + nRa3) - nRa1)) * 단위중량) / 1000) * ((n가로 / 1000) + (n가로로스 / 1000))
                End If
                If cb수량적용전후.SelectedIndex = 0 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP1 = ROUND올림(nTEMP1, n소수이하)
                        Case 2
                            nTEMP1 = ROUND버림(nTEMP1, n소수이하)
                        Case Else
                            nTEMP1 = ROUND(nTEMP1, n소수이하)
                    End Select
                End If
                nTEMP2 = nTEMP1 * n수량
                If cb수량적용전후.SelectedIndex = 1 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP2 = ROUND올림(nTEMP2, n소수이하)
                        Case 2
                            nTEMP2 = ROUND버림(nTEMP2, n소수이하)
                        Case Else
                            nTEMP2 = ROUND(nTEMP2, n소수이하)
                    End Select
                End If
            ' Example: pieces 50 and 6, unit weight 7.85, 1000 mm with no loss and quantity 4.
            ' 50*6/1000 = 0.3, and 0.3*7.85 = 2.355 per piece, or 9.42 in total before rounding.
            Case 6 '사각
                nRa1 = drVAL(drSPLIT(비중, "-", 2, 1000)(0), True)
                nRa2 = drVAL(drSPLIT(비중, "-", 2, 1000)(1), True)
                nTEMP1 = (((nRa1 * nRa2) / 1000) * 단위중량) * ((n가로 / 1000) + (n가로로스 / 1000))
                If cb수량적용전후.SelectedIndex = 0 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP1 = ROUND올림(nTEMP1, n소수이하)
                        Case 2
                            nTEMP1 = ROUND버림(nTEMP1, n소수이하)
                        Case Else
                            nTEMP1 = ROUND(nTEMP1, n소수이하)
                    End Select
                End If

                nTEMP2 = nTEMP1 * n수량
                If cb수량적용전후.SelectedIndex = 1 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP2 = ROUND올림(nTEMP2, n소수이하)
                        Case 2
                            nTEMP2 = ROUND버림(nTEMP2, n소수이하)
                        Case Else
                            nTEMP2 = ROUND(nTEMP2, n소수이하)
                    End Select
                End If
            ' Squares half of nKg and applies its own factor 0.003465.
            Case 7 '각봉
                nTEMP3 = (nKg / 2)    '직경산출
                nTEMP1 = (nTEMP3 * nTEMP3 * 단위중량) * 0.003465 * ((n가로 / 1000) + (n가로로스 / 1000))
                If cb수량적용전후.SelectedIndex = 0 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP1 = ROUND올림(nTEMP1, n소수이하)
                        Case 2
                            nTEMP1 = ROUND버림(nTEMP1, n소수이하)
                        Case Else
                            nTEMP1 = ROUND(nTEMP1, n소수이하)
                    End Select
                End If
                nTEMP2 = nTEMP1 * n수량
                If cb수량적용전후.SelectedIndex = 1 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP2 = ROUND올림(nTEMP2, n소수이하)
                        Case 2
                            nTEMP2 = ROUND버림(nTEMP2, n소수이하)
                        Case Else
                            nTEMP2 = ROUND(nTEMP2, n소수이하)
                    End Select
                End If
            ' The unit weight is used as a weight per metre and is only scaled by length.
            Case 8
                nTEMP1 = 단위중량 * ((n가로 / 1000) + (n가로로스 / 1000))
                If cb수량적용전후.SelectedIndex = 0 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP1 = ROUND올림(nTEMP1, n소수이하)
                        Case 2
                            nTEMP1 = ROUND버림(nTEMP1, n소수이하)
                        Case Else
                            nTEMP1 = ROUND(nTEMP1, n소수이하)
                    End Select
                End If
                nTEMP2 = nTEMP1 * n수량
                If cb수량적용전후.SelectedIndex = 1 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP2 = ROUND올림(nTEMP2, n소수이하)
                        Case 2
                            nTEMP2 = ROUND버림(nTEMP2, n소수이하)
                        Case Else
                            nTEMP2 = ROUND(nTEMP2, n소수이하)
                    End Select
                End If
            ' The width box holds a typed weight, so only the total is computed. With cb수량적용전후 at
            ' index 0, no rounding is applied at all.
            Case 9 '실중량
                '·   단위중량  수식1의 결과값
                '·	절단중량	수량*수식1의 결과값
                nTEMP2 = drVAL(tb가로실규격.Text, True) * n수량
                '절단후 수량에 대한 값으로 표시할 경우에만 반올림을 취합니다.
                If cb수량적용전후.SelectedIndex = 1 Then
                    Select Case cb반올림.SelectedIndex
                        Case 1
                            nTEMP2 = ROUND올림(nTEMP2, n소수이하)
                        Case 2
                            nTEMP2 = ROUND버림(nTEMP2, n소수이하)
                        Case Else
                            nTEMP2 = ROUND(nTEMP2, n소수이하)
                    End Select
                End If
            ' Code 11 and any code without a branch leave nTEMP2 at 0, so cGet carries a formatted
            ' zero. Code 12 multiplies the typed value by the quantity with no rounding.
            Case 11 'ㄷ형싱구
            Case 12 'ㄷ형
                '·   단위중량  수식1의 결과값
                '·	절단중량	수량*수식1의 결과값
                nTEMP2 = drVAL(tb가로실규격.Text, True) * n수량
        End Select
        '철강종류 개별계산 여기서 종료 . 이하는 BIGO 만드는 것. 계산은 종료됨.

        'KG=>EA로 BIGO만드는 부분
        If tb세로실규격.Visible = False Then
            ' With the height row hidden, the six-field form is kept with zeros for the height and
            ' its loss. When the loss box is hidden too, only width;quantity;unit is kept.
            BIGO3 = n가로 & ";" & n가로로스 & ";" & 0 & ";" & 0 & ";" & n수량 & ";" & StrIF(rdKg.Checked, "Kg", "EA")
            If tb가로로스.Visible = False Then
                BIGO3 = n가로 & ";" & n수량 & ";" & StrIF(rdKg.Checked, "Kg", "EA")
            End If
        Else
            BIGO3 = n가로 & ";" & n가로로스 & ";" & n세로 & ";" & n세로로스 & ";" & n수량 & ";" & StrIF(rdKg.Checked, "Kg", "EA")
        End If
        ' Close raises FormClosing, so the options string is saved after cGet and BIGO3 are set.
        cGet = TRA(nTEMP2, xxPICEA, " ", -1, -1)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    '_____________________________________________________________________________________________________________
    Private Sub bt취소_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' On a dialog shown modally, setting DialogResult closes it, and the closing handler still
        ' saves the options.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    '_____________________________________________________________________________________________________________

    Private Sub PrilerexSteel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Runs on key release. Escape reaches it from any box because KeyPreview is on, and it
        ' reuses the cancel path.
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                bt취소_Click(sender, e)
        End Select
    End Sub

    Private Sub Control_keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb가로실규격.KeyDown, tb세로실규격.KeyDown, tb수량.KeyDown, tb세로로스.KeyDown, tb가로로스.KeyDown
        ' Enter moves focus along the visible inputs. The width box goes to its loss box when that
        ' is shown, otherwise straight to the quantity, and the width loss goes to the quantity.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Select Case sender.Name.ToString
                Case "tb가로실규격"
                    If tb가로로스.Visible = True Then
                        tb가로로스.Focus()
                    Else
                        tb수량.Focus()
                    End If
                Case "tb세로실규격"
                    If tb세로실규격.Visible = False Then
                        tb수량.Focus()
                    Else
                        tb세로실규격.Focus()
                    End If
                Case "tb세로로스"
                    tb세로로스.Focus()
                Case "tb가로로스"
                    tb수량.Focus()
                Case "bt가로실규격"
                    bt확인.Focus()
            End Select
        End If
    End Sub
    '_______________________________________________________________________________________________________________
    Dim 순환主 As String = ""
    ''' <summary>
    ''' Records the text of the box being left, for After_click to compare against.
    ''' </summary>
    Private Sub Before_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb수량.LostFocus, tb세로로스.LostFocus, tb가로로스.LostFocus, tb세로실규격.LostFocus, tb가로실규격.LostFocus
        순환主 = sender.text
    End Sub
    ''' <summary>
    ''' Selects all text on a click only when the box's text differs from the last recorded text,
    ''' then records it. A second click in the same box therefore leaves the caret where it was
    ''' placed instead of reselecting.
    ''' </summary>
    Private Sub After_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb수량.Click, tb세로실규격.Click, tb가로실규격.Click
        If 순환主 = sender.text Then Exit Sub
        순환主 = sender.text
        Select Case sender.Name.ToString
            Case "tb가로실규격"
                tb가로실규격.SelectAll()
            Case "tb세로실규격"
                tb세로실규격.SelectAll()
            Case "tb가로로스"
                tb가로로스.SelectAll()
            Case "tb세로로스"
                tb세로로스.SelectAll()
            Case "tb수량"
                tb수량.SelectAll()
        End Select

    End Sub

    ''' <summary>
    ''' Enabled in the designer, so it fires once after its interval, brings focus to the form and
    ''' turns itself off.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Focus()
        Timer1.Enabled = False
    End Sub
End Class
