Option Strict Off
Option Explicit On

Partial Public Class XVATedit
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Dim i거래처코드 As Integer
    Dim avrm As String

    Dim avsp As Boolean
    ' Item-row columns (rows 13 to 16), as XVAT writes them into both sheets: item, spec, quantity,
    ' unit price, supply, VAT, remark.
    Dim i품목열 As Integer = 2
    Dim i규격열 As Integer = 8
    Dim i수량열 As Integer = 11
    Dim i단가열 As Integer = 14
    Dim i공급가열 As Integer = 19
    Dim i세액열 As Integer = 25
    Dim i비고열 As Integer = 30

    Dim avtt As System.Drawing.Color
    Dim avtu As System.Drawing.Color
    Dim avtv As System.Drawing.Color

    ''' <summary>
    ''' Any DialogResult other than OK, including None, triggers the confirmation. Answering No
    ''' cancels the close and keeps the form open. An OK result closes without asking.
    ''' </summary>
    Private Sub XVATedit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            If MsgBox("창을 닫으시겠습니까?", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyPreview lets the form receive key events before the focused control does.
    ''' </summary>
    Private Sub XVATedit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyPreview = True
        Me.Cursor = Cursors.WaitCursor

        화면초기화()

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order: colours, search dates, filling and negating the sheets,
    ''' fixed locks, reason-based unlocks, and grid colours, with avsp set last.
    ''' </summary>
    Private Sub 화면초기화()
        Dim i As Integer
        Dim 입력색 As System.Drawing.Color
        Dim 작성일자 As String

        If config.MAINWORK = "학원" Then gb실거래내역검색.Enabled = False

        ' A cfgFCOLOR of 0 uses system colours. Any other value applies cfg가변창바탕색 and passes that
        ' colour and six buttons to F버튼색상처리.
        If config.cfgFCOLOR = 0 Then
            BackColor = System.Drawing.SystemColors.Control
            TabPage1.BackColor = System.Drawing.SystemColors.Control
            TabPage2.BackColor = System.Drawing.SystemColors.Control
        Else
            TabPage1.BackColor = config.cfg가변창바탕색
            TabPage2.BackColor = config.cfg가변창바탕색
            BackColor = config.cfg가변창바탕색
            F버튼색상처리(BackColor, bt거래검색, bt거래처, bt도움말, _
                    bt발주일자, bt입력취소, bt저장후전자발행_수정2)
        End If

        ' Both ends of the search range start at config.x서버시계, so the initial range covers a
        ' single moment.
        dt거래검색1.Value = config.x서버시계
        dt거래검색2.Value = config.x서버시계

        수정시트설정(Fp수정1S, True)
        수정시트설정(Fp수정2S, False)
        ' These locks run after both sheets are filled. For reasons 2, 3, 4 and 6, the loop below
        ' unlocks rows 13 to 16 afterwards, so a listed position inside those cells ends up
        ' editable.
        For i = 0 To al입력위치.Count - 1
            Fp수정1S.Cells(al입력위치.Item(i)(0), al입력위치.Item(i)(1)).Locked = True
        Next i
        입력색 = System.Drawing.Color.FromArgb(Convert.ToInt16("FF", 16), _
                Convert.ToInt16("EB", 16), Convert.ToInt16("CD", 16))
        ' Reasons 2, 3, 4 and 6 edit only the first tab: the second tab is disabled and its title
        ' blanked. Reasons 1 and 5 set the customer and the tax-type choices. Any other code
        ' changes neither button's visibility.
        Select Case oVATedited.p수정사유
            Case 2, 3, 4, 6
                bt저장후전자발행_수정1.Visible = True
                bt입력완료_수정1.Visible = False
                TabPage2.Enabled = False
                TabPage2.Text = ""
                ' Row 18 columns 5, 10 and 15 are the totals that 수정시트설정 negates. Column 20 is
                ' unlocked and highlighted as well but is not negated.
                Fp수정1S.Cells(18, 5).Locked = False
                Fp수정1S.Cells(18, 10).Locked = False
                Fp수정1S.Cells(18, 15).Locked = False
                Fp수정1S.Cells(18, 20).Locked = False
                Fp수정1S.Cells(18, 5).BackColor = 입력색
                Fp수정1S.Cells(18, 10).BackColor = 입력색
                Fp수정1S.Cells(18, 15).BackColor = 입력색
                Fp수정1S.Cells(18, 20).BackColor = 입력색
                ' Rows 13 to 16 are the same four item rows whose quantity, amount and tax were
                ' negated.
                For i = 0 To 3
                    Fp수정1S.Cells(13 + i, i품목열).Locked = False
                    Fp수정1S.Cells(13 + i, i규격열).Locked = False
                    Fp수정1S.Cells(13 + i, i수량열).Locked = False
                    Fp수정1S.Cells(13 + i, i단가열).Locked = False
                    Fp수정1S.Cells(13 + i, i공급가열).Locked = False
                    ' The i세액열 cell gets the input colour even when it stays locked, so colour
                    ' alone does not show editability here.
                    Fp수정1S.Cells(13 + i, i세액열).Locked = BooIF(p과세면세 = 1, False, True)
                    Fp수정1S.Cells(13 + i, i비고열).Locked = False
                    Fp수정1S.Cells(13 + i, i품목열).BackColor = 입력색
                    Fp수정1S.Cells(13 + i, i규격열).BackColor = 입력색
                    Fp수정1S.Cells(13 + i, i수량열).BackColor = 입력색
                    Fp수정1S.Cells(13 + i, i단가열).BackColor = 입력색
                    Fp수정1S.Cells(13 + i, i공급가열).BackColor = 입력색
                    Fp수정1S.Cells(13 + i, i세액열).BackColor = 입력색
                    Fp수정1S.Cells(13 + i, i비고열).BackColor = 입력색
                    Fp수정1S.Cells(13 + i, 0).Locked = False
                    Fp수정1S.Cells(13 + i, 1).Locked = False
                    Fp수정1S.Cells(13 + i, 0).BackColor = 입력색
                    Fp수정1S.Cells(13 + i, 1).BackColor = 입력색
                    ' Reason 6 unlocks the date cells but leaves their text as loaded.
                    Select Case oVATedited.p수정사유
                        Case 2, 3, 4
                            작성일자 = Fp수정1S.Cells(10, 0).Text
                            ' Only rows with text in column 0 are rewritten. Both pieces come from
                            ' util.SUBS at offsets 6 and 9 of the cell (10, 0) text, which 수정시트설정
                            ' wrote from oVATedited.dt작성.
                            If Fp수정1S.Cells(13 + i, 0).Text <> "" Then
                                Fp수정1S.Cells(13 + i, 0).Text = util.SUBS(작성일자, 6, 2)
                                Fp수정1S.Cells(13 + i, 1).Text = util.SUBS(작성일자, 9, 2)
                            End If
                    End Select
                Next i
            Case 1, 5
                bt저장후전자발행_수정1.Visible = False
                bt입력완료_수정1.Visible = True
                i거래처코드 = mCust
                avrm = mCustName
                tb거래처.Text = mCustName
                ' For example, the name ABC with code 12 shows as "ABC-12". The trailing "" adds
                ' nothing.
                lb거래처코드.Text = mCustName & "-" & CStr(mCust) & ""
                Select Case oVATedited.p수정사유
                    Case 1
                        ' A p과세면세 value of 2 disables every choice except rd면세. Any other value
                        ' disables only rd면세. Reason 5 always disables rd면세.
                        If p과세면세 = 2 Then
                            rd과세.Enabled = False
                            rd영세.Enabled = False
                            rd비과세.Enabled = False
                        Else
                            rd면세.Enabled = False
                        End If
                    Case 5
                        rd면세.Enabled = False
                End Select
        End Select

        ' avtt is loaded from avtu for the first sheet and from avtv for the second, so after
        ' these lines it holds avtv.
        격자선색상초기화()
        avtt = avtu
        격자선색상설정(Fp수정1S, avtt)
        avtt = avtv
        격자선색상설정(Fp수정2S, avtt)
        avsp = True

    End Sub
    ''' <summary>
    ''' Both sheets receive the reason text and the two dates, but only when 금액반전 is True are
    ''' amounts negated. Load passes True only for Fp수정1S.
    ''' </summary>
    Private Sub 수정시트설정(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal 금액반전 As Boolean)
        sheet.Cells(10, 25).Text = config.x전자계산서_수정사유(oVATedited.p수정사유)
        sheet.Cells(10, 0).Text = util.DTOC4(oVATedited.dt작성.Value, False)
        ' The date is prepended to whatever text (11, 4) already holds, so a second call would
        ' prepend it again.
        sheet.Cells(11, 4).Text = util.DTOC4(oVATedited.dt수정사유.Value, False) & "  " & sheet.Cells(11, 4).Text
        If 금액반전 = True Then
            Dim i As Integer
            Dim 금액 As Decimal
            Dim 세액 As Decimal
            Dim 수량 As Decimal
            Dim 합계1 As Decimal
            Dim 합계2 As Decimal
            Dim 합계3 As Decimal

            합계1 = util.drVAL(sheet.Cells(18, 5).Value, True)
            합계2 = util.drVAL(sheet.Cells(18, 10).Value, True)
            합계3 = util.drVAL(sheet.Cells(18, 15).Value, True)
            ' A total read as 100000 is written back as the text of -100000, formatted with
            ' config.xxPICGUM.
            sheet.Cells(18, 5).Text = util.TRG(-합계1, config.xxPICGUM, "-")
            sheet.Cells(18, 10).Text = util.TRG(-합계2, config.xxPICGUM, "-")
            sheet.Cells(18, 15).Text = util.TRG(-합계3, config.xxPICGUM, "-")

            For i = 0 To 3
                수량 = util.drVAL(sheet.Cells(13 + i, i수량열).Value, True)
                금액 = util.drVAL(sheet.Cells(13 + i, i공급가열).Value, True)
                세액 = util.drVAL(sheet.Cells(13 + i, i세액열).Value, True)
                ' Quantity uses the xxPICEA picture, while amount and tax use xxPICGUM. The values
                ' are negated from what drVAL read, not from the formatted text.
                sheet.Cells(13 + i, i수량열).Text = util.TRG(-수량, config.xxPICEA, "-")
                sheet.Cells(13 + i, i공급가열).Text = util.TRG(-금액, config.xxPICGUM, "-")
                sheet.Cells(13 + i, i세액열).Text = util.TRG(-세액, config.xxPICGUM, "-")
            Next i
            ' aVAT합계 runs only after all four rows hold their negated text.
            aVAT합계(sheet)
        End If
    End Sub
    ''' <summary>
    ''' Grid line colours of the two sheets: red like the sheets' text.
    ''' </summary>
    Private Sub 격자선색상초기화()
        avtu = System.Drawing.Color.Red
        avtv = System.Drawing.Color.Red
    End Sub
    Private Sub 격자선색상설정(ByVal sheet As FarPoint.Win.Spread.SheetView, ByVal 색상 As System.Drawing.Color)
        ' Both grid directions use a flat line in the given colour.
        sheet.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, 색상)
        sheet.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, 색상)
        ' The default text colour is red for the whole sheet, whatever colour is passed in.
        sheet.DefaultStyle.ForeColor = System.Drawing.Color.Red
    End Sub

End Class
