Option Explicit On 

Imports VelnoLia.util_class
Imports VelnoLia.util
Imports System.Windows.Forms
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports VelnoLia.BagItemClass

#Region "클래스"

Partial Public Class BARCODE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the chosen start cell, label items, alignments and fonts from the form, hands them to
    ''' a ListBarCode in test mode and shows it in a modal preview. Afterwards it renumbers the 13
    ''' by 5 grid.
    ''' </summary>
    Private Sub bt바코드1_테스트인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt바코드1_테스트인쇄.Click
        If Functions.잠금처리(480) = False Then Exit Sub

        Dim i As Integer
        Dim j As Integer
        Dim xx As Integer

        ' The start position is a flat index counted row by row across the start grid. For
        ' example, with 5 columns, row 2 and column 3 give 2*5+3 = 13. With no active cell it
        ' falls back to 0.
        Dim row As Integer = Fp시작위치S.ActiveRowIndex
        Dim col As Integer = Fp시작위치S.ActiveColumnIndex

        If row < 0 Or col < 0 Then
            n시작위치 = 0
        Else
            n시작위치 = row * Fp시작위치S.ColumnCount + col
        End If

        F라벨사이즈설정(13, 5)

        ' The clear starts at row 1 and column 1, so row 0 and column 0 are left as they are.
        Fp전체여백S.ClearRange(1, 1, Fp전체여백S.RowCount, Fp전체여백S.ColumnCount, True)

        ' Index k here matches the cell that F라벨설정 writes for the same combo box: 0 is (0,0), 1 is
        ' (0,1), and 2 to 5 are rows 1 to 4 of column 0. p정렬 and oFont below use the same order.
        a라벨내용(0) = cb바코드1_항목1.Text
        a라벨내용(1) = cb바코드1_항목1_2.Text
        a라벨내용(2) = cb바코드1_항목2.Text
        a라벨내용(3) = cb바코드1_항목3.Text
        a라벨내용(4) = cb바코드1_항목4.Text
        a라벨내용(5) = cb바코드1_항목5.Text

        p정렬(0) = cb바코드1_정렬1.SelectedIndex
        p정렬(1) = cb바코드1_정렬1_2.SelectedIndex
        p정렬(2) = cb바코드1_정렬2.SelectedIndex
        p정렬(3) = cb바코드1_정렬3.SelectedIndex
        p정렬(4) = cb바코드1_정렬4.SelectedIndex
        p정렬(5) = cb바코드1_정렬5.SelectedIndex

        ' The preview prints the grid lines and border of Fp전체여백 but not its row or column
        ' headers.
        With Fp전체여백S.PrintInfo
            .ShowColumnHeaders = False
            .ShowGrid = True
            .ShowRowHeaders = False
            .Preview = True
            .UseMax = False
            .ShowBorder = True
        End With

        ' Sets a page range wide enough to cover every page of the single test sheet.
        config.PageStart = 1
        config.PageEnd = 99999
        config.TotalPage = 1

        ' The print document takes the form's shared coordinates, rectangles, item texts,
        ' alignments and start index as they stand now. is테스트 marks this run as a test print.
        Dim pd As New ListBarCode
        pd.f = f
        pd.is테스트 = True
        pd.FpS = Fp전체여백S
        pd.Fp바코드 = Fp전체여백
        pd.al전체좌표 = al전체좌표
        pd.a라벨내용 = a라벨내용
        pd.a사각형 = p사각형
        pd.p정렬 = p정렬
        pd.n시작위치 = n시작위치
        ' The left margin is taken from the text box as an integer before the preview is built.
        pd.p바코드좌우여백 = CInt(drVAL(tb바코드1왼쪽여백.Text, True))

        '디폴트폰트
        pd.oFont(0) = Fp바코드1S.Cells(0, 0).Font
        ' Each font is read from the preview cell that shows the same item, so a font follows its
        ' label item by index.
        pd.oFont(1) = Fp바코드1S.Cells(0, 1).Font
        pd.oFont(2) = Fp바코드1S.Cells(1, 0).Font
        pd.oFont(3) = Fp바코드1S.Cells(2, 0).Font
        pd.oFont(4) = Fp바코드1S.Cells(3, 0).Font
        pd.oFont(5) = Fp바코드1S.Cells(4, 0).Font

        Dim Form As New frmPREVIEW
        Form.PD = pd
        Form.isLandScape = False
        Form.autoCenter = False
        Form.is중간범위인쇄 = True
        ' ShowDialog is modal, so the renumbering below only runs after the preview is closed.
        Form.ShowDialog()
        Form.Dispose()

        ' Fills cells 1..13 by 1..5 with a running count, row by row, prefixed by sp. xx starts at
        ' 0, so cell (1,1) gets 1, cell (2,1) gets 6 and cell (13,5) gets 65.
        For i = 1 To 13
            For j = 1 To 5
                xx = xx + 1
                Fp전체여백S.Cells(i, j).Text = sp & PSTR(xx)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Any change in one of the six item combo boxes rebuilds the label preview through F라벨설정.
    ''' </summary>
    Private Sub 라벨설정값변경(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cb바코드1_항목1.SelectedIndexChanged, cb바코드1_항목2.SelectedIndexChanged, cb바코드1_항목3.SelectedIndexChanged, cb바코드1_항목4.SelectedIndexChanged, cb바코드1_항목5.SelectedIndexChanged, cb바코드1_항목1_2.SelectedIndexChanged
        F라벨설정()
    End Sub

    ''' <summary>
    ''' Asks first and stops on No. Otherwise it applies the sizes held in s전체여백크기 to the
    ''' whole-sheet grid and those in s바코드1크기 to the single-label grid.
    ''' </summary>
    Private Sub bt바코드1_디폴트_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt바코드1_디폴트.Click
        If MsgBox("라벨사이즈를 초기화 하시겠습니까", MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then
            Exit Sub
        End If
        '전체크기
        fpUTIL.F폭줄디자인(Fp전체여백.Sheets(0), s전체여백크기, "")
        '라벨크기
        fpUTIL.F폭줄디자인(Fp바코드1.Sheets(0), s바코드1크기, "")
    End Sub

    Private Sub bt바코드2_저장_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt바코드2_저장.Click
        If Functions.잠금처리(472) = False Then Exit Sub

        ' The selected format index picks the slot in a바코드2크기 and a바코드2설정 and also the XML file
        ' number.
        Dim cnt As Integer = cb바코드2_양식.SelectedIndex

        fpUTIL.F폭줄저장(Fp바코드2.Sheets(0), a바코드2크기(cnt))

        ' The setting string is built in this order: across count, down count, side margin, then
        ' the outline, barcode-code and quantity-unit flags as O or X, and last the top and bottom
        ' margin. Code that reads it back depends on this order and on the widths given to ASPACE.
        a바코드2설정(cnt) = ASPACE(cb바코드2_가로갯수.Text.Trim, 2) & _
        ASPACE(cb바코드2_세로갯수.Text.Trim, 2) & _
        ASPACE(tb바코드2좌우여백.Text.Trim, 3) & _
        StrIF(ck외곽선인쇄.Checked, "O", "X") & _
        StrIF(ck바코드코드.Checked, "O", "X") & _
                  StrIF(ck수량단위인쇄.Checked, "O", "X") & _
                  ASPACE(tb바코드2상하여백.Text.Trim, 3)

        ' The file name puts "0" before the index. Index 2, for example, saves 바코드2양식_02.XML.
        Fp바코드2.Save("\환경\바코드2양식_0" & cnt & ".XML", False)

        TabControl1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Copies the item texts and alignments into the preview sheet, then calls 바코드1폰트셋. Unlike the
    ''' other handlers, it stops when 잠금처리 returns True.
    ''' </summary>
    Private Sub F라벨설정()
        If Functions.잠금처리(476) = True Then Exit Sub

        Fp바코드1S.Cells(0, 0).Text = cb바코드1_항목1.Text
        Fp바코드1S.Cells(0, 1).Text = cb바코드1_항목1_2.Text
        Fp바코드1S.Cells(1, 0).Text = cb바코드1_항목2.Text
        Fp바코드1S.Cells(2, 0).Text = cb바코드1_항목3.Text
        Fp바코드1S.Cells(3, 0).Text = cb바코드1_항목4.Text
        Fp바코드1S.Cells(4, 0).Text = cb바코드1_항목5.Text

        ' SelectedIndex is shifted by one, so the first entry, index 0, sets alignment value 1.
        Fp바코드1S.Cells(0, 0).HorizontalAlignment = cb바코드1_정렬1.SelectedIndex + 1
        Fp바코드1S.Cells(0, 1).HorizontalAlignment = cb바코드1_정렬1_2.SelectedIndex + 1
        Fp바코드1S.Cells(1, 0).HorizontalAlignment = cb바코드1_정렬2.SelectedIndex + 1
        Fp바코드1S.Cells(2, 0).HorizontalAlignment = cb바코드1_정렬3.SelectedIndex + 1
        Fp바코드1S.Cells(3, 0).HorizontalAlignment = cb바코드1_정렬4.SelectedIndex + 1
        Fp바코드1S.Cells(4, 0).HorizontalAlignment = cb바코드1_정렬5.SelectedIndex + 1

        Call 바코드1폰트셋("", True)
    End Sub

    ''' <summary>
    ''' Keeps all 13 label rows the same height: the first changed row's new height is copied to
    ''' rows 1 to 13. A change to row 0 is ignored.
    ''' </summary>
    Private Sub Fp전체여백_RowHeightChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.RowHeightChangedEventArgs) Handles Fp전체여백.RowHeightChanged
        If Functions.잠금처리(488) = False Then Exit Sub

        Dim i As Integer

        Dim row As Integer = e.RowList(0).Index
        If row < 1 Then Exit Sub
        With Fp전체여백.Sheets(0)

            Dim 높이 As Integer = .Rows(row).Height
            For i = 1 To 13
                If Not i = row Then
                    .Rows(i).Height = 높이
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Keeps columns 1 to 5 the same width in the same way. Column 0 is left alone.
    ''' </summary>
    Private Sub Fp전체여백_ColumnWidthChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles Fp전체여백.ColumnWidthChanged
        If Functions.잠금처리(492) = False Then Exit Sub

        Dim i As Integer

        Dim col As Integer = e.ColumnList(0).Index
        If col < 1 Then Exit Sub
        With Fp전체여백.Sheets(0)

            Dim 폭 As Integer = .Columns(col).Width
            For i = 1 To 5 '5칸
                If Not i = col Then
                    .Columns(i).Width = 폭
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Fills the print grid with one row per remembered code found in the query result. It also
    ''' picks the price column, derives price texts and recounts the print total at the end.
    ''' </summary>
    Private Sub F기억품목채우기()
        If Functions.잠금처리(496) = False Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        With fp주유틸
            '출고번호로 조회하기
            Dim 출고번호 As Integer

            Dim sql As String = ""
            ' Joins every remembered code into one string, each followed by ", ".
            For i = 0 To al품목코드기억.Count - 1
                출고번호 = al품목코드기억(i)
                sql = sql & 출고번호 & ", "
            Next
            sql = "SELECT " & drLEFT(sql, sql.Length - 2) & ") "

            Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(config.ConnStr)
            Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sql, cn) : Dim LcmDs As New DataTable()

            da.Fill(LcmDs)
            ' DefaultView.Find searches on the Sort key, so the view must be sorted by 품목코드 before
            ' the lookups below.
            LcmDs.DefaultView.Sort = "품목코드"

            ' The grid first gets one row per remembered code. Codes missing from the result are
            ' skipped, and cnt only advances on a match, so filled rows stay packed at the top.
            fpS.RowCount = al품목코드기억.Count

            Dim cnt As Integer = -1
            For i = 0 To al품목코드기억.Count - 1
                출고번호 = al품목코드기억(i)

                '기간출고내역에 없는자료인경우(결번 - 발주여부 : -1) 제외처리
                '20090122
                Dim idx As Integer = LcmDs.DefaultView.Find(출고번호)
                If idx > -1 Then '있다면
                    cnt = cnt + 1
                    Dim dv As DataRowView = LcmDs.DefaultView.Item(idx)

                    fpS.Cells(cnt, .pos("선택", True, True)).Value = True
                    fpS.Cells(cnt, .pos("약품코드", True, True)).Text = dv("품목코드")
                    fpS.Cells(cnt, .pos("품목명", True, True)).Text = dv("품목명")

                    fpS.Cells(cnt, .pos("규격", True, True)).Text = dv("규격")
                    ' Quantities come from al품목수량기억 at i, not cnt, because that list runs parallel
                    ' to the code list.
                    fpS.Cells(cnt, .pos("수량", True, True)).Text = al품목수량기억(i)
                    fpS.Cells(cnt, .pos("단위", True, True)).Text = dv("단위")
                    fpS.Cells(cnt, .pos("바코드", True, True)).Text = dv("바코드")
                    fpS.Cells(cnt, .pos("보험코드", True, True)).Text = NullToStr(dv("보험코드"))

                    fpS.Cells(cnt, .pos("업체코드", True, True)).Text = ""
                    fpS.Cells(cnt, .pos("업체명", True, True)).Text = ""

                    fpS.Cells(cnt, .pos("구분", True, True)).Text = ""
                    fpS.Cells(cnt, .pos("생산국가", True, True)).Text = ""
                    fpS.Cells(cnt, .pos("출력관리번호", True, True)).Text = ""
                    fpS.Cells(cnt, .pos("비고", True, True)).Text = ""

                    fpS.Cells(cnt, .pos("바코드체크", True, True)).Text = util.F바코드체크(dv("바코드"))
                    fpS.Cells(cnt, .pos("보험코드체크", True, True)).Text = util.F바코드체크(NullToStr(dv("보험코드")))

                    fpS.Cells(cnt, .pos("수량1", True, True)).Text = al품목수량기억(i) '수량
                    fpS.Cells(cnt, .pos("수량2", True, True)).Text = "" '그룹명
                    fpS.Cells(cnt, .pos("수량3", True, True)).Text = ""
                    fpS.Cells(cnt, .pos("수량4", True, True)).Text = ""



                    ' xiValue3 values 2 to 6 pick 단가B to 단가F, and any other value picks 단가A. For
                    ' example, 4 uses 단가D.
                    Select Case xiValue3

                        Case 2 : fpS.Cells(cnt, .pos("단가", True, True)).Text = TRA(dv("단가B"), config.xxPICPR, "", -1, -1)
                        Case 3 : fpS.Cells(cnt, .pos("단가", True, True)).Text = TRA(dv("단가C"), config.xxPICPR, "", -1, -1)
                        Case 4 : fpS.Cells(cnt, .pos("단가", True, True)).Text = TRA(dv("단가D"), config.xxPICPR, "", -1, -1)
                        Case 5 : fpS.Cells(cnt, .pos("단가", True, True)).Text = TRA(dv("단가E"), config.xxPICPR, "", -1, -1)
                        Case 6 : fpS.Cells(cnt, .pos("단가", True, True)).Text = TRA(dv("단가F"), config.xxPICPR, "", -1, -1)

                            '상정처럼단위로 조회하는거면 여기 다수정해야하니 일단은 제외처리함

                        Case Else : fpS.Cells(cnt, .pos("단가", True, True)).Text = TRA(dv("단가A"), config.xxPICPR, "", -1, -1)

                    End Select

                    ' The unit price text is parsed back and multiplied by 1.1. For example, 1000
                    ' gives 1100.
                    fpS.Cells(cnt, .pos("부가세", True, True)).Text = TRA(CDec(drVAL(fpS.Cells(cnt, .pos("단가", True, True)).Text, True) * 1.1), config.xxPICPR, "", -1, -1)
                    ' 가격 and VAT포함 are both the trimmed unit price text with a ₩ in front.
                    fpS.Cells(cnt, .pos("가격", True, True)).Text = "₩" & fpS.Cells(cnt, .pos("단가", True, True)).Text.Trim
                    fpS.Cells(cnt, .pos("VAT포함", True, True)).Text = "₩" & fpS.Cells(cnt, .pos("단가", True, True)).Text.Trim

                    fpS.Cells(cnt, .pos("성분이름", True, True)).Text = NullToStr(dv("성분이름"))
                    fpS.Cells(cnt, .pos("일반명", True, True)).Text = NullToStr(dv("일반명"))

                    ' The word-wrap cell type is set only when the checkbox is ticked, before the
                    ' text is written. Otherwise the cell keeps its current type.
                    If ck줄바꿈인식.Checked Then
                        fpS.Cells(cnt, .pos("포장행렬", True, True)).CellType = util_Farpoint.TxtCellWordwrap
                    End If

                    fpS.Cells(cnt, .pos("포장행렬", True, True)).Text = NullToStr(dv("포장행렬"))
                    fpS.Cells(cnt, .pos("용량", True, True)).Text = NullToStr(dv("용량"))

                    fpS.Cells(cnt, .pos("일수", True, True)).Text = "" & TRA(dv("일수"), config.xxPICPR, "", -1, -1).Trim

                    fpS.Cells(cnt, .pos("재질", True, True)).Text = "" & TRA(dv("재질"), config.xxPICPR, "", -1, -1).Trim
                    fpS.Cells(cnt, .pos("허가번호", True, True)).Text = "" & TRA(dv("허가번호"), config.xxPICPR, "", -1, -1).Trim
                    fpS.Cells(cnt, .pos("효능", True, True)).Text = "" & TRA(dv("효능"), config.xxPICPR, "", -1, -1).Trim
                    fpS.Cells(cnt, .pos("경고", True, True)).Text = "" & TRA(dv("경고"), config.xxPICPR, "", -1, -1).Trim
                    fpS.Cells(cnt, .pos("주의", True, True)).Text = "" & TRA(dv("주의"), config.xxPICPR, "", -1, -1).Trim

                    fpS.Cells(cnt, .pos("초성방식", True, True)).Text = TRA(dv("초성"), config.xxPICEA, "", -1, -1)
                End If
            Next
            ' Trims the grid to the rows actually filled. For example, 5 codes with 2 not found
            ' leave cnt at 2, giving 3 rows. With no match the count becomes 0.
            fpS.RowCount = cnt + 1

            Call qty변동()
            Me.Cursor = Cursors.Arrow
        End With
    End Sub


End Class

#End Region
