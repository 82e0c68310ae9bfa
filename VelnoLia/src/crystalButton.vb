Imports System.Drawing
Imports System.Windows.Forms
''' <summary>
''' The face is drawn only by DrawButton, which runs on paint, resize, font change, every mouse
''' handler below and every appearance property setter. The fields myHover and myHL choose which
''' gradient the face uses.
''' </summary>
Public Class crystalButton : Inherits System.Windows.Forms.UserControl
 
    ''' <summary>
    ''' This colour is used to clear the bitmap before the face is filled, so it shows only where
    ''' the rounded outline leaves the corners uncovered.
    ''' </summary>
    Dim myBKColor As Color
    Dim myTopGradientColor As Color
    Dim myBottomGradientColor As Color
    ''' <summary>
    ''' While the pointer is over the button, this colour takes the place of the bottom gradient
    ''' colour.
    ''' </summary>
    Dim myHLColor As Color
    ''' <summary>
    ''' Only the bottom caption uses this font; the top caption always uses the control's own Font.
    ''' </summary>
    Dim myFont As Font
    Dim mForeColorBottom As Color
    Dim myBorderColor As Color
    Dim myRoundButton As Boolean
    Dim myAlignCenter As Boolean
    Dim myCaptionText As String
    Dim myCaptionTextBottom As String
    ''' <summary>
    ''' This is 1 while a mouse button is held down and 0 otherwise. MouseDown sets it, and MouseUp
    ''' and MouseLeave clear it.
    ''' </summary>
    Dim myHL As Integer
    Dim myHover As Boolean
    Dim mPlaySound As Boolean
    Dim mSoundFile As String
    Dim mValue As String

    Public Property SoundFile As String
        Get
            Return mSoundFile
        End Get
        Set(ByVal value As String)
            mSoundFile = value
        End Set
    End Property

    Public Property PlaySound As Boolean
        Get
            Return mPlaySound
        End Get
        Set(ByVal value As Boolean)
            mPlaySound = value
        End Set
    End Property

    ''' <summary>
    ''' Each appearance setter stores its value and redraws at once, so a change shows without
    ''' waiting for the next paint.
    ''' </summary>
    Public Property HColor As System.Drawing.Color
        Get
            Return myHLColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            myHLColor = Value
            DrawButton()
        End Set
    End Property

    Public Property BKColor As System.Drawing.Color
        Get
            Return myBKColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            myBKColor = Value
            DrawButton()
        End Set
    End Property
    Public Property TopGradientColor As System.Drawing.Color
        Get
            Return myTopGradientColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            myTopGradientColor = Value
            DrawButton()
        End Set
    End Property
    Public Property BorderColor As System.Drawing.Color
        Get
            Return myBorderColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            myBorderColor = Value
            DrawButton()
        End Set
    End Property
    ''' <summary>
    ''' This sets the colour at the bottom of the face when the pointer is away. While the button is
    ''' pressed, it moves to the top.
    ''' </summary>
    Public Property BottomGreadientColor As System.Drawing.Color
        Get
            Return myBottomGradientColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            myBottomGradientColor = Value
            DrawButton()
        End Set
    End Property
    Public Property CaptionText() As String
        Get
            Return myCaptionText
        End Get
        Set(ByVal Value As String)
            myCaptionText = Value
            DrawButton()
        End Set
    End Property
    Public Property CaptionTextBottom() As String
        Get
            Return myCaptionTextBottom

        End Get
        Set(ByVal Value As String)

            myCaptionTextBottom = Value
            DrawButton()
        End Set
    End Property
    Public Property RoundButton() As Boolean
        Get
            Return myRoundButton
        End Get
        Set(ByVal Value As Boolean)
            myRoundButton = Value
            DrawButton()
        End Set
    End Property

   
    ''' <summary>
    ''' When the button is enabled, the bottom caption is drawn in this colour. When it is disabled,
    ''' the control's ForeColor is used instead.
    ''' </summary>
    Public Property ForeColorBottom() As System.Drawing.Color
        Get
            Return mForeColorBottom
        End Get
        Set(ByVal Value As System.Drawing.Color)
            mForeColorBottom = Value
            DrawButton()
        End Set
    End Property
    Public Property FontBottom() As System.Drawing.Font
        Get
            Return myFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            myFont = Value
            DrawButton()
        End Set
    End Property
 
    Public Property Value As String
        Get
            Return mValue
        End Get
        Set(ByVal value As String)
            mValue = value
        End Set
    End Property

    Public Property AlignCenter() As Boolean
        Get
            Return myAlignCenter
        End Get
        Set(ByVal Value As Boolean)
            myAlignCenter = Value
            DrawButton()
        End Set
    End Property


    ''' <summary>
    ''' The event's Graphics is not used, because DrawButton paints through its own Graphics object.
    ''' </summary>
    Private Sub crystalButton_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        DrawButton()
    End Sub

    Private Sub crystalButton_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        DrawButton()
    End Sub
    Private Sub crystalButton_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FontChanged
        DrawButton()
    End Sub
    Private Sub crystalButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' With On Error Resume Next, a statement that fails is skipped and the handler goes on, so
        ' an error in drawing or in the sound call does not leave the handler.
        On Error Resume Next
        myHL = 1
        DrawButton()
        ' KeySound is called only when SetInfo.EnableKeySound is true.
        If SetInfo.EnableKeySound Then KeySound()
    End Sub
    Private Sub crystalButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        On Error Resume Next
        myHL = 0
        DrawButton()

    End Sub
    Private Sub crystalButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        On Error Resume Next
        myHover = True
        DrawButton()
    End Sub

    Private Sub crystalButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        On Error Resume Next
        myHover = False
        ' Leaving the control also clears the pressed state, so the face returns to the idle
        ' gradient.
        myHL = 0
        DrawButton()
    End Sub

    ''' <summary>
    ''' The whole face is built on an off-screen bitmap the size of the client area. It is then
    ''' copied to the control in one DrawImageUnscaled call at the end, so it appears as a whole
    ''' instead of step by step.
    ''' </summary>
    Sub DrawButton()
        On Error Resume Next
        Dim mBitmap As New Bitmap(Me.ClientSize.Width, Me.ClientSize.Height)
        Dim mGraphic As Graphics = Graphics.FromImage(mBitmap)
        Dim mBorderColor As System.Drawing.Color
        mBorderColor = Color.DarkBlue
        With mGraphic
            Dim tempTopGradientColor, tempBottomGradientColor, gTempFore, tempHLColor, mBorderColor2 As Color
            ' A disabled button replaces the custom gradient, caption and border colours with
            ' greys. The hover branch below still reads myHLColor directly.
            If Me.Enabled = False Then
                tempTopGradientColor = Color.LightGray
                tempBottomGradientColor = Color.LightGray
                gTempFore = Color.Gray
                tempHLColor = Me.ForeColor
                mBorderColor2 = Color.Gray
            Else
                tempTopGradientColor = myTopGradientColor
                tempBottomGradientColor = myBottomGradientColor
                gTempFore = Me.ForeColor
                tempHLColor = mForeColorBottom
                mBorderColor2 = myBorderColor
            End If
            .Clear(myBKColor)
            Dim gfrmRect As New Rectangle(0, 0, Me.Width, Me.Height)
            Dim myBrush2 As Drawing2D.LinearGradientBrush
            ' The brush is set below whenever myHL is 0 or 1, the only values the shown handlers
            ' assign; any other value gets the top-to-highlight brush after the cases.
            myBrush2 = Nothing
            ' At angle 90 the first colour is at the top. The four cases are: hover and up gives
            ' top to highlight; hover and down gives highlight to top; away and up gives top to
            ' bottom; away and down gives bottom to top. Swapping the pair makes a pressed face
            ' look inverted.
            If myHover = True Then
                If myHL = 0 Then
                    myBrush2 = New Drawing2D.LinearGradientBrush(gfrmRect, tempTopGradientColor, myHLColor, 90.0F)  'click->normal color->mouseup
                ElseIf myHL = 1 Then
                    myBrush2 = New Drawing2D.LinearGradientBrush(gfrmRect, myHLColor, tempTopGradientColor, 90.0F) 'HghtLght->click color->mousedown 
                End If
            Else  'if return click event color
                If myHL = 0 Then
                    myBrush2 = New Drawing2D.LinearGradientBrush(gfrmRect, tempTopGradientColor, tempBottomGradientColor, 90.0F) 'normal color->mouse up
                ElseIf myHL = 1 Then
                    myBrush2 = New Drawing2D.LinearGradientBrush(gfrmRect, tempBottomGradientColor, tempTopGradientColor, 90.0F) 'HghtLght->click color->mousedown 

                End If

            End If
            If myBrush2 Is Nothing Then myBrush2 = New Drawing2D.LinearGradientBrush(gfrmRect, tempTopGradientColor, myHLColor, 90.0F)
            Dim mRadius As Integer = 0
            ' The right and bottom edges are Width-1 and Height-1 so that DrawPath's 1-pixel pen
            ' stays inside the bitmap. For an 80x24 button they are 79 and 23.
            Dim mRight As Integer = Me.Width - 1
            Dim mBottom As Integer = Me.Height - 1
            Dim path As Drawing2D.GraphicsPath = New Drawing2D.GraphicsPath

            ' With radius 4, each corner is a 90-degree arc in an 8x8 box. For an 80x24 button,
            ' the top edge runs from (4,0) to (71,0). The top-right arc sits in the box from x 71
            ' to 79 and y 0 to 8, starting at 270 degrees and sweeping 90 degrees clockwise.
            If myRoundButton = True Then
                mRadius = 4
                path.AddLine(mRadius, 0, mRight - mRadius * 2, 0)
                path.AddArc(mRight - mRadius * 2, 0, mRadius * 2, mRadius * 2, 270, 90)
                path.AddLine(mRight, mRadius, mRight, mBottom - mRadius * 2)
                path.AddArc(mRight - mRadius * 2, mBottom - mRadius * 2, mRadius * 2, mRadius * 2, 0, 90)
                path.AddLine(mRight - mRadius * 2, mBottom, mRadius, mBottom)
                path.AddArc(0, mBottom - mRadius * 2, mRadius * 2, mRadius * 2, 90, 90)
                path.AddLine(0, mBottom - mRadius * 2, 0, mRadius)
                path.AddArc(0, 0, mRadius * 2, mRadius * 2, 180, 90)
            Else
                ' With radius 0, the four lines meet at the corners and the outline is the plain
                ' rectangle from (0,0) to (mRight,mBottom).
                mRadius = 0
                path.AddLine(mRadius, 0, mRight - mRadius * 2, 0)
                path.AddLine(mRight, mRadius, mRight, mBottom - mRadius * 2)
                path.AddLine(mRight - mRadius * 2, mBottom, mRadius, mBottom)
                path.AddLine(0, mBottom - mRadius * 2, 0, mRadius)
            End If
            ' CloseFigure joins the last segment back to the first, so FillPath and DrawPath treat
            ' the outline as one closed shape.
            path.CloseFigure()
            .FillPath(myBrush2, path)
            Dim mPen As New Pen(mBorderColor2)
            .DrawPath(mPen, path)
            Dim strFormat As New Drawing.StringFormat()
            Dim strFormatBottom As New Drawing.StringFormat()
            Dim myBrush, myBrush3 As Drawing2D.LinearGradientBrush
            ' Both ends of each brush have the same colour, so these brushes act as solid fills.
            ' myBrush colours the top caption and myBrush3 colours the bottom caption.
            myBrush = New Drawing2D.LinearGradientBrush(gfrmRect, gTempFore, gTempFore, 90.0F)
            myBrush3 = New Drawing2D.LinearGradientBrush(gfrmRect, tempHLColor, tempHLColor, 90.0F)
            ' Centred layout: with one caption, a 14-pixel band is centred vertically; for Height
            ' 24 its top is 24\2-7=5. With two captions, the top band starts at Height\2-12 and
            ' the bottom band at Height/2+2, which is 0 and 14 for Height 24.
            If myAlignCenter Then
                Dim mLayoutRectangleF As New RectangleF(0, Me.Height \ 2 - 7, Me.Width, 14)
                Dim mLayoutRectangle As New Rectangle(2, Me.Height - 15, Me.Width - 4, 15)
                strFormat.Alignment = StringAlignment.Center
                strFormatBottom.Alignment = StringAlignment.Center
                ' In VB, a string that is Nothing compares equal to "", so an unset bottom caption
                ' takes the single-caption branch.
                If myCaptionTextBottom = "" Then
                    .DrawString(myCaptionText, Me.Font, myBrush, mLayoutRectangleF, strFormat)
                Else
                    mLayoutRectangleF = New RectangleF(0, Me.Height \ 2 - 12, Me.Width, 14)
                    .DrawString(myCaptionText, Me.Font, myBrush, mLayoutRectangleF, strFormat)
                    mLayoutRectangle = New Rectangle(0, CInt(Me.Height / 2 + 2), Me.Width, 14)
                    .DrawString(myCaptionTextBottom, myFont, myBrush3, mLayoutRectangle, strFormatBottom)
                End If
            Else
                ' Corner layout: the top caption is left-aligned from (2,4), and the bottom
                ' caption is right-aligned in a 15-pixel strip starting at Height-17. For Height
                ' 24, the top rectangle is 5 pixels tall and the bottom strip starts at y 7.
                Dim mLayoutRectangle As New Rectangle(2, 4, Me.Width - 2, Me.Height - 19)
                Dim mLayoutRectangleBottom As New Rectangle(2, Me.Height - 17, Me.Width - 4, 15)
                strFormat.Alignment = StringAlignment.Near
                strFormatBottom.Alignment = StringAlignment.Far
                If myCaptionTextBottom <> "" Then
                    .DrawString(myCaptionText, Me.Font, myBrush, mLayoutRectangle, strFormat)
                    .DrawString(myCaptionTextBottom, myFont, myBrush3, mLayoutRectangleBottom, strFormatBottom)
                Else
                    ' Without a bottom caption, the top caption may use the full height below y 4.
                    mLayoutRectangle = New Rectangle(2, 4, Me.Width - 2, Me.Height - 4)
                    .DrawString(myCaptionText, Me.Font, myBrush, mLayoutRectangle, strFormat)
                End If
            End If
            mPen.Dispose()
            myBrush2.Dispose()
            myBrush.Dispose()
            myBrush3.Dispose()
            path.Dispose()
            strFormat.Dispose()
            strFormatBottom.Dispose()
        End With
        Dim graphs As Graphics
        ' The bitmap is drawn through CreateGraphics rather than the Paint event's Graphics, which
        ' is why setters and mouse handlers can call DrawButton directly, outside any paint.
        graphs = Me.CreateGraphics
        graphs.DrawImageUnscaled(mBitmap, 0, 0)
        graphs.Dispose()
        mGraphic.Dispose()
        mBitmap.Dispose()
    End Sub
End Class
