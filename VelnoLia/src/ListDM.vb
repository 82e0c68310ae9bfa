Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports dz.fp
''' <summary>
''' OnBeginPrint builds a table of where each page starts, and OnPrintPage reads that table to draw
''' one field per slot at each label position listed in al전체좌표.
''' </summary>
Public Class ListDM : Inherits PrintDocument	
    Public f As fp유틸
    ''' <summary>
    ''' When True, sample and company text is drawn over Fp디엠 instead of FpS rows, and nCurRow and
    ''' nRowCount are not reset.
    ''' </summary>
    Public is테스트 As Boolean = False
	Public nOutMargV As Double = 0
	Public nOutMargH As Double = 0
	Public nOutMargB As Double = 0
	''' <summary>
	''' nCharH is the font size times 0.74 and nCharV is the paper height divided by 100, and each
	''' is doubled for the page origin: a paper height of 1100 gives nCharV 11 and a vertical offset
	''' of 22.
	''' </summary>
	Public nCharH As Decimal
	Public nCharV As Decimal
    Public FpS As FarPoint.Win.Spread.SheetView
    Public Fp디엠 As FarPoint.Win.Spread.FpSpread
	''' <summary>
	''' Each entry gives the x at index 0 and the y at index 1 of one label on a page, and the
	''' number of entries is the number of labels per page.
	''' </summary>
	Public al전체좌표 As System.Collections.ArrayList
	''' <summary>
	''' a라벨내용(i) names the field for slot i and a사각형(i) is its rectangle relative to the label
	''' origin; both arrays use the same index.
	''' </summary>
	Public a라벨내용(4) As String
	Public a사각형(4) As RectangleF
	''' <summary>
	''' The label position where the first page starts, which lets printing begin partway into a
	''' used sheet.
	''' </summary>
	Public n시작위치 As Integer
	Dim nSpareDec1, nSpareDec2 As Decimal
    Public Font기본, Font수신자, Font우편번호 As Font
    Dim brBlack As New SolidBrush(Color.Black)
	Dim nTopOffset As Integer
	Dim nSpare1 As Integer
	Dim nSpare2 As Integer
	Dim nCurRow As Integer
	Dim nRowCount As Integer
	''' <summary>
	''' One {row index, starting label position} pair per page, read with config.Page - 1 as the
	''' index.
	''' </summary>
	Dim alPageStart As New System.Collections.ArrayList
	Dim nSpare3 As Integer
	Dim nPaperH As Integer
	Dim nPaperW As Integer
	Dim sfRight, sfLeft, sfZip As Drawing.StringFormat
	Public Sub New()
		sfRight = New StringFormat : sfLeft = New StringFormat : sfZip = New StringFormat
	End Sub
	Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)        
		MyBase.OnBeginPrint(ev)
		sfRight.Alignment = StringAlignment.Far : sfLeft.Alignment = StringAlignment.Near : sfZip.Alignment = StringAlignment.Far
		' PaperSize values are in hundredths of an inch.
		nPaperH = Me.DefaultPageSettings.PaperSize.Height : nPaperW = Me.DefaultPageSettings.PaperSize.Width
		nCharV = nPaperH / 100
		nCharH = Font기본.Size * 0.74
        If is테스트 = False Then
            nCurRow = 0
            nRowCount = FpS.RowCount
        End If
		Dim x, xRow As Integer
		Dim n As Integer = n시작위치
		alPageStart.Clear()
        With Me
            ' The first pass starts at n시작위치 and later passes start at 0, and each pass records
            ' its first row and position; with 10 positions, a start of 4 and 15 rows, this gives
            ' pages {0,4} and {6,0}.
            Do
                For y As Integer = n To .al전체좌표.Count - 1
                    If y = n Then alPageStart.Add(New Integer(1) {xRow, n})
                    x = x + 1
                    If x > (FpS.RowCount - 1) Then Exit Do
                    xRow = xRow + 1
                Next
                n = 0
            Loop
        End With
	End Sub
	
	Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        MyBase.OnPrintPage(e)
        Dim x, y, ppih, ppiv, ex, ey As Integer
        Dim rcPage As Rectangle = e.PageBounds
        Dim py As Integer = rcPage.Y + nTopOffset + nOutMargV
        Dim r As Rectangle = New Rectangle
        Dim sam, stLabel As String
        Dim rrr As Rectangle = e.PageBounds
		' The print origin is moved right by twice nCharH and down by twice nCharV.
		ppih = rrr.X + nCharH * 2
        ppiv = py + nCharV * 2
		Dim rrect As New Rectangle(ppih, ppiv, nPaperW, nPaperH)
		config.Page = config.Page + 1
        ' config.Page counts from 1, so each page reads its own start row and start position from
        ' alPageStart.
        nCurRow = alPageStart(config.Page - 1)(0)
        n시작위치 = alPageStart(config.Page - 1)(1)

        If is테스트 Then
            ' Test mode draws the Fp디엠 sheet and then puts sample text in every slot.
            Fp디엠.OwnerPrintDraw(e.Graphics, rrect, 0, 1)
            With Me
                For y = n시작위치 To .al전체좌표.Count - 1
                    ex = .al전체좌표(y)(0) : ey = .al전체좌표(y)(1)
                    For x = 0 To .a라벨내용.Length - 1
                        With r
                            ' With ppih 20, a label x of 300 and a field X of 15, the field is
                            ' drawn at X 335; the float rectangle values end up in an integer
                            ' Rectangle.
                            .X = ppih + ex + a사각형(x).X
                            .Y = ppiv + ey + a사각형(x).Y
                            .Width = a사각형(x).Width
                            .Height = a사각형(x).Height
                        End With
                        sam = "" : stLabel = ""
                        Select Case .a라벨내용(x)
                            Case "??????"
                                e.Graphics.DrawString("??123-45?", Font수신자, Brushes.Black, r)
                            Case "???"
                                e.Graphics.DrawString(config.svCOMPJUSO, Font기본, Brushes.Black, r)
                            Case "????"
                                e.Graphics.DrawString(config.svCOMPTEL, Font기본, Brushes.Black, r)
                            Case "???"
                                e.Graphics.DrawString(config.svCOMPANY, Font기본, Brushes.Black, r)
                            Case "????"
                                e.Graphics.DrawString("gggg123-45?", Font우편번호, Brushes.Black, r, sfZip)
                            Case "?????"
                                Continue For
                            Case Else
                                e.Graphics.DrawString(.a라벨내용(x), Font기본, Brushes.Black, r)
                        End Select
                    Next x
                Next y
            End With
        Else
            With Me
                For y = n시작위치 To .al전체좌표.Count - 1
                    ' Pages outside PageStart to PageEnd draw nothing but still advance nCurRow,
                    ' so the rows stay matched to their page numbers.
                    If config.Page >= config.PageStart And config.Page <= config.PageEnd Then
                        ex = .al전체좌표(y)(0) : ey = .al전체좌표(y)(1)
                        For x = 0 To .a라벨내용.Length - 1
                            With r
                                .X = ppih + ex + a사각형(x).X
                                .Y = ppiv + ey + a사각형(x).Y
                                .Width = a사각형(x).Width
                                .Height = a사각형(x).Height
                                If a라벨내용(x) <> "?????" Then
                                    ' The source column is looked up by the field's name for every
                                    ' slot.
                                    sam = FpS.Cells(nCurRow, f.pos(a라벨내용(x), True, True)).Text
                                    Select Case a라벨내용(x)
                                        Case "??"
                                            e.Graphics.DrawString(sam, Font수신자, Brushes.Black, r)
                                        Case "??"
                                            e.Graphics.DrawString(sam, Font우편번호, Brushes.Black, r, sfZip)
                                        Case "????"
                                            e.Graphics.DrawString(cfgRead("????", "", ""), Font기본, Brushes.Black, r)
                                        Case "????"
                                            Try
                                                ' The image is loaded again from the configured path
                                                ' for each label, and if loading fails a message
                                                ' shows the path.
                                                Using pc As New PictureBox
                                                    pc.ImageLocation = cfgRead("????", "", "") : pc.Load()
                                                    Using img As Image = pc.Image
                                                        e.Graphics.DrawImage(img, r)
                                                    End Using
                                                End Using
                                            Catch exImage As Exception
                                                MsgBox(exImage.Message, MsgBoxStyle.Critical, "????? ???? ??: " & cfgRead("????", "", ""))
                                                config.Page = 0 : e.HasMorePages = False : Exit Sub
                                            End Try
                                        Case Else
                                            e.Graphics.DrawString(sam, Font기본, Brushes.Black, r)
                                    End Select
                                End If
                            End With
                        Next x
                    End If
                    ' Once every row is printed, this page becomes config.TotalPage, config.Page
                    ' goes back to 0 for the next print, and printing ends.
                    nCurRow = nCurRow + 1 : If nCurRow >= nRowCount Then config.TotalPage = config.Page : config.Page = 0 : e.HasMorePages = False : Exit Sub
                Next y
            End With
            n시작위치 = 0
        End If
        ' Printing stops at TotalPage or PageEnd, resetting config.Page; otherwise another page is
        ' requested.
        If (config.Page >= config.TotalPage) Or (config.Page >= config.PageEnd) Then config.Page = 0 : e.HasMorePages = False Else e.HasMorePages = True
    End Sub
End Class
