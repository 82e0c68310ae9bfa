''' <summary>
''' Gives record dialogs a common skinned frame and keyboard handling that derived forms inherit.
''' Painting is done by DrawMe, which runs on every Paint and Activated event and tiles gray
''' resource bitmaps sized from the outer form size and border style. Save button clicks and F3 both
''' call the overridable savekey, which does nothing here. The Cancel and Close buttons and Esc all
''' go through btClickClose, so every exit path sets a Cancel result. The form stays hidden from
''' Load until Shown, then becomes visible before DoReMi runs.
''' </summary>
Public Class fmInfo


    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btClickClose()
    End Sub

    Private Sub btCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancle.Click
        btClickClose()
    End Sub

    ''' <summary>
    ''' Shared by the Cancel button, the Close button and Esc, so the caller of ShowDialog sees
    ''' Cancel whichever one was used.
    ''' </summary>
    Private Sub btClickClose()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        savekey()
    End Sub
    ''' <summary>
    ''' Empty in the base, so Save and F3 have no effect unless a derived form overrides this.
    ''' </summary>
    Protected Overridable Sub savekey()

    End Sub

    ''' <summary>
    ''' This handler, not btClose_Click, is the one wired to btClose.Click.
    ''' </summary>
    Private Sub btNextRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        btClickClose()
    End Sub

    Private Sub fmInfo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        DrawMe()
    End Sub
    Private Sub DrawMe()

        ' Returns at once when lsIsRef is set, the same guard that skips InitializeComponent.
        If lsIsRef Then Exit Sub

        Dim g As System.Drawing.Graphics
        g = Me.CreateGraphics


        Dim ms_heigh, ms_weigh As Int32

        ' Takes the outer Size and removes border and caption space per style. For a
        ' FixedToolWindow of 750 by 460, ms_weigh is 744 and ms_heigh is 460 - 6 - 18 = 436.
        ' FixedDialog takes the client area size directly.
        Select Case FormBorderStyle

            Case System.Windows.Forms.FormBorderStyle.Sizable

                ms_weigh = Size.Width - 8
                ms_heigh = Size.Height - 8 - 26

            Case System.Windows.Forms.FormBorderStyle.FixedToolWindow

                ms_weigh = Size.Width - 6
                ms_heigh = Size.Height - 6 - 18

            Case System.Windows.Forms.FormBorderStyle.SizableToolWindow

                ms_weigh = Size.Width - 8
                ms_heigh = Size.Height - 8 - 18

            Case System.Windows.Forms.FormBorderStyle.None

                ms_weigh = Size.Width - 1
                ms_heigh = Size.Height - 1

            Case System.Windows.Forms.FormBorderStyle.FixedSingle

                ms_weigh = Size.Width - 6
                ms_heigh = Size.Height - 6 - 26

            Case System.Windows.Forms.FormBorderStyle.Fixed3D

                ms_weigh = Size.Width - 10
                ms_heigh = Size.Height - 10 - 26

            Case System.Windows.Forms.FormBorderStyle.FixedDialog

                ms_weigh = ClientSize.Width
                ms_heigh = ClientSize.Height

        End Select

        ' Set Border 
        Dim staytop As System.Drawing.Bitmap = My.Resources.Resources.grayLT
        Dim staycenter As System.Drawing.Bitmap = My.Resources.Resources.grayRT
        Dim staybottom As System.Drawing.Bitmap = My.Resources.Resources.grayLB
        Dim staybottomcenter As System.Drawing.Bitmap = My.Resources.Resources.grayRB


        Dim stay3D As System.Drawing.Bitmap = My.Resources.Resources.grayL
        Dim staycenter3D As System.Drawing.Bitmap = My.Resources.Resources.grayR
        Dim staytop3D As System.Drawing.Bitmap = My.Resources.Resources.grayT
        Dim staybottom3D As System.Drawing.Bitmap = My.Resources.Resources.grayB
        Dim staybody As System.Drawing.Bitmap = My.Resources.Resources.grayBody

        Dim Border_Left_Rec, Border_Left_Right, body_Rec As Rectangle

        ' Corners are fixed 40 by 40 tiles, and the edges and body are stretched between them.
        ' With ms_weigh 744 the right corners start at x 704, and the top edge runs from x 39
        ' across 679 pixels.
        Border_Left_Rec = New Rectangle(0, 0, 40, 40)
        g.DrawImage(staytop, Border_Left_Rec)

        Border_Left_Rec = New Rectangle(ms_weigh - 40, 0, 40, 40)
        g.DrawImage(staycenter, Border_Left_Rec)

        Border_Left_Rec = New Rectangle(39, 0, ms_weigh - 65, 40)
        g.DrawImage(staytop3D, Border_Left_Rec)

        Border_Left_Rec = New Rectangle(0, 40, 40, ms_heigh - 65)
        g.DrawImage(stay3D, Border_Left_Rec)

        Border_Left_Rec = New Rectangle(0, ms_heigh - 40, 40, 40)
        g.DrawImage(staybottom, Border_Left_Rec)

        Border_Left_Right = New Rectangle(ms_weigh - 40, 40, 40, ms_heigh - 65)
        g.DrawImage(staycenter3D, Border_Left_Right)

        Border_Left_Right = New Rectangle(ms_weigh - 40, ms_heigh - 40, 40, 40)
        g.DrawImage(staybottomcenter, Border_Left_Right)

        Border_Left_Right = New Rectangle(39, ms_heigh - 40, ms_weigh - 65, 40)
        g.DrawImage(staybottom3D, Border_Left_Right)

        body_Rec = New Rectangle(39, 39, ms_weigh - 65, ms_heigh - 65)
        g.DrawImage(staybody, body_Rec)

        ' Each resource read returns a new bitmap, so each is disposed once drawing ends.
        staybody.Dispose()
        staytop.Dispose()
        staycenter.Dispose()
        staybottom.Dispose()
        staybottomcenter.Dispose()
        stay3D.Dispose()
        staycenter3D.Dispose()
        staytop3D.Dispose()
        staybottom3D.Dispose()
        g.Dispose()

    End Sub

    Private Sub Control_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        DrawMe()

    End Sub

    Private Sub fmInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Plays for every key, before the Esc and F3 checks; KeyPreview lets the form see keys
        ' ahead of its controls.
        KeySound()

        Select Case e.KeyCode

            Case Keys.Escape
                btClickClose()
                e.Handled = True
            Case Keys.F3
                savekey()
                e.Handled = True
            ' Other keys are left unhandled so the focused control still receives them.
            Case Else
                e.Handled = False

        End Select

    End Sub

    Private Sub fmInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Visible = False

    End Sub

    Private Sub fmInfo_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.Visible = True

        ' Processes pending messages so the form can paint before DoReMi runs.
        System.Windows.Forms.Application.DoEvents()
        DoReMi()

    End Sub

End Class
