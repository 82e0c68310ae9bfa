Imports System.Windows.Forms
 
''' <summary>
''' A titled panel whose body text is shown in Label2. The Body_ properties read and write that
''' label directly.
''' </summary>
Public Class ucLabelV

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Public Property Body_Align As ContentAlignment
        Get
            Return Label2.TextAlign
        End Get
        Set(ByVal Value As ContentAlignment)
            Label2.TextAlign = Value

        End Set
    End Property

    Public Property Body_Font As Font
        Get
            Return Label2.Font
        End Get
        Set(ByVal Value As Font)
            Label2.Font = Value
        End Set
    End Property

    Public Property Body_ForCOlor As Color
        Get
            Return Label2.ForeColor
        End Get
        Set(ByVal Value As Color)
            Label2.ForeColor = Value
        End Set
    End Property

    Public Property Body_Caption As String
        Get
            Return Label2.Text
        End Get
        Set(ByVal Value As String)
            Label2.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' The label height is Height-TitleHeight-2*BoundValue, but never less than the font's height.
    ''' For example, Height 80, TitleHeight 20 and BoundValue 4 give 80-20-8=52. The label is placed
    ''' at x BoundValue, y TitleHeight, with width Width-2*BoundValue, and DrawUc runs after the
    ''' label is placed.
    ''' </summary>
    Private Sub ucLabelV_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim mLblHeight As Integer
        mLblHeight = Me.Height - TitleHeight - BoundValue * 2
        If Label2.Font.Height >= mLblHeight Then mLblHeight = Label2.Font.Height
        Label2.SetBounds(BoundValue, TitleHeight, Me.Width - BoundValue * 2, mLblHeight)
        DrawUc()
    End Sub
End Class
