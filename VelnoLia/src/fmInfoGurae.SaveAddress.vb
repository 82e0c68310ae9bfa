Partial Public Class fmInfoGurae
    Inherits VelnoLia.fmInfo

    ''' <summary>
    ''' Built anew by each save that passes the name check and exposed through GuraeInfo; until then
    ''' it stays Nothing.
    ''' </summary>
    Private kVec As Collection
    ''' <summary>
    ''' Copied as-is into the collection as its first entry; the code here only reads it.
    ''' </summary>
    Private idx As Integer
    ''' <summary>
    ''' Gates the postal search for the first address. It is set true when the field is empty on
    ''' entry or is cleared, and false when the field is entered with text or when a search is
    ''' skipped.
    ''' </summary>
    Private sForce As Boolean
    ''' <summary>
    ''' Same gate as sForce, but for the second address field and getZip2.
    ''' </summary>
    Private fForce As Boolean

    ''' <summary>
    ''' The name check runs first, so an empty name leaves the dialog open and any earlier
    ''' collection untouched. Only after every entry is added does DialogResult get set, which
    ''' closes the modal dialog. Nothing happens at all unless StringTable.Check returns true.
    ''' </summary>
    Protected Overrides Sub savekey()
        If (StringTable.Check(5412)) Then
            ' Only an exactly empty string is refused; a name of spaces passes.
            If tbName.Text = "" Then
                MessageBox.Show(StringTable.GetString(1061064), StringTable.GetString(1061116), MessageBoxButtons.OK, MessageBoxIcon.Error)
                tbName.Focus()
                Exit Sub
            End If

            ' A new Collection each time keeps keys from an earlier attempt out. Collection.Add
            ' throws on a duplicate key, so every key string here must differ.
            kVec = New Collection
            kVec.Add(idx, StringTable.GetString(1061130))  'ID
            kVec.Add(tbName.Text, StringTable.GetString(1061142))  '거래처 명
            kVec.Add(tbCode2.Text, StringTable.GetString(1061150))  '거래처코드
            kVec.Add(tbJumin.Text, StringTable.GetString(1061162))  '주민번호
            kVec.Add(tbSaup.Text, StringTable.GetString(1061174))  '거래처 사업자번호
            kVec.Add(tbUp.Text, StringTable.GetString(1061188))  '업태
            kVec.Add(tbJong.Text, StringTable.GetString(1061196))  '종목
            kVec.Add(tbZip.Text, StringTable.GetString(1061204))  '우편번호
            kVec.Add(tbJuso.Text, StringTable.GetString(1061216))  '거래처 사업장주소
            kVec.Add(tbZip2.Text, StringTable.GetString(1061224))  '거래처 실제주소 우편번호
            kVec.Add(tbJuso2.Text, StringTable.GetString(1061238))  '거래처 실제주소
            kVec.Add(tbTel1.Text, StringTable.GetString(1061248))  '거래처 전화번호
            kVec.Add(tbTel2.Text, StringTable.GetString(1061256))  '거래처 전화번호
            kVec.Add(tbFax.Text, StringTable.GetString(1061266))  '거래처 FAX
            kVec.Add(tbMan.Text, StringTable.GetString(1061274))  '거래처 담당자
            kVec.Add(tbMan2.Text, StringTable.GetString(1061286))  '거래처 담당자2
            ' The picked date is stored as text, formatted with a pattern taken from StringTable
            ' rather than as a Date.
            kVec.Add(Format(dtpDdate.Value, StringTable.GetString(1061294)), StringTable.GetString(1061318))  '거래개시일
            kVec.Add(tbBank.Text, StringTable.GetString(1061328))  '은행
            kVec.Add(tbBankNo.Text, StringTable.GetString(1061338))  '은행계좌
            kVec.Add(tbBankMan.Text, StringTable.GetString(1061350))  '은행계좌소유주

            ' Text that is not numeric, including blank, is stored as 0. CLng rounds to even, so
            ' "12.5" is stored as 12 and "13.5" as 14.
            If IsNumeric(tbSinHan.Text) Then
                kVec.Add(CLng(tbSinHan.Text), StringTable.GetString(1061360))  '신용한도액2
            Else
                kVec.Add(0, StringTable.GetString(1061372))  '신용한도액2
            End If

            If IsNumeric(tbSinHan2.Text) Then
                kVec.Add(CLng(tbSinHan2.Text), StringTable.GetString(1061384))  '신용한도액
            Else
                kVec.Add(0, StringTable.GetString(1061396))  '신용한도액
            End If

            ' CDec keeps the fraction, so "12.5" is stored as 12.5; blank or non-numeric text
            ' gives Decimal.Zero.
            If IsNumeric(tbGong_per.Text) Then
                kVec.Add(CDec(tbGong_per.Text), StringTable.GetString(1061408))  '공급율
            Else
                kVec.Add(Decimal.Zero, StringTable.GetString(1061418))  '공급율
            End If

            kVec.Add(tbBigo1.Text, StringTable.GetString(1061428))  '비고1
            kVec.Add(tbBigo2.Text, StringTable.GetString(1061438))  '비고2
            kVec.Add(tbBigo3.Text, StringTable.GetString(1061448))  '비고3
            kVec.Add(tbBigo4.Text, StringTable.GetString(1061458))  '비고4
            kVec.Add(tbBeep.Text, StringTable.GetString(1061468))
            kVec.Add(tbJiroDate.Text, StringTable.GetString(1061478))  '지로관련날짜
            ' The zero-based index is stored raw, so an empty selection is saved as -1.
            kVec.Add(cboDm.SelectedIndex, StringTable.GetString(1061490))  '대금류형
            kVec.Add(cboDmJuso.SelectedIndex, StringTable.GetString(1061504))  '청구주소삽입
            ' The checkbox is stored as integer 1 or 0 rather than as a Boolean.
            kVec.Add(IIf(cbSpPrice.Checked, 1, 0), StringTable.GetString(1061518))  '단가표시
            kVec.Add(cboBalJu.SelectedIndex, StringTable.GetString(1061530))  '명세주소삽입
            kVec.Add(cboVat.SelectedIndex, StringTable.GetString(1061544))  '부가세
            ' Adding 1 turns the zero-based index into a one-based code. The first item gives 1,
            ' and no selection (-1) gives 0; cboKind below follows the same rule.
            kVec.Add(cboDanga.SelectedIndex + 1, StringTable.GetString(1061556))  '현장단가
            kVec.Add(cboKind.SelectedIndex + 1, StringTable.GetString(1061568))  '거래처구분

            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Callers read this after the dialog returns OK. Before a successful save it returns Nothing.
    ''' </summary>
    Public ReadOnly Property GuraeInfo() As Collection
        Get
            Return kVec
        End Get
    End Property

    Private Sub tbJuso_Enter(ByVal a As System.Object, ByVal b As System.EventArgs) Handles tbJuso.Enter
        ' The search is armed only when the field is empty on entry, so pressing Enter in an
        ' address already filled does not reopen the search.
        If tbJuso.Text = "" Then sForce = True Else sForce = False
    End Sub

    Private Sub tbJuso2_Enter(ByVal a As System.Object, ByVal b As System.EventArgs) Handles tbJuso2.Enter
        If tbJuso2.Text = "" Then fForce = True Else fForce = False
    End Sub

    ''' <summary>
    ''' The button and the Enter key in tbJuso both lead to getZip1, so both go through the same
    ''' sForce check.
    ''' </summary>
    Private Sub btGetZip1_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles btGetZip1.Click
        Call getZip1()
    End Sub

    Private Sub btGetZip2_Click(ByVal a As System.Object, ByVal b As System.EventArgs) Handles btGetZip2.Click
        Call getZip2()
    End Sub

    Private Sub tbJuso_KeyPress(ByVal a As System.Object, ByVal b As System.Windows.Forms.KeyPressEventArgs) Handles tbJuso.KeyPress
        ' Enter in the address box triggers the same search as the button.
        If b.KeyChar = ControlChars.Cr Then
            Call getZip1()
        End If
    End Sub

    Private Sub tbJuso2_KeyPress(ByVal a As System.Object, ByVal b As System.Windows.Forms.KeyPressEventArgs) Handles tbJuso2.KeyPress
        If b.KeyChar = ControlChars.Cr Then
            Call getZip2()
        End If
    End Sub

    ''' <summary>
    ''' Opens fmZip seeded with the trimmed address text. On OK it builds the address from three
    ''' cells of the selected row plus fmZip's detail text, with single spaces between them. It
    ''' relies on fmZip having a selected row when it returns OK.
    ''' </summary>
    Private Sub getZip1()
        If (StringTable.Check(5416)) Then
            ' The search needs both the armed flag and some text. For example, if the field was
            ' empty on entry, the user types a street and presses Enter, and the dialog opens.
            ' Cancelling leaves sForce true, so another Enter reopens the dialog.
            If sForce And tbJuso.Text <> "" Then
                Using fmz As New fmZip(tbJuso.Text.Trim)
                fmz.ShowDialog()
                If fmz.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' Clearing tbJuso fires TextChanged, which sets sForce true, so the flag stays
                    ' armed after the field is refilled.
                    tbZip.Text = ""
                    tbJuso.Text = ""
                    tbZip.Text = CStr(fmz.dgvList.SelectedRows(0).Cells(StringTable.GetString(1061580)).Value)
                    tbJuso.Text = CStr(fmz.dgvList.SelectedRows(0).Cells(StringTable.GetString(1061590)).Value & SPACE(1))
                    tbJuso.Text += fmz.dgvList.SelectedRows(0).Cells(StringTable.GetString(1061600)).Value & SPACE(1)
                    tbJuso.Text += fmz.dgvList.SelectedRows(0).Cells(StringTable.GetString(1061610)).Value & SPACE(1)
                    tbJuso.Text += fmz.tbJusoE.Text.Trim

                    ' Runs only after an address has been picked and written.
                    SendKey(StringTable.GetString(1061616))
                End If
                End Using
            Else
                ' Reached when the flag is off or the field is empty. Clearing the flag here means
                ' Enter does nothing until the field is emptied again.
                sForce = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors getZip1 for the second postal code and address, gated by fForce instead of sForce.
    ''' </summary>
    Private Sub getZip2()
        If (StringTable.Check(5420)) Then
            If fForce And tbJuso2.Text <> "" Then
                Using fmz As New fmZip(tbJuso2.Text.Trim)
                fmz.ShowDialog()
                If fmz.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' As in getZip1, emptying tbJuso2 re-arms fForce through its TextChanged
                    ' handler.
                    tbZip2.Text = ""
                    tbJuso2.Text = ""

                    tbZip2.Text = CStr(fmz.dgvList.SelectedRows(0).Cells(StringTable.GetString(1061626)).Value)
                    tbJuso2.Text = CStr(fmz.dgvList.SelectedRows(0).Cells(StringTable.GetString(1061636)).Value & SPACE(1))
                    tbJuso2.Text += fmz.dgvList.SelectedRows(0).Cells(StringTable.GetString(1061646)).Value & SPACE(1)
                    tbJuso2.Text += fmz.dgvList.SelectedRows(0).Cells(StringTable.GetString(1061656)).Value & SPACE(1)
                    tbJuso2.Text += fmz.tbJusoE.Text.Trim

                    ' Like the call in getZip1, this runs only after a successful pick.
                    SendKey(StringTable.GetString(1061662))
                End If
                End Using
            Else
                fForce = False
            End If
        End If
    End Sub

    Private Sub tbJuso_TextChanged(ByVal a As System.Object, ByVal b As System.EventArgs) Handles tbJuso.TextChanged
        ' This handler only ever arms the flag. Erasing the address re-enables the search even if
        ' the field was entered with text.
        If tbJuso.Text = "" Then
            sForce = True
        End If
    End Sub

    Private Sub tbJuso2_TextChanged(ByVal a As System.Object, ByVal b As System.EventArgs) Handles tbJuso2.TextChanged
        ' Works like tbJuso_TextChanged, but arms fForce for the second address.
        If tbJuso2.Text = "" Then
            fForce = True
        End If
    End Sub

    ''' <summary>
    ''' Puts the cursor in the name field, the only value savekey requires.
    ''' </summary>
    Private Sub fmInfoGurae_Shown(ByVal a As System.Object, ByVal b As System.EventArgs) Handles MyBase.Shown
        tbName.Focus()
    End Sub
End Class
