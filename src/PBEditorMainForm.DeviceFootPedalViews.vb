' Helper routines for the main editor form that copy data between the in-memory bankstick model
' and the screen controls. BS_Device holds per-device program and control change names, and
' BS_Master holds patches, pedals, footswitches, relays and pedal swaps. The update routines read
' the model into the controls, and the save routines write control values back into the same model
' slots. The current* fields are shared state that pick which device, patch, step, pedal, pedal
' patch and footswitch each routine reads or writes. Wherever an event list is rebuilt, the list
' is filled before its SelectedIndex is set, so the stored entry number lands on the list that
' matches the event type.
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports Sanford.Multimedia
Imports Sanford.Multimedia.Midi
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.SqlClient

Partial Public Class PBEditorMainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Displays the device infomation including, patch change messages, control change messages, and channel number
    ''' </summary>
    Private Sub update_device_display()
        ' The channel is stored 0-based and shown 1-based, so a stored 9 displays as 10.
        Device_Box_Channel.Value = BS_Device(currentDeviceNum).channel + 1
        'update the channel number box value tp be the device's channel
        Device_TextBox_Title.Text = BS_Device(currentDeviceNum).name.TrimEnd(trimchars)
        'update the title box to be the device's name
        Device_ListBox_PC.Items.Clear()
        ' Both lists are cleared before refilling, so calling this again replaces the 128 lines
        ' instead of appending another 128.
        Device_ListBox_CC.Items.Clear()
        'Clear the Patch Change and Control Change List boxes
        Dim h As Integer
        ' One line per MIDI number 0-127, written as "number: name", so a list index is the same
        ' as the program or controller number.
        For h = 0 To 127
            Device_ListBox_PC.Items.Add(h & ": " & BS_Device(currentDeviceNum).prog_change(h).name.TrimEnd(trimchars))
            Device_ListBox_CC.Items.Add(h & ": " & BS_Device(currentDeviceNum).cc_change(h).name.TrimEnd(trimchars))
        Next
        'add in all the patch changes and control changes and names for this device 
        Device_ListBox_PC.SelectedIndex = currentProgramChange
        ' Both indexes must lie in 0-127, because the lists were just filled with exactly 128
        ' lines.
        Device_ListBox_CC.SelectedIndex = currentControlChange
        'set the selected index for the program change and control change list boxes
        Device_Box_PC_Name.Text = BS_Device(currentDeviceNum).prog_change(currentProgramChange).name.TrimEnd(trimchars)
        Device_Box_CC_Name.Text = BS_Device(currentDeviceNum).cc_change(currentControlChange).name.TrimEnd(trimchars)
        'update the name box of the currently selected event
        Device_Combo_Handler.SelectedIndex = BS_Device(currentDeviceNum).cc_change(currentControlChange).handler - 1
        ' Map_Button1 is passed as the sender, so the mapping view is rebuilt as if its first
        ' button had been pressed.
        Map_Button_Click(Map_Button1, New System.EventArgs)
        'simulate a click of the mappings buttons to refresh the value
    End Sub
    ''' <summary>
    ''' Updates the footswitch display.
    ''' </summary>
    Private Sub update_footswitch_display()
        ' All 16 static buttons are hidden first, so lowering the count on the settings page also
        ' hides the buttons beyond the new count.
        Foot_Static_Button1.Visible = False
        Foot_Static_Button2.Visible = False
        Foot_Static_Button3.Visible = False
        Foot_Static_Button4.Visible = False
        Foot_Static_Button5.Visible = False
        Foot_Static_Button6.Visible = False
        Foot_Static_Button7.Visible = False
        Foot_Static_Button8.Visible = False
        Foot_Static_Button9.Visible = False
        Foot_Static_Button10.Visible = False
        Foot_Static_Button11.Visible = False
        Foot_Static_Button12.Visible = False
        Foot_Static_Button13.Visible = False
        Foot_Static_Button14.Visible = False
        Foot_Static_Button15.Visible = False
        Foot_Static_Button16.Visible = False
        'clears all the static buttons 
        For g = 0 To My.Settings.Num_Static_FootSwitches - 1 Step 1
            ' Only values 0-15 match a case, so a count above 16 shows all 16 buttons, and a count
            ' of 0 leaves the loop without running.
            Select Case g
                Case 0
                    Foot_Static_Button1.Visible = True
                Case 1
                    Foot_Static_Button2.Visible = True
                Case 2
                    Foot_Static_Button3.Visible = True
                Case 3
                    Foot_Static_Button4.Visible = True
                Case 4
                    Foot_Static_Button5.Visible = True
                Case 5
                    Foot_Static_Button6.Visible = True
                Case 6
                    Foot_Static_Button7.Visible = True
                Case 7
                    Foot_Static_Button8.Visible = True
                Case 8
                    Foot_Static_Button9.Visible = True
                Case 9
                    Foot_Static_Button10.Visible = True
                Case 10
                    Foot_Static_Button11.Visible = True
                Case 11
                    Foot_Static_Button12.Visible = True
                Case 12
                    Foot_Static_Button13.Visible = True
                Case 13
                    Foot_Static_Button14.Visible = True
                Case 14
                    Foot_Static_Button15.Visible = True
                Case 15
                    Foot_Static_Button16.Visible = True
            End Select
        Next
        'set the visibility of the static footswitches depending on how many were set on the options page
        Foot_Banked_Button1.Visible = False
        Foot_Banked_Button2.Visible = False
        Foot_Banked_Button3.Visible = False
        Foot_Banked_Button4.Visible = False
        Foot_Banked_Button5.Visible = False
        Foot_Banked_Button6.Visible = False
        Foot_Banked_Button7.Visible = False
        Foot_Banked_Button8.Visible = False
        Foot_Banked_Button9.Visible = False
        Foot_Banked_Button10.Visible = False
        Foot_Banked_Button11.Visible = False
        Foot_Banked_Button12.Visible = False
        Foot_Banked_Button13.Visible = False
        Foot_Banked_Button14.Visible = False
        Foot_Banked_Button15.Visible = False
        Foot_Banked_Button16.Visible = False
        'hide all the banked footswtiches
        For g = 0 To My.Settings.Num_Banked_FootSwitches - 1 Step 1
            Select Case g
                Case 0
                    Foot_Banked_Button1.Visible = True
                Case 1
                    Foot_Banked_Button2.Visible = True
                Case 2
                    Foot_Banked_Button3.Visible = True
                Case 3
                    Foot_Banked_Button4.Visible = True
                Case 4
                    Foot_Banked_Button5.Visible = True
                Case 5
                    Foot_Banked_Button6.Visible = True
                Case 6
                    Foot_Banked_Button7.Visible = True
                Case 7
                    Foot_Banked_Button8.Visible = True
                Case 8
                    Foot_Banked_Button9.Visible = True
                Case 9
                    Foot_Banked_Button10.Visible = True
                Case 10
                    Foot_Banked_Button11.Visible = True
                Case 11
                    Foot_Banked_Button12.Visible = True
                Case 12
                    Foot_Banked_Button13.Visible = True
                Case 13
                    Foot_Banked_Button14.Visible = True
                Case 14
                    Foot_Banked_Button15.Visible = True
                Case 15
                    Foot_Banked_Button16.Visible = True
            End Select
        Next
        'set the visibility of the banked footswitches depending on how many were set on the settings page
        max_bank = (128 / My.Settings.Num_Banked_FootSwitches) - 1
        ' When the last bank is only partly filled, the switches would not reach slot 127, so one
        ' more bank is allowed.
        If (((max_bank + 1) * My.Settings.Num_Banked_FootSwitches) < 128) Then
            max_bank += 1
        End If
        Foot_Numeric_BankSelect.Maximum = max_bank
        ' Selection resets to the first static footswitch, so the edit boxes show a switch that is
        ' still visible.
        Foot_Static_Button_Click(Foot_Static_Button1, New System.EventArgs)
        'simulate a click on the first footswitch
    End Sub

    ''' <summary>
    ''' updates the footswitch event combobox depending how what type and bankstick is selected
    ''' </summary>
    Private Sub update_footswitch_event_combobox()
        ' Type 4 lists program change names: a device's names for banksticks 0-6, or the master
        ' patch names when bankstick 7 is chosen.
        If Foot_ComboBox_Type.SelectedIndex = Event_type.STAT_PROGRAM Then
            ' Items are overwritten in place rather than added, so the combobox must already hold
            ' at least 128 entries.
            If Foot_ComboBox_BS.SelectedIndex < 7 Then
                For h = 0 To 127
                    Foot_ComboBox_Event.Items(h) = h & ": " & BS_Device(Foot_ComboBox_BS.SelectedIndex).prog_change(h).name.TrimEnd(trimchars)
                Next
            Else
                For h = 0 To 127
                    Foot_ComboBox_Event.Items(h) = h & ": " & BS_Master.patch(h).name.TrimEnd(trimchars)
                Next
            End If
        ElseIf Foot_ComboBox_Type.SelectedIndex = Event_type.STAT_CONTROL Then
            ' Bankstick 7 has no control change names, so type 3 moves the selection back to
            ' device 0 before reading cc_change.
            If Foot_ComboBox_BS.SelectedIndex = 7 Then Foot_ComboBox_BS.SelectedIndex = 0
            For h = 0 To 127
                Foot_ComboBox_Event.Items(h) = h & ": " & BS_Device(Foot_ComboBox_BS.SelectedIndex).cc_change(h).name.TrimEnd(trimchars)
            Next

        ElseIf Foot_ComboBox_Type.SelectedIndex = Event_type.STAT_SPECIAL Then
            ' Type 7 only works with bankstick 7. Switching from a device also resets the event to
            ' 0, because the old entry number need not be a valid relay entry.
            If Foot_ComboBox_BS.SelectedIndex < 7 Then
                Foot_ComboBox_BS.SelectedIndex = 7
                Foot_ComboBox_Event.SelectedIndex = 0
            End If
            ' Entries 0 and 1 are the cue steps, 2-9 hold the eight relay names, and 10-127 are
            ' filled with "N/A". For example, event 4 is relay 2.
            Foot_ComboBox_Event.Items(0) = "Next Cue"
            Foot_ComboBox_Event.Items(1) = "Previous Cue"
            For g = 0 To 7 Step 1
                Foot_ComboBox_Event.Items(g + 2) = BS_Master.relay(g).name.TrimEnd(trimchars)
            Next
            For h = 10 To 127 Step 1
                Foot_ComboBox_Event.Items(h) = "N/A"
            Next
        Else
            ' Any other type lists note names, which need a device, so bankstick 7 is moved to
            ' device 0.
            If Foot_ComboBox_BS.SelectedIndex = 7 Then Foot_ComboBox_BS.SelectedIndex = 0
            For h = 0 To 127
            Foot_ComboBox_Event.Items(h) = PBObjects.get_note_name(h)
            Next
        End If
        ' Types 5 and 6 use no event entry, so the event list is hidden for them.
        If Foot_ComboBox_Type.SelectedIndex = Event_type.STAT_PRESSURE Or Foot_ComboBox_Type.SelectedIndex = Event_type.STAT_PITCH_BEND Then
            Foot_ComboBox_Event.Hide()
        Else
            Foot_ComboBox_Event.Show()
        End If
    End Sub
    '''<summary>
    ''' Updates the pedal boxes with values from the MySettings object and updates the pedal's swap buttons
    '''</summary>
    Private Sub update_pedal_boxes()
        ' Bankstick and type are set before the event list is rebuilt, because
        ' update_pedal_event_combobox reads both to choose the names.
        Pedal_Patch_ComboBox_BS.SelectedIndex = BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch).bankstick
        Pedal_Patch_ComboBox_Type.SelectedIndex = BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch).event_type
        'set the bankstick and event type comboboxes to values in the BS_Master Object according to the selected pedal and patch

        update_pedal_event_combobox()
        'update the pedal event combobox

        Pedal_Patch_ComboBox_Event.SelectedIndex = BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch).entry
        'set the pedal event combobox to the value in the BS_master object according to the selected pedal and patch

        Pedal_Patch_Numeric_MaxValue.Value = BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch).high_value
        ' The stored high and low values are written straight into the numerics, so a value
        ' outside a numeric's Minimum/Maximum would be rejected by the control.
        Pedal_Patch_Numeric_MinValue.Value = BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch).low_value
        'set the pedal value numerics to the value in BS_Master Object according to the selected pedal and patch

        update_pedalswap_buttons()
        'update the pedalswap buttons according to the selected pedal and patch

        update_pedal_display()
    End Sub
    '''<summary>
    ''' Updates the pedal swap buttons
    '''</summary>
    Private Sub update_pedalswap_buttons()

        ' j is left untyped so that it can end up holding either a swap index or the word "None".
        Dim j
        For j = 0 To 5 Step 1
            ' The first pedal swap whose value equals the current pedal patch wins. If
            ' pedalswap(2) matches, button 2 gets Tag 1, every other button gets 0, and the loop
            ' exits with j = 2.
            If currentPedalPatch = BS_Master.pedalswap(j) Then
                For g As Integer = 0 To 6 Step 1
                    If g = j Then
                        PedalSwap_buttons(g).Tag = 1
                    Else
                        PedalSwap_buttons(g).Tag = 0
                    End If
                Next
                Exit For
                'if the patch is found within some pedalswap then set that buttons tag to 1 and all others to 0
            End If

        Next
        ' When no swap matches, the loop finishes with j = 6, so the NONE button gets Tag 1 and
        ' the six swap buttons get 0.
        If j = 6 Then
            Master_PedalSwapNONE_Button.Tag = 1
            Master_PedalSwap1_Button.Tag = 0
            Master_PedalSwap2_Button.Tag = 0
            Master_PedalSwap3_Button.Tag = 0
            Master_PedalSwap4_Button.Tag = 0
            Master_PedalSwap5_Button.Tag = 0
            Master_PedalSwap6_Button.Tag = 0

            j = "None"
        End If
        'otherwise set them all to 0

        For g As Integer = 0 To 6 Step 1
            ' Tag 0 gets the NC fill and any other tag gets the OFF fill, so only the marked
            ' button is drawn differently.
            If PedalSwap_buttons(g).Tag = 0 Then
                PedalSwap_buttons(g).ColorFillBlend = Relay_Button_NC.ColorFillBlend
            Else : PedalSwap_buttons(g).ColorFillBlend = Relay_Button_OFF.ColorFillBlend
            End If
        Next
        ' currentPedalSwap ends up as the matching swap index 0-5, or as the string "None".
        currentPedalSwap = j
    End Sub
    ''' <summary>
    ''' Same scheme as the footswitch event list, but without bankstick 7 or relay handling: type 4
    ''' lists program names, type 3 lists control change names, any other type lists note names, and
    ''' types 5 and 6 hide the list.
    ''' </summary>
    Private Sub update_pedal_event_combobox()
        If Pedal_Patch_ComboBox_Type.SelectedIndex = Event_type.STAT_PROGRAM Then
            For h = 0 To 127
                ' The bankstick index is used directly as the BS_Device index, so it must name a
                ' device with name tables.
                Pedal_Patch_ComboBox_Event.Items(h) = h & ": " & BS_Device(Pedal_Patch_ComboBox_BS.SelectedIndex).prog_change(h).name.TrimEnd(trimchars)
            Next
        ElseIf Pedal_Patch_ComboBox_Type.SelectedIndex = Event_type.STAT_CONTROL Then
            For h = 0 To 127
                Pedal_Patch_ComboBox_Event.Items(h) = h & ": " & BS_Device(Pedal_Patch_ComboBox_BS.SelectedIndex).cc_change(h).name.TrimEnd(trimchars)
            Next
        Else
            For h = 0 To 127
            Pedal_Patch_ComboBox_Event.Items(h) = PBObjects.get_note_name(h)
            Next
        End If
        If Pedal_Patch_ComboBox_Type.SelectedIndex = Event_type.STAT_PRESSURE Or Pedal_Patch_ComboBox_Type.SelectedIndex = Event_type.STAT_PITCH_BEND Then
            Pedal_Patch_ComboBox_Event.Hide()
        Else
            Pedal_Patch_ComboBox_Event.Show()
        End If
    End Sub
    Private Sub update_pedal_display()
        Dim h As Integer
        For h = 0 To 7
            ' Pedals numbered above the Num_Pedals setting are hidden. With Num_Pedals = 3,
            ' buttons and labels 0-2 show and 3-7 hide.
            If h + 1 > My.Settings.Num_Pedals Then
                Pedal_buttons(h).Visible = False
                Pedal_labels(h).Visible = False
            Else
                Pedal_buttons(h).Visible = True
                Pedal_labels(h).Visible = True
            End If
        Next

        For j As Integer = 0 To 7
            ' Labels are still built for all 8 pedals, including hidden ones, so every pedal needs
            ' a valid bankstick, entry and event type.
            Dim ftype As Byte = BS_Master.pedal(j).fixed
            Dim fixcode As String
            ' Only a fixed value of 0 reads "Dynamic"; any other byte reads "Locked".
            If ftype = 0 Then
                fixcode = "Dynamic"
            Else : fixcode = "Locked"
            End If
            Pedal_buttons(j).Text = "Pedal " & j + 1 & vbCrLf & fixcode

            ' Every pedal is labelled from the same patch slot, currentPedalPatch, so each label
            ' shows what that pedal does in the patch being edited.
            Dim jprog As Integer = currentPedalPatch

            Dim bs As Integer = BS_Master.pedal(j).midi_setting(jprog).bankstick
            Dim device_name As String = BS_Device(bs).name
            Dim en As Integer = BS_Master.pedal(j).midi_setting(jprog).entry
            Dim evt_type As [PBObjects].Event_type = BS_Master.pedal(j).midi_setting(jprog).event_type
            Dim en_name As String = get_event_name(bs, evt_type, en)
            Pedal_labels(j).Text = device_name & vbCrLf & en_name
        Next
 
    End Sub
    Private Sub update_PatchStep_ListBox()

        ' All 32 patch steps are redrawn, replacing list items in place, so the list must already
        ' hold 32 lines.
        For g As Integer = 0 To 31 Step 1
            Dim bs As Integer = BS_Master.patch(currentPatch).patch_action(g).bankstick
            Dim device_name As String = BS_Device(bs).name
            Dim entry As Integer = BS_Master.patch(currentPatch).patch_action(g).event_entry
            Dim value As Integer = BS_Master.patch(currentPatch).patch_action(g).value
            Dim evt_type As [PBObjects].Event_type = BS_Master.patch(currentPatch).patch_action(g).event_type
            Dim enabled As Boolean = BS_Master.patch(currentPatch).patch_action(g).enabled

            Dim en_name As String = get_event_name(bs, evt_type, entry)
            Dim code As String
            ' The leading "+ " or "- " marks whether the step is enabled.
            If enabled = True Then
                code = "+ "
            Else : code = "- "
            End If

            code = code & device_name & ": " & en_name

            ' Program and special events carry no value worth showing, so only other types get "
            ' at " plus the value text. An enabled control change step reads "+ device: event at
            ' value".
            If evt_type = [PBObjects].Event_type.STAT_PROGRAM Or evt_type = [PBObjects].Event_type.STAT_SPECIAL Then
            Else : code = code & " at " & get_event_value_string(bs, evt_type, entry, value)
            End If

            PatchStep_ListBox.Items(g) = code
        Next

    End Sub
    ''' <summary>
    ''' Saves the current patch step from the screen to the appropriate bankstick object
    ''' </summary>
    Private Sub save_patchStep()

        ' The combobox indexes are stored as the bankstick, event type and entry numbers, so list
        ' order must match those numbers.
        BS_Master.patch(currentPatch).patch_action(currentPatchStep).bankstick = Patch_ComboBox_BS.SelectedIndex
        BS_Master.patch(currentPatch).patch_action(currentPatchStep).event_type = Patch_ComboBox_type.SelectedIndex
        BS_Master.patch(currentPatch).patch_action(currentPatchStep).event_entry = Patch_ComboBox_entry.SelectedIndex
        ' Convert.ToByte rounds the decimal and throws an OverflowException outside 0-255.
        BS_Master.patch(currentPatch).patch_action(currentPatchStep).value = Convert.ToByte(Patch_Numeric_high.Value)
        ' The enabled flag is taken from the button's Tag, which holds the on/off state.
        BS_Master.patch(currentPatch).patch_action(currentPatchStep).enabled = Patch_Button_enabled.Tag

    End Sub

    ''' <summary>
    ''' Writes back the fields that update_pedal_boxes loads, for the current pedal and pedal patch.
    ''' </summary>
    Private Sub save_pedal_patch()

        BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch).bankstick = Pedal_Patch_ComboBox_BS.SelectedIndex
        BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch).event_type = Pedal_Patch_ComboBox_Type.SelectedIndex
        BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch).entry = Pedal_Patch_ComboBox_Event.SelectedIndex
        BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch).high_value = Pedal_Patch_Numeric_MaxValue.Value
        BS_Master.pedal(currentPedal).midi_setting(currentPedalPatch).low_value = Pedal_Patch_Numeric_MinValue.Value

    End Sub

    Private Sub save_foot_patch()
        ' With bankstick 7 and type 7, entries above 9 are the "N/A" filler, so the stored entry
        ' falls back to 0, the "Next Cue" step.
        If Foot_ComboBox_BS.SelectedIndex = 7 And Foot_ComboBox_Type.SelectedIndex = Event_type.STAT_SPECIAL And Foot_ComboBox_Event.SelectedIndex > 9 Then
            Foot_ComboBox_Event.SelectedIndex = 0
        End If
        ' The event index is read after the reset above, so the corrected entry is the one saved.
        BS_Master.footswitch(currentFootSwitch).bankstick = Foot_ComboBox_BS.SelectedIndex
        BS_Master.footswitch(currentFootSwitch).event_type = Foot_ComboBox_Type.SelectedIndex
        BS_Master.footswitch(currentFootSwitch).entry = Foot_ComboBox_Event.SelectedIndex
        BS_Master.footswitch(currentFootSwitch).high_value = Foot_Numeric_OnValue.Value
        BS_Master.footswitch(currentFootSwitch).low_value = Foot_Numeric_OffValue.Value
        BS_Master.footswitch(currentFootSwitch).action = Foot_ComboBox_Action.SelectedIndex

    End Sub

    ''' <summary>
    ''' The 32 footswitch positions are stored as one setting of "X,Y" pairs separated by tabs, with
    ''' no tab after the last pair, for example "10,20&lt;tab&gt;30,40&lt;tab&gt;...".
    ''' Foot_Locations must hold at least 32 points.
    ''' </summary>
    Private Sub save_foot_locations()
        Dim location_string As String = ""
        For g As Integer = 0 To 31 Step 1
            location_string = location_string & Foot_Locations(g).X & ","
            location_string = location_string & Foot_Locations(g).Y
            ' The tab is left out after pair 31, so splitting the string on tabs gives exactly 32
            ' pairs.
            If g < 31 Then location_string = location_string & vbTab
        Next
        My.Settings.FootSwitch_Positions = location_string
    End Sub


End Class
