''' <summary>
''' The side-by-side sibling of ucPanelTitleV: the title stands in a band down the left edge,
''' TitleWidth pixels wide, and the rest of the control is the body where the form lays its
''' input. With TitleCenter the title band takes the whole width, so the control serves as a
''' framed message line. The frame is painted in flat colours of the chosen theme.
''' </summary>
Public Class ucPanelTitleH
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        mulValue = 100
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
    End Sub

    ''' <summary>
    ''' Backing field for TitleWidth, read by DrawUc for the band and the label.
    ''' </summary>
    Dim mulValue As Integer
    Dim mTitleCenter As Boolean = False
    ''' <summary>
    ''' Width of the frame line that DrawUc keeps free around the label.
    ''' </summary>
    Public BoundValue As Integer = 2

    Public Property TitleText() As String
        Get
            Return Label1.Text
        End Get
        Set(ByVal Value As String)
            Label1.Text = Value
        End Set
    End Property

    Public Property TitleFont() As Font
        Get
            Return Label1.Font
        End Get
        Set(ByVal Value As Font)
            Label1.Font = Value
        End Set
    End Property

    Public Property TitleWidth() As Integer
        Get
            Return mulValue
        End Get
        Set(ByVal Value As Integer)
            mulValue = Value
            DrawUc()
        End Set
    End Property

    Public Property TitleAlign() As System.Drawing.ContentAlignment
        Get
            Return Label1.TextAlign
        End Get
        Set(ByVal Value As System.Drawing.ContentAlignment)
            Label1.TextAlign = Value
        End Set
    End Property

    Public Property TitleCenter() As Boolean
        Get
            Return mTitleCenter
        End Get
        Set(ByVal Value As Boolean)
            mTitleCenter = Value
            DrawUc()
        End Set
    End Property

    ''' <summary>
    ''' The themes of ucPanelTitleV, and Sub_WHite for a white band.
    ''' </summary>
    Enum eBkColor As Byte
        Green = 0
        Yellow = 1
        Blue = 2
        Pink = 3
        Main_Green = 4
        Main_Yellow = 5
        Main_Blue = 6
        Main_LiteJaju = 7
        Main_LiteRed = 8
        Main_White = 9
        Main_White2 = 10
        Sub_Green = 11
        Sub_Yellow = 12
        Sub_Blue = 13
        Sub_Pink = 14
        Sub_Gray = 15
        Sub_WHite = 16
    End Enum

    Dim m_enumbackcolor As eBkColor = ucPanelTitleH.eBkColor.Green

    Public Property BkColor() As eBkColor
        Get
            Return m_enumbackcolor
        End Get
        Set(ByVal Value As eBkColor)
            m_enumbackcolor = Value
            DrawUc()
        End Set
    End Property

    ''' <summary>
    ''' The title band colour of each theme, the same colours ucPanelTitleV gives its label.
    ''' </summary>
    Private Function TitleColor() As Color
        Select Case m_enumbackcolor
            Case eBkColor.Main_Green : Return Color.FromArgb(178, 251, 106)
            Case eBkColor.Main_Yellow : Return Color.FromArgb(253, 226, 97)
            Case eBkColor.Main_White, eBkColor.Main_White2, eBkColor.Sub_WHite : Return Color.FromArgb(255, 255, 255, 255)
            Case eBkColor.Main_Blue : Return Color.FromArgb(88, 205, 253)
            Case eBkColor.Main_LiteRed : Return Color.FromArgb(255, 209, 128)
            Case eBkColor.Sub_Green : Return Color.FromArgb(120, 252, 114)
            Case eBkColor.Sub_Blue : Return Color.FromArgb(114, 204, 252)
            Case eBkColor.Sub_Pink : Return Color.FromArgb(255, 128, 239)
            Case eBkColor.Sub_Yellow : Return Color.FromArgb(252, 247, 114)
            Case eBkColor.Sub_Gray : Return Color.FromArgb(212, 211, 211)
            Case Else : Return Color.FromArgb(252, 97, 214)
        End Select
    End Function

    ''' <summary>
    ''' Lays the label into the title band; the band, body and frame are painted in OnPaint.
    ''' </summary>
    Sub DrawUc()
        Label1.BackColor = TitleColor()
        Label1.ForeColor = Me.ForeColor
        Dim w As Integer
        If mTitleCenter Then
            w = Me.Width - BoundValue * 2
        Else
            w = Math.Min(mulValue, Me.Width) - BoundValue
        End If
        If w < 0 Then w = 0
        Dim h As Integer = Me.Height - BoundValue * 2
        If h < 0 Then h = 0
        Label1.SetBounds(BoundValue, BoundValue, w, h)
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim mG As Graphics = e.Graphics
        Using bBody As New SolidBrush(Color.White), bTitle As New SolidBrush(TitleColor()), pFrame As New Pen(Color.FromArgb(160, 160, 160))
            mG.FillRectangle(bBody, 0, 0, Me.Width, Me.Height)
            If mTitleCenter Then
                mG.FillRectangle(bTitle, 0, 0, Me.Width, Me.Height)
            Else
                mG.FillRectangle(bTitle, 0, 0, Math.Min(mulValue, Me.Width), Me.Height)
                mG.DrawLine(pFrame, mulValue, 0, mulValue, Me.Height)
            End If
            mG.DrawRectangle(pFrame, 0, 0, Me.Width - 1, Me.Height - 1)
        End Using
        MyBase.OnPaint(e)
    End Sub

    Private Sub ucPanelTitleH_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        DrawUc()
    End Sub

    Private Sub ucPanelTitleH_ForeColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ForeColorChanged
        Label1.ForeColor = Me.ForeColor
    End Sub

    ''' <summary>
    ''' A click on the title reaches the control's own Click handlers, as on the band around it.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label1.Click
        Me.OnClick(e)
    End Sub

End Class
