Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Drawing.Printing

Partial Public Class frmSPACE
	Inherits System.Windows.Forms.Form

#Region " 거래명세서 출력물 설정 "

    ''' <summary>
    ''' The five fields cField세금_책번호 to cField세금_합계금액 are the third argument to F폭줄디자인 when the tax-invoice sheets are
    ''' first set up, and they are also what F출력물폭줄값저장 hands to F폭줄저장 for the same five sheets. c디폴트세금_책번호
    ''' to c디폴트세금_합계금액 are the second argument on that first setup and again when the preset button is
    ''' pressed with model index 0 and cfgFS_CD_MENU is not 5.
    ''' </summary>
    Private cField세금_책번호 As String
    Private cField세금_상호 As String
    Private cField세금_작성일 As String
    Private cField세금_품목 As String
    Private cField세금_합계금액 As String
    Private c디폴트세금_책번호 As String
    Private c디폴트세금_상호 As String
    Private c디폴트세금_작성일 As String
    Private c디폴트세금_품목 As String
    Private c디폴트세금_합계금액 As String

    ''' <summary>
    ''' qpt to qpx are read only by the preset button, with model index 0, when cfgFS_CD_MENU is 5.
    ''' They go to the five tax-invoice sheets in the same order as c디폴트세금_책번호 to c디폴트세금_합계금액.
    ''' </summary>
    Private qpt As String
    Private qpu As String
    Private qpv As String
    Private qpw As String
    Private qpx As String

    ''' <summary>
    ''' For Fp거래_상호, saving writes to cField거래_상호48 when ck48라인 is checked and to cField거래_상호 otherwise, and the
    ''' preset button reads c디폴트거래_상호48 or c디폴트거래_상호 in the same way. cField거래_품목 and cField거래_품목48 are the save targets for the two
    ''' item sheets, and c디폴트거래_품목 and c디폴트거래_품목48 are their presets. qqn and qqo replace c디폴트거래_상호 and c디폴트거래_품목 only when
    ''' cfg숫자 returns 1.
    ''' </summary>
    Private cField거래_상호48 As String
    Private c디폴트거래_상호48 As String
    ''' <summary>
    ''' c디폴트회계전표 is set from cfgJPR_EA in F출력물화면관련변수호출회계전표 and is the second layout argument for Fp회계전표.
    ''' cField회계전표 is its third argument and also the save target.
    ''' </summary>
    Private qqn, qqo, cField회계전표, c디폴트회계전표 As String
    ''' <summary>
    ''' Row 2, columns 5 to 26 of Fp세금_작성일 get this font back after the preset button resets that
    ''' sheet's default font.
    ''' </summary>
    Private qra As Drawing.Font
    ''' <summary>
    ''' Read with the printer-model combo index as the first subscript. The second subscript selects
    ''' a column: 1 to 5 for the tax-invoice sheets, 6 and 8 for Fp거래_상호 in normal and 48-line mode,
    ''' 7 and 9 for the two item sheets, 10 for the voucher, and 11 and 12 for the left-margin
    ''' numbers. Row 0 is never read here, because index 0 takes the field-based branch.
    ''' </summary>
    Private a모델별폭줄(,) As String

#End Region

#Region " 폭줄화면 - 초기 설정 "

    ''' <summary>
    ''' ct기본, ct세로쓰기 and ct줄바꿈 must already hold cell-type instances before this runs, since their
    ''' properties are set and they are assigned to the sheets.
    ''' </summary>
    Private Sub F출력물화면관련변수호출()
        Dim I As Integer

        ct세로쓰기.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
        ct줄바꿈.WordWrap = True
        ct줄바꿈.Multiline = True

        al세금_책번호 = New ArrayList
        al세금_상호 = New ArrayList
        al세금_작성일 = New ArrayList
        al세금_품목 = New ArrayList
        al세금_합계금액 = New ArrayList


        '-------------------------------------------------
        '거래_상호
        '-------------------------------------------------
        al세금_책번호.Add(New Integer() {1, 3})
        ' al세금_책번호 ends with nine pairs: {1,3} and {1,6}, then {2,3} through {2,9}.
        al세금_책번호.Add(New Integer() {1, 6})
        For I = 3 To 9
            al세금_책번호.Add(New Integer() {2, I})
        Next

        al세금_상호.Add(New Integer() {1, 3})
        al세금_상호.Add(New Integer() {2, 3})
        al세금_상호.Add(New Integer() {2, 7})
        al세금_상호.Add(New Integer() {3, 3})
        al세금_상호.Add(New Integer() {4, 3})
        al세금_상호.Add(New Integer() {4, 5})
        al세금_상호.Add(New Integer() {1, 10})
        al세금_상호.Add(New Integer() {2, 10})
        al세금_상호.Add(New Integer() {2, 14})
        al세금_상호.Add(New Integer() {3, 10})
        al세금_상호.Add(New Integer() {4, 10})
        al세금_상호.Add(New Integer() {4, 12})

        ' al세금_작성일 ends with 26 pairs: {2,1} through {2,15}, then {2,17} through {2,26}, then {1,27}.
        ' Second value 16 is skipped in row 2.
        al세금_작성일.Add(New Integer() {2, 1})
        al세금_작성일.Add(New Integer() {2, 2})
        al세금_작성일.Add(New Integer() {2, 3})
        For I = 4 To 15
            al세금_작성일.Add(New Integer() {2, I})
        Next

        For I = 17 To 26
            al세금_작성일.Add(New Integer() {2, I})
        Next

        al세금_작성일.Add(New Integer() {1, 27})


        '-------------------------------------------------
        '거래_품목
        '-------------------------------------------------
        For I = 1 To 4
            ' Builds 4 × 9 = 36 pairs in row-major order: {1,1}..{1,9}, then {2,1}..{2,9}, and so
            ' on up to {4,9}.
            al세금_품목.Add(New Integer() {I, 1})
            al세금_품목.Add(New Integer() {I, 2})
            al세금_품목.Add(New Integer() {I, 3})
            al세금_품목.Add(New Integer() {I, 4})
            al세금_품목.Add(New Integer() {I, 5})
            al세금_품목.Add(New Integer() {I, 6})
            al세금_품목.Add(New Integer() {I, 7})
            al세금_품목.Add(New Integer() {I, 8})
            al세금_품목.Add(New Integer() {I, 9})
        Next


        '-------------------------------------------------
        '세금_책번호(  수량 - 결재구분계좌 )
        '-------------------------------------------------
        For I = 1 To 5
            ' al세금_합계금액 ends with seven pairs: {1,1} through {1,5}, then {0,7} and {2,0}.
            al세금_합계금액.Add(New Integer() {1, I})
        Next
        al세금_합계금액.Add(New Integer() {0, 7})
        al세금_합계금액.Add(New Integer() {2, 0})


        '-------------------------------------------------
        '폭줄디자인을 위한 셀타입 및 스타일 출력물에 사전설정
        '-------------------------------------------------
        Fp세금_책번호.Sheets(0).DefaultStyle.CellType = ct기본
        ' These defaults cover the whole sheet; the cell-level cell types and alignments set
        ' further down apply on top of them.
        Fp세금_책번호.Sheets(0).DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fp세금_책번호.Sheets(0).DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center

        Fp세금_상호.Sheets(0).DefaultStyle.CellType = ct줄바꿈
        Fp세금_상호.Sheets(0).DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fp세금_상호.Sheets(0).DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center

        Fp세금_작성일.Sheets(0).DefaultStyle.CellType = ct기본
        Fp세금_작성일.Sheets(0).DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fp세금_작성일.Sheets(0).DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center

        Fp세금_품목.Sheets(0).DefaultStyle.CellType = ct기본
        Fp세금_품목.Sheets(0).DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fp세금_품목.Sheets(0).DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center

        Fp세금_합계금액.Sheets(0).DefaultStyle.CellType = ct기본
        Fp세금_합계금액.Sheets(0).DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fp세금_합계금액.Sheets(0).DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center


        ' Only cells (1,1) and (1,8) of Fp세금_상호 show vertical top-down text; the rest keep the
        ' wrapping ct줄바꿈 type.
        Fp세금_상호.Sheets(0).Cells(1, 1).CellType = ct세로쓰기
        Fp세금_상호.Sheets(0).Cells(1, 8).CellType = ct세로쓰기


        '메모TEXT박스는 라벨처럼 열의 넓이에 따라서 자동으로 사이즈 조절되니까
        Fp세금_작성일.Sheets(0).Cells(1, 27).CellType = ct줄바꿈

        ' Cells(r1, c1, r2, c2) covers rows 1 to 4. Columns 3–4 and 9 are left-aligned, and
        ' columns 5–8 are right-aligned.
        Fp세금_품목.Sheets(0).Cells(1, 3, 4, 4).HorizontalAlignment = CellHorizontalAlignment.Left '품목
        Fp세금_품목.Sheets(0).Cells(1, 9, 4, 9).HorizontalAlignment = CellHorizontalAlignment.Left '금액
        Fp세금_품목.Sheets(0).Cells(1, 5, 4, 8).HorizontalAlignment = CellHorizontalAlignment.Right

        Fp세금_합계금액.Sheets(0).Cells(1, 1, 1, 5).HorizontalAlignment = CellHorizontalAlignment.Right

        ' The flag stays raised for all five layout calls and drops only after the last one.
        is그리드설정중 = True
        F폭줄디자인(Fp세금_책번호.Sheets(0), c디폴트세금_책번호, cField세금_책번호)
        F폭줄디자인(Fp세금_상호.Sheets(0), c디폴트세금_상호, cField세금_상호)
        F폭줄디자인(Fp세금_작성일.Sheets(0), c디폴트세금_작성일, cField세금_작성일)
        F폭줄디자인(Fp세금_품목.Sheets(0), c디폴트세금_품목, cField세금_품목)
        F폭줄디자인(Fp세금_합계금액.Sheets(0), c디폴트세금_합계금액, cField세금_합계금액)
        is그리드설정중 = False

        '키입력방지
        F스프레드콘트롤키무력화(Fp세금_책번호)
        F스프레드콘트롤키무력화(Fp세금_상호)
        F스프레드콘트롤키무력화(Fp세금_작성일)
        F스프레드콘트롤키무력화(Fp세금_품목)
        F스프레드콘트롤키무력화(Fp세금_합계금액)


    End Sub

    ''' <summary>
    ''' The voucher sheet takes the same styling steps as the tax-invoice sheets. When cfgJPR_EA is
    ''' not 0, eight rows starting at index 15 (rows 15–22) are removed before F폭줄디자인 runs, so the
    ''' layout goes onto the shorter sheet.
    ''' </summary>
    Private Sub F출력물화면관련변수호출회계전표()
        Fp회계전표.Sheets(0).DefaultStyle.CellType = ct기본
        Fp회계전표.Sheets(0).DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
        Fp회계전표.Sheets(0).DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center

        ' This alignment covers column 5, rows 5–22, and is set before any rows are removed.
        Fp회계전표.Sheets(0).Cells(5, 5, 22, 5).HorizontalAlignment = CellHorizontalAlignment.Left

        If cfgJPR_EA = 0 Then
            c디폴트회계전표 = "1362880"
        Else
            c디폴트회계전표 = "1363100"
            Fp회계전표.Sheets(0).RemoveRows(15, 8)
        End If

        is그리드설정중 = True
        F폭줄디자인(Fp회계전표.Sheets(0), c디폴트회계전표, cField회계전표)
        is그리드설정중 = False

        F스프레드콘트롤키무력화(Fp회계전표)

    End Sub

#End Region

#Region " 폭줄화면 - 폭줄 파일 저장 ( 종료 ) "

    ''' <summary>
    ''' The font is saved first, then each sheet's layout. Both item sheets are always saved, but
    ''' only one of the two Fp거래_상호 targets is written, chosen by ck48라인.
    ''' </summary>
    Private Sub F출력물폭줄값저장()

        Call F폰트저장()

        '-------------------------------------------------
        '거래_상호 및 작성일 폭줄값 저장 
        '-------------------------------------------------
        F폭줄저장(Fp세금_책번호.Sheets(0), cField세금_책번호)
        F폭줄저장(Fp세금_상호.Sheets(0), cField세금_상호)
        F폭줄저장(Fp세금_작성일.Sheets(0), cField세금_작성일)
        F폭줄저장(Fp세금_품목.Sheets(0), cField세금_품목)
        F폭줄저장(Fp세금_합계금액.Sheets(0), cField세금_합계금액)

        If ck48라인.Checked = True Then
            F폭줄저장(Fp거래_상호.Sheets(0), cField거래_상호48)
        Else
            F폭줄저장(Fp거래_상호.Sheets(0), cField거래_상호)
        End If

        F폭줄저장(Fp거래_품목.Sheets(0), cField거래_품목)
        F폭줄저장(Fp거래_품목48.Sheets(0), cField거래_품목48)
        F폭줄저장(Fp회계전표.Sheets(0), cField회계전표)


    End Sub

#End Region

#Region " 폭줄화면 - 완료 버튼 이벤트 "
    ''' <summary>
    ''' Saves without asking and then closes.
    ''' </summary>
    Private Sub bt저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt저장.Click
        Call F출력물폭줄값저장()
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' Answering No leaves the form open with edits kept.
        If MsgBox("저장하지 않고 닫으시겠습니까 ?", MsgBoxStyle.YesNo, "정보") = MsgBoxResult.No Then
            Exit Sub
        End If
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Reloads preset layouts for the current tab only: 0 is the trade statement, 1 the tax
    ''' invoice, 2 the voucher. All paths end by resetting every sheet's default font to the fixed
    ''' values below and calling F기본값주기.
    ''' </summary>
    Private Sub bt여백정보호출_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt여백정보호출.Click
        Dim strFontSize As String
        Dim strFontStyle As String
        Dim strFont As String

        strFontSize = "12"
        strFontStyle = "0"
        strFont = "맑은고딕"


        Dim strPrinterModel As String

        '현재 지정된 문서의 페이지속성(인쇄대상)을 조사
        Select Case TabControl1.SelectedIndex
            Case 0
                strPrinterModel = "거래명세서"
            Case 1
                strPrinterModel = "계산서출력물"
            Case 2
                strPrinterModel = "회계전표"
        End Select

        If MsgBox("기존" & strPrinterModel & "의 출력물라인을 현재 선택한 프리터모델(" & cb프린터모델.Text & ")의 출력물라인으로 변경 하시겠습니까?", MsgBoxStyle.YesNo, strPrinterModel & "의 출력물라인을 기본설정 출력물범위로 변경에 대한 확인") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim n As Integer
        ' Index 0 takes layouts from this form's fields; any other index reads that row of a모델별폭줄.
        n = cb프린터모델.SelectedIndex

        If n = 0 Then
            Select Case TabControl1.SelectedIndex
                Case 0
                    ' When cfg숫자 returns 1, qqn and qqo are used and Fp거래_품목48 is left unchanged.
                    ' Otherwise the preset for Fp거래_상호 follows ck48라인, as it does when saving.
                    If cfg숫자("출력물설정Temp", "기본설정값복사", "") = 1 Then
                        F폭줄디자인(Fp거래_상호.Sheets(0), qqn, "")
                        F폭줄디자인(Fp거래_품목.Sheets(0), qqo, "")
                    Else
                        If ck48라인.Checked = True Then
                            F폭줄디자인(Fp거래_상호.Sheets(0), c디폴트거래_상호48, "")
                        Else
                            F폭줄디자인(Fp거래_상호.Sheets(0), c디폴트거래_상호, "")
                        End If

                        F폭줄디자인(Fp거래_품목.Sheets(0), c디폴트거래_품목, "")
                        F폭줄디자인(Fp거래_품목48.Sheets(0), c디폴트거래_품목48, "")
                    End If

                    ' On tab 0 with model index 0, both stored trade-statement offsets and
                    ' cfgGPR_LEFT and cfgSPR_LEFT are set to 0. Tabs 1 and 2 leave them as they
                    ' are.
                    Cfg("거래명세서_1", 0)
                    Cfg("거래명세서_2", 0) '거래명세서출력물라인조절
                    cfgGPR_LEFT = 0
                    cfgSPR_LEFT = 0

                Case 1
                    If cfgFS_CD_MENU = 5 Then
                        F폭줄디자인(Fp세금_책번호.Sheets(0), qpt, "")
                        F폭줄디자인(Fp세금_상호.Sheets(0), qpu, "")
                        F폭줄디자인(Fp세금_작성일.Sheets(0), qpv, "")
                        F폭줄디자인(Fp세금_품목.Sheets(0), qpw, "")
                        F폭줄디자인(Fp세금_합계금액.Sheets(0), qpx, "")
                    Else
                        F폭줄디자인(Fp세금_책번호.Sheets(0), c디폴트세금_책번호, "")
                        F폭줄디자인(Fp세금_상호.Sheets(0), c디폴트세금_상호, "")
                        F폭줄디자인(Fp세금_작성일.Sheets(0), c디폴트세금_작성일, "")
                        F폭줄디자인(Fp세금_품목.Sheets(0), c디폴트세금_품목, "")
                        F폭줄디자인(Fp세금_합계금액.Sheets(0), c디폴트세금_합계금액, "")
                    End If


                Case 2
                    F폭줄디자인(Fp회계전표.Sheets(0), c디폴트회계전표, "")
            End Select

            ' Skips the a모델별폭줄 lookup but still runs the font reset at END_.
            GoTo END_
        End If

        ' Same value as n. It chooses the a모델별폭줄 row, so model index 3 reads a모델별폭줄(3, 1) through a모델별폭줄(3,
        ' 12).
        Dim iRow As Integer = cb프린터모델.SelectedIndex

        Select Case TabControl1.SelectedIndex
            Case 0
                If ck48라인.Checked = True Then
                    F폭줄디자인(Fp거래_상호.Sheets(0), a모델별폭줄(iRow, 8), "")
                Else
                    F폭줄디자인(Fp거래_상호.Sheets(0), a모델별폭줄(iRow, 6), "")
                End If

                F폭줄디자인(Fp거래_품목.Sheets(0), a모델별폭줄(iRow, 7), "")
                F폭줄디자인(Fp거래_품목48.Sheets(0), a모델별폭줄(iRow, 9), "")

                ' The text from a모델별폭줄 column 11 goes through drVAL and then CInt, and the result is
                ' both kept in cfgGPR_LEFT and stored under the key "거래명세서_1".
                cfgGPR_LEFT = CInt(drVAL(a모델별폭줄(iRow, 11), True))
                Cfg("거래명세서_1", cfgGPR_LEFT)


            Case 1
                F폭줄디자인(Fp세금_책번호.Sheets(0), a모델별폭줄(iRow, 1), "")
                F폭줄디자인(Fp세금_상호.Sheets(0), a모델별폭줄(iRow, 2), "")
                F폭줄디자인(Fp세금_작성일.Sheets(0), a모델별폭줄(iRow, 3), "")
                F폭줄디자인(Fp세금_품목.Sheets(0), a모델별폭줄(iRow, 4), "")
                F폭줄디자인(Fp세금_합계금액.Sheets(0), a모델별폭줄(iRow, 5), "")

                ' The tax-invoice margin comes from column 12 and is stored under "계산서출력물". The
                ' voucher tab sets no margin.
                cfgSPR_LEFT = CInt(drVAL(a모델별폭줄(iRow, 12), True))
                Cfg("계산서출력물", cfgSPR_LEFT)

            Case 2
                F폭줄디자인(Fp회계전표.Sheets(0), a모델별폭줄(iRow, 10), "")
        End Select

' Every branch reaches this point. Val("12") gives 12 and style 0 is FontStyle.Regular, so each
' sheet gets its own new 12-point regular Font.
END_:

        Fp거래_상호.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(strFont, CSng(Val(strFontSize)), CType(CInt(Val(strFontStyle)), FontStyle), GraphicsUnit.Point)
        Fp거래_품목.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(strFont, CSng(Val(strFontSize)), CType(CInt(Val(strFontStyle)), FontStyle), GraphicsUnit.Point)
        Fp거래_품목48.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(strFont, CSng(Val(strFontSize)), CType(CInt(Val(strFontStyle)), FontStyle), GraphicsUnit.Point)

        Fp세금_책번호.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(strFont, CSng(Val(strFontSize)), CType(CInt(Val(strFontStyle)), FontStyle), GraphicsUnit.Point)
        Fp세금_상호.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(strFont, CSng(Val(strFontSize)), CType(CInt(Val(strFontStyle)), FontStyle), GraphicsUnit.Point)
        Fp세금_품목.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(strFont, CSng(Val(strFontSize)), CType(CInt(Val(strFontStyle)), FontStyle), GraphicsUnit.Point)
        Fp세금_작성일.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(strFont, CSng(Val(strFontSize)), CType(CInt(Val(strFontStyle)), FontStyle), GraphicsUnit.Point)

        ' This cell-level font overrides the sheet default just reset, so these cells keep qra.
        Fp세금_작성일.Sheets(0).Cells(2, 5, 2, 26).Font = qra

        Fp세금_합계금액.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(strFont, CSng(Val(strFontSize)), CType(CInt(Val(strFontStyle)), FontStyle), GraphicsUnit.Point)

        Fp회계전표.Sheets(0).DefaultStyle.Font = New System.Drawing.Font(strFont, CSng(Val(strFontSize)), CType(CInt(Val(strFontStyle)), FontStyle), GraphicsUnit.Point)

        ' Passes this handler's own sender and e through.
        Call F기본값주기(sender, e)

    End Sub


#Region " 폭줄 조절에 따른 영향 "

    ''' <summary>
    ''' Only the first column range in the event is examined. A change to column 0 is copied to the
    ''' other four tax-invoice sheets and to up왼쪽여백. A change to any column from 3 to 8 is copied to
    ''' the rest of that range: dragging column 5 to 40 sets columns 3, 4, 6, 7 and 8 to 40.
    ''' </summary>
    Private Sub Fp세금_책번호_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp세금_책번호.ColumnWidthChanged
        Dim iCol, iColCurrent As Integer
        Dim I As Integer

        iCol = e.ColumnList(0).FirstColumn
        ' Width is a Single; with Option Strict Off it is implicitly rounded into the Integer.
        iColCurrent = Fp세금_책번호.Sheets(0).Columns(iCol).Width

        '첫번째 열 수정 (모든 열에 반영 )
        If iCol = 0 Then
            Fp세금_상호.Sheets(0).Columns(0).Width = iColCurrent
            Fp세금_작성일.Sheets(0).Columns(0).Width = iColCurrent
            Fp세금_품목.Sheets(0).Columns(0).Width = iColCurrent
            Fp세금_합계금액.Sheets(0).Columns(0).Width = iColCurrent
        End If

        '마지막열 수정 (상호~합계열) 
        If iCol >= 3 And iCol <= 8 Then
            For I = 3 To 8
                If I = iCol Then
                Else
                    Fp세금_책번호.Sheets(0).Columns(I).Width = iColCurrent
                End If
            Next
        End If

        ' The flag is raised only while the margin control is set from the sheet.
        If iCol = 0 Then
            is그리드설정중 = True
            up왼쪽여백.Value = Math.Max(up왼쪽여백.Minimum, Math.Min(up왼쪽여백.Maximum, CDec(Fp세금_책번호.Sheets(0).Columns(0).Width)))
            is그리드설정중 = False
        End If

    End Sub

    ''' <summary>
    ''' Rows 1 and 2 are kept equal, and row 0 drives up윗여백. Any changed row at index 1 or more sets
    ''' rows 1 and 2: resizing row 3 to 20 makes both rows 20.
    ''' </summary>
    Private Sub Fp세금_책번호_RowHeightChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles Fp세금_책번호.RowHeightChanged
        Dim iRow, iCurrentRow As Integer
        Dim I As Integer
        iRow = e.RowList(0).FirstRow
        iCurrentRow = Fp세금_책번호.Sheets(0).Rows(iRow).Height

        If iRow >= 1 Then
            For I = 1 To 2
                If I = iRow Then
                Else
                    Fp세금_책번호.Sheets(0).Rows(I).Height = iCurrentRow
                End If
            Next
        End If


        If iRow = 0 Then
            is그리드설정중 = True
            ' Setting NumericUpDown.Value outside Minimum..Maximum throws. In that case the
            ' control is set to Maximum and row 0 is set to that height.
            Try
                up윗여백.Value = Fp세금_책번호.Sheets(0).Rows(0).Height
            Catch ex As Exception
                up윗여백.Value = up윗여백.Maximum
                Fp세금_책번호.Sheets(0).Rows(0).Height = System.Convert.ToSingle(up윗여백.Maximum)
            End Try
            is그리드설정중 = False
        End If


    End Sub

    ''' <summary>
    ''' Only column 0 is shared with the other four sheets; the other columns of Fp세금_상호 stay
    ''' independent, and up왼쪽여백 is not updated here.
    ''' </summary>
    Private Sub Fp세금_상호_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp세금_상호.ColumnWidthChanged
        Dim iCol, iColCurrent As Integer

        iCol = e.ColumnList(0).FirstColumn
        '첫번째 열수정 (모든 열에 반영)
        If iCol = 0 Then
            iColCurrent = Fp세금_상호.Sheets(0).Columns(0).Width
            Fp세금_책번호.Sheets(0).Columns(0).Width = iColCurrent
            Fp세금_작성일.Sheets(0).Columns(0).Width = iColCurrent
            Fp세금_품목.Sheets(0).Columns(0).Width = iColCurrent
            Fp세금_합계금액.Sheets(0).Columns(0).Width = iColCurrent
        End If
    End Sub

    ''' <summary>
    ''' Rows 1 to 4 are kept equal only when cfgFS_CD_MENU is 11. Otherwise each row keeps its own
    ''' height.
    ''' </summary>
    Private Sub Fp세금_상호_RowHeightChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles Fp세금_상호.RowHeightChanged
        Dim iRow, iCurrentRow As Integer
        Dim I As Integer
        iRow = e.RowList(0).FirstRow

        If iRow >= 1 And cfgFS_CD_MENU = 11 Then
            iCurrentRow = Fp세금_상호.Sheets(0).Rows(iRow).Height
            For I = 1 To 4

                If I = iRow Then
                Else
                    Fp세금_상호.Sheets(0).Rows(I).Height = iCurrentRow
                End If
            Next
        End If

    End Sub
#End Region


End Class
