Partial Public Class DeskLoginSelector
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every handler below is bound through its Handles clause, so the grid field fp1 must stay
    ''' declared WithEvents under that exact name. Renaming or removing it breaks all of these
    ''' bindings at compile time.
    ''' </summary>
    Private Sub fp1_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.TabIndexChanged

    End Sub

    Private Sub fp1_TabStopChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.TabStopChanged

    End Sub

    Private Sub fp1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.TextChanged

    End Sub

    ''' <summary>
    ''' Nothing in the event arguments is altered here, so the grid keeps its default text tip
    ''' behaviour.
    ''' </summary>
    Private Sub fp1_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles fp1.TextTipFetch

    End Sub

    Private Sub fp1_TopChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TopChangeEventArgs) Handles fp1.TopChange

    End Sub

    Private Sub fp1_UserFormulaEntered(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.UserFormulaEnteredEventArgs) Handles fp1.UserFormulaEntered

    End Sub

    ''' <summary>
    ''' Windows Forms raises Validated only after Validating finishes without being cancelled, so
    ''' this runs after the handler below.
    ''' </summary>
    Private Sub fp1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.Validated

    End Sub

    ''' <summary>
    ''' Because e.Cancel is never set, validation always succeeds and focus is free to leave the
    ''' grid.
    ''' </summary>
    Private Sub fp1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fp1.Validating

    End Sub

    Private Sub fp1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.VisibleChanged

    End Sub

    Private Sub fp1_CausesValidationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.CausesValidationChanged

    End Sub

    Private Sub fp1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles fp1.ButtonClicked

    End Sub

    Private Sub fp1_BindingContextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.BindingContextChanged

    End Sub

    Private Sub fp1_BackgroundImageLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.BackgroundImageLayoutChanged

    End Sub

    Private Sub fp1_BackgroundImageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.BackgroundImageChanged

    End Sub

    Private Sub fp1_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.BackColorChanged

    End Sub

    ''' <summary>
    ''' Sorting and filtering come in pairs: the -ing event is raised before the grid reorders or
    ''' filters rows, and the -ed event after. All four bodies leave their arguments untouched, so
    ''' the grid's own sorting and filtering run unchanged.
    ''' </summary>
    Private Sub fp1_AutoSortingColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoSortingColumnEventArgs) Handles fp1.AutoSortingColumn

    End Sub

    Private Sub fp1_AutoSortedColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoSortedColumnEventArgs) Handles fp1.AutoSortedColumn

    End Sub

    Private Sub fp1_AutoFilteringColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoFilteringColumnEventArgs) Handles fp1.AutoFilteringColumn

    End Sub

    Private Sub fp1_AutoFilteredColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles fp1.AutoFilteredColumn

    End Sub

    Private Sub fp1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles fp1.Advance

    End Sub

    ''' <summary>
    ''' No argument is changed, so every switch of active sheet goes ahead, and ActiveSheetChanged
    ''' below is raised once the switch is done.
    ''' </summary>
    Private Sub fp1_ActiveSheetChanging(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ActiveSheetChangingEventArgs) Handles fp1.ActiveSheetChanging

    End Sub

    Private Sub fp1_ActiveSheetChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fp1.ActiveSheetChanged

    End Sub


    ''' <summary>
    ''' Bound by the Handles clause to the tab control field exactly as named, so that field must
    ''' keep its name and stay declared WithEvents.
    ''' </summary>
    Private Sub TabControl메인_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl메인.SelectedIndexChanged

    End Sub
End Class
