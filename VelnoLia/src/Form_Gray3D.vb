''' <summary>
''' Base form of the small dialogs (fmAsk*, fmPay, fmMagam, fmListWait ...): it paints its client
''' area gray, or light green with BGColorGreen, under a raised 3D frame, and SolSol lets a shown
''' dialog fade in.
''' </summary>
Public Class Form_Gray3D
    Inherits System.Windows.Forms.Form

    Dim mBGColorGreen As Boolean = False

    Public Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        Me.BackColor = Color.FromArgb(236, 236, 236)
    End Sub

    Public Property BGColorGreen() As Boolean
        Get
            Return mBGColorGreen
        End Get
        Set(ByVal Value As Boolean)
            mBGColorGreen = Value
            If Value Then
                Me.BackColor = Color.FromArgb(226, 244, 214)
            Else
                Me.BackColor = Color.FromArgb(236, 236, 236)
            End If
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ControlPaint.DrawBorder3D(e.Graphics, Me.ClientRectangle, Border3DStyle.Raised)
        MyBase.OnPaint(e)
    End Sub

    ''' <summary>
    ''' Raises Opacity from nearly clear to full in ten short steps, so the dialog comes up softly.
    ''' </summary>
    Public Sub SolSol()
        Dim i As Integer
        For i = 1 To 10
            Me.Opacity = i / 10
            Application.DoEvents()
            System.Threading.Thread.Sleep(15)
        Next
        Me.Opacity = 1
    End Sub

End Class
