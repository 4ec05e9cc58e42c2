''' <summary>
''' Drives the editor form's pedal and footswitch tabs through clicks, combo choices, a drag-drop
''' and a mouse-up, then checks what reaches the Master data and Settings. Each test first clicks a
''' pedal or switch button, because later controls act on that selection. Replies to confirmation
''' prompts are set with Answer before the action that raises them. Button numbers are one-based
''' while data indexes are zero-based, so Pedal_Button3 edits pedal(2).
''' </summary>
<TestFixture>
Public Class PedalAndFootTests
    Inherits EditorTest

    <Test>
    Public Sub PedalSettingsMoveLockAndSwap()
        Fire(f.Pedal_Button3, "Click")
        f.Pedal_Patch_ListBox.SelectedIndex = 5
        Choose(f.Pedal_Patch_ComboBox_BS, 3)
        ' Moving down carries slot 5's bankstick of 3 into slot 6, and the list selection follows
        ' to index 6.
        Fire(f.Pedal_Button_Pdown, "Click")
        Assert.AreEqual({3, 6}, {Master.pedal(2).midi_setting(6).bankstick, f.Pedal_Patch_ListBox.SelectedIndex})

        Fire(f.Pedal_Stati_CheckBox, "Click")
        Assert.AreEqual("Locked", f.Pedal_Stati_CheckBox.Text)
        Assert.AreNotEqual(0, Master.pedal(2).fixed)

        ' After Swap2 then Swap4, slot 3 holds 6 and slots 0 to 2 hold 130; NONE puts slot 3 back
        ' to 130.
        Fire(f.Master_PedalSwap2_Button, "Click")
        Fire(f.Master_PedalSwap4_Button, "Click")
        Assert.AreEqual({130, 130, 130, 6}, {Master.pedalswap(0), Master.pedalswap(1), Master.pedalswap(2), Master.pedalswap(3)})
        Fire(f.Master_PedalSwapNONE_Button, "Click")
        Assert.AreEqual(130, Master.pedalswap(3))
    End Sub

    <Test>
    Public Sub DynamicPedalBecomesStaticOnlyAfterBothConfirmations()
        Fire(f.Pedal_Button2, "Click")
        Choose(f.Pedal_Patch_ComboBox_BS, 4)
        ' With the second answer No, the bankstick choice of 4 must not reach setting 90 of
        ' pedal(1); only Yes, Yes applies it.
        Answer(Yes, No)
        Fire(f.Pedal_Button_DynToStatic, "Click")
        Assert.AreNotEqual(4, Master.pedal(1).midi_setting(90).bankstick)
        Answer(Yes, Yes)
        Fire(f.Pedal_Button_DynToStatic, "Click")
        Assert.AreEqual(4, Master.pedal(1).midi_setting(90).bankstick)
    End Sub

    <Test>
    Public Sub PedalsSwapWhenDroppedAndConfirmed()
        Dim second = Master.pedal(1)
        Dim fifth = Master.pedal(4)
        Fire(f.Pedal_Button2, "Click")
        Dim drop = New DragEventArgs(New DataObject(second), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)
        Answer(No)
        Fire(f.Pedal_Button5, "DragDrop", drop)
        Assert.AreSame(second, Master.pedal(1))

        Fire(f.Pedal_Button2, "Click")
        Answer(Yes)
        Fire(f.Pedal_Button5, "DragDrop", drop)
        Assert.AreEqual({"Swap Pedals 2 and Pedal 5?"}, Shown.ToArray())
        Assert.AreSame(fifth, Master.pedal(1))
        Assert.AreSame(second, Master.pedal(4))
    End Sub

    <Test>
    Public Sub BankedSwitchesFollowTheBankAndCopyAcrossBanks()
        Settings.Num_Banked_FootSwitches = 8
        Fire(f.Foot_Banked_Button4, "Click")
        ' The asserted indexes fit footswitch(16 + 8 × bank + button − 1): bank 2, button 4 gives
        ' 35, labelled Banked Button 20 (2 × 8 + 4).
        f.Foot_Numeric_BankSelect.Value = 2
        Assert.AreEqual("MIDI Send for Banked Button 20", f.Foot_GroupBox_MIDI.Text)
        Choose(f.Foot_ComboBox_Type, 4)
        Choose(f.Foot_ComboBox_Event, 12)
        Assert.AreEqual(12, Master.footswitch(35).entry)

        Answer(Yes, Yes)
        ' Confirming both prompts copies entry 12 to button 4 of each bank, so banks 0, 1 and 15
        ' give indexes 19, 27 and 139.
        Fire(f.Foot_Button_MakeBankedSame, "Click")
        Assert.AreEqual({12, 12, 12}, {Master.footswitch(19).entry, Master.footswitch(27).entry, Master.footswitch(139).entry})

        Fire(f.Foot_Button_Copy, "Click")
        Fire(f.Foot_Static_Button2, "Click")
        Fire(f.Foot_Button_Paste, "Click")
        Assert.AreEqual(12, Master.footswitch(1).entry)
        Assert.AreEqual(12, f.Foot_ComboBox_Event.SelectedIndex)
    End Sub

    <Test>
    Public Sub AutoProgramChangesNumberTheBankedSwitchesInOrder()
        Settings.Num_Banked_FootSwitches = 8
        Fire(f.Foot_Banked_Button1, "Click")
        Choose(f.Foot_ComboBox_BS, 2)
        Answer(Sub(w)
                   Dim d = DirectCast(w, PBEditor2.Auto_PC_Dialog)
                   d.To_NumericUpDown2.Value = 4
                   d.OK_Button.PerformClick()
               End Sub, Yes)
        Fire(f.Foot_Button_AutoPC, "Click")
        Dim foot = Function(i As Integer) Master.footswitch(i).entry & "/" & Master.footswitch(i).bankstick
        ' With the target set to 4, numbering covers buttons 1 to 4 of each bank in turn: 16–19
        ' get 0–3 and 24–27 get 4–7, all on bankstick 2, while button 5 at index 20 is not given
        ' 8.
        Assert.AreEqual({"0/2", "3/2", "4/2", "7/2"}, {foot(16), foot(19), foot(24), foot(27)})
        Assert.AreNotEqual("8/2", foot(20))
    End Sub

    <Test>
    Public Sub FootswitchPositionsAreKeptAndReset()
        Dim home = f.Foot_Static_Button3.Location
        f.Foot_Static_Button3.Location = New Point(200, 120)
        Fire(f.Foot_Static_Button3, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        ' Positions are stored tab-separated as "X,Y" fields, so field 2 belongs to static button
        ' 3.
        Assert.AreEqual("200,120", Settings.FootSwitch_Positions.Split(vbTab)(2))

        Answer(OK)
        Fire(f.Foot_Button_ResetPos, "Click")
        Assert.AreEqual(home, f.Foot_Static_Button3.Location)
        Assert.AreEqual(home.X & "," & home.Y, Settings.FootSwitch_Positions.Split(vbTab)(2))
    End Sub
End Class
