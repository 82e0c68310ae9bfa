Imports VelnoLia.modCommon
''' <summary>
''' Public fields carry data both ways: the caller sets InWorkKind, vat, bigo, mJi and the
''' R-prefixed totals before showing the dialog, and reads the item fields back after an OK result.
''' </summary>
Public Class InBuga
    Public mDate As String = ""
    Public mJunNo As Integer
    Public InWorkKind As Integer
    Public InWork As String = ""
    Public mCust As Integer
    Public mCustName As String = ""
    Public mJi As Integer
    Public mJiName As String
    Public bigo As String
    Public kind As Integer
    Public daeche As Integer
    Public itemcode As Integer
    Public ea As Decimal
    Public price As Decimal
    Public gum As Decimal
    Public vat As Decimal
    Public POINT As Decimal

    Public itemname As String
    Public gyu As String
    Public danwi As String

    ''' <summary>
    ''' Per-kind totals, of which Load copies exactly one into the supply-amount box, chosen by
    ''' InWorkKind.
    ''' </summary>
    Public RSUMEX As Decimal
    Public RSUMVAT As Decimal
    Public RSUMIN As Decimal
    Public RSUMIBVAT As Decimal
    Public RSUMJU As Decimal
    Public RSUMSJ As Decimal
    Public RSUMJK As Decimal
    Public RSUMJKVAT As Decimal
    Public RBONJO As Decimal
    Public RHAJO As Decimal
    Public RJI_EX As Decimal
    Public RJI_IN As Decimal
    Public RJI_PAN As Decimal

    Private Sub InBuga_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If FW.D(10360) Then Exit Sub

        ' KeyPreview lets the form's KeyUp see Escape before the focused control does, so Escape
        ' cancels from any field.
        Me.KeyPreview = True
        If cfgFCOLOR = 0 Then
            Me.BackColor = SystemColors.Control
        Else
            Me.BackColor = cfg메뉴바탕색
            F버튼색상처리(Me.BackColor, bt부가세입력, bt부가세취소)
        End If
        If itemcode = 96 And ASCAN(New Integer() {17, 18, 19, 20}, InWorkKind) = -1 Then

        End If
        tb부가세.Text = TRG(drVAL(CStr(vat), True), FW.S(1899850), FW.S(1899882))
        tb공급가액.ReadOnly = True
        ' Kinds 19 and 22 both read RJI_PAN, and kinds 2, 4 and 23 all read RSUMIN. Any unlisted
        ' kind shows 0, which makes the computed tax 0 as well.
        Select Case InWorkKind
            Case 1, 3 '현카절감 , 씨엘포인트절감
                tb공급가액.Text = CStr(RSUMEX)
            Case 2, 4
                tb공급가액.Text = CStr(RSUMIN)
            Case 13 '주간
                tb공급가액.Text = CStr(RSUMJU)
            Case 21 '받을어음
                tb공급가액.Text = CStr(RSUMSJ)
            Case 14 '전표명세
                tb공급가액.Text = CStr(RSUMJK)
            Case 15
                tb공급가액.Text = CStr(RBONJO)
            Case 16 '할인받은금액
                tb공급가액.Text = CStr(RHAJO)
            Case 17 '입금액
                tb공급가액.Text = CStr(RJI_EX)
            Case 18 '입금액
                tb공급가액.Text = CStr(RJI_IN)
            Case 19 '입금액
                tb공급가액.Text = CStr(RJI_PAN)
            Case 22 '입금액
                tb공급가액.Text = CStr(RJI_PAN)
            Case 23 '입금액
                tb공급가액.Text = CStr(RSUMIN)
            Case Else
                tb공급가액.Text = CStr(0)
        End Select
        ' Reformats the chosen amount, and later calculations parse this formatted text back
        ' through drVAL.
        tb공급가액.Text = TRG(drVAL(tb공급가액.Text, True), FW.S(1899888), FW.S(1899920))
        tb부가세비고.Text = bigo

        ' A zero vat makes the rate default to 10 and the tax equal supply × rate / 100, so a
        ' supply of 50000 gives 5000. A nonzero vat keeps the given amount and shows a rate of 0.
        If vat = 0 Then
            tb부가세율.Text = TRA(10, FW.S(1899926), FW.S(1899942), -1, -1)
            tb부가세.Text = TRG(drVAL(tb공급가액.Text, True) * drVAL(tb부가세율.Text, True) / 100, FW.S(1899948), FW.S(1899980))
        Else
            tb부가세율.Text = TRA(0, FW.S(1899986), FW.S(1900002), -1, -1)
        End If
    End Sub

    Private Sub tb부가세율_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tb부가세율.KeyUp
        ' Runs on every key release in the rate box, so a tax typed by hand is replaced as soon as
        ' the rate box gets a key.
        tb부가세.Text = TRG(drVAL(tb공급가액.Text, True) * drVAL(tb부가세율.Text, True) / 100, FW.S(1900008), FW.S(1900040))
    End Sub

    Private Sub bt부가세입력_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt부가세입력.Click
        If Not FW.D(10364) Then Exit Sub

        ' These fields are assigned before the zero check, so they keep these values even when the
        ' check rejects and the dialog stays open.
        ea = 1
        bigo = tb부가세비고.Text
        daeche = mJi
        itemcode = 96
        price = 0
        gum = 0
        vat = drVAL(tb부가세.Text, True)
        ' Since gum is fixed at 0, this rejects a zero tax by returning focus to the rate box.
        If gum + vat = 0 Then
            tb부가세율.Focus()
            Exit Sub
        End If
        kind = InWorkKind
        ' Looks up name, spec and unit for item code 96, so the caller receives a complete line
        ' item.
        itemname = CType(ItemUT.ItemRead(FW.S(1900046), itemcode, False, False), String)
        gyu = CType(ItemUT.ItemRead(FW.S(1900058), itemcode, False, False), String)
        danwi = CType(ItemUT.ItemRead(FW.S(1900068), itemcode, False, False), String)

        ' Setting DialogResult closes the modal dialog and returns OK to ShowDialog.
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Shared by the tax and rate boxes: Enter (13) or Tab (9) reformats the tax text and moves
    ''' focus to the remark box.
    ''' </summary>
    Private Sub tb부가세_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb부가세.KeyPress, tb부가세율.KeyPress
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(9) Then
            tb부가세.Text = TRG(drVAL(tb부가세.Text, True), xxPICGUM, FW.S(1900082))
            tb부가세비고.Focus()
        End If
    End Sub

    Private Sub tb부가세비고_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb부가세비고.KeyPress
        If (e.KeyChar = Chr(13) Or e.KeyChar = Chr(9)) Then
            ' Enter or Tab in the remark box confirms through the same handler as the button.
            bt부가세입력_Click(sender, e)
        End If
    End Sub

    Private Sub InBuga_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                ' Takes the Cancel button's path, so no line item is returned.
                bt부가세취소_Click(sender, e)
        End Select
    End Sub

    Private Sub tb부가세_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb부가세.GotFocus
        ' Selecting everything lets a typed value replace the current tax instead of being
        ' appended to it.
        tb부가세.SelectAll()
    End Sub

    Private Sub bt부가세취소_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt부가세취소.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub tb부가세_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb부가세.TextChanged
        Dim p1 As String
        With CType(sender, TextBox)
            p1 = .Text
            ' If the tax text contains either of two searched strings, five keystrokes are sent in
            ' order through SendKey.
            If drAT(FW.S(1900088), p1, False) > 0 OrElse drAT(FW.S(1900094), p1, False) > 0 Then
                modCommon.SendKey(FW.S(1900100))
                modCommon.SendKey(FW.S(1900112))
                modCommon.SendKey(FW.S(1900118))
                modCommon.SendKey(FW.S(1900124))
                modCommon.SendKey(FW.S(1900130))
            End If
        End With
    End Sub


End Class
