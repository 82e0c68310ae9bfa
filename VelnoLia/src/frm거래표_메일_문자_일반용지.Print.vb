#Region " Imports 선언부 - DataBase 관련 Class Wrapper"
Imports System.Data.SqlClient                       'Sql Server용
Imports FarPoint.Win.Spread
Imports System.Windows.Forms
Imports System.Net.Mail
#End Region

Partial Public Class frm거래표_메일_문자_일반용지
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region 

	''' <summary>
	''' Picks the layout: True uses the 48-line sheet Fp거래48, and False (its default) uses the
	''' 15-line sheet Fp거래15, both in F거래인쇄.
	''' </summary>
	Private G48 As Boolean

	
#Region " Field 선언부"
	''' <summary>
	''' F거래인쇄 reads this sheet's row count as the total page count and hands it to the print
	''' document as FpS.
	''' </summary>
	Private S거래표 As SheetView
	Private txtCell As FarPoint.Win.Spread.CellType.TextCellType
#End Region


#Region " Function 선언부"
	
	''' <summary>
	''' Makes every cell of sheet 0 a centered text cell using txtCell and hides both grid lines, so
	''' the layout shows only cell content.
	''' </summary>
	Private Sub F거래표초기화(ByVal Sp거래표 As FpSpread)
		Dim Sheet As SheetView = Sp거래표.Sheets(0)
		With Sheet
			.DefaultStyle.CellType = txtCell
			.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
			.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
			'그리드 안보이게 설정
			.HorizontalGridLine = New GridLine(FarPoint.Win.Spread.GridLineType.None, System.Drawing.SystemColors.Control)
			.VerticalGridLine = New GridLine(FarPoint.Win.Spread.GridLineType.None, System.Drawing.SystemColors.Control)
		End With
		Sheet = Nothing
	End Sub
#End Region


#Region " 이벤트 핸들부"
	Private Sub FrmClosing(ByVal Sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
	End Sub
	
    Private Sub Frm_Load(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller must set p상호 before the form loads, or the button shows no name.
        Me.tb상호.Text = p상호
    End Sub


    ''' <summary>
    ''' Writes the account line into the chosen layout and builds one print document carrying the
    ''' caller's flags. It then acts on only the first true flag among is일반용지인쇄, is이메일 and is문자발송;
    ''' if none is set, nothing is shown or printed.
    ''' </summary>
    Public Sub F거래인쇄()
        If G48 Then
            F거래표쓰기(Fp거래48)
        Else
            F거래표쓰기(Fp거래15)
        End If

		PageStart = 1
		PageEnd = 99999
        ' PageStart 1 and PageEnd 99999 cover every page; the total is the row count of S거래표, so 3
        ' rows give 3.
        config.TotalPage = S거래표.RowCount '총페이지 수

		Dim PD As New C이메일_문자_일반용지거래표
        PD.f = fDB
		PD.FpS = S거래표

        If G48 Then
            PD.Fp거래표양식 = Fp거래48
        Else
            PD.Fp거래표양식 = Fp거래15
        End If

        PD.라인48 = G48
        PD.is확인인쇄 = is확인인쇄
        PD.is일반용지인쇄 = is일반용지인쇄
        PD.is이메일 = is이메일
        PD.is문자발송 = is문자발송
        PD.p이메일거래처 = p이메일거래처
        PD.p지점이동공급자 = p지점이동공급자
        PD.is수주만인쇄 = is수주만인쇄

		'인쇄
		Dim 거래표선택프린터 As String = util.cfgRead(INI파일.DRN_INFO.E03거래표선택프린터, "", "").TrimEnd

		'거래전표인쇄
		Dim blnPrint As Boolean = True
        If is일반용지인쇄 Then
			If is미리보기 Then

				Dim PreView = New frmPREVIEW
				PreView.PD = PD
				PreView.is중간범위인쇄 = True
				PreView.isLandScape = False
				PreView.autoCenter = False

                PreView.p문서명 = p문서명
				PreView.ShowDialog()
				PreView.Dispose()

			Else
				PrtDlg.Document = PD
				' A configured printer that passes the check is used without a dialog. Otherwise
				' the dialog appears only when cfgFORMDIRECT is 2, and Cancel stops printing. In
				' any other case the document's own printer settings stay as they are.
				If util.F프린터체크(거래표선택프린터) Then
					PD.PrinterSettings.PrinterName = 거래표선택프린터
				Else
					If (cfgFORMDIRECT = 2) Then
						'출력할 프린터 설정
                        If PrtDlg.ShowDialog() = DialogResult.Cancel Then blnPrint = False
					End If
				End If

				If blnPrint Then
					Try
                        PD.Print()
					Catch Ex As Exception
                        MsgBox("거래표를 인쇄하는 중 오류가 발생했습니다.", MsgBoxStyle.Critical, "거래표 인쇄오류")
					End Try
				End If
			End If
        ElseIf is이메일 Then
            Dim PreView = New frmPREVIEW
			' E-mail never opens a printer dialog; the configured printer is applied only when it
			' passes the check.
			If util.F프린터체크(거래표선택프린터) Then
				PD.PrinterSettings.PrinterName = 거래표선택프린터
			End If
			PreView.PD = PD
			PreView.is중간범위인쇄 = True
			PreView.isLandScape = False
			PreView.autoCenter = False

            PreView.is이메일 = is이메일
            PreView.p이메일거래처 = p이메일거래처
            PreView.p문서명 = p문서명
            PreView.ShowDialog()
            PreView.Dispose()
        ElseIf is문자발송 Then
            Dim PreView = New frmPREVIEW
            If util.F프린터체크(거래표선택프린터) Then
                PD.PrinterSettings.PrinterName = 거래표선택프린터
            End If
            PreView.PD = PD
            PreView.is중간범위인쇄 = True
            PreView.isLandScape = False
            PreView.autoCenter = False

            PreView.is문자발송 = True
            PreView.p상호 = p상호
            PreView.p휴대폰 = p휴대폰
            ' The text-message path always uses this fixed document name and ignores p문서명.
            PreView.p문서명 = "거래표(문자)"
            PreView.p지점이동공급자 = p지점이동공급자
            PreView.ShowDialog()
            PreView.Dispose()
        End If
    End Sub


    Private Sub F거래표쓰기(ByVal Ds As FarPoint.Win.Spread.FpSpread)
        Dim Sheet As SheetView = Ds.Sheets(0)

        ' A transparent default background keeps cell fills out of the printed page.
        Sheet.DefaultStyle.BackColor = Color.Transparent

		' The account text goes into row 0, column 9 only when the setting is non-blank after
		' trimming. It is written untrimmed.
		If util.cfgRead(INI파일.DRN_INFO.E05거래표계좌, "", "").Trim.Length > 0 Then
			Sheet.Cells(0, 9).CellType = util_Farpoint.TxtCell
            Sheet.Cells(0, 9).Text = util.cfgRead(INI파일.DRN_INFO.E05거래표계좌, "", "")
        End If
        Sheet = Nothing

        ' Headers, grid and border are turned off so the page carries only the layout's cells.
        Dim PI As FarPoint.Win.Spread.PrintInfo = Ds.Sheets(0).PrintInfo
        PI.Opacity = 0
        PI.ShowColumnHeaders = False
        PI.ShowGrid = False
        PI.ShowRowHeaders = False
        PI.Preview = True
        PI.UseMax = False
        PI.ShowBorder = False
        PI = Nothing
    End Sub

	Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
		Me.Close()
	End Sub

#End Region
	
End Class
