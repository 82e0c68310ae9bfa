Imports VelnoLia.clsPanme

''' <summary>
''' Runs a card-payment entry dialog. An on-screen keypad edits whichever text box m_tb points at,
''' and buttons or function keys confirm or cancel. The form stays hidden from Load until Shown,
''' where it takes m_ePayKind's name as its title and becomes visible. Each keypad press appends
''' digits taken from the button's name, then reformats the text through CDec and Format as
''' "#,###.00", so m_tb must refer to a text box before any keypad button is pressed. Cancelling
''' sets DialogResult to Cancel, which ends a modal ShowDialog.
''' </summary>
Public Class fmAskCardInfo
    Inherits Form_Gray3D

    Public n면세금액 As Decimal '외부 대입

    ''' <summary>
    ''' Starts True and gates the SendKey(vbLeft) step in tbCardMonth_TextChanged.
    ''' </summary>
    Dim TextBoxChanged As Boolean = True
    Dim m_lTotal As Decimal = 0
    Dim dtCombo As DataTable
    ''' <summary>
    ''' Its enum name becomes the window title in Form_Shown.
    ''' </summary>
    Dim m_ePayKind As ePayKind

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub fmAskCardInfo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Visible = False

        ' Both text boxes share one TextChanged handler.
        AddHandler Me.tbCardMonth.TextChanged, AddressOf tbCardMonth_TextChanged
        AddHandler Me.tbCardGum.TextChanged, AddressOf tbCardMonth_TextChanged
    End Sub

    Private Function IsPosibleNumber(ByVal KeyAscii As Char, ByVal tbControl As System.Windows.Forms.TextBox) As Boolean
        'Allows only numeric, backspace, and  decimal points.

        If KeyAscii = vbBack And InStr(tbControl.Text, ".") Then
            Return 1
        End If

        If Not KeyAscii = vbBack And Not KeyAscii = "," Then
            Return IIf(IsNumeric(KeyAscii), True, False)
        End If
    End Function

    Private Sub tbCardMonth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        With CType(sender, System.Windows.Forms.TextBox)
            ' Assigning "00" raises TextChanged again, and that nested call takes the numeric
            ' branch before SelectAll runs; the selection lets the next keypad press overwrite
            ' "00".
            If .Text.Length <= 0 Then
                .Text = "00"
                .SelectAll()
                Exit Sub

            ElseIf .Text = "00." Then
                Exit Sub
            End If

            If TextBoxChanged Then
                If IsNumeric(CType(sender, System.Windows.Forms.TextBox).Text) Then
                    SendKey(vbLeft)
                End If
            End If
        End With
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Text = Me.m_ePayKind.ToString()
        Me.Visible = True
        System.Windows.Forms.Application.DoEvents()
        Domisol()
    End Sub

    Private Overloads Sub Dispose()
        Dim i As Integer = 0
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        Call Cancel()
    End Sub

    Private Sub Cancel()

        Me.DialogResult = DialogResult.Cancel
    End Sub

    Dim m_tb As TextBox
    ''' <summary>
    ''' Any selected text is removed first. The digits come from the button name without "bt", so
    ''' bt100 adds "100". Example: from an empty box, bt7 gives "7" and then "7.00"; a further bt8
    ''' gives "7.008", formatted as "7.01". bt0 alone gives ".00", because "#" suppresses a lone
    ''' zero.
    ''' </summary>
    Private Sub bt_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bt1.MouseDown, bt2.MouseDown, bt3.MouseDown, bt4.MouseDown, bt5.MouseDown, bt6.MouseDown, bt1000.MouseDown, bt7.MouseDown, bt8.MouseDown, bt9.MouseDown, bt0.MouseDown, bt100.MouseDown
        Dim bt As crystalButton
        With sender
            bt = sender
        End With


        m_tb.Text = m_tb.Text.Remove(m_tb.SelectionStart, m_tb.SelectionLength)
        If bt.Name = "bt1" Or bt.Name = "bt000" Then
            If m_tb.Text.Length = 0 Then
                m_tb.Text = bt.Name.Replace("bt", "")
            Else
                m_tb.Text = m_tb.Text & bt.Name.Replace("bt", "")
            End If

            m_tb.Text = Format(CDec(m_tb.Text), "#,###.00")
            m_tb.Focus()

            SendKey(VK_RIGHT)
        Else
            m_tb.Text = m_tb.Text & bt.Name.Replace("bt", "")
            m_tb.Text = Format(CDec(m_tb.Text), "#,###.00")
            m_tb.Focus()

            SendKey(VK_RIGHT)
        End If
    End Sub

    ''' <summary>
    ''' If m_tb is one of the shared-handler boxes, the emptied text is refilled with a selected
    ''' "00".
    ''' </summary>
    Private Sub btCLS_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btCLS.MouseDown
        m_tb.Text = ""
        m_tb.Focus()
    End Sub

    ''' <summary>
    ''' Needs at least one character in m_tb. It drops the last displayed character and reformats,
    ''' so "12.34" becomes "12.3" and then "12.30", while "7.00" stays "7.00".
    ''' </summary>
    Private Sub btBS_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles btBS.MouseDown
        m_tb.Text = m_tb.Text.Substring(0, m_tb.Text.Length - 1)
        m_tb.Text = Format(CDec(m_tb.Text), "#,###.00")
        m_tb.Focus()

        SendKey(VK_RIGHT)
    End Sub

    ''' <summary>
    ''' KeyPreview lets the form see keys before the focused box does. Enter shares F6's action,
    ''' Escape cancels through f9_Excute, and all other keys pass on.
    ''' </summary>
    Private Sub fm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        KeySound()
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F3 : f3_Excute() : e.Handled = True
            Case System.Windows.Forms.Keys.F4 : f4_Excute() : e.Handled = True
            Case System.Windows.Forms.Keys.F5 : f5_Excute() : e.Handled = True
            Case System.Windows.Forms.Keys.F6 : f6_Excute() : e.Handled = True
            Case System.Windows.Forms.Keys.Enter : f6_Excute() : e.Handled = True
            Case System.Windows.Forms.Keys.Escape : f9_Excute() : e.Handled = True
            Case Else : e.Handled = False
        End Select
    End Sub

    Private Sub lblOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrtMini.Click
        f6_Excute()
    End Sub

    ''' <summary>
    ''' btClose_Click also handles btClose.Click, so one click runs both handlers, and each sets
    ''' DialogResult to Cancel.
    ''' </summary>
    Private Sub lblCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btClose.Click
        f9_Excute()
    End Sub

    Private Sub f5_Excute()
    End Sub

    Private Sub f4_Excute()

    End Sub

    Private Sub f6_Excute()
    End Sub

    Private Sub f3_Excute()
    End Sub

    Private Sub f9_Excute()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub fmAskCardInfo_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub


End Class
