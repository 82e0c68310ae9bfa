Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The rights this screen asks for through 권한체크.
    ''' </summary>
    Private Enum 권한SUB
        주요거래처설정 = 1
        회사선택 = 2
    End Enum

    ''' <summary>
    ''' True when the signed-in user lacks the right (the caller then stops); the right is read
    ''' from the user's permission text through config.ChkPass, so nothing is granted without it.
    ''' A menu code outside the program's menu list counts as no right (ChkPass would end the
    ''' program on it).
    ''' </summary>
    Private Function 권한체크(ByVal 항목 As 권한SUB) As Boolean
        Dim s메뉴 As String = HiddenRuntime.eaFkVdCf4("J_LandefenCard1906.권한메뉴")
        If config.F메뉴to인덱스(s메뉴) >= 0 AndAlso config.ChkPass(s메뉴, CInt(항목), "") Then Return False
        MsgBox("관리자승인이 필요합니다.")
        Return True
    End Function

    ''' <summary>
    ''' Puts the grid into edit mode on the active cell.
    ''' </summary>
    Private Sub VGRID_EDITMODE()
        fp.EditMode = True
    End Sub

    ''' <summary>
    ''' Reloads the whole grid.
    ''' </summary>
    Private Sub fp전체조회()
        LoadCardList()
    End Sub

    Private Sub UpdateView()
        fp.Refresh()
    End Sub

    ''' <summary>
    ''' Writes the slip number into the row's 전표번호 cell.
    ''' </summary>
    Private Sub 전표번호표시(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal row As Integer, ByVal 전표번호 As String)
        sheet.Cells(row, pos("전표번호", True, True)).Text = 전표번호
    End Sub

    ''' <summary>
    ''' Clears the row's slip designation and gives it the undesignated look.
    ''' </summary>
    Private Sub 전표지정해지(ByVal row As Integer)
        fpS.Cells(row, pos("전표지정의뢰", True, True)).Text = ""
        fpS.Cells(row, pos("전표번호", True, True)).Text = ""
        색변경미지정(row)
    End Sub

    ''' <summary>
    ''' Writes each row's 속성 label from its 속성순환 number, the way the client selection does.
    ''' </summary>
    Private Sub set속성()
        For i As Integer = 0 To fpS.RowCount - 1
            Dim n As Integer = CInt(util.NullToNum(fpS.Cells(i, pos("속성순환", True, True)).Text))
            fpS.Cells(i, pos("속성", True, True)).Text = config.GURARR(n)
        Next
    End Sub

    Private Sub set조회기간금액표시(ByVal 거래처코드 As Integer, ByVal row As Integer)
    End Sub

    Private Sub PrepareRow(ByVal row As Integer)
    End Sub

    Private Sub SetAttachCell(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal row As Integer, ByVal 첨부파일명 As String)
    End Sub

    Private Sub 거래선출고금액구분읽기(ByVal 거래처코드 As Integer, ByVal row As Integer)
    End Sub

    Private Sub 카드대장기록(ByVal 대장() As String)
    End Sub

    Private Sub CardMatchRow(ByVal row As Integer)
    End Sub

    Private Sub AfterMultiMatch()
    End Sub

    Private Sub AfterBookChange()
    End Sub

    Private Sub SetMatchingDefault(ByVal 기본값 As Integer, ByVal row As Integer)
    End Sub

    Private Sub 전표찾기작업(ByVal row As Integer, ByVal 일치여부 As Boolean, ByVal 불일치여부 As Boolean)
    End Sub

    Private Sub 연결내용표시(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal row As Integer, ByVal 날짜 As String)
    End Sub

    Private Sub S거래처자동화(ByVal row As Integer)
    End Sub

    Private Sub S건수체크()
    End Sub

    Private Sub CheckDangaTextChange(ByVal b변경 As Boolean)
    End Sub

    Private Sub rgScCopy(ByVal row As Integer)
    End Sub

    Private Sub 고객은행등록()
    End Sub

    Private Sub 카드승인등록()
    End Sub

    Private Sub 거래처중복()
    End Sub

    Private Sub 다음None()
    End Sub

    Private Sub 행높이지정(ByVal row As Integer)
    End Sub

    Private Sub 셀선택변경(ByVal 제휴사 As Integer, ByVal row As Integer)
    End Sub

    Private Sub 가격행개조(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal row As Integer, ByVal 수수료 As String)
    End Sub

    Private Sub 행열추가시작과정()
    End Sub

    Private Sub 정렬및서식지정_일단(ByVal b As Boolean)
    End Sub
End Class
