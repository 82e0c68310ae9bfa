Partial Public Class frmSPACE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fonts are held outside any sheet. qrb and qrd are slots 31 and 32 and are changed,
    ''' saved and loaded only through these fields. qra is only read in this class, filling the
    ''' cells that the common-font path and the menu fallback set apart from the dialog choice. qrc
    ''' receives slot 24 on load.
    ''' </summary>
    Dim qrb As System.Drawing.Font
    Dim qrc As System.Drawing.Font
    Dim qrd As System.Drawing.Font
    ''' <summary>
    ''' F폰트저장 writes the joined font string under this configuration key, and F폰트읽기 reads it from
    ''' the same key.
    ''' </summary>
    Dim key폰트저장 As String

    ''' <summary>
    ''' Edits one slot chosen in cb폰트. The first Select seeds the dialog from the slot's primary
    ''' cell, column, default style or field, and the second copies the accepted font to that target
    ''' and every mirrored location. With no selection (index -1) or an index past 32, neither
    ''' Select matches, so the dialog opens with its previous font and nothing changes.
    ''' </summary>
    Sub F폰트변경()
        Select Case cb폰트.SelectedIndex
            Case 0
                Me.FontDlg.Font = Fp거래_상호_S.Cells(2, 3).Font
            Case 1
                Me.FontDlg.Font = Fp거래_상호_S.Cells(4, 3).Font
            Case 2
                Me.FontDlg.Font = Fp거래_상호_S.Cells(4, 7).Font
            Case 3
                Me.FontDlg.Font = Fp거래_상호_S.Cells(6, 3).Font
            Case 4
                Me.FontDlg.Font = Fp거래_상호_S.Cells(7, 3).Font
            Case 5
                Me.FontDlg.Font = Fp거래_상호_S.Cells(7, 6).Font
            Case 6
                Me.FontDlg.Font = Fp거래_상호_S.Cells(2, 10).Font
            Case 7
                Me.FontDlg.Font = Fp거래_상호_S.Cells(4, 10).Font
            Case 8
                Me.FontDlg.Font = Fp거래_상호_S.Cells(4, 14).Font
            Case 9
                Me.FontDlg.Font = Fp거래_상호_S.Cells(6, 10).Font
            Case 10
                Me.FontDlg.Font = Fp거래_상호_S.Cells(7, 10).Font
            Case 11
                Me.FontDlg.Font = Fp거래_상호_S.Cells(7, 13).Font
            Case 12
                Me.FontDlg.Font = Fp거래_상호_S.Cells(1, 1).Font
            Case 13
                Me.FontDlg.Font = Fp거래_상호_S.Cells(2, 16).Font
            Case 14
                Me.FontDlg.Font = Fp거래_상호_S.Cells(3, 16).Font
            Case 15
                Me.FontDlg.Font = Fp거래_상호_S.Cells(4, 16).Font
            Case 16
                Me.FontDlg.Font = Fp거래_상호_S.Cells(5, 16).Font
            Case 17
                Me.FontDlg.Font = Fp거래_상호_S.Cells(7, 16).Font
            Case 18
                Me.FontDlg.Font = Fp거래_상호_S.Cells(6, 15).Font
            Case 19
                ' Slots 19, 23 and 28 act on a sheet's default style, so the change covers the
                ' whole sheet rather than one cell.
                Me.FontDlg.Font = Fp세금_책번호S.DefaultStyle.Font
            Case 20
                Me.FontDlg.Font = Fp세금_작성일S.Cells(2, 1, 2, 4).Font
            Case 21
                Me.FontDlg.Font = Fp세금_작성일S.Cells(2, 5, 2, 26).Font
            Case 22
                Me.FontDlg.Font = Fp세금_작성일S.Cells(1, 27).Font
            Case 23
                Me.FontDlg.Font = Fp세금_합계금액S.DefaultStyle.Font
            Case 24
                Me.FontDlg.Font = Fp거래_품목S.Columns(1).Font
            Case 25
                Me.FontDlg.Font = Fp거래_품목S.Columns(3).Font
            Case 26
                Me.FontDlg.Font = Fp거래_품목S.Columns(4).Font
            Case 27
                Me.FontDlg.Font = Fp거래_품목S.Columns(5).Font
            Case 28
                Me.FontDlg.Font = FpS회계전표.DefaultStyle.Font
            Case 29
                Me.FontDlg.Font = Fp거래_품목S.Cells(17, 1).Font
            Case 30
                Me.FontDlg.Font = Fp거래_품목S.Columns(6).Font
            Case 31
                ' Slots 31 and 32 have no cell, so the dialog starts from the stored field, which
                ' holds the loaded font after F폰트읽기.
                Me.FontDlg.Font = qrb
            Case 32
                Me.FontDlg.Font = qrd
        End Select
        ' Any result other than Cancel applies the font, so cancelling leaves every target
        ' untouched.
        If Me.FontDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Select Case cb폰트.SelectedIndex
                Case 0
                    ' Slots 0 to 11 write the statement cell and its tax-invoice twin, whose row
                    ' and column differ: slot 5 sets (7, 6) on the statement and (4, 5) on the tax
                    ' sheet.
                    Fp거래_상호_S.Cells(2, 3).Font = Me.FontDlg.Font
                    Fp세금_상호S.Cells(1, 3).Font = Me.FontDlg.Font
                Case 1
                    Fp거래_상호_S.Cells(4, 3).Font = Me.FontDlg.Font
                    Fp세금_상호S.Cells(2, 3).Font = Me.FontDlg.Font
                Case 2
                    Fp거래_상호_S.Cells(4, 7).Font = Me.FontDlg.Font
                    Fp세금_상호S.Cells(2, 7).Font = Me.FontDlg.Font
                Case 3
                    Fp거래_상호_S.Cells(6, 3).Font = Me.FontDlg.Font
                    Fp세금_상호S.Cells(3, 3).Font = Me.FontDlg.Font
                Case 4
                    Fp거래_상호_S.Cells(7, 3).Font = Me.FontDlg.Font
                    Fp세금_상호S.Cells(4, 3).Font = Me.FontDlg.Font
                Case 5
                    Fp거래_상호_S.Cells(7, 6).Font = Me.FontDlg.Font
                    Fp세금_상호S.Cells(4, 5).Font = Me.FontDlg.Font
                Case 6
                    Fp거래_상호_S.Cells(2, 10).Font = Me.FontDlg.Font
                    Fp세금_상호S.Cells(1, 10).Font = Me.FontDlg.Font
                Case 7
                    Fp거래_상호_S.Cells(4, 10).Font = Me.FontDlg.Font
                    Fp세금_상호S.Cells(2, 10).Font = Me.FontDlg.Font
                Case 8
                    Fp거래_상호_S.Cells(4, 14).Font = Me.FontDlg.Font
                    Fp세금_상호S.Cells(2, 14).Font = Me.FontDlg.Font
                Case 9
                    Fp거래_상호_S.Cells(6, 10).Font = Me.FontDlg.Font
                    Fp세금_상호S.Cells(3, 10).Font = Me.FontDlg.Font
                Case 10
                    Fp거래_상호_S.Cells(7, 10).Font = Me.FontDlg.Font
                    Fp세금_상호S.Cells(4, 10).Font = Me.FontDlg.Font
                Case 11
                    Fp거래_상호_S.Cells(7, 13).Font = Me.FontDlg.Font
                    Fp세금_상호S.Cells(4, 12).Font = Me.FontDlg.Font
                Case 12
                    ' Slots 12 to 18 exist only on the statement sheet and have no twin.
                    Fp거래_상호_S.Cells(1, 1).Font = Me.FontDlg.Font
                Case 13
                    Fp거래_상호_S.Cells(2, 16).Font = Me.FontDlg.Font
                Case 14
                    Fp거래_상호_S.Cells(3, 16).Font = Me.FontDlg.Font
                Case 15
                    Fp거래_상호_S.Cells(4, 16).Font = Me.FontDlg.Font
                Case 16
                    Fp거래_상호_S.Cells(5, 16).Font = Me.FontDlg.Font
                Case 17
                    Fp거래_상호_S.Cells(7, 16).Font = Me.FontDlg.Font
                Case 18
                    Fp거래_상호_S.Cells(6, 15).Font = Me.FontDlg.Font
                Case 19
                    Fp세금_책번호S.DefaultStyle.Font = Me.FontDlg.Font
                Case 20
                    ' Slot 20 also sets tax item columns 1 and 2, and slot 22 also sets column 9,
                    ' although the dialog was seeded from the date sheet alone.
                    Fp세금_작성일S.Cells(2, 1, 2, 4).Font = Me.FontDlg.Font
                    Fp세금_품목S.Columns(1, 2).Font = Me.FontDlg.Font
                Case 21
                    Fp세금_작성일S.Cells(2, 5, 2, 26).Font = Me.FontDlg.Font
                Case 22
                    Fp세금_작성일S.Cells(1, 27).Font = Me.FontDlg.Font
                    Fp세금_품목S.Columns(9).Font = Me.FontDlg.Font
                Case 23
                    Fp세금_합계금액S.DefaultStyle.Font = Me.FontDlg.Font
                Case 24
                    ' Item slots 24 to 27 and 30 fan out to three sheets with shifted columns.
                    ' Statement column 1 maps to 48-row column 1 and tax columns 3 to 4, column 3
                    ' to tax 5, column 4 to tax 6, column 5 to tax 7 and column 6 to tax 8.
                    Fp거래_품목S.Columns(1).Font = Me.FontDlg.Font
                    Fp거래_품목48S.Columns(1).Font = Me.FontDlg.Font
                    Fp세금_품목S.Columns(3, 4).Font = Me.FontDlg.Font
                Case 25
                    Fp거래_품목S.Columns(3).Font = Me.FontDlg.Font
                    Fp거래_품목48S.Columns(3).Font = Me.FontDlg.Font
                    Fp세금_품목S.Columns(5).Font = Me.FontDlg.Font
                Case 26
                    Fp거래_품목S.Columns(4).Font = Me.FontDlg.Font
                    Fp거래_품목48S.Columns(4).Font = Me.FontDlg.Font
                    Fp세금_품목S.Columns(6).Font = Me.FontDlg.Font
                Case 27
                    Fp거래_품목S.Columns(5).Font = Me.FontDlg.Font
                    Fp거래_품목48S.Columns(5).Font = Me.FontDlg.Font
                    Fp세금_품목S.Columns(7).Font = Me.FontDlg.Font
                Case 28
                    FpS회계전표.DefaultStyle.Font = Me.FontDlg.Font
                Case 29
                    Fp거래_품목S.Cells(17, 1).Font = Me.FontDlg.Font
                Case 30
                    Fp거래_품목S.Columns(6).Font = Me.FontDlg.Font
                    Fp거래_품목48S.Columns(6).Font = Me.FontDlg.Font
                    Fp세금_품목S.Columns(8).Font = Me.FontDlg.Font
                Case 31
                    ' Only the field changes here; it reaches the configuration on the next F폰트저장.
                    qrb = Me.FontDlg.Font
                Case 32
                    qrd = Me.FontDlg.Font
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Applies one dialog choice to nearly every slot at once, starting the dialog from cell (4,
    ''' 3), which is slot 1. Three places take qra instead of the choice: (2, 3)/(1, 3), (2, 10)/(1,
    ''' 10) and the date range (2, 5) to (2, 26). So slots 0, 6 and 21 are never set from the dialog
    ''' on this path, and qrd (slot 32) keeps its value.
    ''' </summary>
    Sub F공통폰트사용()
        Me.FontDlg.Font = Fp거래_상호_S.Cells(4, 3).Font
        If Me.FontDlg.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            Fp거래_상호_S.Cells(2, 3).Font = qra
            Fp세금_상호S.Cells(1, 3).Font = qra
            Fp거래_상호_S.Cells(4, 3).Font = Me.FontDlg.Font
            Fp세금_상호S.Cells(2, 3).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(4, 7).Font = Me.FontDlg.Font
            Fp세금_상호S.Cells(2, 7).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(6, 3).Font = Me.FontDlg.Font
            Fp세금_상호S.Cells(3, 3).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(7, 3).Font = Me.FontDlg.Font
            Fp세금_상호S.Cells(4, 3).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(7, 6).Font = Me.FontDlg.Font
            Fp세금_상호S.Cells(4, 5).Font = Me.FontDlg.Font

            Fp거래_상호_S.Cells(2, 10).Font = qra
            Fp세금_상호S.Cells(1, 10).Font = qra
            Fp거래_상호_S.Cells(4, 10).Font = Me.FontDlg.Font
            Fp세금_상호S.Cells(2, 10).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(4, 14).Font = Me.FontDlg.Font
            Fp세금_상호S.Cells(2, 14).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(6, 10).Font = Me.FontDlg.Font
            Fp세금_상호S.Cells(3, 10).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(7, 10).Font = Me.FontDlg.Font
            Fp세금_상호S.Cells(4, 10).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(7, 13).Font = Me.FontDlg.Font
            Fp세금_상호S.Cells(4, 12).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(1, 1).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(2, 16).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(3, 16).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(4, 16).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(5, 16).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(7, 16).Font = Me.FontDlg.Font
            Fp거래_상호_S.Cells(6, 15).Font = Me.FontDlg.Font
            Fp세금_책번호S.DefaultStyle.Font = Me.FontDlg.Font
            Fp세금_작성일S.Cells(2, 1, 2, 4).Font = Me.FontDlg.Font
            Fp세금_품목S.Columns(1, 2).Font = Me.FontDlg.Font
            Fp세금_작성일S.Cells(2, 5, 2, 26).Font = qra
            Fp세금_작성일S.Cells(1, 27).Font = Me.FontDlg.Font
            Fp세금_품목S.Columns(9).Font = Me.FontDlg.Font
            Fp세금_합계금액S.DefaultStyle.Font = Me.FontDlg.Font

            Fp거래_품목S.Columns(1).Font = Me.FontDlg.Font
            Fp거래_품목48S.Columns(1).Font = Me.FontDlg.Font
            Fp세금_품목S.Columns(3, 4).Font = Me.FontDlg.Font
            Fp거래_품목S.Columns(3).Font = Me.FontDlg.Font
            Fp거래_품목48S.Columns(3).Font = Me.FontDlg.Font
            Fp세금_품목S.Columns(5).Font = Me.FontDlg.Font
            Fp거래_품목S.Columns(4).Font = Me.FontDlg.Font
            Fp거래_품목48S.Columns(4).Font = Me.FontDlg.Font
            Fp세금_품목S.Columns(6).Font = Me.FontDlg.Font
            ' Columns 5 to 6 on both statement sheets and tax columns 7 to 8 take the choice here,
            ' covering slots 27 and 30 together.
            Fp거래_품목S.Columns(5, 6).Font = Me.FontDlg.Font
            Fp거래_품목48S.Columns(5, 6).Font = Me.FontDlg.Font
            Fp세금_품목S.Columns(7, 8).Font = Me.FontDlg.Font
            FpS회계전표.DefaultStyle.Font = Me.FontDlg.Font

            Fp거래_품목S.Cells(17, 1).Font = Me.FontDlg.Font
            Fp거래_품목S.Columns(6).Font = Me.FontDlg.Font
            Fp거래_품목48S.Columns(6).Font = Me.FontDlg.Font
            Fp세금_품목S.Columns(8).Font = Me.FontDlg.Font
            ' qrb (slot 31) takes the choice so that F폰트저장 stores it with the rest.
            qrb = Me.FontDlg.Font

        End If
    End Sub
    ''' <summary>
    ''' Click handler for bt기본폰트. The checkbox chooses between the all-slot path and the single-slot
    ''' path. Neither path writes the configuration; only F폰트저장 does that.
    ''' </summary>
    Private Sub bt기본폰트_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt기본폰트.Click
        If Me.ck공통폰트사용.Checked Then
            F공통폰트사용()
        Else
            F폰트변경()
        End If
    End Sub
    ''' <summary>
    ''' Builds one string by appending F폰트문자열생성 for slots 0 to 32 in order and stores it under key폰트저장.
    ''' The order is the format, because F폰트읽기 fetches entry n with F폰트객체생성(n, ...), so inserting or
    ''' moving a line here shifts every later slot. Only each slot's primary target is saved, and
    ''' the twins are rebuilt from it on load.
    ''' </summary>
    Sub F폰트저장()

        Dim qs폰트 As String = ""
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(2, 3).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(4, 3).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(4, 7).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(6, 3).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(7, 3).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(7, 6).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(2, 10).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(4, 10).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(4, 14).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(6, 10).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(7, 10).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(7, 13).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(1, 1).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(2, 16).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(3, 16).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(4, 16).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(5, 16).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(7, 16).Font)
        qs폰트 += F폰트문자열생성(Fp거래_상호_S.Cells(6, 15).Font)
        qs폰트 += F폰트문자열생성(Fp세금_책번호S.DefaultStyle.Font)
        ' One cell stands for each range slot: slot 20 saves (2, 1) for the range (2, 1) to (2,
        ' 4), and slot 21 saves (2, 5) for (2, 5) to (2, 26). This works because every method
        ' writes each range as a unit.
        qs폰트 += F폰트문자열생성(Fp세금_작성일S.Cells(2, 1).Font)
        qs폰트 += F폰트문자열생성(Fp세금_작성일S.Cells(2, 5).Font)
        qs폰트 += F폰트문자열생성(Fp세금_작성일S.Cells(1, 27).Font)
        qs폰트 += F폰트문자열생성(Fp세금_합계금액S.DefaultStyle.Font)
        qs폰트 += F폰트문자열생성(Fp거래_품목S.Columns(1).Font)
        qs폰트 += F폰트문자열생성(Fp거래_품목S.Columns(3).Font)
        qs폰트 += F폰트문자열생성(Fp거래_품목S.Columns(4).Font)
        qs폰트 += F폰트문자열생성(Fp거래_품목S.Columns(5).Font)
        qs폰트 += F폰트문자열생성(FpS회계전표.DefaultStyle.Font)
        qs폰트 += F폰트문자열생성(Fp거래_품목S.Cells(17, 1).Font)
        qs폰트 += F폰트문자열생성(Fp거래_품목S.Columns(6).Font)
        ' Slots 31 and 32 come from the fields, not from a sheet.
        qs폰트 += F폰트문자열생성(qrb)
        qs폰트 += F폰트문자열생성(qrd)


        cfg(key폰트저장, qs폰트)

    End Sub
    ''' <summary>
    ''' Restores all slots from the string under key폰트저장. If that string is blank, it checks the "Menus"
    ''' entry. If that is also blank, the default qst is written under key폰트저장 and parsed like a saved
    ''' string. Otherwise it calls F폰트_071201, sets only the qra cells and returns, so no other slot
    ''' is loaded on that path.
    ''' </summary>
    Sub F폰트읽기()

        ' This fallback string is passed to cfgRead and written to the configuration when nothing
        ' is stored.
        Dim qst As String = "맑은 고딕,9,0,"
        Dim qs폰트 As String = cfgRead(key폰트저장, qst, "")

        If qs폰트.Trim = "" Then
            Dim qs As String = cfgRead("Menus", "", "")
            If qs.Trim = "" Then
                qs폰트 = qst
            Else
                F폰트_071201("")
                Fp거래_상호_S.Cells(2, 3).Font = qra
                Fp세금_상호S.Cells(1, 3).Font = qra
                Fp거래_상호_S.Cells(2, 10).Font = qra
                Fp세금_상호S.Cells(1, 10).Font = qra
                Fp세금_작성일S.Cells(2, 5, 2, 26).Font = qra
                Exit Sub
            End If
            cfg(key폰트저장, qs폰트)
        End If

        ' Each twin line must use the same index as its primary, matching the pairs that F폰트변경 and
        ' F공통폰트사용 write.
        Fp거래_상호_S.Cells(2, 3).Font = F폰트객체생성(0, qs폰트)
        Fp세금_상호S.Cells(1, 3).Font = F폰트객체생성(0, qs폰트)

        Fp거래_상호_S.Cells(4, 3).Font = F폰트객체생성(1, qs폰트)
        Fp세금_상호S.Cells(2, 3).Font = F폰트객체생성(1, qs폰트)
        Fp거래_상호_S.Cells(4, 7).Font = F폰트객체생성(2, qs폰트)
        Fp세금_상호S.Cells(2, 7).Font = F폰트객체생성(2, qs폰트)
        Fp거래_상호_S.Cells(6, 3).Font = F폰트객체생성(3, qs폰트)
        Fp세금_상호S.Cells(3, 3).Font = F폰트객체생성(3, qs폰트)
        Fp거래_상호_S.Cells(7, 3).Font = F폰트객체생성(4, qs폰트)
        Fp세금_상호S.Cells(4, 3).Font = F폰트객체생성(4, qs폰트)
        Fp거래_상호_S.Cells(7, 6).Font = F폰트객체생성(5, qs폰트)
        Fp세금_상호S.Cells(4, 5).Font = F폰트객체생성(5, qs폰트)

        Fp거래_상호_S.Cells(2, 10).Font = F폰트객체생성(6, qs폰트)
        Fp세금_상호S.Cells(1, 10).Font = F폰트객체생성(6, qs폰트)
        Fp거래_상호_S.Cells(4, 10).Font = F폰트객체생성(7, qs폰트)
        Fp세금_상호S.Cells(2, 10).Font = F폰트객체생성(7, qs폰트)
        Fp거래_상호_S.Cells(4, 14).Font = F폰트객체생성(8, qs폰트)
        Fp세금_상호S.Cells(2, 14).Font = F폰트객체생성(8, qs폰트)
        Fp거래_상호_S.Cells(6, 10).Font = F폰트객체생성(9, qs폰트)
        Fp세금_상호S.Cells(3, 10).Font = F폰트객체생성(9, qs폰트)
        Fp거래_상호_S.Cells(7, 10).Font = F폰트객체생성(10, qs폰트)
        Fp세금_상호S.Cells(4, 10).Font = F폰트객체생성(10, qs폰트)
        Fp거래_상호_S.Cells(7, 13).Font = F폰트객체생성(11, qs폰트)
        Fp세금_상호S.Cells(4, 12).Font = F폰트객체생성(11, qs폰트)
        Fp거래_상호_S.Cells(1, 1).Font = F폰트객체생성(12, qs폰트)
        Fp거래_상호_S.Cells(2, 16).Font = F폰트객체생성(13, qs폰트)
        Fp거래_상호_S.Cells(3, 16).Font = F폰트객체생성(14, qs폰트)
        Fp거래_상호_S.Cells(4, 16).Font = F폰트객체생성(15, qs폰트)
        Fp거래_상호_S.Cells(5, 16).Font = F폰트객체생성(16, qs폰트)
        Fp거래_상호_S.Cells(7, 16).Font = F폰트객체생성(17, qs폰트)
        Fp거래_상호_S.Cells(6, 15).Font = F폰트객체생성(18, qs폰트)

        ' Slots 19, 23 and 28 are set through the spread control's Sheets(0), not through the
        ' sheet-view fields that the other methods read and write.
        Fp세금_책번호.Sheets(0).DefaultStyle.Font = F폰트객체생성(19, qs폰트)

        Fp세금_작성일S.Cells(2, 1, 2, 4).Font = F폰트객체생성(20, qs폰트)
        Fp세금_품목S.Columns(1, 2).Font = F폰트객체생성(20, qs폰트)
        Fp세금_작성일S.Cells(2, 5, 2, 26).Font = F폰트객체생성(21, qs폰트)
        Fp세금_작성일S.Cells(1, 27).Font = F폰트객체생성(22, qs폰트)
        Fp세금_품목S.Columns(9).Font = F폰트객체생성(22, qs폰트)
        Fp세금_합계금액.Sheets(0).DefaultStyle.Font = F폰트객체생성(23, qs폰트)

        Fp거래_품목S.Columns(1).Font = F폰트객체생성(24, qs폰트)
        Fp거래_품목48S.Columns(1).Font = F폰트객체생성(24, qs폰트)
        Fp세금_품목S.Columns(3, 4).Font = F폰트객체생성(24, qs폰트)
        ' qrc takes slot 24, the same font as statement item column 1.
        qrc = F폰트객체생성(24, qs폰트)

        Fp거래_품목S.Columns(3).Font = F폰트객체생성(25, qs폰트)
        Fp거래_품목48S.Columns(3).Font = F폰트객체생성(25, qs폰트)
        Fp세금_품목S.Columns(5).Font = F폰트객체생성(25, qs폰트)
        Fp거래_품목S.Columns(4).Font = F폰트객체생성(26, qs폰트)
        Fp거래_품목48S.Columns(4).Font = F폰트객체생성(26, qs폰트)
        Fp세금_품목S.Columns(6).Font = F폰트객체생성(26, qs폰트)
        Fp거래_품목S.Columns(5).Font = F폰트객체생성(27, qs폰트)
        Fp거래_품목48S.Columns(5).Font = F폰트객체생성(27, qs폰트)
        Fp세금_품목S.Columns(7).Font = F폰트객체생성(27, qs폰트)

        Fp회계전표.Sheets(0).DefaultStyle.Font = F폰트객체생성(28, qs폰트)

        Fp거래_품목S.Cells(17, 1).Font = F폰트객체생성(29, qs폰트)
        Fp거래_품목S.Columns(6).Font = F폰트객체생성(30, qs폰트)
        Fp거래_품목48S.Columns(6).Font = F폰트객체생성(30, qs폰트)
        Fp세금_품목S.Columns(8).Font = F폰트객체생성(30, qs폰트)
        ' Slots 31 and 32 load into the fields that F폰트변경 later uses to seed the dialog.
        qrb = F폰트객체생성(31, qs폰트)
        qrd = F폰트객체생성(32, qs폰트)
    End Sub

    ''' <summary>
    ''' Dispatches on WORK: "저장" saves, an empty string does nothing, and any other value, including
    ''' the default "읽기", loads.
    ''' </summary>
    Sub F폰트(Optional ByVal WORK As String = "읽기")
        Select Case WORK
            Case "저장"
                F폰트저장()
            Case ""
            Case Else
                F폰트읽기()
        End Select
    End Sub


End Class
