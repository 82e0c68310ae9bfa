Option Strict Off
Option Explicit On

Partial Public Class frmPRINT
    Inherits System.Windows.Forms.Form


    '창고팰릿용 polpMAIN.vb참조

    'Window.Query3ColumnList (sdModel.vb) 참조
    'FAX관리(DB모듈) 팩스번호 선처리위해추가(ub_PRINT2004 참조)

    ''' <summary>
    ''' Set to True only when the form is closed through the close button, before Close runs.
    ''' </summary>
    Dim is종료버튼닫기 As Boolean


    '숫자만나타나게
    Dim qih As Boolean


    ''' <summary>
    ''' The output-format items act as one radio group. Each handler unchecks the other five, checks
    ''' its own item and stores its enPrintType value as a string under frmPRINT인쇄포맷.
    ''' </summary>
    Private Sub ctmCSV포맷_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctmCSV포맷.Click
        With Me
            .ctm표준포맷.Checked = False
            .ctm수치포맷.Checked = False
            .ctm표준포맷2_xml엑셀.Checked = False
            .ctmCSV포맷.Checked = True
            .ctm엑셀원본포맷.Checked = False
            .ctm엑셀원본포맷헤더.Checked = False
            util.cfg(CfgData.frmPRINT인쇄포맷, _
                CStr(enPrintType.CSV))
        End With
    End Sub


    Private Sub ctm엑셀원본포맷_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm엑셀원본포맷.Click
        With Me
            .ctm표준포맷.Checked = False
            .ctm수치포맷.Checked = False
            .ctm표준포맷2_xml엑셀.Checked = False
            .ctmCSV포맷.Checked = False

            .ctm엑셀원본포맷.Checked = True
            .ctm엑셀원본포맷헤더.Checked = False

            util.cfg(CfgData.frmPRINT인쇄포맷, _
               CStr(enPrintType.엑셀원본포맷))
        End With
    End Sub
    Private Sub ctm엑셀원본포맷헤더_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm엑셀원본포맷헤더.Click
        With Me
            .ctm표준포맷.Checked = False
            .ctm수치포맷.Checked = False
            .ctm표준포맷2_xml엑셀.Checked = False
            .ctmCSV포맷.Checked = False
            .ctm엑셀원본포맷.Checked = False

            .ctm엑셀원본포맷헤더.Checked = True

            util.cfg(CfgData.frmPRINT인쇄포맷, _
                CStr(enPrintType.엑셀원본포맷_HEADER포함))

        End With
    End Sub

    ''' <summary>
    ''' Faxing stops at the first failed check. qjm must return True, the paid check must pass, the
    ''' sender program must exist in the fax folder, and the configured fax type must not be
    ''' FaxSphere_1. A fax number is then needed before anything is printed.
    ''' </summary>
    Private Sub bt팩스_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt팩스.Click
        Dim Rtn As Integer
        Dim F As String
        Dim FaxFolder As String

        '버전체크를 먼저 한다
        If qjm() = False Then Exit Sub

        '2012-10-30
        '팩스번호가 없으면 문자라도 뜰 수 있게
        '이전에는 팩스번호가 없으면 그냥 리턴함
        F = c팩스번호
        '프로그램에서 이지팩스실행폴더를 읽어온다
        FaxFolder = util.F이지팩스실행폴더()
        '이지팩스가 설치되지않았으면 리턴
        If (MainUt.VIP유료(False) = False) Or System.IO.File.Exists(FaxFolder & "etOFaxSender.exe") = False Then
            ' Or evaluates both conditions, so the notice appears when either the paid check fails
            ' or the sender program is missing.
            util.SIGN("RentaNia 팩스 프로그램 사용 안내", 2, _
                      "RentaNia 팩스프로그램은 VIP 유료회원님들게 사용이 가능합니다." & vbCrLf & _
                      "지금 VIP 회원님의 요청으로 받아쓰기 작업이 계획되어 있습니다." & vbCrLf & _
                      "6월 초순경 출시 예정입니다.", True, False, True)
            Exit Sub
        End If

        ' The fax type comes from the "설정"/"팩스" setting. It picks which fax printer receives the
        ' job.
        Rtn = CInt(util.cfg숫자("설정", "팩스", ""))
        'facsphere fax 는 넘어간다
        If Rtn = enFaxZZ.FaxSphere_1 Then
            MsgBox("FAX스피어 팩스는 더이상 지원되지않습니다.", MsgBoxStyle.Information, "안내")
            Exit Sub
        End If

        ' AndAlso binds tighter than OrElse. A non-blank preset number skips the DATAREAD문자
        ' prompt. Otherwise the prompt must return True and F must be non-blank afterwards, or the
        ' handler ends without printing or any message.
        If F.Trim <> "" OrElse util.DATAREAD문자("FAX번호선택", F) AndAlso F.Trim <> "" Then
            '2016-08-30        '선처리 오류 발생함
            If ctm강제선긋기.Checked = False Then ctm강제선긋기_et()
            F인쇄준비(False, True, False, False)
            Dim p As frmPREVIEW
            ' The preview takes its orientation, centring and three margins from the menu state
            ' and the form fields. The landscape flag is also written into the document's default
            ' page settings on the next line.
            p = New frmPREVIEW With {.PD = doc인쇄, .isLandScape = ctm가로인쇄.Checked, .autoCenter = ctm가운데정렬인쇄.Checked, .nOutMargV = qid, .nOutMargH = n원본여백Left, .nOutMargB = n원본여백Right}
            p.PD.DefaultPageSettings.Landscape = ctm가로인쇄.Checked
            '2013-12-27
            '견적서/계산서/멀티쉬트가 아니면(스프레드 내역서짜린경우)
            If is견적서 = False And is계산서 = False And is일반멀티쉬트 = False Then
                p.is중간범위인쇄 = True
            End If


            ' PrtDlg is pointed at the preview's document, so any dialog use shares the same
            ' printer settings.
            PrtDlg.Document = p.PD

            ' Type iFAX_0 prints to one fax printer name. Every other remaining type prints to the
            ' other.
            If Rtn = enFaxZZ.iFAX_0 Then
                p.PD.PrinterSettings.PrinterName = "EZFAX"
            Else
                p.PD.PrinterSettings.PrinterName = "EzFaxManager"
            End If

            ' The two config writes, Print and the fax count share one Try. Any exception skips
            ' the count and is shown in a message box. F화면복원 runs in Finally whether printing
            ' succeeded or not.
            Try
                util.cfg팩스("EasyFax", "팩스", "OutputFax", "팩스주소")
                util.cfg팩스("EasyFax", "팩스", "OutputFax", "받는사람" & F)
                '2012-07-13
                p.PD.Print()
                '2013-07-23
                '이지팩스에서 보내면 발송여부를 알수없으므로 보냈다고 가정
                Call MainUt.F팩스카운트(F, util.STRT(qhc, "팩스", ""))
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "팩스자동화 오류")
            Finally
                F화면복원()
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Runs the same paid-member check as faxing but tests for a different executable. It then
    ''' reads the sender number and sender message from the fax settings.
    ''' </summary>
    Private Sub ctm팩스요금_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm팩스요금.Click

        Dim ORI_FAX_NUM As String
        Dim ORI_MSG As String
        Dim LINK_URL As String
        Dim FaxFolder As String

        '프로그램에서 이지팩스실행폴더를 읽어온다
        FaxFolder = util.F이지팩스실행폴더()
        '이지팩스가 설치되지않았으면 리턴
        If (MainUt.VIP유료(False) = False) Or System.IO.File.Exists(FaxFolder & "Shellcase.exe") = False Then
            util.SIGN("RentaNia 팩스 프로그램 사용 안내", 2, _
                      "RentaNia 팩스프로그램은 VIP 유료회원님들게 사용이 가능합니다." & vbCrLf & _
                      "지금 VIP 회원님의 요청으로 받아쓰기 작업이 계획되어 있습니다." & vbCrLf & _
                      "6월 초순경 출시 예정입니다.", True, False, True)
            Exit Sub
        End If

        ORI_FAX_NUM = util.cfg팩스("EasyFax", "FAX발신번호관리", "Edit1", "")
        ORI_MSG = util.cfg팩스("EasyFax", "발신정보관리", "Edit1", "")

        '총 이지팩스 요금 조회
        LINK_URL = "FEE_RQS?" & "language=ko" & _
                      "&api_key=" & "YOUR_API_KEY" & _
                      "&fromFaxNo=" & System.Web.HttpUtility.UrlEncode(ORI_FAX_NUM) & _
                      "&toFaxNo=" & "" & _
                      "&msg=" & System.Web.HttpUtility.UrlEncode(ORI_MSG)

        Call System.Diagnostics.Process.Start("http://www.easyfax.co.kr/api/open_api_console/open_api/" & LINK_URL)

    End Sub

    Private Sub ctm클립보드_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm클립보드.Click
        Dim i_Last As Integer     '마지막컬럼
        Dim C As Integer

        '컬럼보이기가 숨겨지지 않은 MaxColumn을 찾는다
        i_Last = (fpS.ColumnCount - 1)
        ' Scans from the right for the last visible column. With 6 columns where 4 and 5 are
        ' hidden, i_Last becomes 3. If every column is hidden, it stays at ColumnCount - 1.
        For C = fpS.ColumnCount - 1 To 0 Step -1
            If fpS.Columns(C).Visible = True Then
                i_Last = C : Exit For
            End If
        Next

        fp.ClipboardOptions = CType(2, FarPoint.Win.Spread.ClipboardOptions)

        '레이블 첨부기록 (코드 삭제금지)
        '엑셀로 내보내기부터 3번째줄이 올로우로 잡혀서 클립보드 붙여넣기가안됨
        '그래서, 필요한 코드임
        Dim OrgPolicy As FarPoint.Win.Spread.Model.SelectionPolicy
        Dim OrgUnit As FarPoint.Win.Spread.Model.SelectionUnit
        Dim Sht As FarPoint.Win.Spread.SheetView = fp.Sheets(0)

        '복사된 아이템
        OrgPolicy = Sht.SelectionPolicy
        OrgUnit = Sht.SelectionUnit

        ' MultiRange with Cell units lets the whole block be added as one cell range whatever the
        ' sheet was set to before.
        Sht.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Sht.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Cell          '단일

        Sht.ClearSelection()
        ' The arguments are row, column, row count and column count. This covers every row and
        ' columns 0 through i_Last, for example 4 columns when i_Last is 3.
        Sht.AddSelection(0, 0, Sht.RowCount, i_Last + 1)    '선택된 셀들을 클립보드에 복사
        Sht.ClipboardCopy()

        Sht.SelectionPolicy = OrgPolicy
        Sht.SelectionUnit = OrgUnit

        Sht.ClearSelection()
        ' After the copy, only the first row across the same columns is left selected.
        Sht.AddSelection(0, 0, 1, i_Last + 1)

        Sht = Nothing
        MsgBox("클립보드 복사가 완료되었습니다." & vbCrLf & "MS-엑셀을 실행한 후 Ctrl+V키로 붙여넣으세요", MsgBoxStyle.OkOnly)
    End Sub

    Private Sub ctm디폴트_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm디폴트.Click
        If MsgBox("기본 설정으로 초기화하시겠습니까?", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then Exit Sub

        ' Runs only after the user confirms with Yes.
        F로딩초기화(True)
    End Sub

    Private Sub bt검색법도움말_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt검색법도움말.Click
        Dim p = New QNAhelp
        p.url = UtilWebService.url_Help(1288)
        p.Show()
    End Sub

    Private Sub F모달창카운트감소(ByVal sender As Object, ByVal e As System.EventArgs)
        config.x모달창카운트 -= 1
    End Sub

    Private Sub ctm최근이메일발송내역조회_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm최근이메일발송내역조회.Click
        MainUt.F최근이메일발송내역조회()
    End Sub


    '스프레드에서 두줄로 셀 내용을 표현할것인지
    '체크박스로 설정한다
    Private Sub F셀두줄표현()
        Dim i_Sht As Integer
        Dim r As Integer
        Dim c As Integer

        ' An empty spFIELD ends this before any sheet changes. Each sheet's default cell type
        ' follows the wrapping item. Columns whose field has an empty second entry get the same
        ' type explicitly, and other columns are not touched here.
        If spFIELD.Length = 0 Then
            Exit Sub
        End If

        With Me

            For i_Sht = 0 To .fp.Sheets.Count - 1
                '전체타입지정해준다.
                '에러제외1
                If ctm셀내용길때두줄표현.Checked = True Then
                    .fp.Sheets(i_Sht).DefaultStyle.CellType = util_Farpoint.TxtCellWordwrap
                Else
                    .fp.Sheets(i_Sht).DefaultStyle.CellType = util_Farpoint.TxtCell
                End If

                With .fp.Sheets(i_Sht).Columns
                    '필드수만큼 실행
                    For c = 0 To spFIELD.GetUpperBound(0)
                        '스프레드 지정
                        If spFIELD(c, 1) = "" Then
                            If ctm셀내용길때두줄표현.Checked = True Then
                                .Get(c).CellType = util_Farpoint.TxtCellWordwrap
                            Else
                                .Get(c).CellType = util_Farpoint.TxtCell
                            End If

                        End If
                    Next c
                End With

            Next i_Sht
        End With
    End Sub
    Private Sub ctm셀내용길때두줄표현_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm셀내용길때두줄표현.Click

        ' The item is toggled before F셀두줄표현 runs because F셀두줄표현 reads its Checked state.
        If ctm셀내용길때두줄표현.Checked = True Then
            ctm셀내용길때두줄표현.Checked = False
        Else
            ctm셀내용길때두줄표현.Checked = True
        End If
        F셀두줄표현()
    End Sub
    Private Sub ctm셀복사_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm셀복사.Click
        Dim ir As Integer
        Dim str셀내용 As String
        ir = fp.ActiveSheetIndex
        With fp.Sheets(ir)
            ' A sheet with no rows is skipped. Otherwise the active cell's text goes to the
            ' clipboard and is echoed in a message box.
            If .RowCount = 0 Then Exit Sub
            str셀내용 = .Cells(.ActiveRowIndex, .ActiveColumnIndex).Text
            '2013-04-02
            System.Windows.Forms.Clipboard.SetText(str셀내용)
            MsgBox(str셀내용, MsgBoxStyle.Information, "클립보드 복사")
        End With
    End Sub

    '음수인 셀을 적색으로 표시한다
    Public Sub F음수적색표시()
        Dim c As Integer
        Dim r As Integer
        Dim i_Sht As Integer

        ' Each column whose field has a non-empty second entry is checked on every sheet that has
        ' that column. A cell turns red when util.drVAL returns below zero. This method only sets
        ' the colour and never resets it.
        For c = 0 To spFIELD.GetUpperBound(0)
            If spFIELD(c, 1) <> "" Then
                For i_Sht = 0 To fp.Sheets.Count - 1
                    With fp.Sheets(i_Sht)
                        If c < .ColumnCount Then
                            For r = 0 To .RowCount - 1
                                If util.drVAL(.Cells(r, c).Text, True) < 0 Then
                                    .Cells(r, c).ForeColor = Color.FromArgb(210, 0, 0)
                                End If
                            Next r
                        End If
                    End With
                Next i_Sht
            End If
        Next c
    End Sub

    ''' <summary>
    ''' After loading, negatives are coloured only when is음수적색표시 is True and the stored "음수적색표시"
    ''' setting is 0. Row heights are then adjusted if that item is checked.
    ''' </summary>
    Private Sub F로딩후처리(ByVal sender As Object, ByVal e As System.EventArgs)
        If is음수적색표시 = True Then
            If util.cfg숫자("설정", "음수적색표시", "") = 0 Then
                F음수적색표시()
            End If
        End If

        If ctm셀높이자동조정.Checked = True Then
            F셀높이조정()
        End If
    End Sub

    Private Sub btPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPDF.Click
        ' The PDF export stops when frmEMAIL.F이미지파일삭제 returns False. The flag is set before F미리보기출력 so
        ' F미리보기출력 runs with it already True.
        If frmEMAIL.F이미지파일삭제() = False Then Exit Sub

        isPDF출력중 = True
        F미리보기출력(True, True, False)
    End Sub

    Private Sub ctm셀높이자동조정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm셀높이자동조정.Click
        ' After toggling, F셀높이조정 runs. When the item is turned off, F셀높이조정 exits early, so the rows keep
        ' the heights they already have.
        If ctm셀높이자동조정.Checked = True Then
            ctm셀높이자동조정.Checked = False
        Else
            ctm셀높이자동조정.Checked = True
        End If
        F셀높이조정()

    End Sub
    Private Sub F셀높이조정()
        Dim i_Row As Integer
        Dim i_Sht As Integer

        If ctm셀높이자동조정.Checked = False Then Exit Sub

        If spFIELD.Length = 0 Then Exit Sub

        For i_Sht = 0 To fp.Sheets.Count - 1
            For i_Row = 0 To fp.Sheets(i_Sht).RowCount - 1
                '숫자만 계산 (다수)
                '기본사이즈로 변환
                If qih = True AndAlso i_Row = fp.Sheets(i_Sht).RowCount - 1 Then

                    '셀높이를 지정해서 항상 숫자가 맨밑에 뜨게한다
                    fp.Sheets(i_Sht).Rows(i_Row).Height = 40
                Else
                    fp.Sheets(i_Sht).Rows(i_Row).Height = fp.Sheets(i_Sht).GetPreferredRowHeight(i_Row)
                End If

            Next i_Row

        Next i_Sht
    End Sub
    Private Sub bt종료_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt종료.Click
        is종료버튼닫기 = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the sheets to Excel in the format checked under ctm엑셀포맷. The CSV item has no writer
    ''' of its own here, so it gets the standard format.
    ''' </summary>
    Private Sub bt액셀출력_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt액셀출력.Click
        If ctm수치포맷.Checked Then
            fpExcel수치포맷()
        ElseIf ctm표준포맷2_xml엑셀.Checked Then
            fpExcel표준포맷2()
        ElseIf ctm엑셀원본포맷.Checked And is그대로찍기모드 Then
            fpExcel그대로찍기()
        ElseIf ctm엑셀원본포맷.Checked Then
            fpExcel원본포맷(False)
        ElseIf ctm엑셀원본포맷헤더.Checked Then
            fpExcel원본포맷(True)
        Else
            fpExcel()
        End If
    End Sub

    ''' <summary>
    ''' Shows the page dialog with the margins the list is printed with (qid top, n원본여백Left left, n원본여백Right
    ''' right and bottom); OK makes the chosen ones the margins of the next print.
    ''' </summary>
    Private Sub bt여백_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt여백.Click
        PageDlg.PageSettings = New System.Drawing.Printing.PageSettings
        PageDlg.PageSettings.Margins = New System.Drawing.Printing.Margins(n원본여백Left, n원본여백Right, qid, n원본여백Right)
        If PageDlg.ShowDialog() = DialogResult.OK Then
            qid = PageDlg.PageSettings.Margins.Top
            n원본여백Left = PageDlg.PageSettings.Margins.Left
            n원본여백Right = PageDlg.PageSettings.Margins.Right
        End If
    End Sub

    '컨버터에서약식으로개발
    Public Sub converter정렬(ByVal Sort() As FarPoint.Win.Spread.SortInfo)
        Dim temp As FarPoint.Win.Spread.FpSpread
        Dim i_Sht As Integer
        Dim r As Integer
        Dim c As Integer

        '상세사양에서 정렬
        temp = New FarPoint.Win.Spread.FpSpread

        ' Each sheet is cloned into a separate spread and all of its rows are sorted there. Only
        ' each cell's Text is then copied back into fp by position. Styles, colours and other cell
        ' properties stay where they were in the original rows.
        For i_Sht = 0 To fp.Sheets.Count - 1
            temp.Sheets.Add(fpUTIL.fpClone(fp.Sheets(i_Sht)))
            temp.Sheets(i_Sht).SortRows(0, temp.Sheets(i_Sht).RowCount, Sort)

            For r = 0 To fp.Sheets(i_Sht).RowCount - 1
                For c = 0 To fp.Sheets(i_Sht).ColumnCount - 1
                    fp.Sheets(i_Sht).Cells(r, c).Text = temp.Sheets(i_Sht).Cells(r, c).Text
                Next c
            Next r
        Next i_Sht

    End Sub

    Private Sub ctm표준포맷눈금선인쇄_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm표준포맷눈금선인쇄.Click
        ' The stored value and the check mark change together, so the menu and the setting stay in
        ' step.
        If ctm표준포맷눈금선인쇄.Checked = True Then
            util.cfg(CfgData.frmPRINT강제선긋기, "0")
            ctm표준포맷눈금선인쇄.Checked = False
        Else
            util.cfg(CfgData.frmPRINT강제선긋기, "5")
            ctm표준포맷눈금선인쇄.Checked = True
        End If
    End Sub
End Class
