''' <summary>
''' Saves editor data and loads it back, both as whole setups (.pbx) and as single master or device
''' banks (.rbs, .syx), and checks that files of another version, the wrong kind or no length are
''' refused while the master is left unchanged. EditSetup changes one item of each kind through the
''' controls, and AssertSetup checks that each one is back after a load. Every file dialog is
''' answered with Accept once the test has set its FileName, and Restart builds a new editor,
''' optionally given a file on its command line.
''' </summary>
<TestFixture>
Public Class FileTests
    Inherits EditorTest

    ''' <summary>Edits one of each kind of data through the editor's controls.</summary>
    Private Sub EditSetup()
        f.ListBox_Patchs.SelectedIndex = 3
        f.PatchName_TextBox.Text = "Clean"
        Key(f.PatchName_TextBox, "KeyUp", Keys.N)
        f.PatchStep_ListBox.SelectedIndex = 2
        ' Choose also raises DropDownClosed, so each combo value is taken in the way a pick from
        ' the drop-down list would be.
        Choose(f.Patch_ComboBox_BS, 1)
        Choose(f.Patch_ComboBox_type, 4)
        Choose(f.Patch_ComboBox_entry, 9)
        f.Cuelist_ListBox.SelectedIndex = 1
        f.Cuelist_TextBox_Name.Text = "Gig"
        Key(f.Cuelist_TextBox_Name, "KeyUp", Keys.G)
        ' The third pedal button and the fourth footswitch button correspond to pedal(2) and
        ' footswitch(3), which AssertSetup reads.
        Fire(f.Pedal_Button3, "Click")
        f.Pedal_Patch_ListBox.SelectedIndex = 5
        Choose(f.Pedal_Patch_ComboBox_BS, 3)
        Fire(f.Foot_Static_Button4, "Click")
        Choose(f.Foot_ComboBox_BS, 2)
        Choose(f.Foot_ComboBox_Type, 4)
        Choose(f.Foot_ComboBox_Event, 11)
        Fire(f.Device_ButtonA2, "Click")
        f.Device_TextBox_Title.Text = "Amp"
        Key(f.Device_TextBox_Title, "KeyUp", Keys.P)
        ' This picID of 5 is the third header byte that the .pbx test expects.
        f.Global_Numeric_picID.Value = 5
    End Sub

    Private Sub AssertSetup()
        Assert.AreEqual("3: Clean", f.ListBox_Patchs.Items(3))
        Dim stp = Master.patch(3).patch_action(2)
        ' event_type goes through CInt so that the array holds only Integers when it is compared
        ' with {1, 4, 9}.
        Assert.AreEqual({1, 4, 9}, {stp.bankstick, CInt(stp.event_type), stp.event_entry})
        Assert.AreEqual("Gig", f.Cuelist_ListBox.Items(1).ToString)
        Assert.AreEqual(3, Master.pedal(2).midi_setting(5).bankstick)
        Dim foot = Master.footswitch(3)
        Assert.AreEqual({2, 4, 11}, {foot.bankstick, CInt(foot.event_type), foot.entry})
        Assert.AreEqual("Bankstick 2 Ch 02" & vbCrLf & "Amp", f.Device_ButtonA2.Text)
        Assert.AreEqual(5, f.Global_Numeric_picID.Value)
    End Sub

    <Test>
    Public Sub SetupSavedAsPbxLoadsBack()
        EditSetup()
        f.SaveFileDialog2.FileName = Path("setup.pbx")
        Answer(Accept)
        Fire(f.Global_Button_Save, "Click")
        Dim bytes = IO.File.ReadAllBytes(Path("setup.pbx"))
        ' Header: device count, bank version, picID; then the master and seven device images.
        Assert.AreEqual({7, 22, 5}, bytes.Take(3).Select(Function(b) CInt(b)).ToArray())
        ' The length is 3 header bytes plus 8 images of 32768 bytes each, one for the master and
        ' one for each of the seven devices, which is 262147 bytes.
        Assert.AreEqual(3 + 8 * 32768, bytes.Length)

        ' The setup is loaded back twice: once with the Load button in a new editor, and once as
        ' the command-line file of a new editor.
        Restart()
        f.OpenFileDialog2.FileName = Path("setup.pbx")
        Answer(Accept)
        Fire(f.Global_Button_Load, "Click")
        AssertSetup()

        Restart(Path("setup.pbx"))
        AssertSetup()
    End Sub

    <Test>
    Public Sub PbxOfAnotherVersionIsRefused()
        ' The array holds 32772 bytes. Only the device count 7 and version 21 are set, one below
        ' the 22 that a saved setup carries.
        Dim bytes(3 + 32768) As Byte
        bytes(0) = 7 : bytes(1) = 21
        IO.File.WriteAllBytes(Path("old.pbx"), bytes)
        ' Nothing is queued, so the watcher cancels the message box and records its text in Shown.
        Answer()
        Restart(Path("old.pbx"))
        Assert.AreEqual({"file is too old, can not load"}, Shown.ToArray())
        ' The default master name "New Master" shows that nothing from the file was loaded.
        Assert.AreEqual("New Master", Master.name)
    End Sub

    <Test>
    Public Sub MasterBankRoundTripsAsRbsAndSyx()
        ' again.rbs is saved from the image that master.rbs loaded.
        For Each name In {"master.rbs", "again.rbs", "master.syx"}
            f.Master_NameBox.Text = "Stage " & name
            f.Master_ChannelBox.Value = 12
            Key(f.Master_NameBox, "KeyUp", Keys.E)
            f.SaveFileDialog1.FileName = Path(name)
            Answer(Accept)
            Fire(f.Master_Button_Save, "Click")
            ' An .rbs is one 32768-byte image, while a .syx is 32 blocks of 1184 bytes, which is
            ' 37888 bytes.
            Assert.AreEqual(If(name.EndsWith(".rbs"), 32768, 32 * 1184), New IO.FileInfo(Path(name)).Length)

            Restart()
            f.OpenFileDialog1.FileName = Path(name)
            ' The load first asks a question, answered No, and then opens the file dialog,
            ' answered Accept, in that order.
            Answer(No, Accept)
            Fire(f.Button_Load, "Click")
            Assert.AreEqual({"Stage " & name, "12"}, {f.Master_NameBox.Text, CStr(f.Master_ChannelBox.Value)})
        Next
    End Sub

    <Test>
    Public Sub DeviceBankRoundTripsAsRbsAndSyx()
        For Each name In {"amp.rbs", "amp.syx"}
            ' The same third device is selected before the save and again after Restart, so the
            ' load goes into, and is read from, that device.
            Fire(f.Device_ButtonA3, "Click")
            f.Device_ListBox_PC.SelectedIndex = 4
            f.Device_Box_PC_Name.Text = "Lead " & name
            Key(f.Device_Box_PC_Name, "KeyUp", Keys.D)
            f.SaveFileDialog1.FileName = Path(name)
            Answer(Accept)
            Fire(f.Device_Button_Save, "Click")

            Restart()
            Fire(f.Device_ButtonA3, "Click")
            f.OpenFileDialog1.FileName = Path(name)
            Answer(Accept)
            Fire(f.Device_Button_Load, "Click")
            Assert.AreEqual("4: Lead " & name, f.Device_ListBox_PC.Items(4))
        Next
    End Sub

    <Test>
    Public Sub BankOfTheWrongKindOrShortIsRefused()
        ' A bank saved from device 1 is then loaded through the master's Load button. An empty
        ' file must also be refused, with a different message.
        Fire(f.Device_ButtonA1, "Click")
        f.SaveFileDialog1.FileName = Path("device.rbs")
        Answer(Accept)
        Fire(f.Device_Button_Save, "Click")
        IO.File.WriteAllBytes(Path("short.rbs"), {})

        For Each name In {"device.rbs", "short.rbs"}
            f.OpenFileDialog1.FileName = Path(name)
            Answer(No, Accept)
            Fire(f.Button_Load, "Click")
            ' Several windows open during a load, so only the last one shown carries the refusal
            ' text.
            Assert.AreEqual(If(name = "short.rbs", "File not compatable with PB", "Wrong type: Trying to load Device file"), Shown.Last)
            Assert.AreEqual("New Master", Master.name)
        Next
    End Sub
End Class
