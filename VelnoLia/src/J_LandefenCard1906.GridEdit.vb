Partial Public Class J_LandefenCard1906
    Inherits System.Windows.Forms.Form

#Region "Member Filed"

    ''' <summary>
    ''' Column indices are looked up through ut.pos with a key string and two True flags, and the
    ''' results are compared against the active column.
    ''' </summary>
    Dim ut As fp유틸

    ''' <summary>
    ''' Although its name speaks of a row, this is matched against the active column index in both
    ''' handlers, like the three fields below; until assigned, each holds 0, so column 0 then counts
    ''' as a tracked column.
    ''' </summary>
    Dim zzDiagRow As Integer

    Dim zzNewPoint As Integer
    Dim zzTregIndex As Integer
    Dim zzKtaeIndex As Integer

    ''' <summary>
    ''' Holds the active column while fp_EditModeOn chooses the editor setup, and is set back to 0
    ''' only when that setup finishes without an exception.
    ''' </summary>
    Dim zzVerifyingLockEventCtrl As Integer

    ''' <summary>
    ''' Set to True whenever a tracked column is edited; neither handler here clears it.
    ''' </summary>
    Dim zzChanged As Boolean
    ''' <summary>
    ''' One-shot flag: when True, the next entry into edit mode is switched off and the flag is
    ''' cleared.
    ''' </summary>
    Dim zzEditModeLock As Boolean

#End Region

    ''' <summary>
    ''' Marks the active row as changed when the edited column is one of the tracked columns; rb여신
    ''' chooses between two column sets that share the four index fields.
    ''' </summary>
    Private Sub fp_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp.EditChange

        ' The handler does nothing when this check returns True, the opposite sense from the check
        ' in fp_EditModeOn.
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(11828) Then Exit Sub

        Dim i_Row As Integer
        Dim i_Col As Integer

        i_Row = Me.fpS.ActiveRowIndex
        i_Col = Me.fpS.ActiveColumnIndex


        If Me.rb여신.Checked = True Then
            With Me
                ' The case list is evaluated on every edit, so the column lookups follow the
                ' current layout; a column outside the list leaves the row and zzChanged
                ' untouched.
                Select Case i_Col
                    Case ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168114), True, True) _
                                , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168122), True, True) _
                                , Me.zzKtaeIndex, Me.zzTregIndex, Me.zzNewPoint, Me.zzDiagRow _
                                , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168130), True, True) _
                                , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168140), True, True) _
                                , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168152), True, True)

                        ' Writes a fixed marker text into a marker column of the same row.
                        Me.fpS.Cells(i_Row, ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168164), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168176)
                        Me.zzChanged = True

                End Select
            End With
        Else
            With Me
                Select Case i_Col
                    ' Second column set, used when rb여신 is not checked; it has one lookup fewer
                    ' than the first set.
                    Case ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168188), True, True) _
                                , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168196), True, True) _
                                , Me.zzKtaeIndex, Me.zzTregIndex, Me.zzNewPoint, Me.zzDiagRow _
                                , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168204), True, True) _
                                , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168216), True, True)

                        Me.fpS.Cells(i_Row, ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168228), True, True)).Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168240)
                        Me.zzChanged = True

                End Select
            End With

        End If




    End Sub

    ''' <summary>
    ''' Runs when a cell enters edit mode: decides whether editing stays on, styles the editor for
    ''' tracked columns, then shows the cell's lock and edit state in Label4.
    ''' </summary>
    Private Sub fp_EditModeOn(ByVal sender As Object, ByVal e As EventArgs) Handles fp.EditModeOn

        ' Proceeds only when this check returns True.
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(11832) Then Exit Sub

        Me.zzVerifyingLockEventCtrl = Me.fpS.ActiveColumnIndex
        Dim i_Row As Integer
        Dim i_Col As Integer

        i_Row = Me.fpS.ActiveRowIndex
        i_Col = Me.fpS.ActiveColumnIndex

        ' With the lock flag set, editing is switched off once and the flag is cleared, so the
        ' following entry into edit mode is allowed again.
        If Me.zzEditModeLock = True Then
            Me.fp.EditMode = False
            Me.fp.EditModeReplace = False
            Me.zzEditModeLock = False
        Else
            ' EditModeReplace is turned on together with EditMode.
            Me.fp.EditMode = True
            Me.fp.EditModeReplace = True
        End If

        Try

            If Me.rb여신.Checked = True Then
                With Me

                    ' Same column sets as in fp_EditChange, chosen by rb여신.
                    Select Case Me.zzVerifyingLockEventCtrl

                        Case ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168252), True, True) _
                                    , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168260), True, True) _
                                    , Me.zzKtaeIndex, Me.zzTregIndex, Me.zzNewPoint, Me.zzDiagRow _
                                    , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168268), True, True) _
                                    , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168278), True, True) _
                                    , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168290), True, True)

                            Dim oEditor As FarPoint.Win.Spread.CellType.GeneralEditor
                            ' If the editing control is not a GeneralEditor, or there is none, the
                            ' resulting exception is caught below and Label4 is still updated.
                            oEditor = CType(fp.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                            ' The cursor position and background colour are set only for tracked
                            ' columns.
                            oEditor.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
                            oEditor.BackColor = Drawing.ColorTranslator.FromHtml(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168298))

                    End Select
                End With
            Else
                With Me

                    Select Case Me.zzVerifyingLockEventCtrl

                        Case ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168316), True, True) _
                                    , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168324), True, True) _
                                    , Me.zzKtaeIndex, Me.zzTregIndex, Me.zzNewPoint, Me.zzDiagRow _
                                    , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168332), True, True) _
                                    , ut.pos(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168344), True, True)

                            Dim oEditor As FarPoint.Win.Spread.CellType.GeneralEditor
                            oEditor = CType(fp.EditingControl, FarPoint.Win.Spread.CellType.GeneralEditor)
                            oEditor.EditModeCursorPosition = CType(4, FarPoint.Win.EditModeCursorPosition)
                            oEditor.BackColor = Drawing.ColorTranslator.FromHtml(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168352))

                    End Select
                End With

            End If

            Me.zzVerifyingLockEventCtrl = 0

        Catch ex As Exception

        End Try


        ' This step replaces Label4's text according to the cell's Locked state, and the next step
        ' appends to it, so the two must stay in this order.
        If Me.fpS.Cells(i_Row, i_Col).Locked = True Then
            Me.Label4.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168370)
        Else
            Me.Label4.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168430)
        End If


        ' Reads EditMode after the toggle above, so the label shows the state that the toggle
        ' left.
        If Me.fp.EditMode = True Then
            Me.Label4.Text &= ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168492)
        Else
            Me.Label4.Text &= ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(2168556)
        End If

    End Sub


End Class
