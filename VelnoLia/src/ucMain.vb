Option Explicit On 
Option Strict On
Public Class ucMain
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

#Region "คุณสมบัติ"
    ''' <summary>
    ''' Height of the header band in pixels, measured from the top of the drawing area; the darker
    ''' header fill runs from the 27-pixel top border down to this value.
    ''' </summary>
    Private _Height_Header As Integer = 65
    Public Property Height_Header() As Integer
        Get
            Return _Height_Header
        End Get
        Set(ByVal value As Integer)
            _Height_Header = value
            ' Repaints at once through Draw, so a new height shows only while the window is
            ' maximized; otherwise the stored value waits for the next paint or activation.
            Me.Draw()
        End Set
    End Property
    ''' <summary>
    ''' Height of the footer band in pixels, measured up from the bottom of the drawing area Bd; the
    ''' footer fill stops where the 27-pixel bottom border begins.
    ''' </summary>
    Private _Height_Footer As Integer = 50
    Public Property Height_Footer() As Integer
        Get
            Return _Height_Footer
        End Get
        Set(ByVal value As Integer)
            _Height_Footer = value
            ' Like Height_Header, the new value is drawn at once through Draw.
            Me.Draw()
        End Set
    End Property

#End Region
    Private Sub ucMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Draw paints on its own Graphics from CreateGraphics rather than on e.Graphics.
        Me.Draw()
    End Sub

    Private Sub Draw()
        ' Nothing is painted unless the window is maximized, in every caller: Paint, Activated and
        ' both height setters.
        If Me.WindowState = FormWindowState.Maximized Then
            Dim gr As Graphics = Me.CreateGraphics()

            ' Bw and Bd are the width and height drawn into: the outer window size less an
            ' allowance for the chosen border style. For example, Sizable at 1024 by 768 gives Bw
            ' 1016 and Bd 734.
            Dim Bd As Integer, Bw As Integer
            Select Case Me.FormBorderStyle
                Case Windows.Forms.FormBorderStyle.Sizable
                    Bw = Me.Size.Width - 8
                    Bd = Me.Size.Height - 34
                Case Windows.Forms.FormBorderStyle.FixedToolWindow
                    Bw = Me.Size.Width - 6
                    Bd = Me.Size.Height - 24
                Case Windows.Forms.FormBorderStyle.SizableToolWindow
                    Bw = Me.Size.Width - 8
                    Bd = Me.Size.Height - 26
                Case Windows.Forms.FormBorderStyle.None
                    Bw = Me.Size.Width - 1
                    Bd = Me.Size.Height - 1
                Case Windows.Forms.FormBorderStyle.FixedDialog
                    Bw = Me.Size.Width - 6
                    Bd = Me.Size.Height - 32
                Case Windows.Forms.FormBorderStyle.Fixed3D
                    Bw = Me.Size.Width - 10
                    Bd = Me.Size.Height - 36
            End Select


            ' Each resource read returns a new bitmap, and every one is disposed at the end of
            ' Draw.
            Dim Bg_Main_LT As Bitmap = My.Resources.bg_Main_LT
            Dim Bg_Main_RT As Bitmap = My.Resources.Bg_Main_Rt
            Dim Bg_Main_Lb As Bitmap = My.Resources.Bg_Main_Lb
            Dim Bg_Main_Rb As Bitmap = My.Resources.Bg_Main_Rb
            Dim Bg_Main_L1 As Bitmap = My.Resources.Bg_Main_L1
            Dim Bg_Main_R1 As Bitmap = My.Resources.bg_Main_R1
            Dim Bg_Main_L2 As Bitmap = My.Resources.Bg_Main_L2
            Dim Bg_Main_R2 As Bitmap = My.Resources.bg_Main_R2
            Dim Bg_Main_T As Bitmap = My.Resources.Bg_Main_T
            Dim Bg_Main_B As Bitmap = My.Resources.Bg_Main_B
            Dim Bg_Main_Body1 As Bitmap = My.Resources.Bg_Main_BodyDk
            Dim Bg_Main_Body2 As Bitmap = My.Resources.Bg_Main_BodyLite
            ' Thickness in pixels of every frame edge and corner square; all band and edge
            ' positions are offset by it.
            Dim borderW As Integer = 27
            ' This brush tiles the darker image into the header band (y 27 to Height_Header) and
            ' the footer band (Bd - Height_Footer to Bd - 27). With the example above and the
            ' default heights, these are y 27 to 65 and y 684 to 707.
            Dim tb As New TextureBrush(Bg_Main_Body1)

            'Headers
            gr.FillRectangle(tb, borderW, borderW, Bw - borderW * 2, Me.Height_Header - borderW)
            'Footers
            gr.FillRectangle(tb, borderW, Bd - Me.Height_Footer, Bw - borderW * 2, Me.Height_Footer - borderW)
            ' The lighter image fills the body between the two bands, from y 65 with height 734 -
            ' 65 - 50 = 619 in the example, so the three fills meet without gaps.
            tb.Dispose()
            tb = New TextureBrush(Bg_Main_Body2)
            'body
            gr.FillRectangle(tb, borderW, Me.Height_Header, Bw - borderW * 2, Bd - Me.Height_Header - Me.Height_Footer)
            tb.Dispose()

            'ขอบด้านข้าง
            gr.DrawImage(Bg_Main_L2, New Rectangle(0, Me.Height_Header, borderW, Bd - Me.Height_Header - Me.Height_Footer))
            ' The left edge uses L2 beside the body and L1 beside the header and footer, matching
            ' the fills; the right edge mirrors this at x = Bw - 27.
            gr.DrawImage(Bg_Main_L1, New Rectangle(0, borderW, borderW, Me.Height_Header - borderW))
            gr.DrawImage(Bg_Main_L1, New Rectangle(0, Bd - Me.Height_Footer, borderW, Me.Height_Footer - borderW))

            gr.DrawImage(Bg_Main_R1, New Rectangle(Bw - borderW, borderW, borderW, Me.Height_Header - borderW))
            gr.DrawImage(Bg_Main_R1, New Rectangle(Bw - borderW, Bd - Me.Height_Footer, borderW, Me.Height_Footer - borderW))
            gr.DrawImage(Bg_Main_R2, New Rectangle(Bw - borderW, Me.Height_Header, borderW, Bd - Me.Height_Header - Me.Height_Footer))
            'ขอบด้านยาว
            gr.DrawImage(Bg_Main_T, New Rectangle(borderW, 0, Bw - borderW * 2, borderW))
            ' The bottom strip starts at Bd - 27, exactly where the footer fill ends.
            gr.DrawImage(Bg_Main_B, New Rectangle(borderW, Bd - borderW, Bw - borderW * 2, borderW))

            'มุม
            gr.DrawImage(Bg_Main_LT, New Rectangle(0, 0, borderW, borderW))
            ' Corners are drawn last, so they cover the ends of the edge strips.
            gr.DrawImage(Bg_Main_RT, New Rectangle(Bw - borderW, 0, borderW, borderW))
            gr.DrawImage(Bg_Main_Lb, New Rectangle(0, Bd - borderW, borderW, borderW))
            gr.DrawImage(Bg_Main_Rb, New Rectangle(Bw - borderW, Bd - borderW, borderW, borderW))
            Bg_Main_Body1.Dispose()
            Bg_Main_Body2.Dispose()
            Bg_Main_LT.Dispose()
            Bg_Main_RT.Dispose()
            Bg_Main_Lb.Dispose()
            Bg_Main_Rb.Dispose()
            Bg_Main_L1.Dispose()
            Bg_Main_L2.Dispose()
            Bg_Main_R1.Dispose()
            Bg_Main_R2.Dispose()
            Bg_Main_T.Dispose()
            Bg_Main_B.Dispose()
            gr.Dispose()
        End If
    End Sub

    Private Sub ucMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activation repaints too, restoring the skin when the window regains focus.
        Me.Draw()
    End Sub

End Class
