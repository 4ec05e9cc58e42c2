' Loads banks from files into the shared BS_Master and BS_Device objects, and writes them all back
' out as one combined file. After each load, a chain of update_ routines repaints lists, combo
' boxes and buttons from those objects. These routines read shared selection fields such as
' currentPatch, currentPatchStep, currentCuelist and currentDeviceNum. get_event_name and
' get_event_value_string turn a stored event type, number and value into display text, using
' device CC, program and value map names or master relay labels. Tab handling moves the single
' MIDI group box between the master and device pages, and onclose releases both MIDI ports.
Imports Sanford.Multimedia
Imports Sanford.Multimedia.Midi
Imports System.IO

Partial Public Class PBEditorMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the output port, then the input port, each in its own Try so that a failure on one
    ''' still lets the other be released; any exception is swallowed.
    ''' </summary>
    Sub onclose()
        Try
            Midi_Out.Close()
            Midi_Out.Dispose()
        Catch e As Exception
        End Try


        Try
            Midi_In.StopRecording()
            Midi_In.Close()
            Midi_In.Dispose()
        Catch e As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Does nothing if the page is already shown, so calling it twice never adds a duplicate tab.
    ''' </summary>
    Private Sub ShowTabPage(ByVal tp As TabPage, ByVal index As Integer)
        If TabControl1.TabPages.Contains(tp) Then Exit Sub
        InsertTabPage(tp, index)
    End Sub
    ''' <summary>
    ''' The index may equal TabCount, which simply appends; the range is checked before the page is
    ''' added. After adding, the page is bubbled left one swap at a time, e.g. with 5 tabs and index
    ''' 2 it lands at 5 and swaps with 4, 3 and 2. The first tab is selected at the end, whatever
    ''' index was used.
    ''' </summary>
    Private Sub InsertTabPage(ByVal tabpage As TabPage, ByVal index As Integer)
        If index < 0 Or index > TabControl1.TabCount Then _
            Throw New ArgumentException("Index out of Range.")
        Me.TabControl1.TabPages.Add(tabpage)
        If index < TabControl1.TabCount - 1 Then
            Do Until TabControl1.TabPages.IndexOf(tabpage) = index
                SwapTabPages(tabpage, TabControl1.TabPages(TabControl1.TabPages.IndexOf(tabpage) - 1))
            Loop
        End If
        TabControl1.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Both indexes are read before either assignment, so the second assignment still uses the
    ''' original position of tp2.
    ''' </summary>
    Private Sub SwapTabPages(ByVal tp1 As TabPage, ByVal tp2 As TabPage)
        If Not TabControl1.TabPages.Contains(tp1) Or _
            Not TabControl1.TabPages.Contains(tp2) Then Throw New _
            ArgumentException("TabPages must be in the TabCotrols TabPageCollection.")

        Dim Index1 As Integer = TabControl1.TabPages.IndexOf(tp1)
        Dim Index2 As Integer = TabControl1.TabPages.IndexOf(tp2)

        TabControl1.TabPages(Index1) = tp2
        TabControl1.TabPages(Index2) = tp1
    End Sub
    ''' <summary>
    ''' Once the box holds 16 or more characters, Space and any key code above 64 (letters and
    ''' higher) are blocked. Keys with lower codes, such as digits, are not blocked. A non-empty
    ''' selection lets the typed key replace text, so it is never blocked.
    ''' </summary>
    Private Sub validate_16char_textbox_input(ByVal sender As MaskedTextBox, ByVal e As KeyEventArgs)
        If sender.Text.Length > 15 And (e.KeyCode > 64 Or e.KeyCode = Keys.Space) And sender.SelectionLength = 0 Then
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub Tab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim XOffset = -18
        Dim YOffset = 79
        ' The parent checks stop the box from being re-added and repositioned when it is already
        ' on the target page; on any other tab it stays where it was.
        If sender.selectedindex = 0 And MIDI_GroupBox.Parent IsNot Panel2 Then
            Panel2.Controls.Add(MIDI_GroupBox)
            ' The send button takes the colour blend of the visible page's save button so it
            ' matches that page.
            Master_Send_Button.ColorFillBlend = Master_Button_Save.ColorFillBlend
            MIDI_GroupBox.Location = New Point(TableLayoutPanel1.Location.X + XOffset, TableLayoutPanel1.Location.Y + YOffset)
            MIDI_GroupBox.ForeColor = Color.Yellow
        ElseIf TabControl1.TabPages.Item(sender.selectedindex) Is TabDevice And Not Midi_GroupBox.Parent Is DeviceSettings_Tab Then
            DeviceSettings_Tab.Controls.Add(MIDI_GroupBox)
            Master_Send_Button.ColorFillBlend = Device_Button_Save.ColorFillBlend
            MIDI_GroupBox.Location = New Point(TableLayoutPanel3.Location.X + XOffset, TableLayoutPanel3.Location.Y + YOffset)
            MIDI_GroupBox.ForeColor = Color.Blue
        End If

    End Sub
    ''' <summary>
    ''' Control and program events are named from the device's CC or program tables. Special event
    ''' numbers 0 and 1 are fixed cue commands, and from 2 upward they index relays, so event 2 is
    ''' relay 0. Pressure and pitch bend carry no number worth naming, and the remaining types
    ''' append the note name of evnt.
    ''' </summary>
    Private Function get_event_name(ByVal device_num As Integer, ByVal evnt_type As Event_type, ByVal evnt As Integer) As String
        If evnt_type = Event_type.STAT_CONTROL Then
            Return BS_Device(device_num).cc_change(evnt).name.TrimEnd(trimchars)
        ElseIf evnt_type = Event_type.STAT_PROGRAM Then
            Return BS_Device(device_num).prog_change(evnt).name.TrimEnd(trimchars)
        ElseIf evnt_type = Event_type.STAT_SPECIAL Then
            If evnt = 0 Then
                Return "Previous Cue"
            ElseIf evnt = 1 Then
                Return "Next Cue"
            Else
                Return BS_Master.relay(evnt - 2).name.TrimEnd(trimchars)
            End If

        ElseIf evnt_type = Event_type.STAT_PRESSURE Or evnt_type = Event_type.STAT_PITCH_BEND Then
            Return get_event_type_string(evnt_type)
        Else
            Return get_event_type_string(evnt_type) & " " & PBObjects.get_note_name(evnt)
        End If

    End Function
    Private Function get_event_value_string(ByVal device_num As Integer, ByVal evnt_type As Event_type, ByVal evnt As Integer, ByVal evnt_value As Integer) As String
        Dim return_val$ = ""
        Dim i% = 0
        Dim pitch_value As Integer
        If evnt_type = Event_type.STAT_CONTROL Then

            Select Case BS_Device(device_num).cc_change(evnt).handler

                ' Handlers of 8 and above select value map handler-8, so handler 10 uses map 2;
                ' this case is tested before ON_OFF_ONLY.
                Case Is >= Handler_type.USE_MAP_1 'value map
                    i = evnt_value
                    ' Walks down from the value to the nearest named step, so a name covers every
                    ' value up to the next named one. For example, with value 40, blank names at
                    ' 40..36 and "Mid" at 35, the result is "Mid". An "EOM" entry becomes "N/A",
                    ' which ends the loop. If nothing down to 0 is named, the plain number is
                    ' returned.
                    While Trim(return_val) = ""
                        return_val = BS_Device(device_num).value_map(BS_Device(device_num).cc_change(evnt).handler - Handler_type.USE_MAP_1).unpacked_value_name(i).TrimEnd(trimchars)
                        If return_val.TrimEnd(trimchars) = "EOM" Then
                            return_val = "N/A"
                        End If
                        i = i - 1

                        If i < 0 And Trim(return_val) = "" Then return_val = evnt_value
                    End While
                Case Handler_type.ON_OFF_ONLY
                    ' Values 64..127 read as On and 0..63 as Off.
                    If evnt_value > 63 Then
                        return_val = "On"
                    Else
                        return_val = "Off"
                    End If
                Case Else
                    return_val = evnt_value
            End Select

        ElseIf evnt_type = Event_type.STAT_PROGRAM Then
            ' The program name is looked up by the value, not by evnt, and is returned without
            ' trimming.
            return_val = BS_Device(device_num).prog_change(evnt_value).name

        ElseIf evnt_type = Event_type.STAT_SPECIAL Then
            ' Special events 0 and 1 (the cue commands) have no value meaning; relays show their
            ' ON label above 63 and their OFF label otherwise.
            If evnt < 2 Then
                return_val = "N/A"
            Else
                If evnt_value > 63 Then
                    return_val = BS_Master.relay(evnt - 2).label_ON.TrimEnd(trimchars)
                Else
                    return_val = BS_Master.relay(evnt - 2).label_OFF.TrimEnd(trimchars)
                End If
            End If

        ElseIf evnt_type = Event_type.STAT_PITCH_BEND Then
            ' Spreads the 7-bit value across a 14-bit range by repeating it in the low bits, then
            ' centres it on zero. For example, 0 gives -8192 and 127 gives 16383-8192 = 8191. For
            ' 64, 8256 minus the extra 64 gives exactly 8192, which becomes 0.
            pitch_value = (evnt_value << 7) + evnt_value
            If evnt_value = 64 Then pitch_value -= 64
            pitch_value -= 8192
            return_val = pitch_value.ToString

        Else
            return_val = evnt_value
        End If


        Return return_val
    End Function
    ''' <summary>
    ''' Declared without a return type, so it returns Object; types not listed yield an empty
    ''' string.
    ''' </summary>
    Private Function get_event_type_string(ByVal evnt_type As Event_type)
        Dim return_val$ = ""
        Select Case evnt_type
            Case Event_type.STAT_NOTE_OFF
                return_val = "Note Off"
            Case Event_type.STAT_NOTE_ON
                return_val = "Note On"
            Case Event_type.STAT_AFTER_TOUCH
                return_val = "Aftertouch"
            Case Event_type.STAT_CONTROL
                return_val = "Control"
            Case Event_type.STAT_PROGRAM
                return_val = "Program"
            Case Event_type.STAT_PRESSURE
                return_val = "Pressure"
            Case Event_type.STAT_PITCH_BEND
                return_val = "Pitch Bend"
            Case Event_type.STAT_SPECIAL
                return_val = "Special"
        End Select
        Return return_val
    End Function
    Private Sub Global_Button_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Global_Button_Save.Click
        Dim combinedfile() As Byte
        Dim filename As String
        Dim byteout As FileStream
        Dim i As Integer, j As Double
        ' Writes a 3-byte header (device count, bank version, picID), then the 32 KB master image,
        ' then one 32 KB image per configured device, the layout Load_PBX reads back.
        If SaveFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then

            filename = SaveFileDialog2.FileName
            ' Every bank object rebuilds its byte image from its edited fields first, so the file
            ' holds current edits; all seven devices are refreshed even if fewer are written.
            BS_Master.fill_bankstick_from_variables()
            For i = 0 To 6
                BS_Device(i).fill_bankstick_from_variables()
            Next
            ReDim combinedfile(3)
            combinedfile(0) = My.Settings.Num_Devices
            combinedfile(1) = PBObjects.BS_Current_Version
            combinedfile(2) = picID


            byteout = New FileStream(filename, FileMode.Create, FileAccess.Write)
            byteout.Write(combinedfile, 0, 3)

            byteout.Write(BS_Master.bankstick_file.toByteArray, 0, &H7FFF + 1) 'write master

            For j = 0 To My.Settings.Num_Devices - 1
                byteout.Write(BS_Device(j).bankstick_file.toByteArray, 0, &H7FFF + 1)  'write devices
            Next
            byteout.Close()
        End If
    End Sub

    Private Sub Global_Button_Load_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Global_Button_Load.Click
        Dim filename As String

        If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then

            filename = OpenFileDialog2.FileName
            Load_PBX(filename)
        End If
    End Sub
    Private Sub Device_Button_Load_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Device_Button_Load.Click
        Dim filename As String

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            filename = OpenFileDialog1.FileName
            ' Replaces only the device slot currently selected, then repaints the device-related
            ' views and reselects the first footswitch.
            BS_Device(currentDeviceNum).populate_bankstick_from_file(filename)

            update_device_display()
            update_master_selection()
            update_patch_BS_comboBox()
            update_pedal_event_combobox()
            update_device_buttons()
            update_device_buttons()
            update_pedal_display()
            Foot_Static_Button_Click(Foot_Static_Button1, New System.EventArgs)
        End If

    End Sub
    Private Sub Button_Load_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Load.Click
        Dim filename As String
        Dim result As MsgBoxResult

        ' Yes saves the master through the save button handler before opening, Cancel aborts, and
        ' No discards changes and goes on.
        result = MsgBox("File not saved! Changes will be lost! Do you want to save first?", MsgBoxStyle.YesNoCancel)
        If result = MsgBoxResult.Yes Then
            Master_Button_Save_Click(Master_Button_Save, New System.EventArgs)
        ElseIf result = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            filename = OpenFileDialog1.FileName

            ' Replaces only the master bank, then repaints the master, cue and cue list views and
            ' reselects the first footswitch and pedal.
            BS_Master.populate_bankstick_from_file(filename)
            update_master_list_display()
            update_cue_comboBox()
            update_cue_listbox_display()
            update_cuelist_listbox_display()
            update_master_selection()
            update_pedal_display()
            update_device_buttons()
            update_PatchStep_ListBox()
            Foot_Static_Button_Click(Foot_Static_Button1, New System.EventArgs)
            Pedal_Button_Click(Pedal_Button1, New System.EventArgs)
        End If

    End Sub

    Private Sub Load_PBX(ByVal filename As String)
        Dim bytein As FileStream
        Dim filelen As Long
        Dim combinedfile() As Byte
        Dim inputversion(3) As Byte
        Dim num_devices As Byte
        Try
            bytein = New FileStream(filename, FileMode.Open, FileAccess.Read)
        Catch
            error_call("File IO Error")
            Exit Sub
        End Try

        filelen = bytein.Length
        ReDim combinedfile(HexToDec("8000"))

        ' An empty file skips all reading, so num_devices stays 0 and Num_Devices becomes 0 while
        ' the banks keep their old contents.
        If filelen > 0 Then
            bytein.Read(inputversion, 0, 3)
            ' A header whose version byte differs from BS_Current_Version is rejected before any
            ' bank is touched.
            If inputversion(1) = BS_Current_Version Then
                picID = inputversion(2)
                Global_Numeric_picID.Value = picID
                num_devices = inputversion(0)
                ' Caps the count at the seven device slots available.
                If num_devices > 7 Then num_devices = 7
            Else 'version is incorrect
                MsgBox("file is too old, can not load", vbExclamation)
                bytein.Close()
                Exit Sub
            End If

            ' Reads the 32768-byte master image one byte at a time, growing the array to stay one
            ' element ahead of the index.
            For i As Integer = 0 To 32767
                ReDim Preserve combinedfile(i + 1)
                combinedfile(i) = bytein.ReadByte
            Next
            BS_Master.bankstick_file.populate_from_byte_array(combinedfile)
            BS_Master.processLoadedBankstick()

            'end master grab
            For j As Integer = 0 To 6
                ' Slots beyond the file's device count are reset to new empty banks, numbered from
                ' 1, so no stale device data survives a load.
                If j <= num_devices - 1 Then
                    For i As Integer = 0 To 32767
                        ReDim Preserve combinedfile(i + 1)
                        combinedfile(i) = bytein.ReadByte
                    Next
                    BS_Device(j).bankstick_file.populate_from_byte_array(combinedfile)
                    BS_Device(j).processLoadedbankstick()
                Else
                    BS_Device(j) = New Device_BS_Data(j + 1)
                End If
            Next
        End If
        Try
            bytein.Close()
        Catch ex As Exception
            error_call(ex.Message & vbCrLf & ex.InnerException.Message)
        End Try

        ' The stored device count follows the file, which controls how many device buttons
        ' update_device_buttons shows.
        My.Settings.Num_Devices = num_devices

        update_device_display()
        update_master_selection()
        update_patch_BS_comboBox()
        update_pedal_event_combobox()
        update_master_list_display()
        update_cue_comboBox()
        update_cue_listbox_display()
        update_cuelist_listbox_display()
        update_device_buttons()
        update_pedal_display()
        update_PatchStep_ListBox()
        Foot_Static_Button_Click(Foot_Static_Button1, New System.EventArgs)
        Pedal_Button_Click(Pedal_Button1, New System.EventArgs)
    End Sub
    Private Sub Load_rbs_syx(ByVal filename) 'open file named in string variable filename
        Dim datain32 As PBObjects.bankstick32
        Dim dataoutsize As Long
        Dim file As New System.IO.FileInfo(filename)
        Dim dataout() As Byte
        Dim reader As System.IO.FileStream
        Dim bank As Byte
        Dim temp As Byte

        Try
            reader = file.OpenRead
        Catch
            error_call("File IO Error")
            Exit Sub
        End Try

        dataoutsize = reader.Length
        ReDim dataout(dataoutsize - 1)

        If dataoutsize > 0 Then
            reader.Read(dataout, 0, dataoutsize)

        End If
        reader.Close()

        datain32 = New PBObjects.bankstick32
        Dim newsysexfile As New sysex_file
        ' The extension test ignores case. A .syx dump is converted to a bank image first. Any
        ' other extension leaves datain32 as a new, unpopulated bankstick32.
        If LCase(file.Extension) = ".rbs" Then
            datain32.populate_from_byte_array(dataout)
        ElseIf LCase(file.Extension) = ".syx" Then

            newsysexfile.populate_from_byte_array(dataout)
            datain32 = newsysexfile.toBankstick32
        End If
        temp = datain32.read(&H3)

        ' The top bit of byte 3 tells master from device; for example 0x80 gives 1 (master) and
        ' 0x05 gives 0.
        bank = temp >> 7

        If bank = 1 Then
            BS_Master.bankstick_file = datain32
            BS_Master.processLoadedBankstick()

        Else
            ' A device dump always goes into the first device slot, whichever device is selected.
            BS_Device(0).bankstick_file = datain32
            BS_Device(0).processLoadedbankstick()
        End If

        update_device_display()
        update_master_selection()
        update_patch_BS_comboBox()
        update_pedal_event_combobox()
        update_master_list_display()
        update_cue_comboBox()
        update_cue_listbox_display()
        update_cuelist_listbox_display()
        update_device_buttons()
        update_pedal_display()
        update_PatchStep_ListBox()
        Foot_Static_Button_Click(Foot_Static_Button1, New System.EventArgs)
        Pedal_Button_Click(Pedal_Button1, New System.EventArgs)

    End Sub
    Private Sub update_cuelist_selection()
        Cuelist_TextBox_Name.Text = BS_Master.cuelist(currentCuelist).name.TrimEnd(trimchars)

        ' The patch combo index equals the cue's patch number, so this needs a patch number below
        ' 128.
        Cue_Combo_PatchSelect.SelectedIndex = BS_Master.cuelist(currentCuelist).cue(currentCue).patchnum
        update_cue_listbox_display()
    End Sub
    Private Sub update_cue_selection()
        Cue_Combo_PatchSelect.SelectedIndex = BS_Master.cuelist(currentCuelist).cue(currentCue).patchnum
    End Sub
    Private Sub update_cue_comboBox()
        ' Replaces the 128 existing items in place rather than adding, so the combo must already
        ' hold 128 entries.
        For i As Integer = 0 To &H7F
            Cue_Combo_PatchSelect.Items.Item(i) = i & ": " & BS_Master.patch(i).name.TrimEnd(trimchars)
        Next
    End Sub
    Private Sub update_device_buttons()
        ' Shows buttons 0 to Num_Devices-1 and hides the rest, but refreshes the text on all
        ' seven.
        For i As Integer = 0 To 6
            If i + 1 > My.Settings.Num_Devices Then
                Device_buttons(i).Hide()
            Else
                Device_buttons(i).Show()
            End If
            Device_buttons(i).Text = BS_Device(i).ToButtonString
        Next
    End Sub
    Private Sub update_cuelist_listbox_display()
        ' Twenty cue lists are written into the list box and both active-cuelist combos, which
        ' must already hold 20 items each.
        For i As Integer = 0 To 19


            Cuelist_ListBox.Items.Item(i) = BS_Master.cuelist(i).ToString
            Master_ActiveCuelist1_Combo.Items.Item(i) = BS_Master.cuelist(i).ToString
            Master_ActiveCuelist2_Combo.Items.Item(i) = BS_Master.cuelist(i).ToString

        Next
    End Sub
    Private Sub update_cue_listbox_display()
        For k As Integer = 0 To 127
            ' Uses the list box selection, not currentCuelist. Any patch number of 128 or more
            ' marks the end of the cue list and shows as "EOCL". Cues are numbered from 1 here,
            ' while patches are numbered from 0 elsewhere.
            If BS_Master.cuelist(Cuelist_ListBox.SelectedIndex).cue(k).patchnum < 128 Then
                Cue_ListBox.Items.Item(k) = (k + 1) & ": " & BS_Master.patch(BS_Master.cuelist(Cuelist_ListBox.SelectedIndex).cue(k).patchnum).name.TrimEnd(trimchars)
            Else
                Cue_ListBox.Items.Item(k) = "EOCL"
            End If
        Next
    End Sub
    Private Sub update_master_selection()
        PatchName_TextBox.Text = BS_Master.patch(currentPatch).name.TrimEnd(trimchars)


        ' Steps run 0..31, so a step of 32 is pulled back to the last valid step before indexing.
        If currentPatchStep = 32 Then
            currentPatchStep = 31
        End If
        ' The device and event type are set before update_master_event_combobox refills the entry
        ' names, so that the entry index set afterwards points into the right list.
        Patch_ComboBox_BS.SelectedIndex = BS_Master.patch(currentPatch).patch_action(currentPatchStep).bankstick
        toggle_Patch_Button_enabled(BS_Master.patch(currentPatch).patch_action(currentPatchStep).enabled)
        Patch_ComboBox_type.SelectedIndex = BS_Master.patch(currentPatch).patch_action(currentPatchStep).event_type

        update_master_event_combobox()
        Patch_ComboBox_entry.SelectedIndex = BS_Master.patch(currentPatch).patch_action(currentPatchStep).event_entry
        Patch_Numeric_high.Value = BS_Master.patch(currentPatch).patch_action(currentPatchStep).value
        update_relay_display()
    End Sub
    Private Sub update_relay_display()

        For i As Integer = 0 To 7
            Dim r As New CButtonLib.CButton

            Select Case i
                Case 0
                    r = Relay_Button1
                Case 1
                    r = Relay_Button2
                Case 2
                    r = Relay_Button3
                Case 3
                    r = Relay_Button4
                Case 4
                    r = Relay_Button5
                Case 5
                    r = Relay_Button6
                Case 6
                    r = Relay_Button7
                Case 7
                    r = Relay_Button8

            End Select

            ' Each relay button gets state 1 when enabled with action 1, state 2 when enabled with
            ' any other action, and state 0 when disabled.
            If BS_Master.patch(currentPatch).relay_enabled(i) = 1 Then
                If BS_Master.patch(currentPatch).relay_action(i) = &H1 Then
                    toggle_relay_button(r, 1)
                Else
                    toggle_relay_button(r, 2)
                End If
            Else
                toggle_relay_button(r, 0)
            End If


        Next
    End Sub
    Private Sub update_patch_BS_comboBox()
        ' Only the current device's entry is refreshed in the three device combos, labelled from
        ' 1.
        Patch_ComboBox_BS.Items.Item(currentDeviceNum) = (currentDeviceNum + 1) & ": " & BS_Device(currentDeviceNum).name.TrimEnd(trimchars)
        Pedal_Patch_ComboBox_BS.Items(currentDeviceNum) = (currentDeviceNum + 1) & ": " & BS_Device(currentDeviceNum).name.TrimEnd(trimchars)
        Foot_ComboBox_BS.Items(currentDeviceNum) = (currentDeviceNum + 1) & ": " & BS_Device(currentDeviceNum).name.TrimEnd(trimchars)
    End Sub

    Private Sub update_BS_combox_forMaster()
        ' Entry 7 of the footswitch combo stands for the master bank and is labelled 0.
        Foot_ComboBox_BS.Items(7) = "0: " & BS_Master.name.TrimEnd(trimchars)
    End Sub
    Private Sub update_master_list_display()
        Master_NameBox.Text = BS_Master.name.TrimEnd(trimchars)
        ' The channel is stored from 0 and shown from 1, so stored 0 shows as 1.
        Master_ChannelBox.Value = BS_Master.channel + 1

        Master_ActiveCuelist1_Combo.SelectedIndex = BS_Master.active_cuelist(0)
        Master_ActiveCuelist2_Combo.SelectedIndex = BS_Master.active_cuelist(1)

        For k As Integer = 0 To &H7F
            ListBox_Patchs.Items.Item(k) = k & ": " & BS_Master.patch(k).name.TrimEnd(trimchars)
            Pedal_Patch_ListBox.Items.Item(k) = k & ": " & BS_Master.patch(k).name.TrimEnd(trimchars)
        Next

    End Sub
    Private Sub update_map_display()
        Dim return_msg$
        Dim tempstring$
        Device_ListBox_VM.Items.Clear()
        For k As Integer = 0 To &H7F
            Device_ListBox_VM.Items.Add(k & ": " & BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(k).TrimEnd(trimchars))
        Next
        Device_ListBox_VM.SelectedIndex = 0

        return_msg = "Currently assigned to "
        tempstring = ""
        For j As Integer = 0 To &H7F
            ' Finds every CC whose handler points at this map, using the same +8 offset as
            ' get_event_value_string.
            If BS_Device(currentDeviceNum).cc_change(j).handler = currentMapNum + Handler_type.USE_MAP_1 Then
                ' Each match is prefixed with " and ". For example, CCs 7 "Volume" and 11 "Expr"
                ' give " and Volume (7) and Expr (11)".
                tempstring = tempstring & " and " & Trim(BS_Device(currentDeviceNum).cc_change(j).name) & " (" & j & ")"

            End If


        Next

        If tempstring = "" Then
            return_msg = return_msg & "nothing"
        Else
            ' Drops the leading five-character " and " so that the text reads "Volume (7) and Expr
            ' (11)".
            tempstring = tempstring.Remove(0, 5)
            return_msg = return_msg & tempstring
        End If

        Device_VM_assigned_label.Text = return_msg

        Device_Box_VM_Name.Text = BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(currentMapStep).TrimEnd(trimchars)
    End Sub

    Private Sub update_master_event_combobox()
        ' With no device chosen yet, the first device is used so that the lookups below have a
        ' valid index.
        If Patch_ComboBox_BS.SelectedIndex < 0 Then
            Patch_ComboBox_BS.SelectedIndex = 0
        End If

        ' The type combo's index is compared with Event_type values, so its item order must match
        ' the enum.
        Select Case Patch_ComboBox_type.SelectedIndex

            Case Event_type.STAT_PROGRAM
                For k As Integer = 0 To 127
                    Patch_ComboBox_entry.Items.Item(k) = k & ": " & BS_Device(Patch_ComboBox_BS.SelectedIndex).prog_change(k).name.TrimEnd(trimchars)
                Next
            Case Event_type.STAT_CONTROL
                For k As Integer = 0 To 127
                    Patch_ComboBox_entry.Items.Item(k) = k & ": " & BS_Device(Patch_ComboBox_BS.SelectedIndex).cc_change(k).name.TrimEnd(trimchars)
                Next
            ' Every other type fills the 128 entries with note names instead of device names.
            Case Else
                For k As Integer = 0 To 127
                    Patch_ComboBox_entry.Items.Item(k) = PBObjects.get_note_name(k)
                Next
        End Select

    End Sub
End Class
