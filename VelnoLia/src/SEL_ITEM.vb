' A dialog that builds a checked list of items and hands the chosen code numbers back to its
' caller through MARR. Rows arrive one at a time from the ITEMEDIT lookup (button, or Enter in the
' name or spec box) or in bulk from bt검색, which reads a range chosen through cb품목정렬 and keeps rows
' that pass PART_FOUND. Both paths skip a row whose 코드번호, held in subitem 6, is already listed.
' FISFIRST and loaded are flags shared between handlers, and 선택완료 or 취소 closes the form with OK or
' Cancel.
Option Strict Off
Option Explicit On
Imports System.Data.sqlclient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Public Class SEL_ITEM
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Receives the 코드번호 of each checked row through AADD when 선택완료 is pressed; this form never
	''' clears it.
	''' </summary>
	Public MARR() As Integer
    Public temarr() As Integer
	''' <summary>
	''' When True, the single-item lookup opens with empty name and spec. The Enter handlers set it
	''' False so typed text is passed on, and every lookup sets it back to True.
	''' </summary>
	Dim FISFIRST As Boolean = True 
    ''' <summary>
    ''' While False, CheckBox1_CheckedChanged does nothing, so programmatic changes to the checkbox
    ''' leave row checks alone.
    ''' </summary>
    Dim loaded As Boolean = False
    Private Sub SEL_ITEM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If cfgFCOLOR = 0 Then Me.BackColor = System.Drawing.SystemColors.Control Else Me.BackColor = cfg메뉴바탕색 : F버튼색상처리(BackColor, bt개별품목, bt검색, bt다시, bt선택완료, bt제외, bt출력대분류, bt취소)
        ' The option list comes from NTXITEM(-1); bt검색 later passes SelectedIndex + 1 of this
        ' combo back to NTXITEM.
        cb품목정렬.DataSource = NTXITEM(-1, "", "")
        cb품목정렬.MaxDropDownItems = 20
        Me.ListView1.CheckBoxes = True
        ListView1.View = View.Details
        ListView1.FullRowSelect = True
        ListView1.GridLines = True
        ' Column index 6 (코드번호) is the key used for the duplicate checks and for the result in
        ' MARR.
        ListView1.Columns.Add("순번", 50, HorizontalAlignment.Right)
        ListView1.Columns.Add("코드", 160, HorizontalAlignment.Left)
        ListView1.Columns.Add("품명", 130, HorizontalAlignment.Left)
        ListView1.Columns.Add("규격", 130, HorizontalAlignment.Left)
        ListView1.Columns.Add("단가", 60, HorizontalAlignment.Right)
        ListView1.Columns.Add("단위", 50, HorizontalAlignment.Left)
        ListView1.Columns.Add("코드번호", 60, HorizontalAlignment.Right)

        ' The spec box is usable only when cfgFITEMCODE is one of 4, 11, 17, 19 or 21. This also
        ' decides whether Enter in the name box runs the lookup at once.
        If ASCAN((New Integer() {4, 11, 17, 19, 21}), cfgFITEMCODE) > -1 Then tb규격.Enabled = True Else tb규격.Enabled = False
        loaded = True

    End Sub
    Private Sub bt개별품목_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt개별품목.Click
        Me.Cursor = Cursors.WaitCursor
        Dim nm As String
        Dim sz As String
        If FISFIRST Then
            nm = ""
            sz = ""
        Else
            nm = Me.tb품명.Text
            sz = Me.tb규격.Text
        End If

        Me.KeyPreview = False  '중요한부분 이것을 빠뜨리면 F6가 이폼으로 옴. 
        Dim retnm() As String = ITEMEDIT(0, nm, sz, False, FISFIRST, False, False, 0, "")
        Me.KeyPreview = True

        ' retnm(0) holds the chosen code number. Only values above zero add a row, so a zero code
        ' adds nothing.
        Dim RETCODE As Integer = retnm(0)
        FISFIRST = True


        Dim I As Integer
        Dim ISFILL As Boolean

        ISFILL = True

        ' Scans the current rows for the same code number so an item can't be listed twice.
        For I = 0 To Me.ListView1.Items.Count - 1
            If Me.ListView1.Items(I).SubItems(6).Text = retnm(0) Then
                ISFILL = False
                Exit For
            End If
        Next
        If ISFILL And RETCODE > 0 Then
            With ListView1
                I = .Items.Count
                ' The 순번 text comes from the new row's position. After removals or a clear,
                ' numbers can repeat or restart.
                .Items.Add(drSTR(I + 1, 4))
                .Items.Item(I).SubItems.Add(ItemUT.ItemRead("품명", RETCODE, False, False))
                .Items.Item(I).SubItems.Add(ItemUT.ItemRead("규격", RETCODE, False, False))
                .Items.Item(I).SubItems.Add(ItemUT.ItemRead("단위", RETCODE, False, False))
                ' 단가 is formatted through TRA with xxPICEA before it is shown.
                .Items.Item(I).SubItems.Add(TRA(ItemUT.ItemRead("단가", RETCODE, False, False), xxPICEA, , -1, -1))
                .Items.Item(I).SubItems.Add(ItemUT.ItemRead("수량단위", RETCODE, False, False))
                .Items.Item(I).SubItems.Add(ItemUT.ItemRead("코드번호", RETCODE, False, False))
                .Items.Item(I).Checked = True
            End With
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tb규격_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb규격.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            FISFIRST = False
            bt개별품목_Click(sender, e)
        End If
    End Sub
    Private Sub tb품명_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품명.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' With the spec box enabled, Enter only moves focus there and the lookup runs on Enter
            ' in that box. Otherwise the lookup runs now with the typed name.
            If tb규격.Enabled = True Then tb규격.Focus() Else FISFIRST = False : bt개별품목_Click(sender, e)
        End If
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If loaded = False Then Exit Sub
        For I As Integer = 0 To ListView1.Items.Count - 1
            If CheckBox1.Checked = True Then ListView1.Items(I).Checked = True Else ListView1.Items(I).Checked = False
        Next


    End Sub

    Private Sub bt출력대분류_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt출력대분류.Click
        PARTSEL(True)
    End Sub

    Private Sub tb품목시작범위_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb품목끝범위.KeyUp, tb품목시작범위.KeyUp
        ' The label shows whenever both range boxes are blank.
        If Me.tb품목시작범위.Text.Trim = "" And Me.tb품목끝범위.Text.Trim = "" Then
            Me.lb품목전체출력.Visible = True
        Else
            Me.lb품목전체출력.Visible = False
        End If
        If e.KeyCode = Keys.Enter Then
            ' sender.name is resolved late, which Option Strict Off allows.
            If sender.name = "tb품목시작범위" Then Me.tb품목끝범위.Focus() Else Me.bt검색.Focus()
        End If
    End Sub
    Private Sub bt검색_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt검색.Click
        Me.Cursor = Cursors.WaitCursor

        Dim I As Integer
        Dim RS As OleDbDataAdapter

        ' NTXITEM turns the sort choice and range text into query parts. The query below uses the
        ' field in xA(0) and the start value in xA(1).
        Dim xA() As String = NTXITEM(Me.cb품목정렬.SelectedIndex + 1, Me.tb품목시작범위.Text, Me.tb품목끝범위.Text)
        Dim xVFIELD As String
        Dim xVSTART As String
        Dim xVEND As String
        Dim xVOPEND As String
        xVFIELD = xA(0)
        xVSTART = xA(1)
        xVEND = xA(2)
        xVOPEND = xA(3)

        
        Dim DBConn As OleDbConnection = New OleDbConnection(ConnStr)
        Dim RSQUERY As String
        ' Sort option 12 with cfgFWORK 38 reads 청구단가 and quotes the start value. Every other case
        ' reads ITEM and places xVSTART unquoted, so it must already be in literal form.
        If Me.cb품목정렬.SelectedIndex + 1 = 12 And cfgFWORK = 38 Then

            RSQUERY = "SELECT * FROM 청구단가 WHERE " & xVFIELD & ">='" & xVSTART & "'"

        Else
            RSQUERY = "SELECT * FROM ITEM WHERE " & xVFIELD & ">=" & xVSTART

        End If
        RS = New OleDbDataAdapter(RSQUERY, DBConn)

        Dim DT As DataTable = New DataTable()
        ' Fill opens and closes DBConn itself, because the connection is closed when Fill is
        ' called.
        RS.Fill(DT)
        Dim J As Integer
        Dim FISCHK As Boolean

        For J = 0 To DT.Rows.Count - 1
            With DT.Rows(J)
                FISCHK = False
                For I = 0 To Me.ListView1.Items.Count - 1
                    If Me.ListView1.Items(I).SubItems(6).Text = .Item("코드번호") Then FISCHK = True : Exit For
                Next

                If FISCHK = False Then
                    ' Only rows whose 대분류코드 and 중분류코드 pass PART_FOUND are added; the other rows
                    ' are skipped.
                    If PART_FOUND(.Item("대분류코드"), .Item("중분류코드")) = True Then
                        I = ListView1.Items.Count
                        ListView1.Items.Add(util.drSTR(I + 1, 4))
                        ListView1.Items.Item(I).SubItems.Add(.Item("품명"))
                        ListView1.Items.Item(I).SubItems.Add(.Item("규격"))
                        ListView1.Items.Item(I).SubItems.Add(.Item("단위"))
                        ListView1.Items.Item(I).SubItems.Add(.Item("단가"))
                        ListView1.Items.Item(I).SubItems.Add(.Item("수량단위"))
                        ListView1.Items.Item(I).SubItems.Add(.Item("코드번호"))
                        ListView1.Items.Item(I).Checked = True
                    End If
                End If
            End With
        Next

        ' Clearing loaded before checking CheckBox1 keeps the handler from re-checking rows the
        ' user unchecked earlier. The box is simply shown as ticked.
        loaded = False
        Me.CheckBox1.Checked = True
        loaded = True

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub bt다시_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt다시.Click
        ListView1.Items.Clear()
    End Sub

    Private Sub bt제외_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt제외.Click
        If ListView1.Items.Count = 0 Then Exit Sub
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub
        Dim index As Integer
        ' Removing from the highest selected index down keeps the lower indices still pointing at
        ' the rows that were selected.
        For index = ListView1.SelectedIndices.Count - 1 To 0 Step -1
            ListView1.Items(ListView1.SelectedIndices(index)).Remove()

        Next


    End Sub

    ''' <summary>
    ''' Only checked rows are passed on. With none checked, the form still closes with OK and
    ''' nothing is added.
    ''' </summary>
    Private Sub bt선택완료_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt선택완료.Click
        Dim I As Integer
        For I = 0 To ListView1.Items.Count - 1
            If ListView1.Items(I).Checked = True Then
                AADD(MARR, ListView1.Items(I).SubItems(6).Text)
            End If
        Next

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt취소.Click
        ' On Cancel, MARR is left as the caller gave it.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
