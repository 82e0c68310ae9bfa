''' <summary>
''' A TextBox that shows itself in other colours and another font while it has the focus, and
''' puts its own colours and NormalFont back when the focus leaves. With NumericOnly it takes
''' only digits, a minus sign, a decimal point and control keys such as backspace.
''' </summary>
Public Class ucTextBoxE
    Inherits System.Windows.Forms.TextBox

    Dim mFocusedBackColor As Color = SystemColors.Info
    Dim mFocusedForeColor As Color = SystemColors.WindowText
    Dim mFocusedFont As Font
    Dim mNormalFont As Font
    Dim mNumericOnly As Boolean = False

    ''' <summary>
    ''' The colours the box had before it took the focus; OnLeave puts these back.
    ''' </summary>
    Dim mNormalBackColor As Color
    Dim mNormalForeColor As Color
    Dim mHasFocusColors As Boolean = False

    Public Property FocusedBackColor() As Color
        Get
            Return mFocusedBackColor
        End Get
        Set(ByVal Value As Color)
            mFocusedBackColor = Value
        End Set
    End Property

    Public Property FocusedForeColor() As Color
        Get
            Return mFocusedForeColor
        End Get
        Set(ByVal Value As Color)
            mFocusedForeColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing keeps the current Font while focused.
    ''' </summary>
    Public Property FocusedFont() As Font
        Get
            Return mFocusedFont
        End Get
        Set(ByVal Value As Font)
            mFocusedFont = Value
        End Set
    End Property

    ''' <summary>
    ''' The font shown without the focus; setting it while unfocused shows it at once.
    ''' </summary>
    Public Property NormalFont() As Font
        Get
            Return mNormalFont
        End Get
        Set(ByVal Value As Font)
            mNormalFont = Value
            If Not Me.Focused AndAlso Value IsNot Nothing Then Me.Font = Value
        End Set
    End Property

    Public Property NumericOnly() As Boolean
        Get
            Return mNumericOnly
        End Get
        Set(ByVal Value As Boolean)
            mNumericOnly = Value
        End Set
    End Property

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        If Not mHasFocusColors Then
            mNormalBackColor = Me.BackColor
            mNormalForeColor = Me.ForeColor
            mHasFocusColors = True
        End If
        Me.BackColor = mFocusedBackColor
        Me.ForeColor = mFocusedForeColor
        If mFocusedFont IsNot Nothing Then Me.Font = mFocusedFont
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        If mHasFocusColors Then
            Me.BackColor = mNormalBackColor
            Me.ForeColor = mNormalForeColor
            mHasFocusColors = False
        End If
        If mNormalFont IsNot Nothing Then Me.Font = mNormalFont
        MyBase.OnLeave(e)
    End Sub

    ''' <summary>
    ''' The KeyPress handlers of the forms run first (MyBase.OnKeyPress raises the event), and a key
    ''' they have already handled is left alone.
    ''' </summary>
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        If e.Handled OrElse Not mNumericOnly Then Exit Sub
        If Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) Then Exit Sub
        If e.KeyChar = "-"c OrElse e.KeyChar = "."c Then Exit Sub
        e.Handled = True
    End Sub

End Class
