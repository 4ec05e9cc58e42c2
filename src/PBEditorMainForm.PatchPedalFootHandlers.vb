''' <summary>
''' This is the main PBEditor Window
''' </summary>
''' <remarks>Sorry about the non optimal programing. This was the first Version of VB.NET I used as well.</remarks>
Partial Public Class PBEditorMainForm
    Inherits System.Windows.Forms.Form
    ' This file has the Code for the "Pedal" Tab and the Midi Button Settings for the Pedalboard

    ' On Selection in the Patch Listbox...
    Private Sub ListBox_Patchs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox_Patchs.SelectedIndexChanged
        ' Both selections must be valid before anything is read. SelectedIndex is -1 while a list
        ' is being cleared or refilled, and BS_Master must never be indexed with -1.
        If PatchStep_ListBox.SelectedIndex = -1 Or ListBox_Patchs.SelectedIndex = -1 Then Exit Sub

        ' These shared fields are what save_patchStep, the copy button and the patch-name editor
        ' read, so they are set before the refresh calls below.
        currentPatchStep = PatchStep_ListBox.SelectedIndex
        currentPatch = ListBox_Patchs.SelectedIndex
        If currentPatchStep < 0 Then currentPatchStep = 0
        If currentPatch < 0 Then currentPatch = 0

        ' update_master_selection runs before update_PatchStep_ListBox. The step list is rebuilt
        ' only after the editors have been loaded for the newly chosen patch.
        update_master_selection()
        update_PatchStep_ListBox()
    End Sub

    ' On Selection in the Action Listbox...
    Private Sub PatchStep_ListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatchStep_ListBox.SelectedIndexChanged
        ' This uses the same guard as the patch list. Only the step changed, so only
        ' update_master_selection is called and the step list itself is not rebuilt.
        If PatchStep_ListBox.SelectedIndex = -1 Or ListBox_Patchs.SelectedIndex = -1 Then Exit Sub

        currentPatchStep = PatchStep_ListBox.SelectedIndex
        currentPatch = ListBox_Patchs.SelectedIndex
        If currentPatchStep < 0 Then currentPatchStep = 0
        If currentPatch < 0 Then currentPatch = 0
        update_master_selection()
    End Sub

    ' When you change the Bankstick dropdown...
    Private Sub Patch_ComboBox_BS_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Patch_ComboBox_BS.DropDownClosed, Patch_ComboBox_type.DropDownClosed
        ' (BANKSTICK, BANK STATIC)
        If (Patch_ComboBox_type.SelectedIndex = Event_type.STAT_PRESSURE Or Patch_ComboBox_type.SelectedIndex = Event_type.STAT_PITCH_BEND) Then Patch_ComboBox_entry.Hide() Else Patch_ComboBox_entry.Show()
        ' Update the Combobox's for allowable ranges to show
        update_master_event_combobox()
        ' Write the new information to the memory buffer
        save_patchStep()
        ' This handler is wired to both the bankstick and the type dropdowns. The step list is
        ' rebuilt last so that its text shows what save_patchStep has just written into the
        ' buffer.
        update_PatchStep_ListBox()
    End Sub

    ' On Selection in the CueList Listbox...
    Private Sub Cuelist_ListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cuelist_ListBox.SelectedIndexChanged
        ' Setting SelectedIndex here raises that list's own SelectedIndexChanged event again.
        ' Forcing 0 therefore also drives the cue handler, and re-enters this handler for the
        ' cuelist box.
        If Cue_ListBox.SelectedIndex < 0 Then Cue_ListBox.SelectedIndex = 0
        If Cuelist_ListBox.SelectedIndex < 0 Then Cuelist_ListBox.SelectedIndex = 0
        ' The redraw is skipped when neither index differs from the stored pair. This covers
        ' re-clicking the same item and the re-entrant call caused by the clamps above.
        If Cuelist_ListBox.SelectedIndex = currentCuelist And Cue_ListBox.SelectedIndex = currentCue Then Exit Sub
        ' Display the new information
        currentCuelist = Cuelist_ListBox.SelectedIndex
        ' Both indexes are stored before update_cuelist_selection is called, so the refresh runs
        ' against the new cuelist and cue.
        currentCue = Cue_ListBox.SelectedIndex
        update_cuelist_selection()
    End Sub

    ' On Selection in the Cue Listbox...
    Private Sub Cue_ListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cue_ListBox.SelectedIndexChanged
        ' Unlike the cuelist handler, there is no same-selection shortcut here, so every change of
        ' cue refreshes through update_cue_selection.
        If Cue_ListBox.SelectedIndex < 0 Then Cue_ListBox.SelectedIndex = 0
        If Cuelist_ListBox.SelectedIndex < 0 Then Cuelist_ListBox.SelectedIndex = 0
        ' Display the new information
        currentCuelist = Cuelist_ListBox.SelectedIndex
        currentCue = Cue_ListBox.SelectedIndex
        update_cue_selection()
    End Sub

    ''' <summary>
    ''' Besides the entry dropdown, this is wired to Click and KeyUp of the high-value numeric. Both
    ''' arrow clicks and typed digits are therefore written to the buffer as soon as they happen.
    ''' </summary>
    Private Sub Patch_ComboBox_entry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Patch_Numeric_high.Click, Patch_Numeric_high.KeyUp, Patch_ComboBox_entry.DropDownClosed
        ' Write and save the new information to the memory buffer
        save_patchStep()
        update_PatchStep_ListBox()
    End Sub


    ' If you change the name of a patch...
    Private Sub PatchName_TextBox_keyup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PatchName_TextBox.KeyUp
        ' Enter commits the name and moves on, so a user can rename patches one after another
        ' without touching the mouse.
        If e.KeyCode = Keys.Enter Then
            ' If you hit enter, advance to the next patch name
            Dim next_patch As Integer = currentPatch + 1
            ' Patch indexes run 0 to 127, so Enter on patch 127 wraps round to patch 0.
            If next_patch > 127 Then next_patch = 0
            ' Setting SelectedIndex raises ListBox_Patchs_SelectedIndexChanged, and that handler
            ' updates currentPatch and reloads the editors.
            ListBox_Patchs.SelectedIndex = next_patch
            ' The text of the next name is selected so that typing replaces it.
            sender.SelectAll()
        Else
            ' Otherwise, update the name in the Memory Buffer
            currentPatch = ListBox_Patchs.SelectedIndex
            ' The indexes are re-read from the lists on every keystroke, so the name is always
            ' written into the patch that is selected at that moment.
            currentPatchStep = PatchStep_ListBox.SelectedIndex
            ' PadRight(16) stores the name as a 16-character field. For example, "Lead" is stored
            ' as "Lead" followed by 12 spaces. PadRight only adds spaces; it never shortens the
            ' text.
            BS_Master.patch(currentPatch).name = sender.text.PadRight(16)
            ' Labels have the form "index: name" with the trailing trimchars removed, so patch 5
            ' named "Clean" shows as "5: Clean". Here + binds tighter than &, so the colon is
            ' joined to the name first.
            ListBox_Patchs.Items(currentPatch) = currentPatch & ": " + BS_Master.patch(currentPatch).name.TrimEnd(trimchars)
            ' The pedal tab's patch list mirrors the same labels at the same indexes. Both lists
            ' must hold an item for every patch index.
            Pedal_Patch_ListBox.Items(currentPatch) = currentPatch & ": " + BS_Master.patch(currentPatch).name.TrimEnd(trimchars)
            ' Update the Cuelist box display
            update_cue_listbox_display()
            update_cue_comboBox()
            update_footswitch_event_combobox()
        End If
    End Sub

    ' If you change the Master's Name...
    Private Sub Master_NameBox_keyup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Master_NameBox.KeyUp, Master_ChannelBox.Click, Master_ChannelBox.KeyUp
        ' The caret position is saved here and restored at the end, so typing carries on from the
        ' same place after the refresh.
        Dim selstart As Integer = Master_NameBox.SelectionStart
        ' Save the new name in the Memory Buffer
        BS_Master.name = Master_NameBox.Text.PadRight(16)
        ' The user sees channels starting at 1, but they are stored starting at 0: a box value of
        ' 10 is stored as 9. Convert.ToByte throws if the result falls outside 0 to 255, so the
        ' box must not go below 1.
        BS_Master.channel = Convert.ToByte(Master_ChannelBox.Value - 1)
        ' Name and channel are both written whenever either control changes, because one handler
        ' serves both controls.
        update_BS_combox_forMaster()
        Master_NameBox.SelectionStart = selstart
    End Sub

    
    ' If you change the name of a Cuelist...
    Private Sub Cuelist_TextBox_Name_keyup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cuelist_TextBox_Name.KeyUp
        ' The caret is kept across the refresh, as in the master name handler. Replacing the list
        ' item's text could otherwise move the caret.
        Dim selstart = sender.SelectionStart
        ' Save the new information to the memory buffer
        BS_Master.cuelist(currentCuelist).name = sender.text.PadRight(16)
        ' The list item text comes from the cuelist's own ToString, so it changes as soon as the
        ' stored name changes.
        Cuelist_ListBox.Items.Item(currentCuelist) = BS_Master.cuelist(currentCuelist).ToString()
        sender.SelectionStart = selstart
    End Sub

    ' If you select a new Patch for a cue...
    Private Sub Cue_Combo_PatchSelect_closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cue_Combo_PatchSelect.DropDownClosed
        ' Save the new information
        BS_Master.cuelist(currentCuelist).cue(currentCue).patchnum = sender.selectedindex
        ' Update the display information
        If Cue_Combo_PatchSelect.SelectedIndex > 127 Then
            ' An index above 127 lies past the last patch and is shown as the "EOCL" entry. Cue
            ' labels count from 1 (currentCue + 1), while patch labels count from 0.
            Cue_ListBox.Items(currentCue) = (currentCue + 1) & ": " & "EOCL"
        Else
            ' The label looks up the patch name through the patchnum that was just stored, so the
            ' list shows what the buffer now holds.
            Cue_ListBox.Items(currentCue) = (currentCue + 1) & ": " & BS_Master.patch(BS_Master.cuelist(currentCuelist).cue(currentCue).patchnum).name.TrimEnd(trimchars)
        End If
    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' PEDAL
    ' When a Foot-button is pressed...
    Private Sub Pedal_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pedal_Button1.Click, Pedal_Button2.Click, Pedal_Button3.Click, Pedal_Button4.Click, Pedal_Button5.Click, Pedal_Button6.Click, Pedal_Button7.Click, Pedal_Button8.Click
        ' The Tag is the button's index into BS_Master.pedal. The drag-and-drop messages add 1 to
        ' it when showing a pedal number.
        currentPedal = sender.tag
        ' Update the display in all of the events...
        Pedal_Button1.ColorFillBlend = blend_pedal_normal
        Pedal_Button2.ColorFillBlend = blend_pedal_normal
        Pedal_Button3.ColorFillBlend = blend_pedal_normal
        Pedal_Button4.ColorFillBlend = blend_pedal_normal
        Pedal_Button5.ColorFillBlend = blend_pedal_normal
        Pedal_Button6.ColorFillBlend = blend_pedal_normal
        Pedal_Button7.ColorFillBlend = blend_pedal_normal
        Pedal_Button8.ColorFillBlend = blend_pedal_normal
        sender.ColorFillBlend = blend_pedal_highlight
        ' The pedal-patch list handler is called directly, so the editors reload for the new pedal
        ' with the pedal patch that is already selected.
        Pedal_Patch_ListBox_SelectedIndexChanged(Pedal_Patch_ListBox, New EventArgs)
        ' The fixed field is numeric; any nonzero value shows as checked.
        Pedal_Stati_CheckBox.Checked = BS_Master.pedal(currentPedal).fixed <> 0
    End Sub

    ' When a Foot-button is pressed...
    Private Sub Pedal_Button_mousedown(ByVal sender As CButtonLib.CButton, ByVal e As System.EventArgs)
        ' currentPedal is set before the drag starts. Pedal_Button_dragdrop compares it with the
        ' target's Tag to find the source pedal.
        currentPedal = sender.Tag
        Pedal_Button_Click(sender, New EventArgs)
        ' DoDragDrop does not return until the drop ends. The data carried is the source pedal's
        ' AIN_pedal entry, and the drop handler reads it back by type.
        sender.DoDragDrop(BS_Master.pedal(sender.Tag), DragDropEffects.Move)
    End Sub

    Private Sub Pedal_Button_dragenter(ByVal sender As CButtonLib.CButton, ByVal e As System.Windows.Forms.DragEventArgs)
        ' Only drags that carry an AIN_pedal are accepted. The button under the cursor is
        ' highlighted to mark where the drop would land.
        If e.Data.GetDataPresent(GetType(PBObjects.AIN_pedal)) Then
            e.Effect = DragDropEffects.Move
            Pedal_Button1.ColorFillBlend = blend_pedal_normal
            Pedal_Button2.ColorFillBlend = blend_pedal_normal
            Pedal_Button3.ColorFillBlend = blend_pedal_normal
            Pedal_Button4.ColorFillBlend = blend_pedal_normal
            Pedal_Button5.ColorFillBlend = blend_pedal_normal
            Pedal_Button6.ColorFillBlend = blend_pedal_normal
            Pedal_Button7.ColorFillBlend = blend_pedal_normal
            Pedal_Button8.ColorFillBlend = blend_pedal_normal
            sender.ColorFillBlend = blend_pedal_highlight
        Else
            ' Any other data, such as files dragged from outside, is refused.
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub Pedal_Button_dragleave(ByVal sender As CButtonLib.CButton, ByVal e As System.Windows.Forms.DragEventArgs)

    End Sub

    Private Sub Pedal_Button_dragdrop(ByVal sender As CButtonLib.CButton, ByVal e As System.Windows.Forms.DragEventArgs)
        ' Dropping a pedal back onto its own button does nothing, and the editors are not
        ' refreshed.
        If currentPedal = sender.Tag Then Exit Sub ' no change
        ' Numbers in the message count from 1. Dragging from Tag 1 onto Tag 4 asks "Swap Pedals 2
        ' and Pedal 5?".
        Dim question = "Swap Pedals " & currentPedal + 1 & " and Pedal " & sender.Tag + 1 & "?"
        Dim answer = MsgBox(question, MsgBoxStyle.YesNo, "Are you sure?")
        If answer = MsgBoxResult.Yes Then
            ' The object taken from the drag data is the source pedal. The source slot receives
            ' the target's pedal, and the target slot receives the dragged one.
            Dim pedal As PBObjects.AIN_pedal = e.Data.GetData(GetType(PBObjects.AIN_pedal))
            BS_Master.pedal(currentPedal) = BS_Master.pedal(sender.Tag)
            BS_Master.pedal(sender.Tag) = pedal
        End If
        ' This runs whether or not the swap was confirmed. It selects the drop target and shows
        ' its settings.
        Pedal_Button_Click(sender, New EventArgs)
    End Sub



    ' When one of the Togglebuttons is pressed..
    Private Sub Foot_Banked_Button_Click(ByVal sender As CButtonLib.CButton, ByVal e As System.EventArgs) Handles _
        Foot_Banked_Button1.Click, Foot_Banked_Button2.Click, Foot_Banked_Button3.Click, Foot_Banked_Button4.Click, Foot_Banked_Button5.Click, Foot_Banked_Button6.Click, Foot_Banked_Button7.Click, Foot_Banked_Button8.Click, _
        Foot_Banked_Button9.Click, Foot_Banked_Button10.Click, Foot_Banked_Button11.Click, Foot_Banked_Button12.Click, Foot_Banked_Button13.Click, Foot_Banked_Button14.Click, Foot_Banked_Button15.Click, Foot_Banked_Button16.Click
        ' The bank number is rounded, because a decimal numeric value could otherwise push the
        ' slot index off a whole bank.
        Dim Banknumtmp = Foot_Numeric_BankSelect.Value
        Banknumtmp = System.Math.Round(Banknumtmp)
        ' Slots 0 to 15 are the static buttons, and banked slots follow in blocks of
        ' Num_Banked_FootSwitches. With 8 per bank, bank 2 and Tag 3 give 16 + 16 + 3 = 35.
        Dim currentFootSwitch_tmp As Integer = 16 + (Banknumtmp * My.Settings.Num_Banked_FootSwitches) + sender.Tag
        ' 143 is the highest footswitch index used, so banks past that point all land on slot 143.
        If currentFootSwitch_tmp > 143 Then currentFootSwitch_tmp = 143
        Me.currentFootSwitch = currentFootSwitch_tmp
        ' The button control is remembered so that a bank change or a paste can re-run this
        ' handler for the same physical button.
        currentPHYSICALfootSwitch = sender
        Foot_ComboBox_BS.SelectedIndex = BS_Master.footswitch(currentFootSwitch).bankstick
        Foot_ComboBox_Type.SelectedIndex = BS_Master.footswitch(currentFootSwitch).event_type
        ' update_footswitch_event_combobox is called after bankstick and type are loaded and
        ' before the entry index is set. This way the entry list matches the stored bankstick and
        ' type before its index is chosen.
        update_footswitch_event_combobox()
        Foot_ComboBox_Event.SelectedIndex = BS_Master.footswitch(currentFootSwitch).entry
        Foot_Numeric_OnValue.Value = BS_Master.footswitch(currentFootSwitch).high_value
        Foot_Numeric_OffValue.Value = BS_Master.footswitch(currentFootSwitch).low_value
        Foot_ComboBox_Action.SelectedIndex = BS_Master.footswitch(currentFootSwitch).action
        ' Banked slots are numbered from 1 in the group title, so slot 16 shows as "Banked Button
        ' 1".
        Foot_GroupBox_MIDI.Text = "MIDI Send for Banked Button " & currentFootSwitch - 15
        ' All 32 buttons, banked and static, are reset. This leaves only the clicked button
        ' highlighted, across both groups.
        Foot_Banked_Button1.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button2.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button3.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button4.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button5.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button6.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button7.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button8.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button9.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button10.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button11.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button12.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button13.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button14.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button15.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button16.ColorFillBlend = blend_FootB_normal
        Foot_Static_Button1.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button2.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button3.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button4.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button5.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button6.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button7.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button8.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button9.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button10.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button11.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button12.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button13.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button14.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button15.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button16.ColorFillBlend = blend_FootS_normal
        sender.ColorFillBlend = blend_FootB_highlight
        ' The value overlay belongs to the previously edited switch, so it is hidden whenever a
        ' new switch is selected.
        Foot_overlay_display_label.Hide()
    End Sub


    Private Sub Foot_Static_Button_Click(ByVal sender As CButtonLib.CButton, ByVal e As System.EventArgs)
        ' A static button's Tag is its slot index directly, 0 to 15; no bank offset applies.
        currentFootSwitch = sender.Tag
        currentPHYSICALfootSwitch = sender
        Foot_ComboBox_BS.SelectedIndex = BS_Master.footswitch(currentFootSwitch).bankstick
        Foot_ComboBox_Type.SelectedIndex = BS_Master.footswitch(currentFootSwitch).event_type
        update_footswitch_event_combobox()
        Foot_ComboBox_Event.SelectedIndex = BS_Master.footswitch(currentFootSwitch).entry
        Foot_Numeric_OnValue.Value = BS_Master.footswitch(currentFootSwitch).high_value
        Foot_Numeric_OffValue.Value = BS_Master.footswitch(currentFootSwitch).low_value
        Foot_ComboBox_Action.SelectedIndex = BS_Master.footswitch(currentFootSwitch).action
        ' Static slots are shown counting from 1, so slot 0 is "Static Button 1".
        Foot_GroupBox_MIDI.Text = "MIDI Send for Static Button " & (currentFootSwitch + 1)
        Foot_Banked_Button1.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button2.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button3.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button4.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button5.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button6.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button7.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button8.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button9.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button10.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button11.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button12.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button13.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button14.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button15.ColorFillBlend = blend_FootB_normal
        Foot_Banked_Button16.ColorFillBlend = blend_FootB_normal
        Foot_Static_Button1.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button2.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button3.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button4.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button5.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button6.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button7.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button8.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button9.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button10.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button11.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button12.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button13.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button14.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button15.ColorFillBlend = blend_FootS_normal
        Foot_Static_Button16.ColorFillBlend = blend_FootS_normal
        sender.ColorFillBlend = blend_FootS_highlight
        Foot_overlay_display_label.Hide()
    End Sub

    Private Sub Pedal_Patch_ListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pedal_Patch_ListBox.SelectedIndexChanged
        ' Setting SelectedIndex raises this event again. After the clamp the handler runs once
        ' more with index 0.
        If sender.selectedindex < 0 Then sender.selectedindex = 0
        ' currentPedalPatch picks which midi_setting of the current pedal the editors and the copy
        ' button use.
        currentPedalPatch = sender.selectedindex
        update_pedal_boxes()
    End Sub

    Private Sub Pedal_Stati_CheckBox_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pedal_Stati_CheckBox.Click
        ' In VB, True is -1, so -1 And 1 gives 1 and False gives 0. The stored fixed value is
        ' therefore always 1 or 0.
        BS_Master.pedal(currentPedal).fixed = sender.checked And 1
        update_pedal_display()
    End Sub

    Private Sub Pedal_Patch_ComboBox_Type_closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pedal_Patch_ComboBox_BS.DropDownClosed, Pedal_Patch_ComboBox_Type.DropDownClosed, Pedal_Patch_ComboBox_Event.DropDownClosed
        Dim bankstick, entry, type_index, map_num, i As Integer
        Dim handler As PBObjects.Handler_type

        bankstick = Pedal_Patch_ComboBox_BS.SelectedIndex
        type_index = Pedal_Patch_ComboBox_Type.SelectedIndex
        entry = Pedal_Patch_ComboBox_Event.SelectedIndex
        ' The handler of the selected event on that device decides whether it has named values.
        handler = BS_Device(bankstick).cc_change(entry).handler
        ' Handler values of 8 and above map to value_map entries from 0 upward, so handler 10 uses
        ' value map 2.
        map_num = handler - Handler_type.USE_MAP_1

        ' For type index 3 with a mapped handler, the maximum is the last named value before the
        ' "EOM" marker. The marker is padded to 16 characters, the same as the names.
        If type_index = Event_type.STAT_CONTROL And handler >= Handler_type.USE_MAP_1 Then
            For i = 0 To 127
                If BS_Device(bankstick).value_map(map_num).unpacked_value_name(i) = "EOM             " Then Exit For
            Next
            ' If "EOM" is at index 5, values 0 to 4 are valid and the maximum becomes 4. With no
            ' marker the loop finishes with i = 128, so the maximum is 127.
            Pedal_Patch_Numeric_MaxValue.Value = i - 1
        Else
            Pedal_Patch_Numeric_MaxValue.Value = 127
        End If

        ' The event list is rebuilt first, then the pedal patch is saved, then the display is
        ' refreshed.
        update_pedal_event_combobox()
        save_pedal_patch()
        update_pedal_display()
    End Sub

    ''' <summary>
    ''' Click and KeyUp catch both arrow clicks and typed values, so every change of a limit is
    ''' saved at once.
    ''' </summary>
    Private Sub Pedal_Patch_OnNumericChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pedal_Patch_Numeric_MaxValue.Click, Pedal_Patch_Numeric_MaxValue.KeyUp, Pedal_Patch_Numeric_MinValue.Click, Pedal_Patch_Numeric_MinValue.KeyUp
        save_pedal_patch()
    End Sub

    Private Sub Foot_ComboBox_BS_closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Foot_ComboBox_BS.DropDownClosed, Foot_ComboBox_Type.DropDownClosed
        ' This changes the Bankstick and MIDI event type for a given footswitch...
        update_footswitch_event_combobox()
        ' A new bankstick or type changes which events exist, so the event list is rebuilt before
        ' the switch is saved.
        save_foot_patch()
    End Sub

    Private Sub Foot_generic_onchange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Foot_ComboBox_Event.DropDownClosed, Foot_ComboBox_Action.DropDownClosed, Foot_Numeric_OnValue.KeyUp, Foot_Numeric_OnValue.Click, Foot_Numeric_OffValue.KeyUp, Foot_Numeric_OffValue.Click
        ' Only the on and off value numerics show the overlay. Their Tag supplies the label text
        ' that goes in front of the value's name.
        If sender.Equals(Foot_Numeric_OnValue) Or sender.Equals(Foot_Numeric_OffValue) Then
            Dim bankstick, entry, type_index As Integer
            Dim value = sender.value
            Dim label As String = sender.tag
            bankstick = Foot_ComboBox_BS.SelectedIndex
            entry = Foot_ComboBox_Event.SelectedIndex
            type_index = Foot_ComboBox_Type.SelectedIndex
            ' Type index 3 shows a named value only when the event's handler is mapped (8 or
            ' above). Type index 7 shows one only for event indexes above 1.
            If Foot_ComboBox_Type.SelectedIndex = Event_type.STAT_CONTROL Then
                If BS_Device(bankstick).cc_change(entry).handler >= Handler_type.USE_MAP_1 Then
                    Foot_overlay_display_label.Text = label & get_event_value_string(bankstick, type_index, entry, value).Trim
                    Foot_overlay_display_label.Show()
                End If
            ElseIf Foot_ComboBox_Type.SelectedIndex = Event_type.STAT_SPECIAL Then
                If entry > 1 Then
                    Foot_overlay_display_label.Text = label & get_event_value_string(bankstick, type_index, entry, value).Trim
                    Foot_overlay_display_label.Show()
                End If
            End If
        End If
        ' Every change is saved first, and the event list is then rebuilt from the saved settings.
        save_foot_patch()
        update_footswitch_event_combobox()
    End Sub

    ' When you change the Bankstick on a banked footswitch...
    Private Sub Foot_Numeric_BankSelect_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Foot_Numeric_BankSelect.ValueChanged
        ' Changing the bank re-runs the banked click for the same physical button, so the editors
        ' move to that button's slot in the new bank. A button must have been selected before this
        ' runs, because its Name is read here.
        If currentPHYSICALfootSwitch.Name.StartsWith("Foot_Banked") Then Foot_Banked_Button_Click(currentPHYSICALfootSwitch, New EventArgs)
    End Sub


    ' TO CHANGE THE LOCATION OF A BUTTON...
    Private Sub Foot_Button_Drag(ByVal sender As CButtonLib.CButton, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Buttons move only while Drag is set. Foot_Button_up clears it when the mouse is
        ' released.
        If Drag Then
            ' Screen mouse coordinates are turned into positions on the footswitch tab page. The
            ' form and tab control locations are subtracted, and then fixed offsets of 18 and 47
            ' are applied.
            Dim X = Windows.Forms.Control.MousePosition.X - Me.Location.X - TabControl1.Location.X
            Dim Y = Windows.Forms.Control.MousePosition.Y - Me.Location.Y - TabControl1.Location.Y
            Dim newX = ((X - TabMasterFootswitch.Location.X) - 18)
            Dim newY = ((Y - TabMasterFootswitch.Location.Y) - 47)
            ' Positions snap to a 10-pixel grid: 237 becomes 2.37, then 2.4, then 240.
            newX = Math.Round(Math.Round(newX / 100, 1) * 100)
            newY = Math.Round(Math.Round(newY / 100, 1) * 100)
            sender.Location = New Point(newX, newY)
        End If
    End Sub

    Private Sub Foot_Button_down(ByVal sender As CButtonLib.CButton, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Pressing only starts the drag timer; movement begins later, once Drag is set.
        Foot_Timer_drag.Enabled = True
    End Sub

    Private Sub Foot_Button_up(ByVal sender As CButtonLib.CButton, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Releasing the button stops the drag, resets the counter and turns off the timer, so the
        ' next press starts counting from zero.
        Drag = False
        time_counter = 0
        Foot_Timer_drag.Enabled = False
        ' Foot_Locations holds static buttons at 0 to 15 (their Tag) and banked buttons at 16 to
        ' 31 (Tag + 16). Positions are saved after every release.
        If sender.Name.StartsWith("Foot_Static") Then
            Foot_Locations(sender.Tag) = sender.Location
        Else
            Foot_Locations(sender.Tag + 16) = sender.Location
        End If
        save_foot_locations()
    End Sub

    Private Sub Foot_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Foot_Button_ResetPos.Click
        If MsgBox("This will move all Footswitches back to thier default positions", MsgBoxStyle.OkCancel, "Are You Sure?") = MsgBoxResult.Ok Then
            ' Foot_buttons and Foot_Default_Locations use the same 32-slot layout as
            ' Foot_Locations, so the saved positions match what is shown.
            For i = 0 To 31
                Foot_buttons(i).Location = Foot_Default_Locations(i)
                Foot_Locations(i) = Foot_buttons(i).Location
            Next
            save_foot_locations()
        End If
    End Sub

    ' Copy everything from above to below, for each bank...
    Private Sub Foot_Banked_to_Static_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Foot_Button_MakeBankedSame.Click
        ' Static slots 0 to 15 have no banks, so there is nothing to copy for them.
        If currentFootSwitch < 16 Then Exit Sub
        If MsgBox("This will change all settings under this button in other banks to match", MsgBoxStyle.YesNo, "Are you sure?") = MsgBoxResult.Yes Then
            If MsgBox("You can not undo this! Are you sure?", MsgBoxStyle.YesNo, "WARNING") = MsgBoxResult.Yes Then
                ' Banks 0 to max_bank inclusive are covered, including the bank being edited.
                Dim stop_count = max_bank + 1
                Dim tmp = BS_Master.footswitch(currentFootSwitch)
                Dim slot As Object
                For i = 0 To stop_count - 1
                    ' This uses the same slot formula as Foot_Banked_Button_Click. The whole copy
                    ' stops at the first slot past 143; with 8 per bank and Tag 3, the slots are
                    ' 19, 27, 35 and so on.
                    slot = 16 + (My.Settings.Num_Banked_FootSwitches * i) + currentPHYSICALfootSwitch.Tag
                    If slot > 143 Then Exit Sub
                    BS_Master.footswitch(slot) = tmp
                Next
            End If
        End If
    End Sub

    ' Copy MIDI Settings
    Private Sub Foot_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Foot_Button_Copy.Click
        ' One clipboard field serves footswitches, patch steps and pedal settings, so each copy
        ' replaces whatever was copied before, from any source.
        Copied_MIDI_Settings = BS_Master.footswitch(currentFootSwitch)
    End Sub
    Private Sub PatchAction_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Patch_Button_MIDI_Copy.Click
        Copied_MIDI_Settings = BS_Master.patch(currentPatch).patch_action(currentPatchStep)
    End Sub
    Private Sub PedalPatch_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pedal_Button_Copy.Click
        Copied_MIDI_Settings = BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch)
    End Sub

    ' Paste MIDI Settings
    Private Sub Foot_Button_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Foot_Button_Paste.Click
        ' Paste does nothing until something has been copied.
        If IsNothing(Copied_MIDI_Settings) Then Exit Sub
        ' Whatever its source, the copied value passes through toDIN before it is stored in the
        ' footswitch slot.
        BS_Master.footswitch(currentFootSwitch) = Copied_MIDI_Settings.toDIN
        ' The click handler that matches the slot's group is re-run, so the editors and the
        ' highlight show the pasted settings.
        If currentFootSwitch < 16 Then
            Foot_Static_Button_Click(currentPHYSICALfootSwitch, New EventArgs)
        Else
            Foot_Banked_Button_Click(currentPHYSICALfootSwitch, New EventArgs)
        End If
    End Sub

End Class
