Partial Public Class MainMenuSelector
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' This is the one exit path for every menu choice. The key is the Tag string of the clicked
  ''' item, so a new item needs only a Tag and a place in one of the Handles lists below. Both
  ''' fields are assigned before DialogResult is set, so a caller waiting on ShowDialog sees both
  ''' values once it returns.
  ''' </summary>
  Sub MainMenuSender(ByVal cMenu As String)
    ' The cursor changes before the lookup; it is not restored because the form closes at the end
    ' of this method.
    Me.Cursor = Cursors.WaitCursor
    ' The index comes from the shared config lookup, not from the item's position in these menus.
    ' The caller therefore gets whatever index that lookup defines for the same key.
    Dim nSel As Integer = config.F메뉴to인덱스(cMenu)

    ReturnMenu = cMenu
    Returnindex = nSel
    ' When the form is shown through ShowDialog, setting DialogResult to OK already ends the modal
    ' loop; Close then releases the window.
    DialogResult = DialogResult.OK
    Me.Close()
  End Sub

  ''' <summary>
  ''' All the handlers below do the same thing. Because sender is typed as Object, sender.tag is
  ''' resolved by late binding, and the Tag is converted to String when passed. An item whose Tag is
  ''' Nothing passes Nothing as the key.
  ''' </summary>
  Private Sub Menu판매4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu판매4.Click, Menu판매8.Click, Menu판매10.Click
    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu고객1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu고객1.Click, Menu고객2.Click, Menu고객3.Click, Menu고객4.Click, Menu고객7.Click, Menu고객8.Click
    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu재고1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu재고1.Click, Menu재고2.Click, Menu재고5.Click, Menu재고6.Click, Menu재고7.Click, Menu재고8.Click
    MainMenuSender(sender.tag)
  End Sub

  ''' <summary>
  ''' Menu원장1 has its own handler but behaves exactly like the shared ones.
  ''' </summary>
  Private Sub Menu원장1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu원장1.Click
    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu원장3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu원장3.Click, Menu원장4.Click, Menu원장6.Click, Menu원장7.Click, Menu원장8.Click
    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu어음1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu어음1.Click, Menu어음2.Click, Menu어음3.Click, Menu어음4.Click, Menu어음5.Click, Menu어음6.Click
    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu기타1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu기타1.Click, Menu기타2.Click, Menu기타3.Click, Menu기타4.Click, Menu기타5.Click, Menu기타7.Click, Menu기타8.Click, Menu기타9.Click
    MainMenuSender(sender.tag)
  End Sub

  ''' <summary>
  ''' Closes without touching ReturnMenu, Returnindex or DialogResult. When the form is shown with
  ''' ShowDialog, closing this way returns Cancel, which tells the caller that no choice was made.
  ''' </summary>
  Private Sub Menu기타10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menu기타10.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Submenu items under Menu판매1 pass their Tags to MainMenuSender unchanged, so each Tag must be a
  ''' key the config lookup recognizes.
  ''' </summary>
  Private Sub Menu판매1_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu판매1_1.Click, Menu판매1_2.Click, Menu판매1_3.Click, Menu판매1_4.Click, Menu판매1_5.Click, _
        Menu판매1_6.Click, Menu판매1_7.Click, Menu판매1_8.Click, Menu판매1_9.Click, Menu판매1_10.Click, _
        Menu판매1_11.Click, Menu판매1_12.Click, Menu판매1_13.Click, Menu판매1_14.Click, Menu판매1_15.Click, _
        Menu판매1_16.Click, Menu판매1_17.Click, Menu판매1_18.Click, Menu판매1_19.Click, Menu판매1_20.Click, _
        Menu판매1_21.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu판매2_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu판매2_1.Click, Menu판매2_2.Click, Menu판매2_3.Click, Menu판매2_4.Click, Menu판매2_5.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu판매3_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu판매3_1.Click, Menu판매3_2.Click, Menu판매3_3.Click, Menu판매3_4.Click, Menu판매3_5.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu판매5_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu판매5_1.Click, Menu판매5_2.Click, Menu판매5_3.Click, Menu판매5_4.Click, Menu판매5_5.Click, _
        Menu판매5_6.Click, Menu판매5_7.Click, Menu판매5_8.Click, Menu판매5_9.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu판매6_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu판매6_1.Click, Menu판매6_2.Click, Menu판매6_3.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu판매7_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu판매7_1.Click, Menu판매7_2.Click, Menu판매7_3.Click, Menu판매7_4.Click, Menu판매7_5.Click, _
        Menu판매7_6.Click, Menu판매7_7.Click, Menu판매7_8.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu판매9_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu판매9_1.Click, Menu판매9_2.Click, Menu판매9_3.Click, Menu판매9_4.Click, Menu판매9_5.Click, _
        Menu판매9_6.Click, Menu판매9_7.Click, Menu판매9_8.Click, Menu판매9_9.Click, Menu판매9_10.Click, _
        Menu판매9_11.Click, Menu판매9_12.Click, Menu판매9_13.Click, Menu판매9_14.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu고객5_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu고객5_1.Click, Menu고객5_2.Click, Menu고객5_3.Click, Menu고객5_4.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu고객6_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu고객6_1.Click, Menu고객6_2.Click, Menu고객6_3.Click, Menu고객6_4.Click

    MainMenuSender(sender.tag)
  End Sub

  ''' <summary>
  ''' Only the items named in this Handles list feed MainMenuSender from this handler; the Tag, not
  ''' the item's name, decides what the caller receives.
  ''' </summary>
  Private Sub Menu재고3_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu재고3_1.Click, Menu재고3_2.Click, Menu재고3_3.Click, Menu재고3_5.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu원장2_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu원장2_1.Click, Menu원장2_2.Click, Menu원장2_3.Click, Menu원장2_4.Click, Menu원장2_5.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu원장5_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu원장5_1.Click, Menu원장5_2.Click, Menu원장5_3.Click, Menu원장5_4.Click, Menu원장5_5.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu원장9_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu원장9_1.Click, Menu원장9_2.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu원장10_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu원장10_1.Click, Menu원장10_2.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu재고10_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu재고10_1.Click, Menu재고10_2.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu재고9_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu재고9_1.Click, Menu재고9_2.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu재고4_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu재고4_1.Click, Menu재고4_2.Click, Menu재고4_3.Click, Menu재고4_4.Click

    MainMenuSender(sender.tag)
  End Sub

  Private Sub Menu고객9_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu고객9_1.Click, Menu고객9_2.Click, Menu고객9_3.Click

    MainMenuSender(sender.tag)
  End Sub

  ''' <summary>
  ''' Menu기타5 submenu items follow the same Tag-to-key path, so two items that share a Tag give the
  ''' caller the same key and index.
  ''' </summary>
  Private Sub Menu기타5_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu기타5_1.Click, Menu기타5_2.Click, Menu기타5_3.Click, Menu기타5_4.Click, Menu기타5_5.Click, Menu기타5_6.Click, _
        Menu기타5_7.Click, Menu기타5_8.Click, Menu기타5_9.Click, Menu기타5_10.Click, Menu기타5_11.Click, _
        Menu기타5_12.Click, Menu기타5_13.Click, Menu기타5_14.Click, Menu기타5_15.Click, Menu기타5_16.Click

    MainMenuSender(sender.tag)
  End Sub

  ''' <summary>
  ''' Menu기타6 is the largest group, but each item still produces exactly one MainMenuSender call and
  ''' therefore one OK close.
  ''' </summary>
  Private Sub Menu기타6_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Menu기타6_1.Click, Menu기타6_2.Click, Menu기타6_3.Click, Menu기타6_4.Click, Menu기타6_5.Click, _
        Menu기타6_6.Click, Menu기타6_7.Click, Menu기타6_8.Click, Menu기타6_9.Click, Menu기타6_10.Click, _
        Menu기타6_11.Click, Menu기타6_12.Click, Menu기타6_13.Click, Menu기타6_14.Click, Menu기타6_15.Click, _
        Menu기타6_16.Click, Menu기타6_17.Click, Menu기타6_18.Click, Menu기타6_19.Click, Menu기타6_20.Click, _
        Menu기타6_21.Click, Menu기타6_22.Click, Menu기타6_23.Click, Menu기타6_24.Click, Menu기타6_25.Click, _
        Menu기타6_26.Click, Menu기타6_27.Click, Menu기타6_28.Click, Menu기타6_29.Click, _
        Menu기타6_30.Click, Menu기타6_31.Click, Menu기타6_32.Click, Menu기타6_33.Click

    MainMenuSender(sender.tag)
  End Sub

  ''' <summary>
  ''' Menu서비스 items take the same path: the Tag goes to MainMenuSender, the result is set to OK and
  ''' the form closes.
  ''' </summary>
  Private Sub Menu서비스1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    Menu서비스1.Click, Menu서비스2.Click, Menu서비스3.Click, Menu서비스4.Click, Menu서비스5.Click

    MainMenuSender(sender.tag)
  End Sub

End Class
