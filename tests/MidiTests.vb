' Uploads master and device banks to the "PB Virtual Unit" ports and checks the SysEx blocks it
' prints, one per line, along with the ways an upload can end early. Connect selects the ports and
' sends Console output into a StringWriter, and the TearDown puts standard output back. Note pumps
' the message loop until the upload label appears, because the result only shows up while window
' messages are being processed.
Imports Sanford.Multimedia.Midi

<TestFixture>
Public Class MidiTests
    Inherits EditorTest

    ''' <summary>
    ''' This writer collects every block that the output port prints after Connect.
    ''' </summary>
    Private sent As IO.StringWriter

    ''' <summary>Opens the virtual unit's ports and catches the blocks it prints.</summary>
    Private Sub Connect(ByVal feedback As Boolean)
        Assert.AreEqual("PB Virtual Unit", f.MidiOut_ComboBox.Items(1))
        Assert.AreEqual("PB Virtual Unit", f.MidiIn_ComboBox.Items(1))
        f.MidiOut_ComboBox.SelectedIndex = 1
        f.MidiIn_ComboBox.SelectedIndex = 1
        ' The first test runs the same upload with feedback on and with it off.
        f.Global_Midi_useFB_checkbox.Checked = feedback
        sent = New IO.StringWriter
        Console.SetOut(sent)
    End Sub

    <TearDown>
    Public Sub RestoreOutput()
        ' Connect replaced Console.Out, so a new auto-flushing writer over the real standard
        ' output is put back.
        Console.SetOut(New IO.StreamWriter(Console.OpenStandardOutput()) With {.AutoFlush = True})
    End Sub

    Private Function Note() As String
        ' Waits up to 40 seconds, and returns whatever text the label holds if it never appears.
        Pump(Function() f.Master_Midi_uploadnote_label.Visible, 40)
        Return f.Master_Midi_uploadnote_label.Text
    End Function

    <Test>
    Public Sub MasterBankUploadsWithAndWithoutFeedback()
        For Each feedback In {True, False}
            Connect(feedback)
            Fire(f.Master_Send_Button, "Click")
            Assert.AreEqual("Complete", Note())
            Dim blocks = sent.ToString().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            ' 32 blocks agrees with the 32 × 1184-byte .syx length that FileTests expects for a
            ' master bank.
            Assert.AreEqual(32, blocks.Length)
            ' Each block: F0 00 00 7E 40, the picID, the write command for bankstick 0, its page.
            Assert.That(blocks(1), Does.StartWith("F0 00 00 7E 40 00 02 41 00"))
            ' Hiding the label makes Note wait for this pass's result rather than return the last
            ' pass's text at once.
            f.Master_Midi_uploadnote_label.Hide()
        Next
    End Sub

    <Test>
    Public Sub DeviceBankUploadsFromTheDeviceTab()
        Connect(True)
        Fire(f.Device_ButtonA3, "Click")
        ' Once the device tab is selected, the MIDI group box sits on its settings tab, and the
        ' same send button uploads the selected device.
        f.TabControl1.SelectedTab = f.TabDevice
        Assert.AreSame(f.DeviceSettings_Tab, f.MIDI_GroupBox.Parent)
        Fire(f.Master_Send_Button, "Click")
        Assert.AreEqual("Complete", Note())
        ' The third device goes out as bankstick 3, in the high nibble of the command byte.
        Assert.That(sent.ToString(), Does.StartWith("F0 00 00 7E 40 00 32 40 00"))
    End Sub

    <Test>
    Public Sub UploadStopsOnUnitErrorOrUserCancel()
        Connect(True)
        ' Without its input listening, the unit's acknowledgements never arrive.
        DirectCast(State(f, "_Midi_In"), InputDevice).StopRecording()
        Fire(f.Master_Send_Button, "Click")
        ' The private message_IN handler is called directly with a reply carrying 0E and 3 where
        ' an acknowledgement carries 0F; the upload must then end with "Checksum mismatch".
        Run(f, "message_IN", f, New SysExMessageEventArgs(New SysExMessage({&HF0, 0, 0, &H7E, &H40, 0, &HE, 3, 0, &HF7})))
        Assert.AreEqual("Checksum mismatch", Note())

        f.Master_Midi_uploadnote_label.Hide()
        Fire(f.Master_Send_Button, "Click")
        Fire(f.Master_cancelUpload_Button, "Click")
        Assert.AreEqual("User Cancelled", Note())
        ' Fewer than 4 printed lines shows that the cancel stopped the upload well before its 32
        ' blocks.
        Assert.Less(sent.ToString().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length, 4)

        ' A unit that never signals its restart times the upload out.
        Dim uploader As New midihelp.SysexUploader(f.Midi_Out) With {.use_feedback = True}
        ' A three-byte block is sent straight through the uploader with feedback on, and no
        ' restart signal comes back. Pump allows 20 seconds against the uploader's own 15-second
        ' limit, so the wait outlasts it.
        uploader.upload_sysex_byte_array_data({&HF0, 0, &HF7}, 1, 3, True)
        Pump(Function() Not uploader.uploading, 20)
        Assert.AreEqual({"Timeout waiting for upload request (15sec)", "False"}, {uploader.errortext, CStr(uploader.uploading)})
    End Sub

    <Test>
    Public Sub UploadNeedsOpenPorts()
        ' With no ports selected, the output is checked first; once the output is set, the missing
        ' input is reported, since feedback is on.
        f.Global_Midi_useFB_checkbox.Checked = True
        Fire(f.Master_Send_Button, "Click")
        Assert.AreEqual("No Output Selected", Note())
        f.MidiOut_ComboBox.SelectedIndex = 1
        Fire(f.Master_Send_Button, "Click")
        Assert.AreEqual("No Input Selected", Note())
    End Sub
End Class
