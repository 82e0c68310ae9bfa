' Stand-in for the DevExpress XtraWizard control (no registry here serves it): a WinForms panel that shows one page at a time under its title, with Help/Back/Next/Cancel/Finish buttons, and only the members the setup wizard (ElsaRen) calls.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
        Office2003
    End Enum
End Namespace

Namespace Global.DevExpress.Utils
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseImage As Boolean
    End Class

    Public Class AppearanceObject
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Empty
        Public Property Image As Image
        Public ReadOnly Property Options As New AppearanceOptions
    End Class
End Namespace

Namespace Global.DevExpress.XtraWizard
    Public Class WizardAppearanceCollection
        ''' <summary>
        ''' Only the header and side-panel layouts are drawn here, so this Aero title appearance is
        ''' kept but never read, unlike DevExpress, which applies it when the wizard uses its Aero
        ''' style.
        ''' </summary>
        Public ReadOnly Property AeroWizardTitle As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property ExteriorPage As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property ExteriorPageTitle As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property Page As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property PageTitle As New DevExpress.Utils.AppearanceObject
    End Class

    Public Class BaseWizardPage
        Inherits Panel
        Public Property AllowBack As Boolean = True
        Public Property AllowNext As Boolean = True
    End Class

    Public Class WizardPage
        Inherits BaseWizardPage
        Public Property DescriptionText As String = ""
    End Class

    Public Class WelcomeWizardPage
        Inherits BaseWizardPage
        Public Property IntroductionText As String = ""
        Public Property ProceedText As String = ""
    End Class

    Public Class CompletionWizardPage
        Inherits BaseWizardPage
        Public Property FinishText As String = ""
        Public Property ProceedText As String = ""
    End Class

    Public Class WizardButton
        Inherits Button
        Private _style As DevExpress.XtraEditors.Controls.BorderStyles

        Public Property ButtonStyle As DevExpress.XtraEditors.Controls.BorderStyles
            Get
                Return _style
            End Get
            Set(ByVal value As DevExpress.XtraEditors.Controls.BorderStyles)
                _style = value
                If value = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat OrElse value = DevExpress.XtraEditors.Controls.BorderStyles.Flat OrElse value = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat Then
                    FlatStyle = FlatStyle.Flat
                Else
                    FlatStyle = FlatStyle.Standard
                End If
            End Set
        End Property
    End Class

    Public Class WizardButtonClickEventArgs
        Inherits EventArgs
        Public Property Handled As Boolean
    End Class

    Public Class WizardCommandButtonClickEventArgs
        Inherits WizardButtonClickEventArgs
        Public ReadOnly Property Page As BaseWizardPage

        Public Sub New(ByVal page As BaseWizardPage)
            Me.Page = page
        End Sub
    End Class

    Public Class CustomizeCommandButtonsEventArgs
        Inherits EventArgs
        Public ReadOnly Property HelpButton As WizardButton
        Public ReadOnly Property PrevButton As WizardButton
        Public ReadOnly Property NextButton As WizardButton
        Public ReadOnly Property CancelButton As WizardButton
        Public ReadOnly Property FinishButton As WizardButton

        Public Sub New(ByVal help As WizardButton, ByVal prev As WizardButton, ByVal nxt As WizardButton, ByVal cancel As WizardButton, ByVal finish As WizardButton)
            HelpButton = help
            PrevButton = prev
            NextButton = nxt
            CancelButton = cancel
            FinishButton = finish
        End Sub
    End Class

    ''' <summary>
    ''' Its five command buttons are its first five child controls. Next and Back raise NextClick and
    ''' PrevClick first and step one page on only when the handler leaves e.Handled False.
    ''' </summary>
    Public Class WizardControl
        Inherits Panel
        Implements ISupportInitialize

        Private Const HeaderHeight As Integer = 76
        Private Const SideWidth As Integer = 190

        Public Event NextClick As EventHandler(Of WizardCommandButtonClickEventArgs)
        Public Event PrevClick As EventHandler(Of WizardCommandButtonClickEventArgs)
        Public Event FinishClick As CancelEventHandler
        Public Event CancelClick As CancelEventHandler
        Public Event HelpClick As EventHandler(Of WizardButtonClickEventArgs)
        Public Event CustomizeCommandButtons As EventHandler(Of CustomizeCommandButtonsEventArgs)

        Public ReadOnly Property Appearance As New WizardAppearanceCollection
        Public ReadOnly Property Pages As New List(Of BaseWizardPage)
        Public Property Image As Image
        Public Property HelpVisible As Boolean

        Private ReadOnly btHelp As New WizardButton With {.Text = "Help"}
        Private ReadOnly btPrev As New WizardButton With {.Text = "< Back"}
        Private ReadOnly btNext As New WizardButton With {.Text = "Next >"}
        Private ReadOnly btCancel As New WizardButton With {.Text = "Cancel"}
        Private ReadOnly btFinish As New WizardButton With {.Text = "Finish"}
        Private _selected As Integer = -1
        Private _initializing As Boolean

        Public Sub New()
            DoubleBuffered = True
            For Each b As WizardButton In New WizardButton() {btHelp, btPrev, btNext, btCancel, btFinish}
                b.Size = New Size(75, 23)
                Controls.Add(b)
            Next
            AddHandler btHelp.Click, Sub() RaiseEvent HelpClick(Me, New WizardButtonClickEventArgs)
            AddHandler btPrev.Click, AddressOf OnPrev
            AddHandler btNext.Click, AddressOf OnNext
            AddHandler btCancel.Click, Sub() RaiseEvent CancelClick(Me, New CancelEventArgs)
            AddHandler btFinish.Click, Sub() RaiseEvent FinishClick(Me, New CancelEventArgs)
        End Sub

        Public Property HelpText As String
            Get
                Return btHelp.Text
            End Get
            Set(ByVal value As String)
                btHelp.Text = value
            End Set
        End Property

        Public Property PreviousText As String
            Get
                Return btPrev.Text
            End Get
            Set(ByVal value As String)
                btPrev.Text = value
            End Set
        End Property

        Public Property NextText As String
            Get
                Return btNext.Text
            End Get
            Set(ByVal value As String)
                btNext.Text = value
            End Set
        End Property

        Public Property CancelText As String
            Get
                Return btCancel.Text
            End Get
            Set(ByVal value As String)
                btCancel.Text = value
            End Set
        End Property

        Public Property FinishText As String
            Get
                Return btFinish.Text
            End Get
            Set(ByVal value As String)
                btFinish.Text = value
            End Set
        End Property

        ''' <summary>
        ''' This is read-only in this stub, so a page can be chosen only through SelectedPageIndex,
        ''' whereas DevExpress also lets SelectedPage be set.
        ''' </summary>
        Public ReadOnly Property SelectedPage As BaseWizardPage
            Get
                If _selected < 0 OrElse _selected >= Pages.Count Then Return Nothing
                Return Pages(_selected)
            End Get
        End Property

        Public Property SelectedPageIndex As Integer
            Get
                Return _selected
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= Pages.Count Then Exit Property
                _selected = value
                If Not _initializing Then ShowSelected()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            If _selected < 0 AndAlso Pages.Count > 0 Then _selected = 0
            ShowSelected()
        End Sub

        Private Function IsExterior(ByVal page As BaseWizardPage) As Boolean
            Return TypeOf page Is WelcomeWizardPage OrElse TypeOf page Is CompletionWizardPage
        End Function

        Private Sub ShowSelected()
            Dim page As BaseWizardPage = SelectedPage
            If page Is Nothing Then Exit Sub
            For Each p As BaseWizardPage In Pages
                If p IsNot page Then p.Visible = False
            Next
            If IsExterior(page) Then
                page.Location = New Point(SideWidth + 15, 60)
            Else
                page.Location = New Point(16, HeaderHeight + 8)
            End If
            page.Visible = True
            page.BringToFront()

            Dim last As Boolean = (_selected = Pages.Count - 1)
            ' The buttons go to fixed coordinates that ignore the control's size and do not follow
            ' a resize, whereas DevExpress lays them out along the control's bottom edge.
            btHelp.Location = New Point(15, 492)
            btPrev.Location = New Point(309, 492)
            btNext.Location = New Point(385, 492)
            btFinish.Location = New Point(385, 492)
            btCancel.Location = New Point(475, 492)
            btHelp.Visible = HelpVisible
            btPrev.Visible = True
            btPrev.Enabled = _selected > 0 AndAlso page.AllowBack
            btNext.Visible = Not last
            btNext.Enabled = page.AllowNext
            btFinish.Visible = last
            btCancel.Visible = True
            For Each b As WizardButton In New WizardButton() {btHelp, btPrev, btNext, btCancel, btFinish}
                b.BringToFront()
            Next
            RaiseEvent CustomizeCommandButtons(Me, New CustomizeCommandButtonsEventArgs(btHelp, btPrev, btNext, btCancel, btFinish))
            Invalidate()
        End Sub

        Private Sub OnNext(ByVal sender As Object, ByVal e As EventArgs)
            Dim args As New WizardCommandButtonClickEventArgs(SelectedPage)
            RaiseEvent NextClick(Me, args)
            If Not args.Handled Then SelectedPageIndex = _selected + 1 Else ShowSelected()
        End Sub

        Private Sub OnPrev(ByVal sender As Object, ByVal e As EventArgs)
            Dim args As New WizardCommandButtonClickEventArgs(SelectedPage)
            RaiseEvent PrevClick(Me, args)
            If Not args.Handled Then SelectedPageIndex = _selected - 1 Else ShowSelected()
        End Sub

        Private Function FontOf(ByVal a As DevExpress.Utils.AppearanceObject, ByVal size As Single, ByVal style As FontStyle) As Font
            If a.Options.UseFont AndAlso a.Font IsNot Nothing Then Return a.Font
            Return New Font(Font.FontFamily, size, style)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim page As BaseWizardPage = SelectedPage
            If page Is Nothing Then Exit Sub
            Dim g As Graphics = e.Graphics
            Dim lineY As Integer = btNext.Top - 12
            g.DrawLine(SystemPens.ControlDark, 0, lineY, Width, lineY)
            If IsExterior(page) Then
                Dim side As New Rectangle(0, 0, SideWidth, lineY)
                If Image IsNot Nothing Then
                    g.DrawImage(Image, side)
                Else
                    Using br As New SolidBrush(Color.FromArgb(40, 80, 140))
                        g.FillRectangle(br, side)
                    End Using
                End If
                Using brText As New SolidBrush(ForeColor)
                    g.DrawString(page.Text, FontOf(Appearance.ExteriorPageTitle, 14.25!, FontStyle.Bold), brText, New RectangleF(SideWidth + 15, 15, Width - SideWidth - 30, 40))
                    Dim bottomText As String = ""
                    If TypeOf page Is WelcomeWizardPage Then
                        bottomText = CType(page, WelcomeWizardPage).ProceedText
                    Else
                        g.DrawString(CType(page, CompletionWizardPage).FinishText, FontOf(Appearance.ExteriorPage, 9, FontStyle.Regular), brText, New RectangleF(SideWidth + 15, 40, Width - SideWidth - 30, 20))
                        bottomText = CType(page, CompletionWizardPage).ProceedText
                    End If
                    g.DrawString(bottomText, FontOf(Appearance.ExteriorPage, 9, FontStyle.Regular), brText, New RectangleF(SideWidth + 15, lineY - 25, Width - SideWidth - 30, 20))
                End Using
            Else
                Dim header As New Rectangle(0, 0, Width, HeaderHeight)
                If Appearance.PageTitle.Options.UseImage AndAlso Appearance.PageTitle.Image IsNot Nothing Then
                    g.DrawImage(Appearance.PageTitle.Image, header)
                Else
                    Using br As New SolidBrush(Color.FromArgb(40, 80, 140))
                        g.FillRectangle(br, header)
                    End Using
                End If
                Dim titleColor As Color = If(Appearance.PageTitle.Options.UseForeColor, Appearance.PageTitle.ForeColor, Color.White)
                Using brTitle As New SolidBrush(titleColor)
                    g.DrawString(page.Text, FontOf(Appearance.PageTitle, 14.25!, FontStyle.Bold), brTitle, 10, 10)
                    Dim desc As String = If(TypeOf page Is WizardPage, CType(page, WizardPage).DescriptionText, "")
                    g.DrawString(desc, FontOf(Appearance.Page, 9, FontStyle.Regular), brTitle, New RectangleF(30, 45, Width - 40, 25))
                End Using
            End If
        End Sub
    End Class
End Namespace
