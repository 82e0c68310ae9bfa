Option Strict Off
Option Explicit On 

Imports Sec = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

''' <summary>
''' Lets the user pick one account from the caller-filled arrays MARRNO and MARR, and returns
''' the chosen number in nReturn with DialogResult OK. Load adds the ListView rows in array
''' order, so row i, MARRNO(i) and MARR(i) always describe the same account, and every search
''' handler selects rows by that shared index. Each search selects a row and then calls
''' sbDisplay to recolor all rows. Confirming pushes the chosen row's number text onto a
''' ten-item recent menu through sbNewAppend, which also saves that menu to configuration for
''' the next Load.
''' </summary>
Public Class frmGURSEL2

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Parallel to MARR and filled by the caller before the form loads; it must have at least
    ''' as many entries as MARR, because Load indexes both with the same counter.
    ''' </summary>
    Public MARRNO() As Integer = {}
    Public MARR() As String = {}
    ''' <summary>
    ''' Holds the preselected account number on entry and the chosen number on exit; it is set
    ''' to 0 by cancel and by the account editor path.
    ''' </summary>
    Public nReturn As Integer
    ''' <summary>
    ''' When False, the Timer1 tick moves focus to the name box once after the form opens.
    ''' </summary>
    Private mFocusKey As Boolean = True
    Private myItems As New ArrayList

    ''' <summary>
    ''' Takes the account number to preselect, and whether the dialog is opened from voucher
    ''' entry.
    ''' </summary>
    Public Sub New(ByVal nSel As Integer, Optional ByVal is전표입력 As Boolean = True)
        Me.New()

        nReturn = nSel
        mFocusKey = is전표입력

    End Sub

    Private Sub frmGCSEL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Sec.e6EgGHlmH(7052) Then Exit Sub

        ' KeyPreview lets the form's own KeyUp handler see Escape even while a child control
        ' has focus.
        Me.KeyPreview = True

        If config.cfgFCOLOR = 0 Then
            Me.BackColor = System.Drawing.SystemColors.Control
        Else
            Me.BackColor = config.cfg메뉴바탕색
        End If

        ' The edit button is enabled only when config.ChkPass grants level 4 for this entry.
        bt계정과목수정.Enabled = config.ChkPass(Sec.eaFkVdCf4(1304920), 4, "")

        myItems.Add(ctm최근검색1)
        myItems.Add(ctm최근검색2)
        myItems.Add(ctm최근검색3)
        myItems.Add(ctm최근검색4)
        myItems.Add(ctm최근검색5)
        myItems.Add(ctm최근검색6)
        myItems.Add(ctm최근검색7)
        myItems.Add(ctm최근검색8)
        myItems.Add(ctm최근검색9)
        myItems.Add(ctm최근검색10)

        ' Restores the saved recent-search history into the ten menu captions, in slot order.
        Dim temp() As String = util.drSPLIT(util.cfgRead(Sec.eaFkVdCf4(1304928), "", ""), Sec.eaFkVdCf4(1304950), 10, 1000)
        For i As Integer = 0 To 9
            myItems(i).Text = temp(i)
        Next

        tb계정과목명.Text = ""
        ' Prefills the number box with the incoming nReturn and the code box with its
        ' config.GURARR entry, so an unchanged dialog shows the current account.
        tb계정번호.Text = nReturn
        tb계정코드.Text = config.GURARR(nReturn)

        With Me.ListView1
            .View = System.Windows.Forms.View.Details
            .CheckBoxes = False
            .GridLines = True
            .FullRowSelect = True
            .MultiSelect = False
            .Columns.Add(Sec.eaFkVdCf4(1304968), 32, HorizontalAlignment.Right)
            .Columns.Add(Sec.eaFkVdCf4(1304976), 172, HorizontalAlignment.Left)
        End With

        For i As Integer = 0 To MARR.Length - 1
            ' Each row's text is the number formatted by util.drSTR, and the name goes in the
            ' second column. That row text is SubItems(0), which bt확인_Click later stores in
            ' the history.
            ListView1.Items.Add(util.drSTR(MARRNO(i), 3))
            ListView1.Items(i).SubItems.Add(MARR(i))
        Next

        ' Array.IndexOf returns -1 when nReturn is not in MARRNO; then no row starts selected.
        Dim aSel As Integer = Array.IndexOf(MARRNO, nReturn)
        If aSel > -1 Then
            ListView1.Items(aSel).Selected = True
            ListView1.EnsureVisible(aSel)
        End If

        Call sbDisplay()

    End Sub

    Private Sub bt확인_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt확인.Click
        Dim ix As Integer
        ' With no row selected there is no account to return, so the dialog stays open.
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        ' With MultiSelect off, this empty loop leaves ix at the single selected index.
        For Each ix In ListView1.SelectedIndices
        Next

        nReturn = util.drVAL(MARRNO(ix), True)

        '선택된걸 다시 상단에 오게 하기 위해서
        Call sbNewAppend(ListView1.Items(ix).SubItems(0).Text)

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click

        ' Cancel always returns 0, so callers can treat 0 as "nothing chosen".
        nReturn = 0
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub lv계정_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Call bt확인_Click(sender, e)
    End Sub

    Private Sub tb계정과목명_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb계정과목명.KeyUp
        If Sec.e6EgGHlmH(7056) AndAlso e.KeyCode = Keys.Enter Then
            For i As Integer = 0 To MARR.Length - 1
                ' Takes the first account, in list order, whose util.STRT-processed name gives
                ' a positive util.drAT result for the typed text, then stops.
                If util.drAT(tb계정과목명.Text, util.STRT(MARR(i), Sec.eaFkVdCf4(1304986), ""), False) > 0 Then
                    ListView1.Items(i).Selected = True
                    ListView1.EnsureVisible(i)
                    Call sbDisplay()
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub tb계정번호_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb계정번호.KeyUp
        If Sec.e6EgGHlmH(7060) Then Exit Sub

        If e.KeyCode = Keys.Enter Then
            ' Both sides go through util.drVAL, so typed "5" and row text "005" compare as
            ' equal numbers.
            Dim val1 As Double = util.drVAL(tb계정번호.Text, True)
            For i As Integer = 0 To ListView1.Items.Count - 1
                If val1 = util.drVAL(ListView1.Items(i).SubItems(0).Text, True) Then
                    ListView1.Items(i).Selected = True
                    ListView1.EnsureVisible(i)
                    Call sbDisplay()
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub tb계정코드_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb계정코드.KeyUp
        If e.KeyCode = Keys.Enter Then
            For i As Integer = 0 To MARR.Length - 1
                ' Unlike the name search, this matches the typed text against the raw MARR
                ' entry.
                If util.drAT(tb계정코드.Text, MARR(i), False) > 0 Then
                    ListView1.Items(i).Selected = True
                    ListView1.EnsureVisible(i)
                    Call sbDisplay()
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub bt반복_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt반복.Click
        If Sec.e6EgGHlmH(7064) Then Exit Sub

        Dim ix As Integer
        For Each ix In ListView1.SelectedIndices
        Next
        ' Starting one row past the current selection lets repeated clicks step forward
        ' through matches. There is no wrap-around, so past the last match the selection stays
        ' where it is.
        If ix < MARR.Length - 1 Then
            ix = ix + 1
        End If

        For i As Integer = ix To MARR.Length - 1
            If util.drAT(tb계정과목명.Text, util.STRT(MARR(i), Sec.eaFkVdCf4(1304992), ""), False) > 0 Then
                ListView1.Items(i).Selected = True
                ListView1.EnsureVisible(i)
                Call sbDisplay()
                Exit Sub
            End If
        Next

    End Sub

    Private Sub lv계정_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        Dim ix As Integer
        For Each ix In ListView1.SelectedIndices
        Next
        ' Copies the clicked row into the number box and the first four characters of its MARR
        ' entry into the code box.
        tb계정번호.Text = Val(MARRNO(ix))
        tb계정코드.Text = util.drLEFT(MARR(ix), 4)
        Call sbDisplay()
    End Sub

    Private Sub sbDisplay()
        If Sec.e6EgGHlmH(7068) Then Exit Sub
        ' Repaints every row, because a selection set from code needs these colors; selected
        ' rows get white on blue and the rest black on light yellow.
        For i As Integer = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).Selected Then
                ListView1.Items(i).ForeColor = Color.White
                ListView1.Items(i).BackColor = Color.Blue
            Else
                ListView1.Items(i).ForeColor = Color.Black
                ListView1.Items(i).BackColor = Color.LightYellow
            End If
        Next
    End Sub

    Private Sub lv계정_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyUp
        If e.KeyValue = Keys.Enter Then
            bt확인_Click(sender, e)
        End If
    End Sub

    Private Sub frmGCSEL_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The designer enables the timer with a 10 ms interval, so this runs once shortly
        ' after the form shows and then switches itself off.
        If mFocusKey = False Then
            tb계정과목명.Focus()
        End If

        Timer1.Enabled = False
    End Sub

    Private Sub bt과거검색이력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt과거검색이력.Click
        ' Opens the recent-search menu just to the right of its button.
        ct최근검색처.Show(bt과거검색이력, New Point(18, 0))
    End Sub

    '항목변경
    Private Sub ctm최근검색_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctm최근검색1.Click, ctm최근검색2.Click, ctm최근검색3.Click, ctm최근검색4.Click, ctm최근검색5.Click, ctm최근검색6.Click, ctm최근검색7.Click, ctm최근검색8.Click, ctm최근검색9.Click, ctm최근검색10.Click
        If Sec.e6EgGHlmH(7072) Then Exit Sub

        Dim aSearch As String = sender.text

        '계정번호...
        If util.drLEFT(aSearch, 3) = Sec.eaFkVdCf4(1305010) Then aSearch = Sec.eaFkVdCf4(1305020) & util.SUBS(aSearch, 4, 10000000)

        For i As Integer = 0 To MARR.Length - 1
            If util.drAT(aSearch, MARR(i), False) > 0 Then
                ListView1.Items(i).Selected = True
                ListView1.EnsureVisible(i)
                Call sbDisplay()
                Exit Sub
            End If
        Next
    End Sub

    Private Sub sbNewAppend(ByVal aString As String)
        If Sec.e6EgGHlmH(7076) Then Exit Sub

        ' Skips the update when the text already heads the list, so confirming the same
        ' account twice does not fill the history with duplicates.
        If ctm최근검색1.Text = aString Then Exit Sub
        If util.drLEFT(aString, 3) = Sec.eaFkVdCf4(1305030) Then aString = Sec.eaFkVdCf4(1305040) & util.SUBS(aString, 4, 10000000)

        ' Shifts entries down by one and drops the tenth; with entries A through J, appending
        ' X gives X, A through I.
        For i As Integer = 9 To 1 Step -1
            myItems(i).Text = myItems(i - 1).Text
        Next
        ctm최근검색1.Text = aString

        Dim temp As String = ""
        For i As Integer = 0 To 9
            ' Joins all ten captions with a separator and writes them back through util.cfg.
            temp = temp & myItems(i).Text & Sec.eaFkVdCf4(1305086)
        Next
        util.cfg(Sec.eaFkVdCf4(1305092), temp)

    End Sub

    '계정 추가
    Private Sub bt계정과목수정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt계정과목수정.Click

        Dim fg As New GEJONG_EDIT
        fg.initWork = 2

        If fg.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' After a confirmed edit, the picker closes with Cancel and nReturn 0, so the
            ' caller gets no account from this opening.
            Call util.SIGN(Sec.eaFkVdCf4(1305114), 2, Sec.eaFkVdCf4(1305140), True, False, True)
            nReturn = 0
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If

    End Sub
End Class
