' Event handlers for the editor's cue and device panels. They read and write the shared BS_Device
' array and the BS_Master record at indices held in form-level state such as currentDeviceNum,
' currentProgramChange, currentControlChange, currentMapNum and currentMapStep. Selecting a list
' row loads that entry's name into an edit box and records its index. Each KeyUp in the box then
' writes the padded text back to that same entry, so the selection handler must have run before
' editing starts. The program and control editors also rebuild the event comboboxes that list
' those names. The move buttons swap a row with its neighbour and, when the matching checkboxes
' are ticked, remap footswitch, pedal or patch references so each keeps pointing at the same row
' after the swap.
Partial Public Class PBEditorMainForm
    Inherits System.Windows.Forms.Form

#Region "Cue Menu"
    ''' <summary>
    ''' Answering No leaves every patch unchanged. Otherwise patch n receives the name of program
    ''' change n of the device chosen in Patch_ComboBox_BS, so patch 0 gets program 0's name and so
    ''' on through 127. The patch lists and the footswitch event list are then redrawn so they show
    ''' the new names.
    ''' </summary>
    Sub Patch_Matchnames_Button_ClickButtonArea(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Patch_Matchnames_Button.ClickButtonArea
        If MsgBox("This will replace all Patch names with Program Change names from " + Patch_ComboBox_BS.Text + vbCrLf + vbCrLf + "This action can not be undone... Proceed?", MsgBoxStyle.YesNo, "Warning") = MsgBoxResult.No Then Exit Sub
        Dim n As Integer
        ' The copy goes index for index over all 128 slots, and Patch_ComboBox_BS.SelectedIndex is
        ' used directly as the BS_Device index, so that combobox's order must match the device
        ' array.
        For n = 0 To 127
            BS_Master.patch(n).name = BS_Device(Patch_ComboBox_BS.SelectedIndex).prog_change(n).name
        Next
        ' The copy changes only names, so only the displays that show patch names need redrawing.
        update_master_list_display()
        update_cue_listbox_display()
        update_footswitch_event_combobox()
    End Sub
#End Region

#Region "Device Functions"
    ''' <summary>
    ''' Loads the chosen program change's name into the edit box and records its index in
    ''' currentProgramChange, which every later KeyUp in Device_Box_PC_Name uses as the entry to
    ''' write to.
    ''' </summary>
    Private Sub Device_ListBox_PC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Device_ListBox_PC.SelectedIndexChanged
        ' A cleared selection (-1) is forced back to row 0; that assignment raises this event
        ' again, and the nested call does the loading.
        If Device_ListBox_PC.SelectedIndex < 0 Then Device_ListBox_PC.SelectedIndex = 0
        ' Skips reloading when the row is already the one being edited, so the text and caret in
        ' the box are not overwritten.
        If sender.SelectedIndex = currentProgramChange Then Exit Sub
        ' Stored names are padded to 16 characters; TrimEnd(trimchars) strips trailing trimchars
        ' characters before the name is shown for editing.
        Device_Box_PC_Name.Text = BS_Device(currentDeviceNum).prog_change(Device_ListBox_PC.SelectedIndex).name.TrimEnd(trimchars)
        currentProgramChange = Device_ListBox_PC.SelectedIndex
    End Sub

    ''' <summary>
    ''' Same pattern as the program change list, plus loading the handler combobox for the chosen
    ''' control change.
    ''' </summary>
    Private Sub Device_ListBox_CC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Device_ListBox_CC.SelectedIndexChanged
        If Device_ListBox_CC.SelectedIndex < 0 Then Device_ListBox_CC.SelectedIndex = 0
        If sender.SelectedIndex = currentControlChange Then Exit Sub
        Device_Box_CC_Name.Text = BS_Device(currentDeviceNum).cc_change(Device_ListBox_CC.SelectedIndex).name.TrimEnd(trimchars)
        ' Handlers are stored one higher than the combobox index: a stored handler of 3 selects
        ' item 2, and the KeyUp and DropDownClosed handlers add 1 back when writing.
        Device_Combo_Handler.SelectedIndex = BS_Device(currentDeviceNum).cc_change(Device_ListBox_CC.SelectedIndex).handler - 1
        currentControlChange = Device_ListBox_CC.SelectedIndex
    End Sub

    ''' <summary>
    ''' Value-map steps belong to the map in currentMapNum, so this shows step names of whichever
    ''' map Map_Button_Click last chose; the index is kept in currentMapStep for
    ''' Device_Box_VM_Name_keyup.
    ''' </summary>
    Private Sub Device_ListBox_VM_SelectedIndexChanged(ByVal sender As System.Windows.Forms.ListBox, ByVal e As System.EventArgs) Handles Device_ListBox_VM.SelectedIndexChanged
        If sender.SelectedIndex < 0 Then sender.SelectedIndex = 0
        If sender.SelectedIndex = currentMapStep Then Exit Sub
        Device_Box_VM_Name.Text = BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(sender.SelectedIndex).TrimEnd(trimchars)
        currentMapStep = sender.SelectedIndex
    End Sub

    ''' <summary>
    ''' Enter advances to the next program change instead of editing. Index 127 wraps to 0, the new
    ''' selection loads its name through Device_ListBox_PC_SelectedIndexChanged, and SelectAll lets
    ''' the user type over it straight away.
    ''' </summary>
    Private Sub Device_Box_PC_Name_Keyup(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Device_Box_PC_Name.KeyUp
        If e.KeyCode = Keys.Enter Then
            Dim i As Integer
            i = currentProgramChange + 1
            If i > 127 Then i = 0
            Device_ListBox_PC.SelectedIndex = i
            Device_Box_PC_Name.SelectAll()
            Exit Sub
        End If
        ' Every other key writes the whole box text into the current entry, so the stored name
        ' follows each keystroke.
        Dim s As Integer = Device_Box_PC_Name.SelectionStart
        ' PadRight(16) fills short names to 16 characters, e.g. "Clean" gets 11 trailing spaces;
        ' it does not shorten text longer than 16.
        BS_Device(currentDeviceNum).prog_change(currentProgramChange).name = Device_Box_PC_Name.Text.PadRight(16)
        ' Only this one row is rewritten, as index, colon and trimmed name, e.g. "5: Clean".
        Device_ListBox_PC.Items(currentProgramChange) = currentProgramChange & ": " & BS_Device(currentDeviceNum).prog_change(currentProgramChange).name.TrimEnd(trimchars)
        ' The pedal and master event comboboxes list entry names, so they are rebuilt to show the
        ' renamed entry.
        update_pedal_event_combobox()
        update_master_event_combobox()
        ' The footswitch event list is rebuilt only while Foot_ComboBox_BS has an index below 6.
        If Foot_ComboBox_BS.SelectedIndex < 6 Then
            update_footswitch_event_combobox()
        End If
        ' Restores the caret position saved before the refreshes, so typing continues where it
        ' was.
        Device_Box_PC_Name.SelectionStart = s
    End Sub

    ''' <summary>
    ''' Also wired to the handler combobox's KeyUp, so keys pressed there store both the name and
    ''' the handler of the current control change.
    ''' </summary>
    Private Sub Device_Box_CC_Name_Keyup(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Device_Box_CC_Name.KeyUp, Device_Combo_Handler.KeyUp
        If e.KeyCode = Keys.Enter Then
            Dim i As Integer
            i = currentControlChange + 1
            If i > 127 Then i = 0
            Device_ListBox_CC.SelectedIndex = i
            ' Focus goes back to the name box, since Enter may have been pressed in the handler
            ' combobox.
            Device_Box_CC_Name.Focus()
            Device_Box_CC_Name.SelectAll()
            Exit Sub
        End If
        Dim s As Integer = Device_Box_CC_Name.SelectionStart
        BS_Device(currentDeviceNum).cc_change(currentControlChange).name = Device_Box_CC_Name.Text.PadRight(16)
        ' Handler_type is stored as combobox index + 1; index 0 stores handler 1.
        BS_Device(currentDeviceNum).cc_change(currentControlChange).handler = CType(Device_Combo_Handler.SelectedIndex + 1, Handler_type)
        Device_ListBox_CC.Items(currentControlChange) = currentControlChange & ": " & BS_Device(currentDeviceNum).cc_change(currentControlChange).name.TrimEnd(trimchars)
        update_pedal_event_combobox()
        update_master_event_combobox()
        ' As for program changes, the footswitch event list is rebuilt only while Foot_ComboBox_BS
        ' is below 6.
        If Foot_ComboBox_BS.SelectedIndex < 6 Then
            update_footswitch_event_combobox()
        End If
        Device_Box_CC_Name.SelectionStart = s
    End Sub

    ''' <summary>
    ''' Picking a handler with the mouse raises no KeyUp, so the choice is stored here when the list
    ''' closes; the name is not touched.
    ''' </summary>
    Private Sub Device_Combo_Handler_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Device_Combo_Handler.DropDownClosed
        BS_Device(currentDeviceNum).cc_change(currentControlChange).handler = CType(Device_Combo_Handler.SelectedIndex + 1, Handler_type)
    End Sub

    ''' <summary>
    ''' Works like the program change editor, but on step currentMapStep of value map currentMapNum,
    ''' and refreshes only the value-map list.
    ''' </summary>
    Private Sub Device_Box_VM_Name_keyup(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Device_Box_VM_Name.KeyUp
        If e.KeyCode = Keys.Enter Then
            Dim i As Integer
            i = currentMapStep + 1
            ' Steps wrap after 127 to 0, as program and control changes do.
            If i > 127 Then i = 0
            Device_ListBox_VM.SelectedIndex = i
            Device_Box_VM_Name.SelectAll()
            Exit Sub
        End If
        Dim s As Integer = Device_Box_VM_Name.SelectionStart
        ' Step names are padded to 16 characters like the other names and trimmed again for the
        ' list row.
        BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(currentMapStep) = Device_Box_VM_Name.Text.PadRight(16)
        Device_ListBox_VM.Items(currentMapStep) = currentMapStep & ": " & BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(currentMapStep).TrimEnd(trimchars)
        Device_Box_VM_Name.SelectionStart = s
    End Sub

    ''' <summary>
    ''' The button's Tag holds the device index that becomes currentDeviceNum, which all device
    ''' edits then target. All seven device buttons are reset to the normal blend before the clicked
    ''' one is highlighted, so only the clicked one stays marked. update_device_display then reloads
    ''' the panel for the new device.
    ''' </summary>
    Private Sub Device_Button_Click(ByVal sender As CButtonLib.CButton, ByVal e As System.EventArgs)
        currentDeviceNum = CType(sender.Tag, Integer)
        'reset button highlights
        Device_ButtonA1.ColorFillBlend = blend_device_normal
        Device_ButtonA2.ColorFillBlend = blend_device_normal
        Device_ButtonA3.ColorFillBlend = blend_device_normal
        Device_ButtonA4.ColorFillBlend = blend_device_normal
        Device_ButtonA5.ColorFillBlend = blend_device_normal
        Device_ButtonA6.ColorFillBlend = blend_device_normal
        Device_ButtonA7.ColorFillBlend = blend_device_normal
        sender.ColorFillBlend = blend_device_highlight
        update_device_display()
    End Sub

    ''' <summary>
    ''' Same scheme for the ten value-map buttons: Tag gives currentMapNum, and update_map_display
    ''' shows that map's steps.
    ''' </summary>
    Private Sub Map_Button_Click(ByVal sender As CButtonLib.CButton, ByVal e As System.EventArgs) Handles _
    Map_Button1.Click, Map_Button2.Click, Map_Button3.Click, Map_Button4.Click, Map_Button5.Click, Map_Button6.Click, Map_Button7.Click, Map_Button8.Click, Map_Button9.Click, Map_Button10.Click
        currentMapNum = CType(sender.Tag, Integer)
        'reset button highlights
        Map_Button1.ColorFillBlend = blend_map_normal
        Map_Button2.ColorFillBlend = blend_map_normal
        Map_Button3.ColorFillBlend = blend_map_normal
        Map_Button4.ColorFillBlend = blend_map_normal
        Map_Button5.ColorFillBlend = blend_map_normal
        Map_Button6.ColorFillBlend = blend_map_normal
        Map_Button7.ColorFillBlend = blend_map_normal
        Map_Button8.ColorFillBlend = blend_map_normal
        Map_Button9.ColorFillBlend = blend_map_normal
        Map_Button10.ColorFillBlend = blend_map_normal
        sender.ColorFillBlend = blend_map_highlight
        update_map_display()
    End Sub

    ''' <summary>
    ''' Handles the title box and the channel spinner, so a change in either writes both the name
    ''' and the channel of the current device.
    ''' </summary>
    Private Sub Device_TextBox_Title_keyup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    Device_TextBox_Title.KeyUp, Device_Box_Channel.Click, Device_Box_Channel.KeyUp
        Dim s As Integer = Device_TextBox_Title.SelectionStart
        BS_Device(currentDeviceNum).name = Device_TextBox_Title.Text.PadRight(16)
        ' The spinner counts channels from 1 while the stored channel is 0-based, so a displayed
        ' 10 is stored as 9.
        BS_Device(currentDeviceNum).channel = Device_Box_Channel.Value - 1
        ' The device button caption and the patch device combobox both show the device name, so
        ' both are refreshed.
        Device_buttons(currentDeviceNum).Text = BS_Device(currentDeviceNum).ToButtonString
        update_patch_BS_comboBox()
        Device_TextBox_Title.SelectionStart = s
    End Sub

    Private Sub Device_Button_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Device_Button_Save.Click
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Writes only the current device, passing picID to the device's save routine; a
            ' cancelled dialog saves nothing.
            BS_Device(currentDeviceNum).save(SaveFileDialog1.FileName, picID)
        End If
    End Sub


#End Region

#Region "Change Move Buttons"
    ''' <summary>
    ''' Swaps the selected program change with its neighbour; the button's Tag, "up" or "down",
    ''' picks the direction. Row 0 cannot move up and row 127 cannot move down; then nothing
    ''' changes, but the displays are still refreshed at the end.
    ''' </summary>
    Private Sub Progchange_move_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Progchange_Up.Click, Button_Progchange_Down.Click
        ' Holds one row while the two rows trade places.
        Dim n_row As midi_row
        'if the button was the "up" button and the selected program change isn't number 0
        If sender.tag = "up" And currentProgramChange > 0 Then
            'if the move settings checkbox is checked, do a bunch of processing.
            If PC_Foot_CheckBox_MoveSettingsAswell.Checked Then
                ' The three passes swap references without mixing them up. Moving entry 5 up: pass
                ' one parks references to 5 at 255, pass two turns references to 4 into 5, and
                ' pass three turns the parked 255s into 4. A single pass would turn 5 into 4 and
                ' then that same 4 back into 5. Only footswitches of this device with a program
                ' change event are touched.
                Dim n As Integer
                'loop through all footswitch settings
                For n = 0 To 143
                    'if the entry type is the same as the entry that is being moved
                    If BS_Master.footswitch(n).bankstick = currentDeviceNum And BS_Master.footswitch(n).event_type = Event_type.STAT_PROGRAM Then
                        'if the footswitch event points to the actual entry that is being moved
                        If BS_Master.footswitch(n).entry = currentProgramChange Then BS_Master.footswitch(n).entry = 255
                    End If
                Next
                For n = 0 To 143
                    'if the entry type is the same as the entry that is being moved
                    If BS_Master.footswitch(n).bankstick = currentDeviceNum And BS_Master.footswitch(n).event_type = Event_type.STAT_PROGRAM Then
                        'This is the second pass. This time we set the footswitch pointing to the entry above the one being moved,
                        'to point to the orignal one
                        If BS_Master.footswitch(n).entry = currentProgramChange - 1 Then BS_Master.footswitch(n).entry = CByte(currentProgramChange)
                    End If
                Next
                For n = 0 To 143
                    'if the entry type is the same as the entry that is being moved
                    If BS_Master.footswitch(n).bankstick = currentDeviceNum And BS_Master.footswitch(n).event_type = Event_type.STAT_PROGRAM Then
                        'This is the 3rd pass. This time we set the entries that have a 255 for an entry
                        'to = to the actual entry that is being moved -1
                        If BS_Master.footswitch(n).entry = 255 Then BS_Master.footswitch(n).entry = CByte(currentProgramChange - 1)
                    End If
                Next
            End If
            If PC_Patch_CheckBox_MoveSettingsAswell.Checked Then
                ' Same three passes over all 32 actions of each of the 128 patches. Each patch
                ' finishes all three before the next starts, which works because a parked 255 is
                ' resolved within the same patch.
                Dim p, n As Integer
                'loop thru all patches
                For p = 0 To 127
                    'loop thru all patch slots
                    For n = 0 To 31
                        'if the entry type is the same as the entry that is being moved
                        If BS_Master.patch(p).patch_action(n).bankstick = currentDeviceNum And BS_Master.patch(p).patch_action(n).event_type = Event_type.STAT_PROGRAM Then
                            'if the patch slot points to the actual entry that is being moved
                            If BS_Master.patch(p).patch_action(n).event_entry = currentProgramChange Then BS_Master.patch(p).patch_action(n).event_entry = 255
                        End If
                    Next
                    For n = 0 To 31
                        If BS_Master.patch(p).patch_action(n).bankstick = currentDeviceNum And BS_Master.patch(p).patch_action(n).event_type = Event_type.STAT_PROGRAM Then
                            If BS_Master.patch(p).patch_action(n).event_entry = currentProgramChange - 1 Then BS_Master.patch(p).patch_action(n).event_entry = CByte(currentProgramChange)
                        End If
                    Next
                    For n = 0 To 31
                        If BS_Master.patch(p).patch_action(n).bankstick = currentDeviceNum And BS_Master.patch(p).patch_action(n).event_type = Event_type.STAT_PROGRAM Then
                            If BS_Master.patch(p).patch_action(n).event_entry = 255 Then BS_Master.patch(p).patch_action(n).event_entry = CByte(currentProgramChange - 1)
                        End If
                    Next
                Next
            End If
            ' The swap runs after the remapping, so the remapped references now point to the row
            ' they meant before the move.
            n_row = BS_Device(currentDeviceNum).prog_change(currentProgramChange)
            BS_Device(currentDeviceNum).prog_change(currentProgramChange) = BS_Device(currentDeviceNum).prog_change(currentProgramChange - 1)
            BS_Device(currentDeviceNum).prog_change(currentProgramChange - 1) = n_row
            ' Selecting the new position raises Device_ListBox_PC_SelectedIndexChanged, which
            ' moves currentProgramChange there. The selection follows the moved row, and a second
            ' click moves it again.
            Device_ListBox_PC.SelectedIndex = currentProgramChange - 1
        End If

        ' Mirror of the up branch with +1: references to entry n become n + 1 and those to n + 1
        ' become n, again by way of 255. E.g. moving 7 down: 7 becomes 255, 8 becomes 7, then 255
        ' becomes 8.
        If sender.tag = "down" And currentProgramChange < 127 Then
            If PC_Foot_CheckBox_MoveSettingsAswell.Checked Then
                Dim n As Integer
                For n = 0 To 143
                    If BS_Master.footswitch(n).bankstick = currentDeviceNum And BS_Master.footswitch(n).event_type = Event_type.STAT_PROGRAM Then
                        If BS_Master.footswitch(n).entry = currentProgramChange Then BS_Master.footswitch(n).entry = 255
                    End If
                Next
                For n = 0 To 143
                    If BS_Master.footswitch(n).bankstick = currentDeviceNum And BS_Master.footswitch(n).event_type = Event_type.STAT_PROGRAM Then
                        If BS_Master.footswitch(n).entry = currentProgramChange + 1 Then BS_Master.footswitch(n).entry = CByte(currentProgramChange)
                    End If
                Next
                For n = 0 To 143
                    If BS_Master.footswitch(n).bankstick = currentDeviceNum And BS_Master.footswitch(n).event_type = Event_type.STAT_PROGRAM Then
                        If BS_Master.footswitch(n).entry = 255 Then BS_Master.footswitch(n).entry = CByte(currentProgramChange + 1)
                    End If
                Next
            End If
            If PC_Patch_CheckBox_MoveSettingsAswell.Checked Then
                Dim p, n As Integer
                For p = 0 To 127
                    For n = 0 To 31
                        If BS_Master.patch(p).patch_action(n).bankstick = currentDeviceNum And BS_Master.patch(p).patch_action(n).event_type = Event_type.STAT_PROGRAM Then
                            If BS_Master.patch(p).patch_action(n).event_entry = currentProgramChange Then BS_Master.patch(p).patch_action(n).event_entry = 255
                        End If
                    Next
                    For n = 0 To 31
                        If BS_Master.patch(p).patch_action(n).bankstick = currentDeviceNum And BS_Master.patch(p).patch_action(n).event_type = Event_type.STAT_PROGRAM Then
                            If BS_Master.patch(p).patch_action(n).event_entry = currentProgramChange + 1 Then BS_Master.patch(p).patch_action(n).event_entry = CByte(currentProgramChange)
                        End If
                    Next
                    For n = 0 To 31
                        If BS_Master.patch(p).patch_action(n).bankstick = currentDeviceNum And BS_Master.patch(p).patch_action(n).event_type = Event_type.STAT_PROGRAM Then
                            If BS_Master.patch(p).patch_action(n).event_entry = 255 Then BS_Master.patch(p).patch_action(n).event_entry = CByte(currentProgramChange + 1)
                        End If
                    Next
                Next
            End If
            ' Swap after remapping, as in the up branch.
            n_row = BS_Device(currentDeviceNum).prog_change(currentProgramChange)
            BS_Device(currentDeviceNum).prog_change(currentProgramChange) = BS_Device(currentDeviceNum).prog_change(currentProgramChange + 1)
            BS_Device(currentDeviceNum).prog_change(currentProgramChange + 1) = n_row
            Device_ListBox_PC.SelectedIndex = currentProgramChange + 1
        End If
        ' Rebuilds the device lists so they show the new order.
        update_device_display()

        ' The event comboboxes are rebuilt from the new order, then each re-selects the entry
        ' stored in the footswitch, pedal setting and patch action being edited. With remapping
        ' on, those stored entries have followed the moved row.
        update_footswitch_event_combobox()
        ' The stored entry byte is used directly as the combobox index.
        Foot_ComboBox_Event.SelectedIndex = BS_Master.footswitch(currentFootSwitch).entry
        update_pedal_event_combobox()

        ' The pedal event combobox is re-selected from the current pedal setting's stored entry.
        Pedal_Patch_ComboBox_Event.SelectedIndex = BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch).entry

        update_master_event_combobox()
        ' The patch action's event_entry likewise becomes the index in Patch_ComboBox_entry.
        Patch_ComboBox_entry.SelectedIndex = BS_Master.patch(currentPatch).patch_action(currentPatchStep).event_entry

    End Sub
    ''' <summary>
    ''' Works like Progchange_move_Click, but for control changes and events of type STAT_CONTROL,
    ''' and it also remaps pedal settings when CC_Pedal_CheckBox_MoveSettingsAswell is ticked.
    ''' </summary>
    Private Sub Control_move_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Control_Up.Click, Button_Control_Down.Click
        Dim n_row As midi_row

        If sender.tag = "up" And currentControlChange > 0 Then

            If CC_Foot_CheckBox_MoveSettingsAswell.Checked Then
                Dim n As Integer
                'loop through all footswitch settings
                For n = 0 To 143
                    'if the entry type is the same as the entry that is being moved
                    If BS_Master.footswitch(n).bankstick = currentDeviceNum And BS_Master.footswitch(n).event_type = Event_type.STAT_CONTROL Then
                        'if the footswitch event points to the actual entry that is being moved
                        If BS_Master.footswitch(n).entry = currentControlChange Then BS_Master.footswitch(n).entry = 255
                    End If
                Next
                For n = 0 To 143
                    'if the entry type is the same as the entry that is being moved
                    If BS_Master.footswitch(n).bankstick = currentDeviceNum And BS_Master.footswitch(n).event_type = Event_type.STAT_CONTROL Then
                        'This is the second pass. This time we set the footswitch pointing to the entry above the one being moved,
                        'to point to the orignal one
                        If BS_Master.footswitch(n).entry = currentControlChange - 1 Then BS_Master.footswitch(n).entry = CByte(currentControlChange)
                    End If
                Next
                For n = 0 To 143
                    'if the entry type is the same as the entry that is being moved
                    If BS_Master.footswitch(n).bankstick = currentDeviceNum And BS_Master.footswitch(n).event_type = Event_type.STAT_CONTROL Then
                        'This is the 3rd pass. This time we set the entries that have a 255 for an entry
                        'to = to the actual entry that is being moved -1
                        If BS_Master.footswitch(n).entry = 255 Then BS_Master.footswitch(n).entry = CByte(currentControlChange - 1)
                    End If
                Next
            End If

            ' Pedals use the same three passes: 8 pedals with 128 MIDI settings each, every pedal
            ' finishing all three passes before the next.
            If CC_Pedal_CheckBox_MoveSettingsAswell.Checked Then
                Dim p, n As Integer
                For p = 0 To 7
                    For n = 0 To 127
                        If BS_Master.pedal(p).midi_setting(n).bankstick = currentDeviceNum And BS_Master.pedal(p).midi_setting(n).event_type = Event_type.STAT_CONTROL Then
                            If BS_Master.pedal(p).midi_setting(n).entry = currentControlChange Then BS_Master.pedal(p).midi_setting(n).entry = 255
                        End If
                    Next
                    For n = 0 To 127
                        If BS_Master.pedal(p).midi_setting(n).bankstick = currentDeviceNum And BS_Master.pedal(p).midi_setting(n).event_type = Event_type.STAT_CONTROL Then
                            If BS_Master.pedal(p).midi_setting(n).entry = currentControlChange - 1 Then BS_Master.pedal(p).midi_setting(n).entry = CByte(currentControlChange)
                        End If
                    Next
                    For n = 0 To 127
                        If BS_Master.pedal(p).midi_setting(n).bankstick = currentDeviceNum And BS_Master.pedal(p).midi_setting(n).event_type = Event_type.STAT_CONTROL Then
                            If BS_Master.pedal(p).midi_setting(n).entry = 255 Then BS_Master.pedal(p).midi_setting(n).entry = CByte(currentControlChange - 1)
                        End If
                    Next
                Next
            End If

            ' Patch actions are remapped the same way, over 128 patches of 32 actions each.
            If CC_Patch_CheckBox_MoveSettingsAswell.Checked Then
                Dim p, n As Integer
                For p = 0 To 127
                    For n = 0 To 31
                        If BS_Master.patch(p).patch_action(n).bankstick = currentDeviceNum And BS_Master.patch(p).patch_action(n).event_type = Event_type.STAT_CONTROL Then
                            If BS_Master.patch(p).patch_action(n).event_entry = currentControlChange Then BS_Master.patch(p).patch_action(n).event_entry = 255
                        End If
                    Next
                    For n = 0 To 31
                        If BS_Master.patch(p).patch_action(n).bankstick = currentDeviceNum And BS_Master.patch(p).patch_action(n).event_type = Event_type.STAT_CONTROL Then
                            If BS_Master.patch(p).patch_action(n).event_entry = currentControlChange - 1 Then BS_Master.patch(p).patch_action(n).event_entry = CByte(currentControlChange)
                        End If
                    Next
                    For n = 0 To 31
                        If BS_Master.patch(p).patch_action(n).bankstick = currentDeviceNum And BS_Master.patch(p).patch_action(n).event_type = Event_type.STAT_CONTROL Then
                            If BS_Master.patch(p).patch_action(n).event_entry = 255 Then BS_Master.patch(p).patch_action(n).event_entry = CByte(currentControlChange - 1)
                        End If
                    Next
                Next
            End If
            ' Swapping the whole row keeps the control change's name and handler together.
            n_row = BS_Device(currentDeviceNum).cc_change(currentControlChange)
            BS_Device(currentDeviceNum).cc_change(currentControlChange) = BS_Device(currentDeviceNum).cc_change(currentControlChange - 1)
            BS_Device(currentDeviceNum).cc_change(currentControlChange - 1) = n_row
            ' Reselecting raises Device_ListBox_CC_SelectedIndexChanged, which moves
            ' currentControlChange and reloads the name box and handler combobox.
            Device_ListBox_CC.SelectedIndex = currentControlChange - 1
        End If

        ' Down branch with +1: moving 3 down sends references to 3 to 4 and references to 4 to 3.
        If sender.tag = "down" And currentControlChange < 127 Then
            If CC_Foot_CheckBox_MoveSettingsAswell.Checked Then
                Dim n As Integer
                'loop through all footswitch settings
                For n = 0 To 143
                    'if the entry type is the same as the entry that is being moved
                    If BS_Master.footswitch(n).bankstick = currentDeviceNum And BS_Master.footswitch(n).event_type = Event_type.STAT_CONTROL Then
                        'if the footswitch event points to the actual entry that is being moved
                        If BS_Master.footswitch(n).entry = currentControlChange Then BS_Master.footswitch(n).entry = 255
                    End If
                Next
                For n = 0 To 143
                    'if the entry type is the same as the entry that is being moved
                    If BS_Master.footswitch(n).bankstick = currentDeviceNum And BS_Master.footswitch(n).event_type = Event_type.STAT_CONTROL Then
                        'This is the second pass. This time we set the footswitch pointing to the entry below the one being moved,
                        'to point to the orignal one
                        If BS_Master.footswitch(n).entry = currentControlChange + 1 Then BS_Master.footswitch(n).entry = CByte(currentControlChange)
                    End If
                Next
                For n = 0 To 143
                    'if the entry type is the same as the entry that is being moved
                    If BS_Master.footswitch(n).bankstick = currentDeviceNum And BS_Master.footswitch(n).event_type = Event_type.STAT_CONTROL Then
                        'This is the 3rd pass. This time we set the entries that have a 255 for an entry
                        'to = to the actual entry that is being moved +1
                        If BS_Master.footswitch(n).entry = 255 Then BS_Master.footswitch(n).entry = CByte(currentControlChange + 1)
                    End If
                Next
            End If
            ' Pedal remap for the downward move, the same passes with +1.
            If CC_Pedal_CheckBox_MoveSettingsAswell.Checked Then
                Dim p, n As Integer
                For p = 0 To 7
                    For n = 0 To 127
                        If BS_Master.pedal(p).midi_setting(n).bankstick = currentDeviceNum And BS_Master.pedal(p).midi_setting(n).event_type = Event_type.STAT_CONTROL Then
                            If BS_Master.pedal(p).midi_setting(n).entry = currentControlChange Then BS_Master.pedal(p).midi_setting(n).entry = 255
                        End If
                    Next
                    For n = 0 To 127
                        If BS_Master.pedal(p).midi_setting(n).bankstick = currentDeviceNum And BS_Master.pedal(p).midi_setting(n).event_type = Event_type.STAT_CONTROL Then
                            If BS_Master.pedal(p).midi_setting(n).entry = currentControlChange + 1 Then BS_Master.pedal(p).midi_setting(n).entry = CByte(currentControlChange)
                        End If
                    Next
                    For n = 0 To 127
                        If BS_Master.pedal(p).midi_setting(n).bankstick = currentDeviceNum And BS_Master.pedal(p).midi_setting(n).event_type = Event_type.STAT_CONTROL Then
                            If BS_Master.pedal(p).midi_setting(n).entry = 255 Then BS_Master.pedal(p).midi_setting(n).entry = CByte(currentControlChange + 1)
                        End If
                    Next
                Next
            End If
            ' Patch remap for the downward move.
            If CC_Patch_CheckBox_MoveSettingsAswell.Checked Then
                Dim p, n As Integer
                For p = 0 To 127
                    For n = 0 To 31
                        If BS_Master.patch(p).patch_action(n).bankstick = currentDeviceNum And BS_Master.patch(p).patch_action(n).event_type = Event_type.STAT_CONTROL Then
                            If BS_Master.patch(p).patch_action(n).event_entry = currentControlChange Then BS_Master.patch(p).patch_action(n).event_entry = 255
                        End If
                    Next
                    For n = 0 To 31
                        If BS_Master.patch(p).patch_action(n).bankstick = currentDeviceNum And BS_Master.patch(p).patch_action(n).event_type = Event_type.STAT_CONTROL Then
                            If BS_Master.patch(p).patch_action(n).event_entry = currentControlChange + 1 Then BS_Master.patch(p).patch_action(n).event_entry = CByte(currentControlChange)
                        End If
                    Next
                    For n = 0 To 31
                        If BS_Master.patch(p).patch_action(n).bankstick = currentDeviceNum And BS_Master.patch(p).patch_action(n).event_type = Event_type.STAT_CONTROL Then
                            If BS_Master.patch(p).patch_action(n).event_entry = 255 Then BS_Master.patch(p).patch_action(n).event_entry = CByte(currentControlChange + 1)
                        End If
                    Next
                Next
            End If
            ' The rows swap only after every ticked group of references has been remapped.
            n_row = BS_Device(currentDeviceNum).cc_change(currentControlChange)
            BS_Device(currentDeviceNum).cc_change(currentControlChange) = BS_Device(currentDeviceNum).cc_change(currentControlChange + 1)
            BS_Device(currentDeviceNum).cc_change(currentControlChange + 1) = n_row
            Device_ListBox_CC.SelectedIndex = currentControlChange + 1
        End If
        ' Same refresh and re-selection as after a program change move, so the combobox selections
        ' match the stored entries again.
        update_device_display()

        update_footswitch_event_combobox()
        Foot_ComboBox_Event.SelectedIndex = BS_Master.footswitch(currentFootSwitch).entry
        update_pedal_event_combobox()

        ' The pedal event index is the stored entry of the pedal setting being edited.
        Pedal_Patch_ComboBox_Event.SelectedIndex = BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch).entry

        update_master_event_combobox()
        Patch_ComboBox_entry.SelectedIndex = BS_Master.patch(currentPatch).patch_action(currentPatchStep).event_entry

    End Sub
#End Region

End Class
