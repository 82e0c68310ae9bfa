' Event handlers for the item entry form. Numeric boxes are reformatted when they lose focus, the
' name can be checked for duplicates, Escape cancels and closes the form, the product card dialog
' edits copies of the fields, photos are deleted, a category change gates the carry-over fields,
' and two buttons build barcodes. The handlers share the parallel arrays a대분류코드 and a대분류명, both
' indexed by cb대분류.SelectedIndex. GetCard reads row 0 of dtbl품목명, so that table must hold a row
' before the card button is used.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.IO
Imports System.Windows.Forms
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports CodeGuru


Partial Public Class ItemGet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While false, cb대분류_SelectedIndexChanged returns at once, so combo changes leave the
    ''' carry-over fields untouched.
    ''' </summary>
    Private b등록중 As Boolean
    Private sOPT관리코드 As String
    ''' <summary>
    ''' Passed both to the duplicate query in GetDup and to the card dialog as its 품목코드.
    ''' </summary>
    Private ig관리코드 As Int32
    Private tmpOleDbCmd As OleDbCommand
    ''' <summary>
    ''' GetCard reads columns L_1 to L_9 of row 0; with an empty table, Rows(0) throws there.
    ''' </summary>
    Private dtbl품목명 As DataTable
    ''' <summary>
    ''' Runs parallel to a대분류명 and to the items of cb대분류, so one SelectedIndex picks the code and
    ''' the name of the same category.
    ''' </summary>
    Private a대분류코드() As Int32
    Private a대분류명() As String

    ''' <summary>
    ''' Holds the Name of the last text box that lost focus in MyTransferKey_VALIDATED.
    ''' </summary>
    Private p이전버튼Index As String
    ''' <summary>
    ''' DelPhoto resets this to 0 when it clears the photo locally.
    ''' </summary>
    Private l이미지수 As Int32

    ''' <summary>
    ''' Every listed box needs a Tag, because ToString is called on it. The five named tags each
    ''' reformat one fixed box, which is not necessarily the sender: EACH and AS use xxPICEA, BOX
    ''' uses xxPIC박스, and 원가 and 이월 go through disp수량단가원본값. Any other tag reformats the sender
    ''' itself as a price with xxPICPR.
    ''' </summary>
    Private Sub MyTransferKey_VALIDATED(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        tbAS재고.LostFocus, tb적정재고.LostFocus, tb박스입수.LostFocus, tb이월단가.LostFocus, tb이월재고.LostFocus, tb소비가.LostFocus, tb출고B가.LostFocus, tb출고A가.LostFocus, tb입고가.LostFocus, tb출고H가.LostFocus, tb출고I가.LostFocus, tb출고G가.LostFocus, tb출고D가.LostFocus, tb출고C가.LostFocus, tb출고F가.LostFocus, tb출고E가.LostFocus, tb출고V가.LostFocus, tb출고W가.LostFocus, tb출고U가.LostFocus, tb출고R가.LostFocus, tb출고Q가.LostFocus, tb출고T가.LostFocus, tb출고S가.LostFocus, tb출고O가.LostFocus, tb출고P가.LostFocus, tb출고N가.LostFocus, tb출고K가.LostFocus, tb출고J가.LostFocus, tb출고M가.LostFocus, tb출고L가.LostFocus

        p이전버튼Index = sender.Name
        Dim xTxt As TextBox = sender
        Select Case sender.tag.ToString
            Case "EACH"
                tb박스입수.Text = TRA(drVAL(tb박스입수.Text, True), xxPICEA, "", -1, -1)

            Case "BOX"
                tb적정재고.Text = TRA(drVAL(tb적정재고.Text, True), xxPIC박스, "", -1, -1)

            Case "AS"
                tbAS재고.Text = TRA(drVAL(tbAS재고.Text, True), xxPICEA, "", -1, -1)

            Case "원가"
                tb이월재고.Text = disp수량단가원본값(drVAL(tb이월재고.Text, True))

            Case "이월"
                tb이월단가.Text = disp수량단가원본값(drVAL(tb이월단가.Text, True))

            Case Else
                xTxt.Text = TRA(drVAL(xTxt.Text, True), xxPICPR, "", -1, -1)
        End Select

    End Sub

#Region " 중복검사 "
    ''' <summary>
    ''' Uses its own connection on ConnStr rather than cn품목DB, and treats any scalar above 0 as an
    ''' existing match.
    ''' </summary>
    Private Sub GetDup(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt중복검사.Click

        Dim myConn As OleDbConnection = New OleDbConnection(ConnStr)
        myConn.Open()

        tmpOleDbCmd = myConn.CreateCommand
        tmpOleDbCmd.CommandText = SQL.PROD_FIND_DUP_DATA(ig관리코드, tb품명.Text, tb규격.Text)

        If tmpOleDbCmd.ExecuteScalar > 0 Then
            MsgBox("이미 등록된 품명입니다.", MsgBoxStyle.Critical, "품명 중복")
        Else
            MsgBox("유효한 품명입니다.", MsgBoxStyle.Information, "품명 중복")
        End If

        myConn.Close()


    End Sub

#End Region


    ''' <summary>
    ''' Load sets KeyPreview, so Escape reaches the form from any control. FormClosing and
    ''' FormClosed then see the Cancel result; in 단가바코드 mode, FormClosed calls 품목삭제.
    ''' </summary>
    Private Sub OnKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
        End Select

    End Sub

#Region " 제품카드"
    ''' <summary>
    ''' On OK the edited values are copied back and EndEdit marks the item as edited. On Cancel only
    ''' SqlEdit runs, and its body is empty, so the form keeps its values.
    ''' </summary>
    Private Sub GetCard(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt제품카드.Click

        Dim dlg = New 대용라벨_제품카드()
        Dim a비고용도() As String
        Dim iSelidx As Int32
        Dim str제조사 As String
        Dim str모델 As String
        Dim str시리얼 As String


        '---------------------------------------------------------------'
        '   비고3에 데이타가 없으면 가져온다.'
        '---------------------------------------------------------------'
        If Not drLEFT(tb비고3.Text, 1) = "[" And Not sOPT관리코드 = "N" Then
            ' The 비고3 layout is built only when the text does not start with [ and sOPT관리코드 is not
            ' N. Manufacturer, model and serial are the slices 1/21, 22/7 and 29/10 of L_1, L_2
            ' and L_3.
            str제조사 = prtSUBS(dtbl품목명.Rows(0).Item("L_1"), 1, 21)
            str모델 = prtSUBS(dtbl품목명.Rows(0).Item("L_2"), 22, 7)
            str시리얼 = prtSUBS(dtbl품목명.Rows(0).Item("L_3"), 29, 10)
            ' Each slot of the layout is one ASPACE or SPACE call of width 40, followed by a final
            ' SPACE(100). The slot after L_7 joins serial and model, serial first.
            tb비고3.Text = ASPACE("[", 40)
            tb비고3.Text &= ASPACE("=", 40)
            tb비고3.Text &= ASPACE("대용품명", 40)
            tb비고3.Text &= ASPACE("압축수량", 40)
            tb비고3.Text &= ASPACE(": ", 40)
            tb비고3.Text &= ASPACE(": ", 40)
            tb비고3.Text &= ASPACE("대용규격", 40)
            tb비고3.Text &= ASPACE("", 40)
            tb비고3.Text &= ASPACE("", 40)
            tb비고3.Text &= ASPACE("", 40)
            tb비고3.Text &= ASPACE("", 40)
            tb비고3.Text &= ASPACE("", 40)
            tb비고3.Text &= ASPACE("", 40)
            tb비고3.Text &= ASPACE("", 40)
            tb비고3.Text &= ASPACE(dtbl품목명.Rows(0).Item("L_4"), 40)

            tb비고3.Text &= ASPACE("" & TRA(dtbl품목명.Rows(0).Item("L_5"), "", "", -1, -1) & "-" & TRA(dtbl품목명.Rows(0).Item("L_6"), "", "", -1, -1), 40)
            tb비고3.Text &= SPACE(40)
            tb비고3.Text &= SPACE(40)
            tb비고3.Text &= ASPACE(str제조사, 40)
            tb비고3.Text &= ASPACE(dtbl품목명.Rows(0).Item("L_7"), 40)


            tb비고3.Text &= ASPACE(str시리얼 & "-" & str모델, 40)
            tb비고3.Text &= SPACE(40)
            tb비고3.Text &= SPACE(40)
            tb비고3.Text &= SPACE(100)

        End If

        dlg.p품목코드 = ig관리코드
        dlg.p관리코드 = tb관리코드.Text             '-- 비고3에서 삭제 2009-01-05
        dlg.p대분류코드 = a대분류코드(cb대분류.SelectedIndex)
        dlg.a대분류코드 = a대분류코드
        dlg.a대분류명 = a대분류명
        dlg.cb품목구분.DataSource = Me.cb품목구분.DataSource
        dlg.cb품목구분.SelectedIndex = Me.cb품목구분.SelectedIndex
        '--------------------------------------------------------------------'
        '   입출을 소유, 리스, 렌탈사용으로 변경'
        '-------------------------------------------------------------------'

        a비고용도 = {"소유", "리스", "렌탈사용"}
        ' The usage index round-trips through tb출고I가. A value outside 0 to 2, such as 5, selects 0
        ' (소유), and on OK the chosen index is written back as its digit.
        iSelidx = drVAL(tb출고I가.Text, True)     '--사용용도
        If iSelidx < 0 Or iSelidx > 2 Then iSelidx = 0

        dlg.cb용도.DataSource = a비고용도                           '-- 비고용도
        dlg.cb용도.SelectedIndex = iSelidx                          '-- 이후가 없음 0


        dlg.cb대분류.DataSource = cb대분류.DataSource
        dlg.cb대분류.SelectedIndex = cb대분류.SelectedIndex
        dlg.p비고3 = tb비고3.Text

        ' The cell gets 관리코드, a space, its characters 2 to 4 and 6 to 8, and a trailing space. For
        ' example, A12345678 gives A12345678 123567 followed by a space.
        dlg.myFps.Cells(4, 2).Text = tb관리코드.Text & " " & SUBS(tb관리코드.Text, 2, 3) & SUBS(tb관리코드.Text, 6, 3) & " "

        dlg.myFps.Cells(6, 2).Text = tb품명.Text
        dlg.myFps.Cells(7, 2).Text = tb규격.Text
        dlg.myFps.Cells(16, 2).Text = tb비고2.Text
        dlg.myFps.Cells(17, 2).Text = tb비고.Text
        dlg.myFps.Cells(22, 2).Text = tb현재고.Text.Trim
        dlg.myFps.Cells(22, 4).Text = dtbl품목명.Rows(0).Item("L_8")
        dlg.dt등록일.Value = CTOD(dtbl품목명.Rows(0).Item("L_9"))
        dlg.p소비가 = tb소비가.Text
        dlg.p입고가 = tb입고가.Text
        dlg.p출고A가 = tb출고A가.Text
        dlg.p출고B가 = tb출고B가.Text
        dlg.p출고C가 = tb출고C가.Text
        dlg.p출고D가 = tb출고D가.Text
        dlg.p출고E가 = tb출고E가.Text
        dlg.p출고F가 = tb출고F가.Text
        dlg.p출고G가 = tb출고G가.Text
        dlg.p출고H가 = tb출고H가.Text

        dlg.ShowDialog()
        '---------------------------------------------------
        '   확인버튼을 클릭이면
        '---------------------------------------------------
        If dlg.DialogResult = Windows.Forms.DialogResult.OK Then

            '-- 초기화 값 가져 옴

            tb비고3.Text = dlg.p비고3                               '-- 수정 09-02-23
            cb대분류.SelectedIndex = dlg.cb대분류.SelectedIndex     '-- 수정 09-01-30
            cb품목구분.SelectedIndex = dlg.cb품목구분.SelectedIndex '-- 수정 09-01-30
            tb출고I가.Text = dlg.cb용도.SelectedIndex               '-- 신규 09-01-30
            dt등록일.Value = dlg.dt등록일.Value                     '-- 수정 09-02-23

            tb품명.Text = dlg.myFps.Cells(6, 2).Text
            tb규격.Text = dlg.myFps.Cells(7, 2).Text
            tb비고2.Text = dlg.myFps.Cells(16, 2).Text
            tb비고.Text = dlg.myFps.Cells(17, 2).Text

            ' Cells (8,2) to (14,4) are read back although this method never wrote them; their
            ' values come from the dialog itself.
            tb단위.Text = dlg.myFps.Cells(8, 2).Text
            tb소비가.Text = dlg.myFps.Cells(9, 2).Text
            tb입고가.Text = dlg.myFps.Cells(10, 2).Text
            tb출고A가.Text = dlg.myFps.Cells(12, 1).Text
            tb출고B가.Text = dlg.myFps.Cells(12, 2).Text
            tb출고C가.Text = dlg.myFps.Cells(12, 3).Text
            tb출고D가.Text = dlg.myFps.Cells(12, 4).Text
            tb출고E가.Text = dlg.myFps.Cells(14, 1).Text
            tb출고F가.Text = dlg.myFps.Cells(14, 2).Text
            tb출고G가.Text = dlg.myFps.Cells(14, 3).Text
            tb출고H가.Text = dlg.myFps.Cells(14, 4).Text

            dlg.Dispose()
            EndEdit(sender, e)
        Else
            '-- 취소 버튼을 클릭이면
            dlg.Dispose()
            SqlEdit(sender, e)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' The cloud branch needs .NET 4.6 or later and cfgFWORK_이미지서버 at 1. It fetches both utilities,
    ''' starts FileUpDown.exe with an F암호걸기 argument that carries the lb품목사진 name twice, the company
    ''' number and xID, and then enables tm클라우드체커. Otherwise only the on-screen photo, its count and
    ''' the navigation buttons are cleared.
    ''' </summary>
    Private Sub DelPhoto(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt사진삭제.Click

        Dim IFPos As String

        If MsgBox("사진을 삭제하시겠습니까..?", MsgBoxStyle.YesNo, "사진삭제") <> MsgBoxResult.Yes Then Exit Sub

        If C닷넷버전.is46이상 = True AndAlso cfgFWORK_이미지서버 = 1 Then
            MainUt.F유틸다운로드("FileUpDown.exe", 189440, False, "", True)
            MainUt.F유틸다운로드("MtPhotoZ.exe", 1190000, False, "", False)
            IFPos = lb품목사진.Text     '--파일명앞번호
            Dim upDownProc As Process
            Dim temp작업경로 As String
            Dim temp암호화 As String
            temp작업경로 = XDIR & "FileUpDown.exe"
            temp암호화 = F암호걸기("Cmd=background*" & IFPos & "*" & IFPos & "*" & STRT(svCOMPNO, "", "") & "*" & xID, False)
            If File.Exists(XDIR & "") Then
                File.Delete(XDIR & "")
            End If
            If File.Exists(XDIR & "") Then
                File.Delete(XDIR & "")
            End If
            upDownProc = New Process With {.StartInfo = New ProcessStartInfo(temp작업경로, temp암호화)}
            upDownProc.Start()
            tm클라우드체커.Enabled = True
        Else
            lb품목사진.Text = ""
            pb품목사진.Image = Nothing
            lb사진갯수.Text = ""
            lb사진갯수.Visible = False
            bt이전.Visible = False
            bt다음.Visible = False
            l이미지수 = 0
        End If
    End Sub

#Region " 대분류 SelectedIndexChanged "
    ''' <summary>
    ''' Code 99 is also DbAppend's fallback category, and it locks all three carry-over fields. For
    ''' any other code bChk stays True, so each field's state depends only on its own ChkPass key.
    ''' </summary>
    Private Sub cb대분류_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb대분류.SelectedIndexChanged
        Dim bChk As Boolean = True         '--버튼활성화 True시

        If b등록중 = False Then Exit Sub

        If a대분류코드(cb대분류.SelectedIndex) = 99 Then
            tb이월재고.Enabled = False
            tb이월단가.Enabled = False
            tb이월박스.Enabled = False
        Else
            tb이월재고.Enabled = (bChk And ChkPass("ITEM-CARRY-COST", 22, ""))     '-수량
            tb이월단가.Enabled = (bChk And ChkPass("ITEM-CARRY-VOLUME", 22, ""))  '박스수량
            tb이월박스.Enabled = (bChk And ChkPass("ITEM-CARRY-BOX", 22, ""))    '박스수량
        End If
        sbItemSerialData(a대분류명(cb대분류.SelectedIndex))

    End Sub
#End Region '>=================================================================================================<

    ''' <summary>
    ''' The length comes from the _바코드 number setting and is clamped to 6 to 13, so a setting of 4
    ''' or 20 gives 6. The configured prefix must be shorter than that length; for example, a
    ''' 6-character prefix with length 6 is refused.
    ''' </summary>
    Private Sub GetBarCode(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt바코드변환.Click

        Dim session_barcode As Int32
        Dim Dbarcode As Int32
        Dim mySubsStr As String = cfgRead(_바코드, "", "").Trim
        Dim mySubsLength As Int32 = cfgRead(_바코드, "", "").Trim.Length


        session_barcode = Convert.ToInt32(cfg숫자(_바코드, _숫자, ""))
        Dbarcode = IntIF(session_barcode < 6 Or session_barcode > 13, 6, session_barcode)

        If mySubsLength >= Dbarcode Then
            MsgBox("BARCODE 길이가 잘못되었습니다", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' A 12-character code whose first character reads as 0 counts as special and is refused;
        ' other 12-character codes go through F바코드체크. An empty code, or one of exactly the clamped
        ' length, is replaced by F바코드변환 of the prefix. Lengths are measured after Trim.
        If tb관리코드.Text.Trim.Length = 12 Then
            If drVAL(SUBS(tb관리코드.Text, 1, 1), True) = 0 Then
                SIGN("특수바코드는 변환하실수 없습니다.", 2, "특수바코드", True, False, True)
                Exit Sub
            Else
                tb관리코드.Text = F바코드체크(tb관리코드.Text)
            End If
        Else

            If tb관리코드.Text.Trim.Length = Dbarcode Or tb관리코드.Text.Trim.Length = 0 Then
                tb관리코드.Text = F바코드변환(mySubsStr)
            Else
                SIGN(Dbarcode & " 자리 바코드만 변환가능합니다.", 2, 바코드, True, False, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Mirrors GetBarCode on tb비고 with the _박스바코드 prefix. It reads its length from the same _바코드
    ''' setting, so item and box barcodes share one length.
    ''' </summary>
    Private Sub GetBox_BarCode(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt박스바코드변환.Click

        Dim session_barcode As Int32
        Dim Dbarcode As Int32
        Dim mySubsStr As String = cfgRead(_박스바코드, "", "").Trim
        Dim mySubsLength As Int32 = cfgRead(_박스바코드, "", "").Trim.Length

        session_barcode = Convert.ToInt32(cfg숫자(_바코드, _숫자, ""))
        Dbarcode = IntIF(session_barcode < 6 Or session_barcode > 13, 6, session_barcode)

        If mySubsLength >= Dbarcode Then
            MsgBox("BARCODE 길이가 잘못되었습니다", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If tb비고.Text.Trim.Length = 12 Then

            If drVAL(SUBS(tb비고.Text, 1, 1), True) = 0 Then
                SIGN("특수바코드는 변환하실수 없습니다.", 2, "특수바코드", True, False, True)
                Exit Sub
            Else
                tb비고.Text = F바코드체크(tb비고.Text)
            End If
        Else

            If tb비고.Text.Trim.Length = Dbarcode Or tb비고.Text.Trim.Length = 0 Then
                tb비고.Text = F바코드변환(mySubsStr)
            Else
                SIGN(Dbarcode & " 자리 바코드만 변환가능합니다.", 2, 바코드, True, False, True)
            End If

        End If

    End Sub

End Class
