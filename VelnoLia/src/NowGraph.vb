''' <summary>
''' Progress form that keeps its progress in public fields: callers update cSTR1, RECN and RECC, and
''' a 300 ms timer copies them into the title, label, bar and time text. Closing the form aborts the
''' thread it was given.
''' </summary>
Public Class NOW_GRAPH

    Dim oThread As System.Threading.Thread 'Declare thread

    Public Sub New(ByVal oThread As System.Threading.Thread, _
                    ByVal cMAINTIT As String, _
                    ByVal cSTR1 As String, _
                    Optional ByVal RECC As Integer = 100)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Kept only so that the Closed handler can abort this thread.
        Me.oThread = oThread


        Me.cMAINTIT = cMAINTIT
        Me.Text = Me.cMAINTIT
        Me.cSTR1 = cSTR1
        Me.RECC = RECC
        ' Shows the form without blocking the caller; Load runs here and starts the timer.
        Me.Show()
        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' RECN is the count of finished records and RECC the expected total; Tick raises RECC to RECN
    ''' whenever the count overtakes it.
    ''' </summary>
    Public RECN As Integer, RECC As Integer
    Public cMAINTIT As String, cSTR1 As String, nSTART As Integer

    Private Sub NOW_GRAPH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Start second of the form's life; each tick shows the current second minus this value as
        ' elapsed time.
        nSTART = CInt(util.ToSECOND(Now))
        Me.pBar.Maximum = RECC
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 300
        Me.Timer1.Start()
    End Sub
    ''' <summary>
    ''' Sets a new title, text and total without resetting RECN or nSTART, so the count and elapsed
    ''' time carry on.
    ''' </summary>
    Public Sub Start(ByVal cMAINTIT As String, _
                     ByVal cSTR1 As String, _
                     Optional ByVal RECC As Integer = 100)
        Me.cMAINTIT = cMAINTIT
        Me.Text = Me.cMAINTIT
        Me.cSTR1 = cSTR1
        Me.RECC = RECC
        Me.Show()
    End Sub

    ''' <summary>
    ''' Only stores the values; the controls change on the next tick.
    ''' </summary>
    Public Sub ShowGraph(ByVal cSTR1 As String, _
                         ByVal RECN As Integer)

        Me.cSTR1 = cSTR1
        Me.RECN = RECN
    End Sub

    ''' <summary>
    ''' The title is written to Me.Text on the next tick, which copies cMAINTIT every time.
    ''' </summary>
    Public Sub ReStartGraph(ByVal cMAINTIT As String, _
                            ByVal cSTR1 As String, _
                            Optional ByVal RECC As Integer = 100)

        Me.cMAINTIT = cMAINTIT
        Me.cSTR1 = cSTR1
        Me.RECC = RECC
        Me.pBar.Maximum = RECC
    End Sub

    ''' <summary>
    ''' Adds one to the count and returns the new value, for example 41 becomes 42.
    ''' </summary>
    Public Function PlusRECN() As Integer
        Me.RECN = Me.RECN + 1
        PlusRECN = Me.RECN
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Text = Me.cMAINTIT
        ' Keeps Maximum at least equal to Value; with RECC 100 and RECN 120, Maximum becomes 120
        ' and the bar shows 100%.
        If Me.RECC < Me.RECN Then
            Me.RECC = Me.RECN
        End If
        Me.pBar.Maximum = Me.RECC
        Me.lbGraph.Text = Me.cSTR1
        Me.lbTime.Text = util.ToTIME(util.ToSECOND(Now) - Me.nSTART, False)
        ' Percent is RECN over Maximum times 100, rounded to zero places by util.ROUND; for
        ' example 50 of 200 shows 25.
        If Me.pBar.Maximum > 0 Then
            Me.lbPercent.Text = CStr(util.ROUND(CDec(Me.RECN / Me.pBar.Maximum * 100), 0)) & ""
        Else
            Me.lbPercent.Text = "0"
        End If
        Me.pBar.Value = Me.RECN
    End Sub

    Private Sub btStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btStop.Click
        ' Closing raises Closed, which aborts the worker thread.
        Me.Close()
    End Sub

    Private Sub NOW_GRAPH_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        Try
            ' Any exception from the abort call is caught and ignored, so closing still finishes.
            Me.oThread.Abort()

        Catch ex As Exception

        End Try
    End Sub
End Class

''' <summary>
''' Prints two Spread grids on a single page, one above the other, each with a heading drawn above
''' it.
''' </summary>
Public Class OwnerPrintDocument
    Inherits System.Drawing.Printing.PrintDocument
    Private fpSpread1 As FarPoint.Win.Spread.FpSpread
    Private fpSpread2 As FarPoint.Win.Spread.FpSpread

    Public PrinterFont As Font
    Public PatientTitle As String
    Public DoctorTitle As String
    Public Sub New(ByVal aSpread As FarPoint.Win.Spread.FpSpread, _
                   ByVal bSpread As FarPoint.Win.Spread.FpSpread)

        ' Remember the fpSpread component settings
        fpSpread1 = aSpread
        fpSpread2 = bSpread
    End Sub

    Protected Overrides Sub OnBeginPrint(ByVal ev As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnBeginPrint(ev)

        ' If using the default font then initialize it to 9-point Arial.
        If Me.PrinterFont Is Nothing Then
            ' Set only when the caller has not given a font before printing.
            Me.PrinterFont = New Font("Arial", 9)
        End If
    End Sub

    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        MyBase.OnPrintPage(e)

        Dim PrintPageCount1 As Integer
        Dim PrintPageCount2 As Integer

        'ヘッダ文字列描画領域、描画文字列定義 
        Dim DrawRect As RectangleF

        Dim DrawRect2 As RectangleF

        Dim DrawRect3 As RectangleF

        'FpSpread の描画先範囲定義 
        Dim PrintRect1 As Rectangle
        Dim PrintRect2 As Rectangle
        Dim xx1 As Integer = e.PageBounds.X
        ' Upper grid area: half the page width and height, starting 17 units down to leave room
        ' for the patient heading.
        PrintRect1 = New Rectangle(xx1, e.PageBounds.Y + 17, CInt(e.PageBounds.Width / 2), CInt(e.PageBounds.Height / 2))
        PrintPageCount1 = fpSpread1.GetOwnerPrintPageCount(e.Graphics, PrintRect1, 0)

        If PrintPageCount1 > 0 Then
            ' Draws only the last page that fits, because the index is zero-based; a count of 3
            ' draws page 2.
            fpSpread1.OwnerPrintDraw(e.Graphics, PrintRect1, 0, PrintPageCount1 - 1)
            ' Always one page, whatever the grids hold.
            e.HasMorePages = False
        End If
        PrintRect2 = New Rectangle(e.PageBounds.X, e.PageBounds.Y + 250, CInt(e.PageBounds.Width / 2), CInt(e.PageBounds.Height / 2))
        ' The count uses PrintRect1, which has the same size as PrintRect2.
        PrintPageCount2 = fpSpread2.GetOwnerPrintPageCount(e.Graphics, PrintRect1, 0)

        If PrintPageCount2 > 0 Then
            fpSpread2.OwnerPrintDraw(e.Graphics, PrintRect2, 0, PrintPageCount2 - 1)
            e.HasMorePages = False
        End If

        '---
        '---- 患者の範囲の設定
        '---
        DrawRect = New RectangleF(e.PageBounds.X, e.PageBounds.Y, e.PageBounds.Width / 2, e.PageBounds.Height / 2)
        '---
        '---- 医師の範囲の設定
        '---
        DrawRect2 = New RectangleF(e.PageBounds.X, e.PageBounds.Y + 235, e.PageBounds.Width / 2, e.PageBounds.Height / 2)
        '---
        '---- 点数の範囲の設定
        '---
        DrawRect3 = New RectangleF(e.PageBounds.X, e.PageBounds.Y + 400, e.PageBounds.Width / 2, e.PageBounds.Height / 2)
        Dim Brush As New SolidBrush(Color.Black)
        '---
        '---- ヘッダの描画
        '---
        e.Graphics.DrawString(Me.PatientTitle, Me.PrinterFont, Brush, DrawRect)
        ' The doctor heading sits at Y+235, just above the second grid at Y+250.
        e.Graphics.DrawString(Me.DoctorTitle, Me.PrinterFont, Brush, DrawRect2)
        e.Graphics.DrawString("", Me.PrinterFont, Brush, DrawRect3)
        Brush.Dispose()

    End Sub

End Class
