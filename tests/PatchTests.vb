''' <summary>
''' Drives the patch and cuelist tabs: moving patches with or without the footswitches that target
''' them, toggling and moving steps, cycling relay buttons, copying steps between patches, pedals
''' and footswitches, filling a step across all patches, and editing cues and cuelists. Some master
''' data is set directly through Master before the controls are used. The tests then check both the
''' list texts and the arrays behind them.
''' </summary>
<TestFixture>
Public Class PatchTests
    Inherits EditorTest

    <Test>
    Public Sub PatchMovesAndTakesItsFootswitchesAlongWhenAsked()
        Dim foot = Master.footswitch(20)
        ' Footswitch 20 targets patch 5 on bankstick 7. Footswitch 21 keeps its default bankstick,
        ' so it must keep entry 5 when the patch moves.
        foot.bankstick = 7 : foot.event_type = 4 : foot.entry = 5
        ' Event type 1 on another bankstick is a device's program, not a patch.
        Master.footswitch(21).event_type = 4 : Master.footswitch(21).entry = 5
        f.ListBox_Patchs.SelectedIndex = 5
        f.PatchName_TextBox.Text = "Solo"
        Key(f.PatchName_TextBox, "KeyUp", Keys.O)
        ' With the box checked, the footswitch follows patch 5 up to 4 and the selection follows
        ' it too.
        f.Pedal_CheckBox_MoveSettingsAswell.Checked = True
        Fire(f.Patch_Button_Pup, "Click")
        Assert.AreEqual({"4: Solo", "5: Patch 4"}, {f.ListBox_Patchs.Items(4), f.ListBox_Patchs.Items(5)})
        Assert.AreEqual(4, f.ListBox_Patchs.SelectedIndex)
        Assert.AreEqual({4, 5}, {foot.entry, Master.footswitch(21).entry})

        ' With the box unchecked, the patch goes back down to 5 while the footswitch stays at 4.
        f.Pedal_CheckBox_MoveSettingsAswell.Checked = False
        Fire(f.Patch_Button_Pdown, "Click")
        Assert.AreEqual("5: Solo", f.ListBox_Patchs.Items(5))
        Assert.AreEqual(4, foot.entry)
    End Sub

    <Test>
    Public Sub StepsToggleSendAndRelaysAndMove()
        f.ListBox_Patchs.SelectedIndex = 2
        f.PatchStep_ListBox.SelectedIndex = 0
        ' The stored value is compared before and after the click, so the test does not rely on
        ' the step's default.
        Dim sendWas = Master.patch(2).patch_action(0).enabled
        Fire(f.Patch_Button_enabled, "Click")
        Assert.AreNotEqual(sendWas, Master.patch(2).patch_action(0).enabled)
        Dim rows = {f.PatchStep_ListBox.Items(1), f.PatchStep_ListBox.Items(0)}
        ' Moving step 0 down carries its toggled flag and its row text to index 1, and the
        ' selection goes with it.
        Fire(f.PatchStep_Button_Pdown, "Click")
        Assert.AreEqual(1, f.PatchStep_ListBox.SelectedIndex)
        Assert.AreNotEqual(sendWas, Master.patch(2).patch_action(1).enabled)
        Assert.AreEqual(rows, {f.PatchStep_ListBox.Items(0), f.PatchStep_ListBox.Items(1)})

        ' A relay button cycles: on, then off, then not changed.
        Dim states As New List(Of String)
        ' Each click on the third relay button records relay_action(2) and relay_enabled(2) as
        ' "action/enabled".
        For i = 1 To 3
            Fire(f.Relay_Button3, "Click")
            states.Add(Master.patch(2).relay_action(2) & "/" & Master.patch(2).relay_enabled(2))
        Next
        Assert.AreEqual({"1/1", "0/1", "0/0"}, states.ToArray())
    End Sub

    <Test>
    Public Sub StepCopiesPasteOntoPatchesAndPedalsButNotFromTheMaster()
        f.ListBox_Patchs.SelectedIndex = 1
        f.PatchStep_ListBox.SelectedIndex = 0
        Choose(f.Patch_ComboBox_BS, 2)
        Choose(f.Patch_ComboBox_entry, 9)
        Fire(f.Patch_Button_MIDI_Copy, "Click")
        f.ListBox_Patchs.SelectedIndex = 6
        f.PatchStep_ListBox.SelectedIndex = 4
        Fire(f.Patch_Button_MIDI_Paste, "Click")
        Assert.AreEqual({2, 9}, {Master.patch(6).patch_action(4).bankstick, Master.patch(6).patch_action(4).event_entry})
        ' The same copied step is pasted onto the first setting of pedal 0.
        Fire(f.Pedal_Button_Paste, "Click")
        Assert.AreEqual(2, Master.pedal(0).midi_setting(0).bankstick)

        ' A footswitch on the master's bankstick points at a patch, so it is refused.
        Fire(f.Foot_Static_Button1, "Click")
        Choose(f.Foot_ComboBox_Type, 4)
        Choose(f.Foot_ComboBox_BS, 7)
        ' Footswitch 0 is copied with type 4 on bankstick 7. Pasting it onto a patch step is
        ' refused with a message answered OK, and the step keeps bankstick 2.
        Fire(f.Foot_Button_Copy, "Click")
        Answer(OK)
        Fire(f.Patch_Button_MIDI_Paste, "Click")
        Assert.AreEqual({"Master Bankstick can not targeted for Patches - nothing changed"}, Shown.ToArray())
        Assert.AreEqual(2, Master.patch(6).patch_action(4).bankstick)
    End Sub

    <Test>
    Public Sub SequentialProgramChangesNeedBothConfirmations()
        f.PatchStep_ListBox.SelectedIndex = 3
        Choose(f.Patch_ComboBox_BS, 2)
        ' The button asks twice. OK followed by No leaves patch 9's step 3 unchanged.
        Answer(OK, No)
        Fire(f.Patch_PC_Button, "Click")
        Assert.AreNotEqual(2, Master.patch(9).patch_action(3).bankstick)

        ' OK followed by Yes fills step 3 of every patch: patch i gets enabled 1, bankstick 2,
        ' type 4 and entry i, checked at 0, 9 and 127.
        Answer(OK, Yes)
        Fire(f.Patch_PC_Button, "Click")
        For Each i In {0, 9, 127}
            Dim stp = Master.patch(i).patch_action(3)
            Assert.AreEqual({1, 2, 4, i}, {stp.enabled, stp.bankstick, CInt(stp.event_type), stp.event_entry})
        Next
    End Sub

    <Test>
    Public Sub CuesPickPatchesAndCuesAndListsMove()
        f.Cuelist_ListBox.SelectedIndex = 0
        f.Cue_ListBox.SelectedIndex = 2
        Choose(f.Cue_Combo_PatchSelect, 7)
        Assert.AreEqual("3: Patch 7", f.Cue_ListBox.Items(2))
        ' Combo index 7 shows "Patch 7", while 128, one past the last patch 127, shows the "EOCL"
        ' end marker.
        Choose(f.Cue_Combo_PatchSelect, 128)
        Assert.AreEqual("3: EOCL", f.Cue_ListBox.Items(2))
        Fire(f.Button_Cuelist_patchUp, "Click")
        ' The whole list is drawn again, and there an end marker has no number.
        Assert.AreEqual({"EOCL", 1}, {f.Cue_ListBox.Items(1), f.Cue_ListBox.SelectedIndex})

        f.Cuelist_TextBox_Name.Text = "Gig"
        Key(f.Cuelist_TextBox_Name, "KeyUp", Keys.G)
        ' Moving cuelist 0 down carries its name and its cues to row 1, including the end-marker
        ' cue with patchnum 128.
        Fire(f.Button_Cuelist_Down, "Click")
        Assert.AreEqual("Gig", f.Cuelist_ListBox.Items(1).ToString)
        Assert.AreEqual(128, Master.cuelist(1).cue(1).patchnum)

        ' The combo's Tag selects which active_cuelist slot it writes, and picking index 1 stores
        ' 1 there.
        f.Master_ActiveCuelist2_Combo.SelectedIndex = 1
        Assert.AreEqual(1, Master.active_cuelist(f.Master_ActiveCuelist2_Combo.Tag))
    End Sub
End Class
