Option Explicit On
Imports FarPoint.Win.Spread

Partial Public Class frm거래표_팩스
    Inherits System.Windows.Forms.Form

    Private is라인48 As Boolean
    Private rel As SheetView
    Private [rem] As FarPoint.Win.Spread.CellType.TextCellType

    ''' <summary>
    ''' pSheet holds the statements to send (rel), p라인48 picks the 48-line layout (is라인48).
    ''' </summary>
    Public Sub New(ByVal pSheet As SheetView, ByVal p라인48 As Boolean)
        Me.New()
        rel = pSheet
        is라인48 = p라인48
    End Sub

    ''' <summary>
    ''' Applies the shared text cell type held in [rem], centered alignment and hidden grid lines to
    ''' the first sheet of the given spread, so every cell of a layout renders the same way.
    ''' </summary>
    Private Sub F스프레드기본설정(ByVal cnv As FarPoint.Win.Spread.FpSpread)

                Dim cnv0 As FarPoint.Win.Spread.SheetView = cnv.Sheets(0)
                cnv0.DefaultStyle.CellType = [rem]
                cnv0.DefaultStyle.HorizontalAlignment = CellHorizontalAlignment.Center
                cnv0.DefaultStyle.VerticalAlignment = CellVerticalAlignment.Center
                cnv0.HorizontalGridLine = New GridLine(GridLineType.None, System.Drawing.SystemColors.Control)
                cnv0.VerticalGridLine = New GridLine(GridLineType.None, System.Drawing.SystemColors.Control)
                cnv0 = Nothing

    End Sub

    Private Sub frm거래표_팩스_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Private Sub frm거래표_팩스_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
       tb상호.Text = p상호
       tb팩스.Text = p팩스
    End Sub

    ''' <summary>
    ''' Picks the 48-line layout when is라인48 is True and the 15-line one otherwise, prepares it with
    ''' F인쇄설정, then passes it with the rel sheet to a C팩스거래표 document and prints. Nothing happens
    ''' while m.d거래표팩스인쇄거부 is set.
    ''' </summary>
    Public Sub F거래인쇄()

                If m.d거래표팩스인쇄거부 Then Exit Sub
                If is라인48 Then
                    F인쇄설정(Fp거래팩스48)
                Else
                    F인쇄설정(Fp거래팩스15)
                End If
                ' The page range is left wide open, and the total page count comes from rel's row
                ' count, so rel must reference a sheet before this call.
                config.PageStart = 1 : config.PageEnd = 99999
                config.TotalPage = rel.RowCount
                Dim prt거래표 As New C팩스거래표
                prt거래표.f = fDB
                prt거래표.FpS = rel
                ' The same is라인48 flag chooses both the layout spread and 라인48, so the document's
                ' line count matches the layout it draws.
                If is라인48 Then
                    prt거래표.Fp거래표양식 = Fp거래팩스48
                Else
                    prt거래표.Fp거래표양식 = Fp거래팩스15
                End If
                prt거래표.라인48 = is라인48
                prt거래표.is확인인쇄 = is확인인쇄
                prt거래표.p지점이동공급자 = p지점이동공급자
                ' Any exception from printer setup, the settings writes or printing is shown in a
                ' message box rather than passed to the caller.
                Try
                    PrtDlg.Document = prt거래표
                    ' A stored 인쇄카운트 of zero selects "CutePDF Writer"; any other value selects
                    ' "PDFCreator".
                    If cfg숫자("팩스카운트", "인쇄카운트", "") = 0 Then
                        prt거래표.PrinterSettings.PrinterName = "CutePDF Writer"
                    Else
                        prt거래표.PrinterSettings.PrinterName = "PDFCreator"
                    End If
                    ' Both settings are written before Print, so they stay recorded even when
                    ' printing throws. "" & p팩스 turns a Nothing fax number into an empty string.
                    cfg팩스("팩스카운트", "팩스프린트", "팩스번호", "0")
                    cfg팩스("팩스카운트", "인쇄카운트", "", "" & p팩스)

                    prt거래표.Print()
                    ' Reached only when Print returns without an exception.
                    F팩스카운트(p팩스, STRT("팩스카운트", "팩스시간", ""))
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "인쇄오류")
                End Try

    End Sub

    ''' <summary>
    ''' Clears the layout background, optionally writes the 팩스양식배경 text into cell (0, 9), and sets
    ''' print info to hide headers, grid and border with preview on.
    ''' </summary>
    Private Sub F인쇄설정(ByVal cnv As FarPoint.Win.Spread.FpSpread)

                If m.d거래표팩스인쇄거부 Then Exit Sub
                Dim cnv0 As FarPoint.Win.Spread.SheetView = cnv.Sheets(0)
                cnv0.DefaultStyle.BackColor = Color.Transparent

                Dim Str As String = cfgRead("팩스양식배경", "", "")
                ' A blank or whitespace-only setting leaves cell (0, 9) unchanged.
                If Str.Trim.Length > 0 Then
                    cnv0.Cells(0, 9).CellType = util_Farpoint.TxtCell
                    cnv0.Cells(0, 9).Text = cfgRead("팩스양식배경", "", "")
                End If
                cnv0 = Nothing

                Dim prt As FarPoint.Win.Spread.PrintInfo = cnv.Sheets(0).PrintInfo
                prt.Opacity = 0
                prt.ShowColumnHeaders = False
                prt.ShowGrid = False
                prt.ShowRowHeaders = False
                prt.Preview = True : prt.UseMax = False
                prt.ShowBorder = False
                prt = Nothing

    End Sub

    Private Sub bt종료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt종료.Click
                Me.Close()
    End Sub
End Class
