<TestFixture>
Public Class WindowTests
    Inherits EditorTest

    <Test>
    Public Sub OpensWithTabsAndListsFilled()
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
End Class
