'거래처 우수운영자
Partial Public Class LanlaBex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Preselects credit sales on load when it is 3; any other value selects cash sales, and OK
    ''' writes back 3 or 1.
    ''' </summary>
    Public pkind As Integer = 3
    ''' <summary>
    ''' A caller can preset the sender, receiver and billing codes before showing the form, and Load
    ''' then fills in their names; a code of 0 means none is chosen.
    ''' </summary>
    Public p발신 As Integer
    Public p수신 As Integer
    Public p청구 As Integer

    ''' <summary>
    ''' Passed to G_EDIT by every lookup and reset to True right after it, so only a lookup started
    ''' by Enter in a text box sees False.
    ''' </summary>
    Dim G_gogek_FIRST As Boolean = True
    Dim EXEFILE2 As String = cellVar1
    Dim CLNTINI2 As String = LblCaption2
    ''' <summary>
    ''' The stored setting as read at load time: character 1 is the recent-sender flag, character 2
    ''' the preferred partner, and from character 3 on the sender code.
    ''' </summary>
    Dim ORIDAT As String
    Dim closeOK2 As Boolean = False

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Saves the checkbox, the radio choice and the sender code on every close, whether OK was
    ''' pressed or not.
    ''' </summary>
    Private Sub LanlaBex_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not ocx Then Exit Sub



        Dim wCp As String = ""
        ' Builds the layout Load reads back, e.g. box ticked, sales partner selected and sender
        ' 1234 give "11" followed by drSTR(1234, 6).
        wCp = wCp + StrIF(ck최근발신.Checked, "1", "9")
        If rd공란.Checked Then
            wCp = wCp + "0"
        ElseIf rd발신.Checked Then
            wCp = wCp + "1"
        Else
            wCp = wCp + "2"
        End If
        wCp = wCp + drSTR(p발신, 6)

        ' Nothing is written when the string equals the one read at load time.
        If Me.ORIDAT = wCp Then Exit Sub

        cfg(EXEFILE2, wCp)

    End Sub

    Private Sub LanlaBex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not ocx Then Exit Sub

        ORIDAT = cfgRead(EXEFILE2, CLNTINI2, "")
        ' An empty result makes CLNTINI2 itself the stored string that the positions below are
        ' read from.
        If ORIDAT = "" Then ORIDAT = CLNTINI2

        If Me.pkind = 3 Then
            rd외상매출.Checked = True
        Else
            rd현금매출.Checked = True
        End If
        ' Setting the box here also raises CheckedChanged, which returns at once while closeOK2 is
        ' False.
        ck최근발신.Checked = BooIF(SUBS(ORIDAT, 1, 1) = "1", True, False)

        Dim wX As String = SUBS(ORIDAT, 2, 1)

        If wX = "1" Then
            rd발신.Checked = True
        ElseIf wX = "2" Then
            rd수신.Checked = True
        Else
            rd공란.Checked = True
        End If

        ' A remembered sender is used only when the caller passed none and the box is ticked, so a
        ' preset code is never overwritten.
        If Me.p발신 = 0 And ck최근발신.Checked Then
            p발신 = CType(drVAL(SUBS(ORIDAT, 3, 6), True), Integer)
        End If


        If p발신 > 0 Then
            tb발신.Text = CType(GuraeRead("업체코드", p발신, False, False), String)
        End If

        If p수신 > 0 Then
            tb수신.Text = CType(GuraeRead("업체코드", p수신, False, False), String)
        End If

        If p청구 > 0 Then
            tb청구.Text = CType(GuraeRead("업체코드", p청구, False, False), String)
        End If

        tb발신.Focus()
    End Sub

    Private Sub bt발신_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt발신.Click
        If Not ocx Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' V1(0) holds the chosen code and V1(1) the text shown for it; a code of 0 or less counts
        ' as no match.
        Dim V1() As String = G_EDIT(p발신, tb발신.Text, True, G_gogek_FIRST, False, False)
        G_gogek_FIRST = True

        If CDbl(V1(0)) > 0 Then
            p발신 = CType(V1(0), Integer)
            tb발신.Text = V1(1)
            tb수신.Focus()

            ' With the sales partner selected, the billing customer follows the sender; choosing a
            ' different billing customer later replaces it.
            If rd발신.Checked Then
                p청구 = CType(V1(0), Integer)
                tb청구.Text = V1(1)
            End If


        Else
            ' A failed lookup clears both the code and the text, so OK refuses the form until a
            ' new lookup succeeds.
            p발신 = 0
            tb발신.Text = ""
            tb발신.Focus()
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If


        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub bt수신_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt수신.Click
        If Not ocx Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim V1() As String = G_EDIT(p수신, tb수신.Text, True, G_gogek_FIRST, False, False)
        G_gogek_FIRST = True

        If CDbl(V1(0)) > 0 Then

            p수신 = CType(V1(0), Integer)
            tb수신.Text = V1(1)
            tb청구.Focus()

            ' With the deposit partner selected, the billing customer follows the receiver
            ' instead, and since billing is then filled, focus skips to OK.
            If rd수신.Checked Then
                p청구 = CType(V1(0), Integer)
                tb청구.Text = V1(1)
            End If

            If rd발신.Checked Or rd수신.Checked Then
                bt확인.Focus()
            End If

        Else
            p수신 = 0
            tb수신.Text = ""

            tb수신.Focus()
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If


        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub bt청구_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt청구.Click
        If Not ocx Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim V1() As String = G_EDIT(p청구, tb청구.Text, True, G_gogek_FIRST, False, False)
        G_gogek_FIRST = True

        If CDbl(V1(0)) > 0 Then
            p청구 = CType(V1(0), Integer)
            tb청구.Text = V1(1)
            bt확인.Focus()
        Else
            p청구 = 0
            tb청구.Text = ""
            tb청구.Focus()
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If


        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tb발신_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb발신.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True

            ' Enter runs the same lookup as the button, with the first-flag cleared for this one
            ' call.
            G_gogek_FIRST = False
            bt발신_Click(sender, e)
        End If
    End Sub

    Private Sub tb수신_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb수신.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True

            G_gogek_FIRST = False
            bt수신_Click(sender, e)
        End If
    End Sub

    Private Sub tb청구_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb청구.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True

            G_gogek_FIRST = False
            bt청구_Click(sender, e)
        End If
    End Sub
    Private Sub tb발신_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb발신.GotFocus
        ' A value of 1 switches the input mode to Hangul and 2 to Latin letters; any other value
        ' leaves the current mode, which starts as Hangul.
        Select Case cfgFHAN_ON1
            Case 1
                tb발신.ImeMode = System.Windows.Forms.ImeMode.Hangul
            Case 2
                tb발신.ImeMode = System.Windows.Forms.ImeMode.Alpha
        End Select
        tb발신.SelectAll()
    End Sub
    Private Sub tb수신_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb수신.GotFocus
        Select Case cfgFHAN_ON1
            Case 1
                tb수신.ImeMode = System.Windows.Forms.ImeMode.Hangul
            Case 2
                tb수신.ImeMode = System.Windows.Forms.ImeMode.Alpha
        End Select
        tb수신.SelectAll()
    End Sub
    Private Sub tb청구_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb청구.GotFocus
        Select Case cfgFHAN_ON1
            Case 1
                tb청구.ImeMode = System.Windows.Forms.ImeMode.Hangul
            Case 2
                tb청구.ImeMode = System.Windows.Forms.ImeMode.Alpha
        End Select
        tb청구.SelectAll()
    End Sub
    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        If Not ocx Then Exit Sub

        ' All three customers are required and are checked in screen order, so focus goes to the
        ' first one still missing.
        If p발신 = 0 Then
            MsgBox("필수항목입니다.")
            tb발신.Focus()
            Exit Sub
        End If
        If p수신 = 0 Then
            MsgBox("필수항목입니다.")
            tb수신.Focus()
            Exit Sub
        End If
        If p청구 = 0 Then
            MsgBox("필수항목입니다.")
            tb청구.Focus()
            Exit Sub
        End If

        If rd외상매출.Checked Then
            pkind = 3
        Else
            pkind = 1
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ck최근발신_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck최근발신.CheckedChanged
        ' While closeOK2 is False, as it is during Load, ticking the box does nothing.
        If Not Me.closeOK2 Then Exit Sub

        If ck최근발신.Checked Then
            ' Reloads the remembered sender from the loaded string but leaves the current one in
            ' place when the box is unticked.
            p발신 = CType(drVAL(SUBS(ORIDAT, 3, 6), True), Integer)

            If p발신 > 0 Then
                tb발신.Text = CType(GuraeRead("업체코드", p발신, False, False), String)
            End If
        End If
    End Sub
End Class
