' Lets the user reorder value-map names, change which tabs and panels are shown, edit relay texts,
' pick MIDI ports and send the settings to the unit as SysEx. Master_Send_Button_Click builds a
' SysEx image from the master data or the current device, depending on the selected tab. It then
' hands the image to a new SysexUploader and starts display_timer, which polls that uploader to
' draw progress or show a result note. While _sysexRecieveMode is RECIEVE_ACK, the incoming-SysEx
' handler and the cancel button set flags on the same uploader instance (got_ack, upload_cancel,
' errortext, wait_for_restart). Midi_In and Midi_Out are replaced whenever their combo box
' changes.
Imports System.Drawing.Drawing2D
Imports Sanford.Multimedia.Midi
Imports System.Threading
Imports System.IO
Imports Sanford.Multimedia

Partial Public Class PBEditorMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Swaps the selected value name with its neighbour in the current map. For example, with
    ''' currentMapStep 5 and "up", entries 5 and 4 trade places and step 4 is selected. The matching
    ''' map button's click handler is then run again and the moved entry is reselected.
    ''' </summary>
    Private Sub Button_Valuemap_move_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Valuemap_Up.Click, Button_Valuemap_Down.Click
        ' Stays at the current step when neither branch runs, such as "up" at step 0 or "down"
        ' at step 127, so the selection then stays put.
        Dim new_currentstep As Integer
        new_currentstep = currentMapStep

        ' The sender is late-bound and its Tag string picks the direction; the step bounds keep
        ' the neighbour index inside 0 to 127.
        If sender.tag = "up" And currentMapStep > 0 Then
            Dim temp As String
            temp = BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(currentMapStep)

            BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(currentMapStep) = BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(currentMapStep - 1)
            BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(currentMapStep - 1) = temp

            new_currentstep = currentMapStep - 1
            Device_ListBox_VM.SelectedIndex = currentMapStep - 1

        End If
        If sender.tag = "down" And currentMapStep < 127 Then
            Dim temp As String
            temp = BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(currentMapStep)

            BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(currentMapStep) = BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(currentMapStep + 1)
            BS_Device(currentDeviceNum).value_map(currentMapNum).unpacked_value_name(currentMapStep + 1) = temp

            new_currentstep = currentMapStep + 1
            Device_ListBox_VM.SelectedIndex = currentMapStep + 1
        End If

        ' Map indexes 0 to 7 map to Map_Button1 to Map_Button8; any other value re-runs no
        ' handler.
        If currentMapNum = 0 Then
            Map_Button_Click(Map_Button1, New System.EventArgs)
        ElseIf currentMapNum = 1 Then
            Map_Button_Click(Map_Button2, New System.EventArgs)
        ElseIf currentMapNum = 2 Then
            Map_Button_Click(Map_Button3, New System.EventArgs)
        ElseIf currentMapNum = 3 Then
            Map_Button_Click(Map_Button4, New System.EventArgs)
        ElseIf currentMapNum = 4 Then
            Map_Button_Click(Map_Button5, New System.EventArgs)
        ElseIf currentMapNum = 5 Then
            Map_Button_Click(Map_Button6, New System.EventArgs)
        ElseIf currentMapNum = 6 Then
            Map_Button_Click(Map_Button7, New System.EventArgs)
        ElseIf currentMapNum = 7 Then
            Map_Button_Click(Map_Button8, New System.EventArgs)
        End If

        ' Set again after the map button handler has run, so the moved entry ends up selected.
        Device_ListBox_VM.SelectedIndex = new_currentstep

    End Sub

    Private Sub version_label_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles version_label.Click
        AboutBox1.Show()
    End Sub

    ''' <summary>
    ''' Shift-click opens the relay text dialog; a plain click opens the settings dialog for tab
    ''' visibility and control counts.
    ''' </summary>
    Private Sub Top_Logo_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Top_Logo.ClickButtonArea
        ' ModifierKeys And Keys.Shift is nonzero only while Shift is held, and a nonzero value
        ' counts as True.
        If (Control.ModifierKeys And Keys.Shift) Then
            open_eeprom_dialog()
        Else
            Dim p As New Settings_Dialog

            p.ShowPedalSwap_CheckBox.Checked = My.Settings.PedalSwap_visible
            p.ShowFoot_CheckBox.Checked = My.Settings.FootTab_visible
            p.ShowGig_CheckBox.Checked = My.Settings.GigTab_visible
            p.ShowRelay_CheckBox.Checked = My.Settings.Relay_visible

            p.Num_FootS_NumericUpDown.Value = My.Settings.Num_Static_FootSwitches
            p.Num_FootB_NumericUpDown.Value = My.Settings.Num_Banked_FootSwitches
            p.Num_Pedal_NumericUpDown.Value = My.Settings.Num_Pedals
            ' Assigning a NumericUpDown value outside its Minimum and Maximum throws, so a stored
            ' count the control cannot take is replaced by 7 both in the control and in the
            ' settings.
            Try
                p.Num_Devices_NumericUpDown.Value = My.Settings.Num_Devices
            Catch
                p.Num_Devices_NumericUpDown.Value = 7
                My.Settings.Num_Devices = 7
            End Try
            'If you say ok changes take effect
            If p.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Each tab is removed or shown only when its checkbox differs from the stored
                ' setting. These comparisons must run before the settings are overwritten further
                ' down.
                If My.Settings.FootTab_visible = True And p.ShowFoot_CheckBox.Checked = False Then
                    TabControl1.TabPages.Remove(TabMasterFootswitch)
                End If
                If My.Settings.FootTab_visible = False And p.ShowFoot_CheckBox.Checked = True Then
                    ShowTabPage(TabMasterFootswitch, 3)
                End If

                If My.Settings.GigTab_visible = True And p.ShowGig_CheckBox.Checked = False Then
                    TabControl1.TabPages.Remove(TabMasterCue)
                    Master_ActiveCuelist1_Label.Hide()
                    Master_ActiveCuelist1_Combo.Hide()
                End If
                ' The cue tab goes to position 3, or to 4 when the footswitch tab is shown,
                ' because the footswitch tab takes position 3.
                If My.Settings.GigTab_visible = False And p.ShowGig_CheckBox.Checked = True Then

                    Dim index As Integer
                    index = 3
                    If p.ShowFoot_CheckBox.Checked Then
                        index = 4
                    End If
                    ShowTabPage(TabMasterCue, index)
                    Master_ActiveCuelist1_Label.Show()
                    Master_ActiveCuelist1_Combo.Show()
                End If

                Master_pedalswap_group.Visible = p.ShowPedalSwap_CheckBox.Checked
                Relay_GroupBox.Visible = p.ShowRelay_CheckBox.Checked

                My.Settings.FootTab_visible = p.ShowFoot_CheckBox.Checked
                My.Settings.GigTab_visible = p.ShowGig_CheckBox.Checked
                My.Settings.PedalSwap_visible = p.ShowPedalSwap_CheckBox.Checked
                My.Settings.Relay_visible = p.ShowRelay_CheckBox.Checked

                ' NumericUpDown.Value is a Decimal and is converted implicitly to the setting's
                ' type.
                My.Settings.Num_Static_FootSwitches = p.Num_FootS_NumericUpDown.Value
                My.Settings.Num_Banked_FootSwitches = p.Num_FootB_NumericUpDown.Value
                My.Settings.Num_Pedals = p.Num_Pedal_NumericUpDown.Value
                My.Settings.Num_Devices = p.Num_Devices_NumericUpDown.Value
                ' The displays are refreshed only after the new counts have been stored in
                ' My.Settings.
                update_footswitch_display()
                update_pedal_display()
                update_device_buttons()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the name, ON label, OFF label and invert flag of all eight relays into the dialog's
    ''' shared arrays, which point at the new dialog's controls, with the trim characters stripped
    ''' from the ends. On Cancel the relays are
    ''' left unchanged. After OK, either all eight relays are rebuilt fresh or the edited texts are
    ''' copied back.
    ''' </summary>
    Private Sub open_eeprom_dialog()

        Dim ed As New EEPROM_Dialog

        Dim i As Integer
        For i = 0 To 7
            EEPROM_Dialog.textboxes(i, 0).Text = BS_Master.relay(i).name.TrimEnd(trimchars)
            EEPROM_Dialog.textboxes(i, 1).Text = BS_Master.relay(i).label_ON.TrimEnd(trimchars)
            EEPROM_Dialog.textboxes(i, 2).Text = BS_Master.relay(i).label_OFF.TrimEnd(trimchars)
            EEPROM_Dialog.checkboxes(i).Checked = BS_Master.relay(i).is_invert_state_display
        Next

        If ed.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' The shared flag is cleared before the reset so a later dialog does not reset the relays
        ' again; relays are rebuilt with numbers 1 to 8.
        If PBObjects.reset_on_exit_Flag = True Then
            PBObjects.reset_on_exit_Flag = False
            For i = 0 To 7
                BS_Master.relay(i) = New PBObjects.relay_settings_row(i + 1)
            Next

        Else

            For i = 0 To 7
                BS_Master.relay(i).name = EEPROM_Dialog.textboxes(i, 0).Text
                BS_Master.relay(i).label_ON = EEPROM_Dialog.textboxes(i, 1).Text
                BS_Master.relay(i).label_OFF = EEPROM_Dialog.textboxes(i, 2).Text
                ' A checked box gives 1 and an unchecked one gives 0, because True converts to -1
                ' and is masked with 1.
                BS_Master.relay(i).is_invert_state_display = EEPROM_Dialog.checkboxes(i).Checked And 1
            Next

        End If

    End Sub


    ''' <summary>
    ''' Maps the unit's error code (byte 7 of an error reply) to text. The info byte (byte 8) is
    ''' shown only for code 10, and codes outside 1 to 11 give an empty string.
    ''' </summary>
    Private Function get_MIDIboxSysexError(ByVal type As Byte, ByVal info As Byte) As String
        Dim output As String
        output = ""
        Select Case type
            Case 1
                output = "Less bytes than expected have been received"
            Case 2
                output = "More bytes than expected have been received"
            Case 3
                output = "Checksum mismatch"
            Case 4
                output = "Write failed (verify error or invalid address)"
            Case 5
                output = "Write access failed (invalid address range) - used by 1st level bsl"
            Case 6
                output = "MIDI Time Out"
            Case 7
                output = "Wrong Debug Command"
            Case 8
                output = "2nd level bsl: Read/Write command tried to access an invalid address range"
            Case 9
                output = "2nd level bsl: Read/Write address not correctly aligned"
            Case 10
                output = "BankStick not available (" & info & ")"
            Case 11
                output = "Buffer overrun"
        End Select
        get_MIDIboxSysexError = output
    End Function

    Private Sub MidiIn_ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MidiIn_ComboBox.SelectedIndexChanged
        ' Stops and closes any previous input and ignores failures, such as when no device has
        ' been opened yet.
        Try
            Midi_In.StopRecording()
            Midi_In.Close()
        Catch ex As Exception

        End Try
        ' Entry 0 of the combo means no port, so entry n opens input device n - 1.
        If sender.selectedindex > 0 Then
            Try
                Midi_In = New InputDevice(MidiIn_ComboBox.SelectedIndex - 1)
                ' A SysEx buffer is added before recording starts so that incoming SysEx messages
                ' can be delivered.
                Midi_In.AddSysExBuffer()
                Midi_In.StartRecording()
            Catch ex As Sanford.Multimedia.DeviceException
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    'Recieve and process SysexMessages
    Private Sub message_IN(ByVal sender As Object, ByVal e As Sanford.Multimedia.Midi.ChannelMessageEventArgs) Handles Midi_In.ChannelMessageReceived

    End Sub

    ''' <summary>
    ''' Copies the message into m, which ends up one element longer than the message, then decodes
    ''' replies only while an acknowledgement is awaited.
    ''' </summary>
    Private Sub message_IN(ByVal sender As Object, ByVal e As Sanford.Multimedia.Midi.SysExMessageEventArgs) Handles Midi_In.SysExMessageReceived
        Dim i As Integer
        Dim m() As Byte
        ReDim m(0)
        For i = 0 To e.Message.Length - 1
            ReDim Preserve m(i + 1)
            m(i) = e.Message(i)
        Next i

        If _sysexRecieveMode = SysexRecieveMode.RECIEVE_ACK Then
            ' Replies start with F0 00 00 7E 40, then the device id in byte 5 and a command in
            ' byte 6.
            If m(0) = &HF0 And m(1) = &H0 And m(2) = &H0 And m(3) = &H7E And m(4) = &H40 Then

                ' Command &HF is an acknowledgement. Command &HE is an error: it records the text,
                ' cancels, and also sets got_ack so the uploader stops waiting.
                If m(6) = &HF And m(5) = picID Then
                    SysexUploader.got_ack = True
                ElseIf m(6) = &HE And m(5) = picID Then
                    SysexUploader.errortext = get_MIDIboxSysexError(m(7), m(8))
                    SysexUploader.upload_cancel = True
                    SysexUploader.got_ack = True
                ElseIf m(5) = picID And m(6) = &H1 And m(7) = &HF7 Then
                    SysexUploader.wait_for_restart = False
                ElseIf m(5) = picID Then

                    ' Any other reply with this id whose bytes 6 to 8 equal those of the outgoing
                    ' message is treated as the upload coming back on the input and cancels the
                    ' upload. A reply that does not match cancels without setting got_ack.
                    If m(6) = SysexUploader.sysexDataToSend(6) And m(7) = SysexUploader.sysexDataToSend(7) And m(8) = SysexUploader.sysexDataToSend(8) Then
                        SysexUploader.errortext = "Loopback detected - Check picID"
                        SysexUploader.upload_cancel = True
                        SysexUploader.got_ack = True
                    Else
                        SysexUploader.errortext = "Recieved unknown message while waiting for ack"
                        SysexUploader.upload_cancel = True
                    End If


                End If
            End If
        End If

    End Sub

    'Send data
    Private Sub Master_Send_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Master_Send_Button.Click
        Dim q
        Try
            ' Reading Handle throws when no output is open, including when Midi_Out is Nothing,
            ' which shows a note and aborts the send.
            q = Midi_Out.Handle
        Catch
            show_upload_note("No Output Selected", Color.Black, Color.OrangeRed)
            Exit Sub
        End Try
        ' An open input is required only when feedback is on, because acknowledgements arrive
        ' through Midi_In.
        If Global_Midi_useFB_checkbox.Checked Then
            Try
                q = Midi_In.Handle

            Catch
                show_upload_note("No Input Selected", Color.Black, Color.OrangeRed)
                Exit Sub
            End Try
        End If

        _sysexRecieveMode = SysexRecieveMode.RECIEVE_ACK

        ' Clicks during a running upload are ignored.
        If SysexUploader.uploading = False Then

            ' 37888 equals 32 × 1184, the two sizes passed to upload_sysex_byte_array_data below,
            ' so the bar is full exactly when that many bytes have been reported.
            Master_MIDI_ProgressBar.Maximum = 37888
            Dim s As PBObjects.sysex_file
            ' Tab 0 sends the master block with device number 0; any other tab sends the current
            ' device, so device index 2 goes out as 3. The bar colour shows which block is being
            ' sent.
            If TabControl1.SelectedIndex = 0 Then

                Master_MIDI_ProgressBar.ForeColor = Color.Yellow
                BS_Master.fill_bankstick_from_variables()
                s = BS_Master.bankstick_file.toSysex(picID, 0)

            Else
                Master_MIDI_ProgressBar.ForeColor = Color.Blue
                BS_Device(currentDeviceNum).fill_bankstick_from_variables()
                s = BS_Device(currentDeviceNum).bankstick_file.toSysex(picID, currentDeviceNum + 1)

            End If
            ' A fresh uploader is created on the current output port and takes its feedback mode
            ' from the setting saved by the checkbox.
            SysexUploader = New midihelp.SysexUploader(Midi_Out)
            SysexUploader.use_feedback = My.Settings.use_feedback

            SysexUploader.upload_sysex_byte_array_data(s.toByteArray, 32, 1184, False)

            ' The progress bar replaces any earlier note, and from here display_timer takes over.
            show_upload_progress()
            display_timer.Start()
        End If
    End Sub

    Private Sub MidiOut_ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MidiOut_ComboBox.SelectedIndexChanged
        ' Closes the previous output and ignores failures; combo entry n opens output device n -
        ' 1, and entry 0 leaves no new port open.
        Try
            Midi_Out.Close()
        Catch ex As Exception

        End Try
        If sender.selectedindex > 0 Then
            Try
                Midi_Out = New OutputDevice(MidiOut_ComboBox.SelectedIndex - 1)
            Catch ex As Sanford.Multimedia.DeviceException
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only raises the cancel flag; the timer then shows the note. The exact "User Cancelled" text
    ''' is what display_timer checks to pick its colours.
    ''' </summary>
    Private Sub Master_cancelUpload_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Master_cancelUpload_Button.Click
        If SysexUploader.uploading = True Then
            SysexUploader.errortext = "User Cancelled"
            SysexUploader.upload_cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Hides the progress bar and shows the label with the given text and colours in its place.
    ''' </summary>
    Private Sub show_upload_note(ByVal note As String, ByVal backcolor As Drawing.Color, ByVal textcolor As Drawing.Color)
        Master_MIDI_ProgressBar.Hide()
        Master_Midi_uploadnote_label.BackColor = backcolor
        Master_Midi_uploadnote_label.ForeColor = textcolor
        Master_Midi_uploadnote_label.Text = note
        Master_Midi_uploadnote_label.Show()
    End Sub

    ''' <summary>
    ''' Copies the uploaded byte count to the bar on each tick, then checks for completion or
    ''' cancellation.
    ''' </summary>
    Private Sub display_timer_Tick(sender As System.Object, e As System.EventArgs) Handles display_timer.Tick
        Master_MIDI_ProgressBar.Value = SysexUploader.get_Bytes_uploaded

        ' Completion needs both the full byte count and the uploader no longer running. SysEx mode
        ' then returns to IDLE so later replies are ignored.
        If SysexUploader.get_Bytes_uploaded = Master_MIDI_ProgressBar.Maximum And SysexUploader.uploading = False Then
            show_upload_note("Complete", Color.Lime, Color.Black)
            display_timer.Stop()
            _sysexRecieveMode = SysexRecieveMode.IDLE
        ElseIf SysexUploader.upload_cancel Then

            ' A user cancel is shown as red on black and a device or protocol error as white on
            ' red; both stop polling.
            If SysexUploader.errortext = "User Cancelled" Then
                show_upload_note(SysexUploader.errortext, Color.Black, Color.Red)

            Else
                show_upload_note(SysexUploader.errortext, Color.Red, Color.White)
            End If
            display_timer.Stop()

        End If
    End Sub

    Private Sub show_upload_progress()
        Master_MIDI_ProgressBar.Show()
        Master_Midi_uploadnote_label.Hide()
    End Sub

    Private Sub output_error(ByVal sender As System.Object, ByVal e As Sanford.Multimedia.ErrorEventArgs) Handles Midi_Out.Error
        ' Reports errors raised by the output device.
        MsgBox(e.Error)
    End Sub

    Private Sub Global_Midi_useFB_checkbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Global_Midi_useFB_checkbox.CheckedChanged
        ' Saved to use_feedback, which is copied into each new SysexUploader when an upload
        ' starts.
        My.Settings.use_feedback = sender.checked
    End Sub

#Region "pedal and foot drag_drop"


    ''' <summary>
    ''' Hides the footswitch overlay label once neither the on-value nor the off-value box has
    ''' focus; while either is focused, the label stays as it is.
    ''' </summary>
    Private Sub overlaytimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles overlaytimer.Tick
        If Foot_Numeric_OnValue.Focused Or Foot_Numeric_OffValue.Focused Then

        ElseIf Foot_overlay_display_label.Visible = False Then

        Else
            Foot_overlay_display_label.Hide()
        End If
    End Sub

#End Region


End Class
