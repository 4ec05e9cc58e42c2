''' <summary>
''' Drives the device tab through its controls: naming devices, controllers and value maps, and
''' moving programs, controllers and map values up a row. Each test starts from a new editor, fires
''' events as a user would, and reads the form's private BS_Master and BS_Device state to check that
''' the stored data, and settings that point at a moved program, follow the change.
''' </summary>
<TestFixture>
Public Class DeviceTests
    Inherits EditorTest

    <Test>
    Public Sub ControllersKeepNamesAndHandlersAndMapsKeepValueNames()
        ' The button text joins "Bankstick 2", the channel zero-padded to two digits (5 becomes
        ' "05") and the device title.
        Fire(f.Device_ButtonA2, "Click")
        f.Device_Box_Channel.Value = 5
        Fire(f.Device_Box_Channel, "Click")
        Assert.AreEqual("Bankstick 2 Ch 05" & vbCrLf & "New Device", f.Device_ButtonA2.Text)
        f.Device_ListBox_CC.SelectedIndex = 3
        f.Device_Box_CC_Name.Text = "Gain"
        ' KeyUp is fired after Text is set, as typing would, because the assert that follows
        ' expects the list row to carry the new name.
        Key(f.Device_Box_CC_Name, "KeyUp", Keys.N)
        Choose(f.Device_Combo_Handler, 7)
        Assert.AreEqual("3: Gain", f.Device_ListBox_CC.Items(3))

        ' Switching to another device and back shows that the name and handler were stored for
        ' device 2, not just left in the controls.
        Fire(f.Device_ButtonA1, "Click")
        Fire(f.Device_ButtonA2, "Click")
        Assert.AreEqual({"Gain", "Use Map 1"}, {f.Device_Box_CC_Name.Text, f.Device_Combo_Handler.Text})

        Fire(f.Map_Button2, "Click")
        f.Device_ListBox_VM.SelectedIndex = 4
        f.Device_Box_VM_Name.Text = "Loud"
        Key(f.Device_Box_VM_Name, "KeyUp", Keys.D)
        ' Row 4 moves to row 3 and the selection moves with it; the stored name is padded, so it
        ' is compared after TrimEnd.
        Fire(f.Button_Valuemap_Up, "Click")
        Assert.AreEqual({"3: Loud", 3}, {f.Device_ListBox_VM.Items(3), f.Device_ListBox_VM.SelectedIndex})
        Assert.AreEqual("Loud", Device(1).value_map(1).unpacked_value_name(3).TrimEnd())
    End Sub

    <Test>
    Public Sub MovedProgramTakesWhatPointsAtItAlong()
        Fire(f.Device_ButtonA2, "Click")
        ' The footswitch and patch step both target bankstick 1, type 4, entry 5, which is the
        ' program at row 5 that is moved up below.
        Master.footswitch(0).bankstick = 1 : Master.footswitch(0).event_type = 4 : Master.footswitch(0).entry = 5
        Master.patch(0).patch_action(0).bankstick = 1 : Master.patch(0).patch_action(0).event_type = 4
        Master.patch(0).patch_action(0).event_entry = 5
        Master.pedal(0).midi_setting(2).entry = 9
        f.Pedal_Patch_ListBox.SelectedIndex = 2
        f.Device_ListBox_PC.SelectedIndex = 5
        f.Device_Box_PC_Name.Text = "Lead"
        Key(f.Device_Box_PC_Name, "KeyUp", Keys.D)
        ' With both boxes checked, footswitches and patch steps that target the moved program are
        ' renumbered with it, from 5 to 4.
        f.PC_Foot_CheckBox_MoveSettingsAswell.Checked = True
        f.PC_Patch_CheckBox_MoveSettingsAswell.Checked = True
        Fire(f.Button_Progchange_Up, "Click")
        ' Moving up swaps the two rows: the old row 4 keeps its default name "Program 4" and now
        ' sits at row 5.
        Assert.AreEqual({"4: Lead", "5: Program 4"}, {f.Device_ListBox_PC.Items(4), f.Device_ListBox_PC.Items(5)})
        Assert.AreEqual({4, 4}, {Master.footswitch(0).entry, Master.patch(0).patch_action(0).event_entry})
        ' The pedal tab keeps the patch it shows.
        Assert.AreEqual(2, f.Pedal_Patch_ListBox.SelectedIndex)
        f.Device_ListBox_CC.SelectedIndex = 5
        Fire(f.Button_Control_Up, "Click")
        Assert.AreEqual(2, f.Pedal_Patch_ListBox.SelectedIndex)

        ' After bankstick 1 is picked and the confirmation is answered Yes, the patch list takes
        ' the device's program names.
        Choose(f.Patch_ComboBox_BS, 1)
        Answer(Yes)
        Fire(f.Patch_Matchnames_Button, "Click")
        Assert.AreEqual("4: Lead", f.ListBox_Patchs.Items(4))
    End Sub
End Class
