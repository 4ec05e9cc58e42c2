' Event handlers on the main editor form that edit the in-memory setup held in BS_Master: pasting
' copied MIDI settings, moving patches, patch steps, pedal settings, cues and cue lists one place
' up or down, bulk-assigning program changes, assigning pedal swap slots, toggling send and relay
' states, and saving. Each handler reads the current selection from form fields such as
' currentPatch, currentPatchStep, currentPedal, currentPedalPatch, currentCue and currentCuelist,
' writes into BS_Master, and then calls an update_* routine so the list boxes and buttons show the
' new data. Move handlers set the list box SelectedIndex to the item's new position so the
' selection follows the moved entry. picID is kept equal to the device ID control, stored in
' My.Settings and passed to BS_Master.save.
Imports System
Imports System.Configuration
Imports System.Math
Imports System.IO.Ports
Imports System.Drawing.Color
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports PBEditor2.PBObjects

Partial Public Class PBEditorMainForm
    Inherits System.Windows.Forms.Form

#Region ".Clipboard Handling"

    'copy/paste from Master controls
    Private Sub PatchAction_Button_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Patch_Button_MIDI_Paste.Click
        ' Nothing has been copied yet, so there is nothing to paste.
        If IsNothing(Copied_MIDI_Settings) Then Exit Sub
        ' Only bankstick values 0 to 6 are accepted here. Value 7 is the one the footswitch code
        ' below treats as pointing at patches, and the message calls it the Master bankstick.
        If Copied_MIDI_Settings.bankstick > 6 Then
            MsgBox("Master Bankstick can not targeted for Patches - nothing changed", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Replaces the whole action at the selected patch and step with the converted copy, then
        ' redraws the master view.
        BS_Master.patch(currentPatch).patch_action(currentPatchStep) = Copied_MIDI_Settings.toPatchAction()
        update_master_selection()
        update_PatchStep_ListBox()
    End Sub
    Private Sub PedalPatch_Button_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pedal_Button_Paste.Click
        If IsNothing(Copied_MIDI_Settings) Then Exit Sub
        ' Same bankstick 0 to 6 limit as the patch paste.
        If Copied_MIDI_Settings.bankstick > 6 Then
            MsgBox("Master Bankstick can not targeted for pedals - nothing changed", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Only the setting at currentPedalPatch of currentPedal changes. The other 127 settings of
        ' that pedal stay as they were.
        BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch) = Copied_MIDI_Settings.toAIN()
        update_pedal_boxes()
    End Sub

#End Region
  
#Region " DRAG AND DROP "

    Private Sub Foot_Timer_drag_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Foot_Timer_drag.Tick
        ' Counts ticks since the counter was last reset. On the eighth tick it raises Drag, resets
        ' the counter and stops the timer, so Drag is set once for each time the timer is enabled.
        time_counter += 1
        If time_counter = 8 Then
            time_counter = 0
            Drag = True
            Foot_Timer_drag.Enabled = False
        End If
    End Sub

#End Region


    Private Sub Master_Button_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Master_Button_Save.Click
        ' Nothing is written unless the user confirms a file name. The current picID is passed
        ' along with the path.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Call BS_Master.save(SaveFileDialog1.FileName, picID)
        End If
    End Sub

    Private Sub Global_Numeric_DeviceID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Global_Numeric_picID.ValueChanged
        ' sender.value is late bound. The numeric control's value is mirrored into picID and
        ' persisted in My.Settings.
        picID = sender.value
        My.Settings.picID = sender.value
    End Sub

    Private Sub Pedal_Button_DynToStatic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pedal_Button_DynToStatic.Click
        ' Two separate confirmations are required, and declining either one leaves the pedal
        ' untouched.
        If MsgBox("This will change all settings for this pedal to match setting 0", MsgBoxStyle.YesNo, "Are you sure?") <> MsgBoxResult.Yes Then Exit Sub
        If MsgBox("This can not be undone! Are you sure?", MsgBoxStyle.YesNo, "WARNING") <> MsgBoxResult.Yes Then Exit Sub
        ' Copies setting 0 into all 128 slots (0 to 127), slot 0 included, so every patch uses the
        ' same pedal setting.
        For t As Integer = 0 To 127
            BS_Master.pedal(currentPedal).midi_setting(t) = BS_Master.pedal(currentPedal).midi_setting(0)
        Next
        ' Selects slot 0 so the display shows the setting that all slots now match.
        Pedal_Patch_ListBox.SelectedIndex = 0
    End Sub

#Region ".Moving Handling"
    ''' <summary>
    ''' Shared by both buttons, with direction taken from the button Tag. Up at patch 0 or down at
    ''' patch 127 changes nothing, but the refresh at the end still runs.
    ''' </summary>
    Private Sub Patch_Button_Pup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Patch_Button_Pup.Click, Patch_Button_Pdown.Click
        If sender.tag = "up" And currentPatch > 0 Then
            ' When the box is ticked, footswitches that point at patches (bankstick 7 with
            ' STAT_PROGRAM) are renumbered so they follow the patch contents. Three passes use 255
            ' as a temporary marker. For example, moving patch 5 up turns entries 5 into 255, then
            ' 4 into 5, then 255 into 4. Two passes would merge both groups into one number.
            If Pedal_CheckBox_MoveSettingsAswell.Checked Then
                ' Footswitches 0 to 143, 144 in all.
                For f As Integer = 0 To 143
                    If BS_Master.footswitch(f).bankstick = 7 And BS_Master.footswitch(f).event_type = Event_type.STAT_PROGRAM Then
                        If BS_Master.footswitch(f).entry = currentPatch Then
                            BS_Master.footswitch(f).entry = 255
                        End If
                    End If
                Next
                For f As Integer = 0 To 143
                    If BS_Master.footswitch(f).bankstick = 7 And BS_Master.footswitch(f).event_type = Event_type.STAT_PROGRAM Then
                        If BS_Master.footswitch(f).entry = currentPatch - 1 Then
                            BS_Master.footswitch(f).entry = currentPatch
                        End If
                    End If
                Next
                For f As Integer = 0 To 143
                    If BS_Master.footswitch(f).bankstick = 7 And BS_Master.footswitch(f).event_type = Event_type.STAT_PROGRAM Then
                        If BS_Master.footswitch(f).entry = 255 Then
                            BS_Master.footswitch(f).entry = currentPatch - 1
                        End If
                    End If
                Next
            End If

            ' Swaps the two patch objects, then rewrites both labels in both list boxes as "index:
            ' name" with trailing trimchars removed, because the index prefix stays put while the
            ' names move.
            Dim temp_patch = BS_Master.patch(currentPatch)
            BS_Master.patch(currentPatch) = BS_Master.patch(currentPatch - 1)
            BS_Master.patch(currentPatch - 1) = temp_patch
            ListBox_Patchs.Items(currentPatch) = currentPatch.ToString + ": " + BS_Master.patch(currentPatch).name.TrimEnd(trimchars)
            Pedal_Patch_ListBox.Items(currentPatch) = currentPatch.ToString + ": " + BS_Master.patch(currentPatch).name.TrimEnd(trimchars)
            ListBox_Patchs.Items(currentPatch - 1) = (currentPatch - 1).ToString + ": " + BS_Master.patch(currentPatch - 1).name.TrimEnd(trimchars)
            Pedal_Patch_ListBox.Items(currentPatch - 1) = (currentPatch - 1).ToString + ": " + BS_Master.patch(currentPatch - 1).name.TrimEnd(trimchars)
            ' Moves the selection to the patch's new slot.
            ListBox_Patchs.SelectedIndex = currentPatch - 1
        End If
        If sender.tag = "down" And currentPatch < 127 Then
            ' Mirror of the up case: entries currentPatch and currentPatch+1 exchange values
            ' through the 255 marker.
            If Pedal_CheckBox_MoveSettingsAswell.Checked Then
                For f As Integer = 0 To 143
                    If BS_Master.footswitch(f).bankstick = 7 And BS_Master.footswitch(f).event_type = Event_type.STAT_PROGRAM Then
                        If BS_Master.footswitch(f).entry = currentPatch Then
                            BS_Master.footswitch(f).entry = 255
                        End If
                    End If
                Next
                For f As Integer = 0 To 143
                    If BS_Master.footswitch(f).bankstick = 7 And BS_Master.footswitch(f).event_type = Event_type.STAT_PROGRAM Then
                        If BS_Master.footswitch(f).entry = currentPatch + 1 Then
                            BS_Master.footswitch(f).entry = currentPatch
                        End If
                    End If
                Next
                For f As Integer = 0 To 143
                    If BS_Master.footswitch(f).bankstick = 7 And BS_Master.footswitch(f).event_type = Event_type.STAT_PROGRAM Then
                        If BS_Master.footswitch(f).entry = 255 Then
                            BS_Master.footswitch(f).entry = currentPatch + 1
                        End If
                    End If
                Next
            End If

            Dim temp_patch = BS_Master.patch(currentPatch)
            BS_Master.patch(currentPatch) = BS_Master.patch(currentPatch + 1)
            BS_Master.patch(currentPatch + 1) = temp_patch
            ListBox_Patchs.Items(currentPatch) = currentPatch.ToString + ": " + BS_Master.patch(currentPatch).name.TrimEnd(trimchars)
            Pedal_Patch_ListBox.Items(currentPatch) = currentPatch.ToString + ": " + BS_Master.patch(currentPatch).name.TrimEnd(trimchars)
            ListBox_Patchs.Items(currentPatch + 1) = (currentPatch + 1).ToString + ": " + BS_Master.patch(currentPatch + 1).name.TrimEnd(trimchars)
            Pedal_Patch_ListBox.Items(currentPatch + 1) = (currentPatch + 1).ToString + ": " + BS_Master.patch(currentPatch + 1).name.TrimEnd(trimchars)
            ListBox_Patchs.SelectedIndex = currentPatch + 1
        End If

        ' Refreshes the cue and footswitch views after the swap. The event combo is then put back
        ' on the current footswitch's stored entry, which the renumbering above may have changed.
        update_cue_listbox_display()
        update_cue_comboBox()
        update_footswitch_event_combobox()
        Foot_ComboBox_Event.SelectedIndex = BS_Master.footswitch(currentFootSwitch).entry
    End Sub
    Private Sub PatchStep_Button_Pup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatchStep_Button_Pdown.Click, PatchStep_Button_Pup.Click
        ' Patch steps run 0 to 31. The selected step swaps with its neighbour and the selection
        ' follows it.
        If sender.tag = "up" And currentPatchStep > 0 Then
            Dim temp_patchstep = BS_Master.patch(currentPatch).patch_action(currentPatchStep)
            BS_Master.patch(currentPatch).patch_action(currentPatchStep) = BS_Master.patch(currentPatch).patch_action(currentPatchStep - 1)
            BS_Master.patch(currentPatch).patch_action(currentPatchStep - 1) = temp_patchstep
            PatchStep_ListBox.SelectedIndex = currentPatchStep - 1
        End If
        If sender.tag = "down" And currentPatchStep < 31 Then
            Dim temp_patchstep = BS_Master.patch(currentPatch).patch_action(currentPatchStep)
            BS_Master.patch(currentPatch).patch_action(currentPatchStep) = BS_Master.patch(currentPatch).patch_action(currentPatchStep + 1)
            BS_Master.patch(currentPatch).patch_action(currentPatchStep + 1) = temp_patchstep
            PatchStep_ListBox.SelectedIndex = currentPatchStep + 1
        End If
        update_PatchStep_ListBox()
    End Sub
    Private Sub Pedal_Button_Pup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pedal_Button_Pdown.Click, Pedal_Button_Pup.Click
        ' Pedal settings run 0 to 127 and are listed per patch in Pedal_Patch_ListBox. This swap
        ' does not renumber footswitch references.
        If sender.tag = "up" And currentPedalPatch > 0 Then
            Dim temp_pedalpatch = BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch)
            BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch) = BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch - 1)
            BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch - 1) = temp_pedalpatch
            Pedal_Patch_ListBox.SelectedIndex = currentPedalPatch - 1
        End If
        If sender.tag = "down" And currentPedalPatch < 127 Then
            Dim temp_pedalpatch = BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch)
            BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch) = BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch + 1)
            BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch + 1) = temp_pedalpatch
            Pedal_Patch_ListBox.SelectedIndex = currentPedalPatch + 1
        End If
    End Sub
    Private Sub Cuelist_patch_move_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Cuelist_patchDown.Click, Button_Cuelist_patchUp.Click
        ' Cues 0 to 127 within the current cue list. The selected cue swaps with its neighbour,
        ' then the cue list display is redrawn.
        If sender.tag = "up" And currentCue > 0 Then
            Dim temp_cue = BS_Master.cuelist(currentCuelist).cue(currentCue)
            BS_Master.cuelist(currentCuelist).cue(currentCue) = BS_Master.cuelist(currentCuelist).cue(currentCue - 1)
            BS_Master.cuelist(currentCuelist).cue(currentCue - 1) = temp_cue
            Cue_ListBox.SelectedIndex = currentCue - 1
        End If
        If sender.tag = "down" And currentCue < 127 Then
            Dim temp_cue = BS_Master.cuelist(currentCuelist).cue(currentCue)
            BS_Master.cuelist(currentCuelist).cue(currentCue) = BS_Master.cuelist(currentCuelist).cue(currentCue + 1)
            BS_Master.cuelist(currentCuelist).cue(currentCue + 1) = temp_cue
            Cue_ListBox.SelectedIndex = currentCue + 1
        End If
        update_cue_listbox_display()
    End Sub

    Private Sub Cuelist_move_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Cuelist_Down.Click, Button_Cuelist_Up.Click
        ' Cue lists run 0 to 19. Whole cue list objects are swapped.
        If sender.tag = "up" And currentCuelist > 0 Then
            Dim temp_cuelist = BS_Master.cuelist(currentCuelist)
            BS_Master.cuelist(currentCuelist) = BS_Master.cuelist(currentCuelist - 1)
            BS_Master.cuelist(currentCuelist - 1) = temp_cuelist
            Cuelist_ListBox.SelectedIndex = currentCuelist - 1
        End If
        If sender.tag = "down" And currentCuelist < 19 Then
            Dim temp_cuelist = BS_Master.cuelist(currentCuelist)
            BS_Master.cuelist(currentCuelist) = BS_Master.cuelist(currentCuelist + 1)
            BS_Master.cuelist(currentCuelist + 1) = temp_cuelist
            Cuelist_ListBox.SelectedIndex = currentCuelist + 1
        End If
        update_cuelist_listbox_display()
    End Sub
#End Region

    Private Sub Foot_Button_AutoPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Foot_Button_AutoPC.Click
        ' The dialog is given the selected bankstick's name for display.
        Auto_PC_Dialog = New Auto_PC_Dialog(Foot_ComboBox_BS.SelectedItem.ToString())
        Auto_PC_Dialog.ShowDialog()
        If Auto_PC_Dialog.DialogResult = Windows.Forms.DialogResult.OK Then
            ' The dialog values are 1-based footswitch numbers. They are made 0-based here and put
            ' in ascending order if entered reversed.
            Dim start_value As Integer = Auto_PC_Dialog.start_value - 1
            Dim end_value As Integer = Auto_PC_Dialog.end_value - 1

            If start_value > end_value Then
                Dim temp = end_value
                end_value = start_value
                start_value = temp
            End If
            Dim bank_span As Integer = end_value - start_value

            Dim total_banks As Integer = max_bank + 1
            ' The confirmation shows the numbers 1-based again, as the user entered them.
            If MsgBox("Assign program changes for " + Foot_ComboBox_BS.SelectedItem.ToString + " between banked foot switch " + (start_value + 1).ToString + " and " + (end_value + 1).ToString + ". This can not be undone! Are you sure?", MsgBoxStyle.YesNo, "WARNING") <> MsgBoxResult.Yes Then Exit Sub

            Dim bank_length As Integer = My.Settings.Num_Banked_FootSwitches
            ' The bankstick stored on each footswitch is the combo's index, not its text.
            Dim bankstick As Integer = Foot_ComboBox_BS.SelectedIndex
            Dim index As Integer = 0
            Dim bank As Integer = 0
            Dim footswitch As Integer
            For bank = 0 To total_banks
                For x As Integer = start_value To end_value
                    ' Banked footswitches start at index 16, so indices 0 to 15 are never touched.
                    ' With 8 banked switches and a range of 1 to 4: bank 0 fills 16 to 19 with
                    ' entries 0 to 3, and bank 1 fills 24 to 27 with entries 4 to 7. index keeps
                    ' counting across banks.
                    footswitch = 16 + My.Settings.Num_Banked_FootSwitches * bank + x
                    ' Leaves the bank as soon as an index passes the last footswitch (143), so no
                    ' later positions are filled; later banks lie further past it and are left the
                    ' same way, and the event list below is still refreshed.
                    If footswitch > 143 Then Exit For
                    BS_Master.footswitch(footswitch).entry = index
                    BS_Master.footswitch(footswitch).bankstick = bankstick
                    BS_Master.footswitch(footswitch).event_type = Event_type.STAT_PROGRAM
                    index += 1
                Next
            Next
        End If
        update_footswitch_event_combobox()
    End Sub

    Private Sub Patch_PC_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Patch_PC_Button.Click
        ' Two confirmations. The first is OK/Cancel and the second is Yes/No, and each one checks
        ' its own result value.
        If MsgBox("Sequentially add Program Changes for " + Patch_ComboBox_BS.SelectedItem.ToString + " to all Patches at " + PatchStep_ListBox.SelectedItem.ToString, MsgBoxStyle.OkCancel, "Are you sure?") <> MsgBoxResult.Ok Then Exit Sub
        If MsgBox("This will alter your settings for " + PatchStep_ListBox.SelectedItem.ToString + " in " + ListBox_Patchs.SelectedItem.ToString + " - This can not be undone! Are you really sure?", MsgBoxStyle.YesNo, "WARNING") <> MsgBoxResult.Yes Then Exit Sub
        ' For all 128 patches, turns on the selected step and makes it send a program change on
        ' the chosen bankstick, with event_entry equal to the patch number. Patch 10 then sends
        ' program 10.
        For i As Integer = 0 To 127
            BS_Master.patch(i).patch_action(PatchStep_ListBox.SelectedIndex).enabled = 1
            BS_Master.patch(i).patch_action(PatchStep_ListBox.SelectedIndex).bankstick = Patch_ComboBox_BS.SelectedIndex
            BS_Master.patch(i).patch_action(PatchStep_ListBox.SelectedIndex).event_type = Event_type.STAT_PROGRAM
            BS_Master.patch(i).patch_action(PatchStep_ListBox.SelectedIndex).event_entry = i
        Next
        update_master_selection()
        update_PatchStep_ListBox()
    End Sub

    Private Sub Master_ActiveCuelist_Combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Master_ActiveCuelist2_Combo.SelectedIndexChanged, Master_ActiveCuelist1_Combo.SelectedIndexChanged
        ' Both combos share this handler. The Tag picks which active cue list slot receives the
        ' combo's selected index.
        BS_Master.active_cuelist(sender.tag) = sender.selectedIndex
    End Sub

#Region ".pedal swapping"

    Private Sub Master_PedalSwap_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Master_PedalSwapNONE_Button.Click, Master_PedalSwap1_Button.Click, Master_PedalSwap2_Button.Click, Master_PedalSwap3_Button.Click, Master_PedalSwap4_Button.Click, Master_PedalSwap5_Button.Click, Master_PedalSwap6_Button.Click

        ' First clears the current pedal setting from every one of the 6 slots by setting the slot
        ' to 130. After this, the setting occupies at most one slot.
        For i As Integer = 0 To 5
            If BS_Master.pedalswap(i) = currentPedalPatch Then BS_Master.pedalswap(i) = 130
        Next

        ' Button text "1" to "6" selects slot 0 to 5. "None" only clears.
        If sender.text <> "None" Then
            BS_Master.pedalswap(sender.text - 1) = currentPedalPatch
        End If

        update_pedalswap_buttons()
    End Sub
#End Region

#Region ".toggling button states"

    Private Sub Patch_CheckBox_enabled_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The caption follows the checked state.
        If sender.checked = True Then
            sender.text = "Send Enabled"
        Else
            sender.text = "Send Disabled"
        End If
    End Sub

    Private Sub Pedal_Stati_CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pedal_Stati_CheckBox.CheckedChanged
        If sender.checked = True Then
            sender.text = "Locked"
        Else
            sender.text = "Dynamic"
        End If
        ' Redraws the pedal display so it reflects the Locked or Dynamic mode.
        update_pedal_display()
    End Sub

    Private Sub Patch_Button_enabled_ClickButtonArea(ByVal Sender As CButtonLib.CButton, ByVal e As System.EventArgs)
        ' Flips the enable state of the current step, then redraws the step list so the change
        ' shows there.
        toggle_Patch_Button_enabled()
        update_PatchStep_ListBox()
    End Sub

    Private Sub toggle_Patch_Button_enabled(Optional ByVal force As Integer = 9)
        ' The default of 9 means toggle between 0 and 1. Any other value is written to the Tag as
        ' given.
        If force = 9 Then
            If (Patch_Button_enabled.Tag = 0) Then
                Patch_Button_enabled.Tag = 1
            Else
                Patch_Button_enabled.Tag = 0
            End If
        Else
            Patch_Button_enabled.Tag = force
        End If

        ' The Tag value becomes the stored enabled flag of the current patch step. Caption and
        ' colour then follow the same value.
        BS_Master.patch(currentPatch).patch_action(currentPatchStep).enabled = Patch_Button_enabled.Tag
        If (Patch_Button_enabled.Tag = 0) Then
            Patch_Button_enabled.Text = "Send Disabled"
            Patch_Button_enabled.ColorFillBlend = blend_FootB_normal
        Else
            Patch_Button_enabled.Text = "Send Enabled"
            Patch_Button_enabled.ColorFillBlend = blend_FootB_highlight
        End If
    End Sub

    Private Sub toggle_relay_button(ByRef sender As CButtonLib.CButton, Optional ByVal force As Integer = 9)

        ' Without force the Tag cycles 0, 1, 2, then back to 0.
        If (force = 9) Then
            If (sender.Tag = 0) Then
                sender.Tag = 1
            ElseIf (sender.Tag = 1) Then
                sender.Tag = 2
            Else
                sender.Tag = 0
            End If
        Else
            sender.Tag = force
        End If

        ' The button text is the 1-based relay number, so "1" maps to index 0. Tag 0 gives action
        ' 0 with enabled 0, tag 1 gives action 1 with enabled 1, and tag 2 gives action 0 with
        ' enabled 1.
        If (sender.Tag = 0) Then
            Me.BS_Master.patch(currentPatch).relay_action(CDbl(sender.Text) - 1) = 0
            Me.BS_Master.patch(currentPatch).relay_enabled(CDbl(sender.Text) - 1) = 0
        ElseIf (sender.Tag = 1) Then
            Me.BS_Master.patch(currentPatch).relay_action(CDbl(sender.Text) - 1) = 1
            Me.BS_Master.patch(currentPatch).relay_enabled(CDbl(sender.Text) - 1) = 1
        ElseIf (sender.Tag = 2) Then
            Me.BS_Master.patch(currentPatch).relay_action(CDbl(sender.Text) - 1) = 0
            Me.BS_Master.patch(currentPatch).relay_enabled(CDbl(sender.Text) - 1) = 1
        End If

        ' The colour is copied from the three reference buttons. A forced Tag outside 0 to 2
        ' writes no relay data but still shows the OFF colour.
        If (sender.Tag = 0) Then
            sender.ColorFillBlend = Relay_Button_NC.ColorFillBlend
        ElseIf (sender.Tag = 1) Then
            sender.ColorFillBlend = Relay_Button_ON.ColorFillBlend
        Else
            sender.ColorFillBlend = Relay_Button_OFF.ColorFillBlend
        End If
    End Sub

    Private Sub Relay_Button_ClickButtonArea(ByVal Sender As CButtonLib.CButton, ByVal e As System.EventArgs)
        ' A click advances the relay through its three-state cycle.
        toggle_relay_button(Sender)
    End Sub

#End Region

End Class
