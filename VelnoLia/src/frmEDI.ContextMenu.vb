Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports System.IO.Ports '시리얼 포트 사용에 필요 

Partial Public Class frmEDI
    Inherits Form

  
    ''' <summary>
    ''' Registers the active row's customer. DbAppend receives the code, name, representative,
    ''' business number, address and business type fields, and a positive return is used as the id
    ''' for the customer form opened in edit mode.
    ''' </summary>
    Private Sub ctm거래처추가_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm거래처추가.Click
        Dim c거래처검색 As GuraeGet
        Dim vj거래처 As Integer
        Dim i As Integer


        Dim s3 As String


        '거래처 검색
        If Fp외부.Sheets(0).RowCount = 0 Then Exit Sub
        ' The empty-grid check above keeps ActiveRowIndex from being read when there are no rows.
        i = Fp외부.Sheets(0).ActiveRowIndex

        s3 = Fp외부.Sheets(0).Cells(i, fp외부유틸.pos("거래처코드")).Text
        Dim 거래처명 As String
        거래처명 = Fp외부.Sheets(0).Cells(i, fp외부유틸.pos("거래처명")).Text
        Dim 대표자 As String = Fp외부.Sheets(0).Cells(i, fp외부유틸.pos("대표자")).Text
        Dim 사업자번호 As String = Fp외부.Sheets(0).Cells(i, fp외부유틸.pos("사업자번호")).Text
        Dim 주소 As String = Fp외부.Sheets(0).Cells(i, fp외부유틸.pos("주소")).Text
        Dim 업태 As String = Fp외부.Sheets(0).Cells(i, fp외부유틸.pos("업태")).Text
        Dim 업종 As String = Fp외부.Sheets(0).Cells(i, fp외부유틸.pos("업종")).Text
        c거래처검색 = New GuraeGet("거래처정보 : 수정", 0, 0, 0)
        vj거래처 = c거래처검색.DbAppend(s3, 거래처명, 대표자, 사업자번호, 주소, 업태, 업종, 0)
        If vj거래처 > 0 Then
            Dim a거래처 As Object = MainUt.F거래처화면("거래처정보 : 수정", vj거래처, 0, 0)
            a거래처.SpreadReadOnly = False
            a거래처.NewRegister()
            ' When the form ends with OK, it is confirmed as if Enter were pressed. Otherwise, an
            ' XBROW list is opened in add mode for the same id.
            If a거래처.DialogResult = Windows.Forms.DialogResult.OK Then
                a거래처.ShowOk()  'Enter처럼 OK
            Else
                a거래처 = New XBROW("거래처정보", True)
                a거래처.AddMode = True
                a거래처.NewRegister(vj거래처)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Passes only the active row's part number and name to MAINUT3.ITEMEDIT; the flags select how
    ''' that search behaves.
    ''' </summary>
    Private Sub ctm품목검색_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm품목검색.Click
        Dim 품번 As String
        Dim 제품명 As String

        If Fp외부.Sheets(0).RowCount = 0 Then Exit Sub
        Dim i As Integer = Fp외부.Sheets(0).ActiveRowIndex

        품번 = Fp외부.Sheets(0).Cells(i, fp외부유틸.pos("품번")).Text
        제품명 = Fp외부.Sheets(0).Cells(i, fp외부유틸.pos("품명")).Text

        Dim Rt() As String = MAINUT3.ITEMEDIT(0, 품번, 제품명, False, True, False, True)

    End Sub

    ''' <summary>
    ''' Follows ctm거래처추가_Click for products. Part number, name and barcode go to DbAppend, and a positive id
    ''' opens the product form for new registration, with no fallback when the result is not OK.
    ''' </summary>
    Private Sub ctm품목추가_Click(ByVal a As Object, ByVal b As System.EventArgs) Handles ctm품목추가.Click
        Dim c품목검색 As ItemGet
        Dim vj제품 As Integer
        Dim i As Integer


        Dim s2 As String

        If Fp외부.Sheets(0).RowCount = 0 Then Exit Sub
        i = Fp외부.Sheets(0).ActiveRowIndex

        Dim 품번 As String = Fp외부.Sheets(0).Cells(i, fp외부유틸.pos("품번")).Text
        s2 = Fp외부.Sheets(0).Cells(i, fp외부유틸.pos("품명")).Text
        Dim 바코드 As String = Fp외부.Sheets(0).Cells(i, fp외부유틸.pos("바코드")).Text
        c품목검색 = New ItemGet("품목선택", 0, 1)
        vj제품 = c품목검색.DbAppend(품번, s2, 0, 바코드)
        If vj제품 > 0 Then
            Dim a품목 As Object = MainUt.F품목화면("품목정보 : 추가", vj제품, False)
            a품목.SpreadReadOnly = False
            a품목.NewRegister()
            If a품목.DialogResult = Windows.Forms.DialogResult.OK Then a품목.ShowOk()  'Enter처럼 OK
        End If
    End Sub

    ''' <summary>
    ''' Turns the timer off before focusing, so each start of tmFocus produces a single focus
    ''' return.
    ''' </summary>
    Private Sub tmFocus_Tick(ByVal a As Object, ByVal b As System.EventArgs) Handles tmFocus.Tick
        tmFocus.Enabled = False
        Me.Focus()
    End Sub


End Class
