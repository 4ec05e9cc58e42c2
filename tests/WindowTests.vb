''' <summary>
''' Checks window-level behaviour of the editor: what the form shows on opening, typing into a
''' numeric box, the settings and relay dialogs, settings persistence, and the about box. The
''' lambdas passed to Answer receive the dialog window, edit its controls and close it with OK,
''' Cancel or Reset.
''' </summary>
<TestFixture>
Public Class WindowTests
    Inherits EditorTest

    <Test>
    Public Sub OpensWithTabsAndListsFilled()
        ' On opening there are six tabs and 128 patches; list items pair an index with a name, but
        ' the cue list counts from 1.
        Assert.AreEqual(6, f.TabControl1.TabCount)
        Assert.AreEqual(128, f.ListBox_Patchs.Items.Count)
        Assert.AreEqual("5: Patch 5", f.ListBox_Patchs.Items(5))
        Assert.AreEqual("- New Device: Control 0 at 127", f.PatchStep_ListBox.Items(0))
        Assert.AreEqual("1: Patch 0", f.Cue_ListBox.Items(0))
        Assert.AreEqual("Cuelist 1", f.Cuelist_ListBox.Items(0).ToString)
        Assert.AreEqual("3: Program 3", f.Device_ListBox_PC.Items(3))
        Assert.AreEqual("Bankstick 1 Ch 01" & vbCrLf & "New Device", f.Device_ButtonA1.Text)
        Assert.AreEqual("MIDI Send for Static Button 1", f.Foot_GroupBox_MIDI.Text)
        Assert.AreEqual("Pedal 1" & vbCrLf & "Dynamic", f.Pedal_Button1.Text)
    End Sub

    <Test>
    Public Sub TypingInANumericBoxStoresItsValue()
        Dim edit = f.Master_ChannelBox.Controls.OfType(Of TextBox)().First()
        edit.Text = "1"
        ' A KeyUp follows each edit; typing "12" stores 11, so the box shows channels one-based.
        Key(edit, "KeyUp", Keys.D1)
        edit.Text = "12"
        Key(edit, "KeyUp", Keys.D2)
        Assert.AreEqual(11, Master.channel)
    End Sub

    <Test>
    Public Sub SettingsDialogHidesTabsAndCountsControls()
        Answer(Sub(w)
                   Dim d = DirectCast(w, PBEditor2.Settings_Dialog)
                   d.ShowFoot_CheckBox.Checked = False
                   d.Num_Pedal_NumericUpDown.Value = 2
                   d.OK_Button.PerformClick()
               End Sub)
        Fire(f.Top_Logo, "Click")
        ' Hiding the footswitch tab drops the count from 6 to 5, and with two pedals Pedal_Button3
        ' is hidden.
        Assert.AreEqual(5, f.TabControl1.TabCount)
        Assert.IsFalse(f.TabControl1.TabPages.Contains(f.TabMasterFootswitch))
        Assert.AreEqual({False, 2}, {Settings.FootTab_visible, Settings.Num_Pedals})
        Assert.IsFalse(f.Pedal_Button3.Visible)
    End Sub

    <Test>
    Public Sub SavedSettingsKeepThoseNotChanged()
        ' As on a first start: no user.config yet, so every setting holds its default.
        Dim store = Type.GetType("System.Configuration.CustomizableFileSettingsProvider, System")
        ' The user.config path comes from a non-public static property read by reflection, so the
        ' test depends on that internal member.
        IO.File.Delete(store.GetProperty("UserLocalFullPath", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing))
        Settings.Reload()
        Settings.picID = 3
        ' Saving and reloading from disk checks that an untouched setting, the static switch
        ' count, still reads back "8".
        Settings.Save()
        Settings.Reload()
        Assert.AreEqual({"8", "3"}, {Settings.Num_Static_FootSwitches, CStr(Settings.picID)})
    End Sub

    <Test>
    Public Sub RelayDialogEditsOrResetsTheRelays()
        Dim relay = Function(i As Integer) State(f, "BS_Master").relay(i)
        Answer(Sub(w)
                   ' Row 1 of the dialog's textboxes and checkboxes is relay(1), shown as Relay 2;
                   ' the checked box stores the invert flag as 1.
                   Assert.AreEqual("Relay 2", PBEditor2.EEPROM_Dialog.textboxes(1, 0).Text)
                   PBEditor2.EEPROM_Dialog.textboxes(1, 0).Text = "Fog"
                   PBEditor2.EEPROM_Dialog.checkboxes(1).Checked = True
                   w.AcceptButton.PerformClick()
               End Sub)
        Run(f, "open_eeprom_dialog")
        Assert.AreEqual({"Fog", "1"}, {relay(1).name, CStr(relay(1).is_invert_state_display)})

        Answer(Sub(w)
                   PBEditor2.EEPROM_Dialog.textboxes(1, 0).Text = "Haze"
                   ' Cancelling must discard the typed "Haze".
                   w.DialogResult = DialogResult.Cancel
               End Sub)
        Run(f, "open_eeprom_dialog")
        Assert.AreEqual("Fog", relay(1).name)

        Answer(Sub(w) DirectCast(w, PBEditor2.EEPROM_Dialog).Reset_Button.PerformClick())
        Run(f, "open_eeprom_dialog")
        ' Reset restores the default name; trailing spaces are trimmed before comparing.
        Assert.AreEqual("Relay 2", relay(1).name.TrimEnd())
    End Sub

    <Test>
    Public Sub VersionLabelOpensTheAboutBox()
        Fire(f.version_label, "Click")
        Assert.IsTrue(PBEditor2.My.Forms.AboutBox1.Visible)
        StringAssert.Contains("PBEditor2", PBEditor2.My.Forms.AboutBox1.Text)
        ' AboutBox1 is the shared default instance, so it is closed to leave no form open.
        PBEditor2.My.Forms.AboutBox1.Close()
    End Sub
End Class
