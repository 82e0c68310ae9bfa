''' <summary>
''' A user control that paints its own themed frame over its whole client area and keeps Label1
''' inside the title band. All painting goes through DrawUc, which the Paint handler, the
''' SizeChanged handler and the BkColor setter call. Each call reads the current theme, the title
''' height and the control's size.
''' </summary>
Public Class ucPanelTitleV
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' InitializeComponent must run first so that Label1 exists before any property below touches
    ''' it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Default title band height of 30 pixels. DrawUc measures the band from the top edge, so
        ' with the 20-pixel frame only 10 pixels of it lie inside the border.
        mulValue = 30
    End Sub
    ''' <summary>
    ''' Backing field for TitleHeight, read directly by DrawUc both for the band fill and for the
    ''' label height.
    ''' </summary>
    Dim mulValue As Integer
    ''' <summary>
    ''' Inset of Label1 from the top-left corner, used by DrawUc in SetBounds. DrawUc resets it to
    ''' 10 on every call, and to 14 for the Sub themes, so the initial 8 or a value assigned from
    ''' outside never reaches the label.
    ''' </summary>
    Public BoundValue As Integer = 8
    ''' <summary>
    ''' Reads and writes Label1.Text directly; no redraw is needed because the label paints itself.
    ''' </summary>
    Public Property TitleText() As String
        Get
            Return Label1.Text
        End Get
        Set(ByVal Value As String)
            Label1.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Passes the font straight to Label1. The label's bounds are not fitted to the font; they come
    ''' only from BoundValue and TitleHeight in DrawUc.
    ''' </summary>
    Public Property TitleFont() As Font
        Get
            Return Label1.Font
        End Get
        Set(ByVal Value As Font)
            Label1.Font = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting this does not call DrawUc, so a new height shows only after the next Paint or
    ''' SizeChanged.
    ''' </summary>
    Public Property TitleHeight() As Integer
        Get
            Return mulValue
        End Get
        Set(ByVal Value As Integer)
            mulValue = Value
        End Set
    End Property
    ''' <summary>
    ''' Aligns the text inside Label1's bounds, which DrawUc sets within the title band, not inside
    ''' the whole control.
    ''' </summary>
    Public Property TitleAlign() As System.Drawing.ContentAlignment
        Get
            Return Label1.TextAlign
        End Get
        Set(ByVal Value As System.Drawing.ContentAlignment)
            Label1.TextAlign = Value
        End Set
    End Property
    ''' <summary>
    ''' Themes picked by DrawUc. Green, Yellow, Blue and Pink (0 to 3) have no case of their own
    ''' there and fall to Case Else, which draws the same pieces and label colour as Main_LiteJaju.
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
    End Enum
    ''' <summary>
    ''' Starts as Green, so a freshly created control is drawn through Case Else in DrawUc.
    ''' </summary>
    Dim m_enumbackcolor As eBkColor = ucPanelTitleV.eBkColor.Green
    ''' <summary>
    ''' Unlike the other properties, assigning a theme redraws at once through DrawUc.
    ''' </summary>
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
    ''' Builds the frame from twelve images chosen by theme: a tiled body for the title band and
    ''' another for the rest, then neutral full-height side strips with themed pieces over the title
    ''' part, then top and bottom strips, then the four corners. Finally it lays Label1 into the
    ''' band. Pieces drawn later cover earlier ones, so the order of steps decides what is visible.
    ''' </summary>
    Sub DrawUc()
        ' Draws through a Graphics from CreateGraphics instead of the paint event's Graphics, so
        ' the same routine also serves the property setter and the resize handler, which have no
        ' PaintEventArgs.
        Dim mG As Graphics = Me.CreateGraphics
        Dim mLT, mLB, mRT, mRB, mButtom, mLEFT, mRIGHT, mBody, mTOP, mL, mR, mBodyLite As Image

        ' Main themes and Case Else inset the label by 10; only the Sub cases below raise it to 14
        ' before SetBounds uses it.
        BoundValue = 10
        ' Each case pairs theme-specific pieces with pieces shared by all Main or all Sub themes.
        ' The theme-specific ones are the top corners, the title-side edges, the top strip and the
        ' title body. The shared ones are the bottom corners, the lower side strips, the bottom
        ' strip and the lower body. Each case also sets Label1's back colour to match the title
        ' band.
        Select Case m_enumbackcolor
            Case eBkColor.Main_Green
                Label1.BackColor = Color.FromArgb(178, 251, 106)
                ' Each resource read returns a new bitmap; every one read here is disposed once
                ' drawing ends.
                mLT = My.Resources.BG_CtlMainG_LT
                mRT = My.Resources.BG_CtlMainG_RT
                mLB = My.Resources.BG_CtlMain_LB
                mRB = My.Resources.BG_CtlMain_RB
                mLEFT = My.Resources.BG_CtlMainG_L
                mL = My.Resources.BG_CtlMain_L
                mRIGHT = My.Resources.BG_CtlMainG_R
                mR = My.Resources.BG_CtlMain_R
                mTOP = My.Resources.BG_CtlMainG_T
                mButtom = My.Resources.BG_CtlMain_B
                mBody = My.Resources.BG_CtlMainG_Body
                mBodyLite = My.Resources.BG_CtlMain_Body
            Case eBkColor.Main_Yellow
                Label1.BackColor = Color.FromArgb(253, 226, 97)
                mLT = My.Resources.BG_CtlMainY_LT
                mRT = My.Resources.BG_CtlMainY_RT
                mLB = My.Resources.BG_CtlMain_LB
                mRB = My.Resources.BG_CtlMain_RB
                mLEFT = My.Resources.BG_CtlMainY_L
                mL = My.Resources.BG_CtlMain_L
                mRIGHT = My.Resources.BG_CtlMainY_R
                mR = My.Resources.BG_CtlMain_R
                mTOP = My.Resources.BG_CtlMainY_T
                mButtom = My.Resources.BG_CtlMain_B
                mBody = My.Resources.BG_CtlMainY_Body
                mBodyLite = My.Resources.BG_CtlMain_Body
            Case eBkColor.Main_White
                ' Alpha 255 with all channels at 255 gives an opaque white label background for
                ' both white themes.
                Label1.BackColor = Color.FromArgb(255, 255, 255, 255)
                mLT = My.Resources.BG_CtlMain_LT
                mRT = My.Resources.BG_CtlMain_RT
                mLB = My.Resources.BG_CtlMain_LB
                mRB = My.Resources.BG_CtlMain_RB
                mLEFT = My.Resources.BG_CtlMain_L
                mL = My.Resources.BG_CtlMain_L
                mRIGHT = My.Resources.BG_CtlMain_R
                mR = My.Resources.BG_CtlMain_R
                mTOP = My.Resources.BG_CtlMain_T
                mButtom = My.Resources.BG_CtlMain_B
                mBody = My.Resources.BG_CtlMain_Body
                mBodyLite = My.Resources.BG_CtlMain_Body
            ' Differs from Main_White only in the top corners, the title-side edges and the top
            ' strip, which use the second set of pieces.
            Case eBkColor.Main_White2
                Label1.BackColor = Color.FromArgb(255, 255, 255, 255)
                mLT = My.Resources.BG_CtlMain_LT2
                mRT = My.Resources.BG_CtlMain_RT2
                mLB = My.Resources.BG_CtlMain_LB
                mRB = My.Resources.BG_CtlMain_RB
                mLEFT = My.Resources.BG_CtlMain_L2
                mL = My.Resources.BG_CtlMain_L
                mRIGHT = My.Resources.BG_CtlMain_R2
                mR = My.Resources.BG_CtlMain_R
                mTOP = My.Resources.BG_CtlMain_T2
                mButtom = My.Resources.BG_CtlMain_B
                mBody = My.Resources.BG_CtlMain_Body
                mBodyLite = My.Resources.BG_CtlMain_Body
            Case eBkColor.Main_Blue
                Label1.BackColor = Color.FromArgb(88, 205, 253)
                mLT = My.Resources.BG_CtlMainB_LT
                mRT = My.Resources.BG_CtlMainB_RT
                mLB = My.Resources.BG_CtlMain_LB
                mRB = My.Resources.BG_CtlMain_RB
                mLEFT = My.Resources.BG_CtlMainB_L
                mL = My.Resources.BG_CtlMain_L
                mRIGHT = My.Resources.BG_CtlMainB_R
                mR = My.Resources.BG_CtlMain_R
                mTOP = My.Resources.BG_CtlMainB_T
                mButtom = My.Resources.BG_CtlMain_B
                mBody = My.Resources.BG_CtlMainB_Body
                mBodyLite = My.Resources.BG_CtlMain_Body
            Case eBkColor.Main_LiteJaju
                Label1.BackColor = Color.FromArgb(252, 97, 214)
                mLT = My.Resources.BG_CtlMainJ_LT
                mRT = My.Resources.BG_CtlMainJ_RT
                mLB = My.Resources.BG_CtlMain_LB
                mRB = My.Resources.BG_CtlMain_RB
                mLEFT = My.Resources.BG_CtlMainJ_L
                mL = My.Resources.BG_CtlMain_L
                mRIGHT = My.Resources.BG_CtlMainJ_R
                mR = My.Resources.BG_CtlMain_R
                mTOP = My.Resources.BG_CtlMainJ_T
                mButtom = My.Resources.BG_CtlMain_B
                mBody = My.Resources.BG_CtlMainJ_Body
                mBodyLite = My.Resources.BG_CtlMain_Body
            Case eBkColor.Main_LiteRed
                Label1.BackColor = Color.FromArgb(255, 209, 128)
                mLT = My.Resources.BG_CtlMainR_LT
                mRT = My.Resources.BG_CtlMainR_RT
                mLB = My.Resources.BG_CtlMain_LB
                mRB = My.Resources.BG_CtlMain_RB
                mLEFT = My.Resources.BG_CtlMainR_L
                mL = My.Resources.BG_CtlMain_L
                mRIGHT = My.Resources.BG_CtlMainR_R
                mR = My.Resources.BG_CtlMain_R
                mTOP = My.Resources.BG_CtlMainR_T
                mButtom = My.Resources.BG_CtlMain_B
                mBody = My.Resources.BG_CtlMainR_Body
                mBodyLite = My.Resources.BG_CtlMain_Body

            Case eBkColor.Sub_Green
                ' Sub themes use a larger inset. With the default TitleHeight of 30 the label
                ' becomes 30 - 14 * 1.5 = 9 pixels high, instead of 30 - 10 * 1.5 = 15.
                BoundValue = 14
                Label1.BackColor = Color.FromArgb(120, 252, 114)
                mLT = My.Resources.BG_CtlSubG_LT
                mRT = My.Resources.BG_CtlSubG_RT
                mLB = My.Resources.BG_CtlSub_LB
                mRB = My.Resources.BG_CtlSub_RB
                mLEFT = My.Resources.BG_CtlSubG_L
                mL = My.Resources.BG_CtlSub_L
                mRIGHT = My.Resources.BG_CtlSubG_R
                mR = My.Resources.BG_CtlSub_R
                mTOP = My.Resources.BG_CtlSubG_T
                mButtom = My.Resources.BG_CtlSub_B
                mBody = My.Resources.BG_CtlSubG_Body
                mBodyLite = My.Resources.BG_CtlSub_Body
            Case eBkColor.Sub_Blue
                BoundValue = 14
                Label1.BackColor = Color.FromArgb(114, 204, 252)
                mLT = My.Resources.BG_CtlSubB_LT
                mRT = My.Resources.BG_CtlSubB_RT
                mLB = My.Resources.BG_CtlSub_LB
                mRB = My.Resources.BG_CtlSub_RB
                mLEFT = My.Resources.BG_CtlSubB_L
                mL = My.Resources.BG_CtlSub_L
                mRIGHT = My.Resources.BG_CtlSubB_R
                mR = My.Resources.BG_CtlSub_R
                mTOP = My.Resources.BG_CtlSubB_T
                mButtom = My.Resources.BG_CtlSub_B
                mBody = My.Resources.BG_CtlSubB_Body
                mBodyLite = My.Resources.BG_CtlSub_Body
            Case eBkColor.Sub_Pink
                BoundValue = 14
                Label1.BackColor = Color.FromArgb(255, 128, 239)
                mLT = My.Resources.BG_CtlSubP_LT
                mRT = My.Resources.BG_CtlSubP_RT
                mLB = My.Resources.BG_CtlSub_LB
                mRB = My.Resources.BG_CtlSub_RB
                mLEFT = My.Resources.BG_CtlSubP_L
                mL = My.Resources.BG_CtlSub_L
                mRIGHT = My.Resources.BG_CtlSubP_R
                mR = My.Resources.BG_CtlSub_R
                mTOP = My.Resources.BG_CtlSubP_T
                mButtom = My.Resources.BG_CtlSub_B
                mBody = My.Resources.BG_CtlSubP_Body
                mBodyLite = My.Resources.BG_CtlSub_Body
            Case eBkColor.Sub_Yellow
                BoundValue = 14
                Label1.BackColor = Color.FromArgb(252, 247, 114)
                mLT = My.Resources.BG_CtlSubY_LT
                mRT = My.Resources.BG_CtlSubY_RT
                mLB = My.Resources.BG_CtlSub_LB
                mRB = My.Resources.BG_CtlSub_RB
                mLEFT = My.Resources.BG_CtlSubY_L
                mL = My.Resources.BG_CtlSub_L
                mRIGHT = My.Resources.BG_CtlSubY_R
                mR = My.Resources.BG_CtlSub_R
                mTOP = My.Resources.BG_CtlSubY_T
                mButtom = My.Resources.BG_CtlSub_B
                mBody = My.Resources.BG_CtlSubY_Body
                mBodyLite = My.Resources.BG_CtlSub_Body
            Case eBkColor.Sub_Gray
                BoundValue = 14
                Label1.BackColor = Color.FromArgb(212, 211, 211)
                mLT = My.Resources.BG_CtlSubGR_LT
                mRT = My.Resources.BG_CtlSubGR_RT
                mLB = My.Resources.BG_CtlSub_LB
                mRB = My.Resources.BG_CtlSub_RB
                mLEFT = My.Resources.BG_CtlSubGR_L
                mL = My.Resources.BG_CtlSub_L
                mRIGHT = My.Resources.BG_CtlSubGR_R
                mR = My.Resources.BG_CtlSub_R
                mTOP = My.Resources.BG_CtlSubGR_T
                mButtom = My.Resources.BG_CtlSub_B
                mBody = My.Resources.BG_CtlSubGR_Body
                mBodyLite = My.Resources.BG_CtlSub_Body
            ' Reached by Green, Yellow, Blue and Pink, and by any value outside the enum. Every
            ' image variable must be set here too, because the drawing and Dispose calls below use
            ' all twelve.
            Case Else
                Label1.BackColor = Color.FromArgb(252, 97, 214)
                mLT = My.Resources.BG_CtlMainJ_LT
                mRT = My.Resources.BG_CtlMainJ_RT
                mLB = My.Resources.BG_CtlMain_LB
                mRB = My.Resources.BG_CtlMain_RB
                mLEFT = My.Resources.BG_CtlMainJ_L
                mL = My.Resources.BG_CtlMain_L
                mRIGHT = My.Resources.BG_CtlMainJ_R
                mR = My.Resources.BG_CtlMain_R
                mTOP = My.Resources.BG_CtlMainJ_T
                mButtom = My.Resources.BG_CtlMain_B
                mBody = My.Resources.BG_CtlMainJ_Body
                mBodyLite = My.Resources.BG_CtlMain_Body

        End Select

        Dim mtb As TextureBrush
        ' Thickness of every frame piece in pixels: the side, top and bottom strips are this
        ' thick, and the corners are this size square.
        Dim mBorder As Integer = 20
        mtb = New TextureBrush(mBody)
        ' Title band body, tiled from x 20 to Width - 20 and from y 20 down to TitleHeight. For a
        ' 150 by 51 control with TitleHeight 30, this is a 110 by 10 rectangle at (20, 20).
        mG.FillRectangle(mtb, mBorder, mBorder, Me.Width - mBorder * 2, mulValue - mBorder)
        mtb.Dispose()
        mtb = New TextureBrush(mBodyLite)
        ' Lower body, from TitleHeight down to 20 pixels above the bottom. In the same 150 by 51
        ' example that leaves 51 - 30 - 20 = 1 pixel.
        mG.FillRectangle(mtb, mBorder, mulValue, Me.Width - mBorder * 2, Me.Height - mulValue - mBorder)
        mtb.Dispose()

        Dim mRC As Rectangle
        mRC = New Rectangle(0, 0, mBorder, Me.Height)
        ' The shared left strip covers the full height first, and the themed left piece drawn next
        ' covers its title part, so the two steps cannot be swapped.
        mG.DrawImage(mL, mRC)
        mRC = New Rectangle(0, mBorder, mBorder, TitleHeight - mBorder)
        ' DrawImage stretches the themed piece into the rectangle from y 20 to TitleHeight. This
        ' reads the TitleHeight property where the other steps read mulValue; both hold the same
        ' value.
        mG.DrawImage(mLEFT, mRC)
        mRC = New Rectangle(Me.Width - mBorder, 0, mBorder, Me.Height)
        mG.DrawImage(mR, mRC)
        mRC = New Rectangle(Me.Width - mBorder, mBorder, mBorder, mulValue - mBorder)
        mG.DrawImage(mRIGHT, mRC)
        mRC = New Rectangle(0, Me.Height - mBorder, Me.Width, mBorder)
        ' The bottom strip spans the full width; the bottom corners later cover both of its ends.
        mG.DrawImage(mButtom, mRC)
        mRC = New Rectangle(0, 0, Me.Width, mBorder)
        ' The top strip is stretched across the whole width, then drawn a second time stretched
        ' into the right half only, over the first copy. For a width of 150 the second copy covers
        ' x 75 to 150.
        mG.DrawImage(mTOP, mRC)
        mRC = New Rectangle(CInt(Me.Width / 2), 0, CInt(Me.Width / 2), mBorder)
        mG.DrawImage(mTOP, mRC)
        mRC = New Rectangle(0, 0, mBorder, mBorder)
        ' Corners go last so they sit on top of the side, top and bottom strips where these
        ' overlap.
        mG.DrawImage(mLT, mRC)
        mRC = New Rectangle(Me.Width - mBorder, 0, mBorder, mBorder)
        mG.DrawImage(mRT, mRC)
        mRC = New Rectangle(0, Me.Height - mBorder, mBorder, mBorder)
        mG.DrawImage(mLB, mRC)
        mRC = New Rectangle(Me.Width - mBorder, Me.Height - mBorder, mBorder, mBorder)
        mG.DrawImage(mRB, mRC)

        ' All twelve images and the Graphics are disposed once drawn, so each call allocates and
        ' frees its own.
        mBody.Dispose()
        mBodyLite.Dispose()
        mLT.Dispose()
        mRT.Dispose()
        mLB.Dispose()
        mRB.Dispose()
        mTOP.Dispose()
        mLEFT.Dispose()
        mL.Dispose()
        mRIGHT.Dispose()
        mR.Dispose()
        mButtom.Dispose()
        mG.Dispose()
        ' The label is placed at (BoundValue, BoundValue), inset by BoundValue on both sides, with
        ' a height of TitleHeight - 1.5 * BoundValue rounded by CInt. For a 150-wide control with
        ' a Main theme and TitleHeight 30 this gives bounds (10, 10, 130, 15), replacing the
        ' designer's (8, 6, 132, 14).
        Label1.SetBounds(BoundValue, BoundValue, Me.Width - BoundValue * 2, CInt(mulValue - BoundValue * 1.5))
    End Sub
    ''' <summary>
    ''' Every paint redraws the whole frame and resets the label bounds; the PaintEventArgs are not
    ''' used.
    ''' </summary>
    Sub Repaint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        DrawUc()
    End Sub
    ''' <summary>
    ''' The frame pieces and the label bounds depend on Width and Height, so a resize redraws at the
    ''' new size.
    ''' </summary>
    Private Sub ucPanelTitleV_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        DrawUc()
    End Sub

End Class
