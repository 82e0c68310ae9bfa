Option Explicit On 
Option Strict On

Public Class ucPanel

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub My_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Every piece's position and size depends on Width and Height, so a resize repaints the
        ' whole skin.
        Redraw()
    End Sub

    Private Sub Redraw()
        If True Then


            ' Paint and SizeChanged both reach this Graphics from CreateGraphics, not the paint
            ' event's own.
            Dim gr As Graphics = Me.CreateGraphics()

            Dim borderW As Integer = 8

            Dim BG_GrayW_LT As Bitmap = My.Resources.BG_GrayW_LT
            Dim BG_GrayW_RT As Bitmap = My.Resources.BG_GrayW_RT
            Dim BG_GrayW_LB As Bitmap = My.Resources.BG_GrayW_LB
            Dim BG_GrayW_RB As Bitmap = My.Resources.BG_GrayW_RB
            Dim BG_GrayW_L As Bitmap = My.Resources.BG_GrayW_L
            Dim BG_GrayW_R As Bitmap = My.Resources.BG_GrayW_R
            Dim BG_GrayW_T As Bitmap = My.Resources.BG_GrayW_T
            Dim BG_GrayW_B As Bitmap = My.Resources.BG_GrayW_B
            Dim W_Body As Bitmap = My.Resources.BG_W_Body


            ' d is the side of each corner square and the thickness of every edge strip; all the
            ' geometry below uses d.
            Dim d As Integer = 20
            'Corner
            gr.DrawImage(BG_GrayW_LT, New Rectangle(0, 0, d, d))
            gr.DrawImage(BG_GrayW_RT, New Rectangle(Me.Width - d, 0, d, d))
            gr.DrawImage(BG_GrayW_LB, New Rectangle(0, Me.Height - d, d, d))
            gr.DrawImage(BG_GrayW_RB, New Rectangle(Me.Width - d, Me.Height - d, d, d))

            'L_T_R_B Border
            gr.DrawImage(BG_GrayW_T, New Rectangle(d, 0, Me.Width - d * 2, d))
            ' Edges fill the space between corners, and the body image is stretched over the inner
            ' rectangle. At the default 150 by 81 size, the top and bottom strips are 110 wide
            ' from x 20, the side strips are 41 tall from y 20, and the body is 110 by 41.
            gr.DrawImage(BG_GrayW_L, New Rectangle(0, d, d, Me.Height - d * 2))
            gr.DrawImage(BG_GrayW_R, New Rectangle(Me.Width - d, d, d, Me.Height - d * 2))
            gr.DrawImage(BG_GrayW_B, New Rectangle(d, Me.Height - d, Me.Width - d * 2, d))

            'Body
            gr.DrawImage(W_Body, New Rectangle(d, d, Me.Width - d * 2, Me.Height - d * 2))

            ' Each resource read returns a new bitmap; each is released once drawing is done.
            W_Body.Dispose()

            BG_GrayW_LT.Dispose()
            BG_GrayW_RT.Dispose()
            BG_GrayW_LB.Dispose()
            BG_GrayW_RB.Dispose()

            BG_GrayW_T.Dispose()
            BG_GrayW_L.Dispose()
            BG_GrayW_R.Dispose()
            BG_GrayW_B.Dispose()
            gr.Dispose()
        End If


    End Sub

    Private Sub ucPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Redraw()
    End Sub

End Class
