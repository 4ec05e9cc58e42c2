' Builds the editor's main window and its starting state in one constructor, in an order that
' matters. It creates the master data object and seven device data objects and fills every list
' and combo box from them. Only after that does it set selected indexes and call the click and
' update routines. Designer buttons and labels are gathered into arrays indexed by number, so
' other code can reach foot, device and pedal controls by position. Last, it restores saved
' footswitch positions, applies visibility settings and loads a file named on the command line,
' chosen by its extension.
#Region " Imports "
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports Sanford.Multimedia.Midi
#End Region

Partial Public Class PBEditorMainForm
    Inherits System.Windows.Forms.Form

#Region "Controls"
#End Region

#Region "classes"
    'dimension objects (these will need to be handled outside this class when specifics are worked out)
    Private about As New AboutBox1

    'initialize all POD data here (master/device structs)
    ''' <summary>
    ''' The array has eight slots, 0 to 7, but New fills only 0 to 6, each with channel equal to its
    ''' index, so slot 7 stays Nothing.
    ''' </summary>
    Dim BS_Device(7) As PBObjects.Device_BS_Data
#End Region

#Region "GlobalVariables"
    'IO
    Dim SysexUploader As midihelp.SysexUploader
    'current live status
    Dim currentFoot As Integer 'currently selected foot
    'displays
    Dim Foot_Default_Locations(32) As Point
    ''' <summary>
    ''' Both position arrays have 33 slots, but only 0 to 31 are used, one per entry of Foot_buttons
    ''' in the same order.
    ''' </summary>
    Dim Foot_Locations(32) As Point
    Dim display_pedal_label_cache As Boolean 'only update on getting focus
    Dim Button_BackColor As Color = Color.Gray
    Dim Button_ActiveColor As Color = Color.Red
    'helper arrays
    'editor patch related data 
    Dim trimchars(1) As Char
#End Region

#Region "Main_Form_Load"
    Sub New()

        ' Caps the saved device count at 7, the number of device buttons and filled BS_Device
        ' slots.
        If My.Settings.Num_Devices > 7 Then
            My.Settings.Num_Devices = 7
        End If
        'initialize io classes
        SysexUploader = New midihelp.SysexUploader(Midi_Out)

        ' trimchars(1) keeps the Char default, Chr(0), so TrimEnd(trimchars) strips trailing
        ' spaces and NUL characters from names.
        trimchars(0) = " "

        ' This call is required by the designer.
        InitializeComponent()

        ' Mono's NumericUpDown raises neither KeyUp for keys typed in its edit box nor Click for
        ' its arrows, so both are passed on from its inner controls, as on .NET. Before KeyUp the
        ' box parses its text, since Mono's Value would otherwise keep the first digit typed.
        For Each box As NumericUpDown In New NumericUpDown() {Master_ChannelBox, Patch_Numeric_high, Pedal_Patch_Numeric_MinValue, Pedal_Patch_Numeric_MaxValue, Foot_Numeric_OnValue, Foot_Numeric_OffValue, Device_Box_Channel}
            For Each part As Control In box.Controls
                AddHandler part.KeyUp, Sub(s As Object, e As KeyEventArgs)
                                           GetType(NumericUpDown).GetMethod("ParseEditText", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, Nothing)
                                           GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, New Object() {e})
                                       End Sub
                AddHandler part.Click, Sub(s As Object, e As EventArgs) InvokeOnClick(box, e)
            Next
        Next

        ' Set after InitializeComponent, because the designer controls only exist once it has run.
        TabControl1.SelectedIndex = 0
        Device_TabControl.SelectedIndex = 0

        midi_groupbox_location = MIDI_GroupBox.Location

        ' Device button A1 supplies the highlighted look and A2 the normal look.
        blend_device_highlight = Device_ButtonA1.ColorFillBlend
        blend_device_normal = Device_ButtonA2.ColorFillBlend

        blend_FootB_highlight = Foot_Banked_Button1.ColorFillBlend
        blend_FootB_normal = Foot_Banked_Button2.ColorFillBlend

        blend_FootS_highlight = Foot_Static_Button1.ColorFillBlend
        blend_FootS_normal = Foot_Static_Button2.ColorFillBlend

        ' Map buttons reuse the device colours rather than having blends of their own.
        blend_map_highlight = blend_device_highlight
        blend_map_normal = blend_device_normal

        blend_pedal_highlight = Pedal_Button1.ColorFillBlend
        blend_pedal_normal = Pedal_Button2.ColorFillBlend


        ' ReDim with an upper bound of 31 gives 32 slots, 0 to 31.
        ReDim Foot_buttons(31)
        Foot_buttons(0) = Foot_Static_Button1
        Foot_buttons(1) = Foot_Static_Button2
        Foot_buttons(2) = Foot_Static_Button3
        Foot_buttons(3) = Foot_Static_Button4
        Foot_buttons(4) = Foot_Static_Button5
        Foot_buttons(5) = Foot_Static_Button6
        Foot_buttons(6) = Foot_Static_Button7
        Foot_buttons(7) = Foot_Static_Button8
        Foot_buttons(8) = Foot_Static_Button9
        Foot_buttons(9) = Foot_Static_Button10
        Foot_buttons(10) = Foot_Static_Button11
        Foot_buttons(11) = Foot_Static_Button12
        Foot_buttons(12) = Foot_Static_Button13
        Foot_buttons(13) = Foot_Static_Button14
        Foot_buttons(14) = Foot_Static_Button15
        Foot_buttons(15) = Foot_Static_Button16
        ' Banked buttons start at index 16, after the 16 static ones.
        Foot_buttons(16) = Foot_Banked_Button1
        Foot_buttons(17) = Foot_Banked_Button2
        Foot_buttons(18) = Foot_Banked_Button3
        Foot_buttons(19) = Foot_Banked_Button4
        Foot_buttons(20) = Foot_Banked_Button5
        Foot_buttons(21) = Foot_Banked_Button6
        Foot_buttons(22) = Foot_Banked_Button7
        Foot_buttons(23) = Foot_Banked_Button8
        Foot_buttons(24) = Foot_Banked_Button9
        Foot_buttons(25) = Foot_Banked_Button10
        Foot_buttons(26) = Foot_Banked_Button11
        Foot_buttons(27) = Foot_Banked_Button12
        Foot_buttons(28) = Foot_Banked_Button13
        Foot_buttons(29) = Foot_Banked_Button14
        Foot_buttons(30) = Foot_Banked_Button15
        Foot_buttons(31) = Foot_Banked_Button16


        ' Seven device buttons, 0 to 6.
        ReDim Device_buttons(6)
        Device_buttons(0) = Device_ButtonA1
        Device_buttons(1) = Device_ButtonA2
        Device_buttons(2) = Device_ButtonA3
        Device_buttons(3) = Device_ButtonA4
        Device_buttons(4) = Device_ButtonA5
        Device_buttons(5) = Device_ButtonA6
        Device_buttons(6) = Device_ButtonA7

        ReDim Pedal_buttons(7)
        Pedal_buttons(0) = Pedal_Button1
        Pedal_buttons(1) = Pedal_Button2
        Pedal_buttons(2) = Pedal_Button3
        Pedal_buttons(3) = Pedal_Button4
        Pedal_buttons(4) = Pedal_Button5
        Pedal_buttons(5) = Pedal_Button6
        Pedal_buttons(6) = Pedal_Button7
        Pedal_buttons(7) = Pedal_Button8

        ' The NONE button sits after the six numbered swap buttons.
        ReDim PedalSwap_buttons(6)
        PedalSwap_buttons(0) = Master_PedalSwap1_Button
        PedalSwap_buttons(1) = Master_PedalSwap2_Button
        PedalSwap_buttons(2) = Master_PedalSwap3_Button
        PedalSwap_buttons(3) = Master_PedalSwap4_Button
        PedalSwap_buttons(4) = Master_PedalSwap5_Button
        PedalSwap_buttons(5) = Master_PedalSwap6_Button
        PedalSwap_buttons(6) = Master_PedalSwapNONE_Button

        ReDim Pedal_labels(7)
        Pedal_labels(0) = Pedal_Info_Label1
        Pedal_labels(1) = Pedal_Info_Label2
        Pedal_labels(2) = Pedal_Info_Label3
        Pedal_labels(3) = Pedal_Info_Label4
        Pedal_labels(4) = Pedal_Info_Label5
        Pedal_labels(5) = Pedal_Info_Label6
        Pedal_labels(6) = Pedal_Info_Label7
        Pedal_labels(7) = Pedal_Info_Label8

        'initialize the editor structures
        BS_Master = New PBObjects.Master_BS_Data
        ' The constructor gets the one-based device number while channel is zero-based. For
        ' example, index 2 becomes device 3 on channel 2, which a channel box would show as 3, as
        ' with the +1 used for the master channel below.
        For x = 0 To 6 Step 1
            BS_Device(x) = New PBObjects.Device_BS_Data(x + 1)
            BS_Device(x).channel = x
        Next

        ' Thirty-two message steps, shown as 1 to 32.
        For x = 0 To 31 Step 1
            Me.PatchStep_ListBox.Items.Add("MIDI Message " & x + 1)
        Next

        'add cues
        For index = 0 To 127
            ' These entries are replaced further down, where Cue_ListBox is cleared and refilled
            ' with patch names.
            Cue_ListBox.Items.Add("Cue " & index + 1)
        Next


        'add some items to combobox views
        ' Values 0 to 127, the range of a MIDI data byte.
        For index = 0 To 127
            Patch_ComboBox_entry.Items.Add(index)
            Pedal_Patch_ComboBox_Event.Items.Add(index)
            Foot_ComboBox_Event.Items.Add(index)
        Next

        'populate cuelist_combobox for viewing
        Cuelist_ListBox.Items.Clear()
        For index = 0 To 19
            ' Twenty cuelists. The items are the cuelist objects themselves, so each list shows
            ' whatever their ToString returns, and list index equals cuelist index.
            Cuelist_ListBox.Items.Add(BS_Master.cuelist(index))
            'update the cuelist selection drop downs
            Master_ActiveCuelist1_Combo.Items.Add(BS_Master.cuelist(index))
            Master_ActiveCuelist2_Combo.Items.Add(BS_Master.cuelist(index))
        Next
        ' The two active cuelist selectors start on different cuelists, 0 and 1.
        Master_ActiveCuelist1_Combo.SelectedIndex = 0
        Master_ActiveCuelist2_Combo.SelectedIndex = 1

        'poulate the cue object list (drop into a blank cue object to see settings)
        Cue_ListBox.Items.Clear()
        For index = 0 To 127
            ' Each row pairs the cue index with the name of the patch its patchnum points to in
            ' cuelist 0. For example, cue 5 with patchnum 12 shows "5: " followed by patch 12's
            ' trimmed name.
            Cue_ListBox.Items.Add(index & ": " & BS_Master.patch(BS_Master.cuelist(0).cue(index).patchnum).name.TrimEnd(trimchars))
        Next


        'populate patch device list comboboxes
        Patch_ComboBox_BS.Items.Clear()
        Pedal_Patch_ComboBox_BS.Items.Clear()
        Foot_ComboBox_BS.Items.Clear()
        ' Device entries are labelled 1 to 7 but sit at indexes 0 to 6.
        For index = 0 To 6
            Patch_ComboBox_BS.Items.Add(index + 1 & ": " & BS_Device(index).name.TrimEnd(trimchars))
            Pedal_Patch_ComboBox_BS.Items.Add(index + 1 & ": " & BS_Device(index).name.TrimEnd(trimchars))
            Foot_ComboBox_BS.Items.Add(index + 1 & ": " & BS_Device(index).name.TrimEnd(trimchars))
        Next
        ' The master entry is appended last, so in Foot_ComboBox_BS index 7 means the master,
        ' labelled "0:", after the seven devices.
        Foot_ComboBox_BS.Items.Add("0: " & BS_Master.name.TrimEnd(trimchars))

        'populate the patch combobox for each cue
        Cue_Combo_PatchSelect.Items.Clear()
        For index = 0 To 127
            Cue_Combo_PatchSelect.Items.Add(index & ": " & BS_Master.patch(index).name.TrimEnd(trimchars))
        Next
        ' "EOCL" lands at index 128, directly after patches 0 to 127.
        Cue_Combo_PatchSelect.Items.Add("EOCL")
        'end master 'cuelist' tab initialization

        'update master/device tabpage
        Master_NameBox.Text = BS_Master.name.TrimEnd(trimchars)
        ' The stored channel is zero-based and the box shows it one-based: stored 0 displays 1.
        Master_ChannelBox.Value = BS_Master.channel + 1
        'leave pedal assign start on last used 'pedal steps' selected index

        'update master patch tab view box
        'Master
        ListBox_Patchs.Items.Clear()
        ' ListBox_Patchs and Pedal_Patch_ListBox are filled with identical text, so an index in
        ' one names the same patch in the other.
        Pedal_Patch_ListBox.ClearSelected()
        For index = 0 To 127
            ListBox_Patchs.Items.Add(index & ": " & BS_Master.patch(index).name.TrimEnd(trimchars))
            Pedal_Patch_ListBox.Items.Add(index & ": " & BS_Master.patch(index).name.TrimEnd(trimchars))
        Next
        ' Setting SelectedIndex raises the list's selection-changed event, which is why it is done
        ' only after the items exist.
        ListBox_Patchs.SelectedIndex = 0

        'setup interface
        'leave device hidden on master tab

        'patchview tab
        PatchStep_ListBox.SelectedIndex = 0
        'end patchview tab

        'end device listing tab

        Pedal_Patch_ListBox.SelectedIndex = 0
        'end saved data tab

        'displays - all things that look at combo boxes need to be setup or breaks
        Cuelist_ListBox.SelectedIndex = 0
        ' Index 0 refers to the patch-name rows built above, not to the first "Cue n" rows.
        Cue_ListBox.SelectedIndex = 0


        ' These are set after the selections above have raised their events, so the editor starts
        ' on item 0 whatever those events did.
        currentDeviceNum = 0
        currentMapNum = 0
        currentPatch = 0
        currentPatchStep = 0
        currentCuelist = 0
        currentCue = 0
        currentMapStep = 0
        'select starting objects 
        currentProgramChange = 0
        currentControlChange = 0

        'make the update calls after the data should have loaded
        ListBox_Patchs.SelectedIndex = 0

        'fake_click device button
        'update interface (setup any display_combobox and listbox elements)
        Device_Button_Click(Device_ButtonA1, New System.EventArgs)
        ' The click handlers are called directly with empty EventArgs to reuse their selection
        ' logic for device A1 and pedal 1.
        Pedal_Button_Click(Pedal_Button1, New System.EventArgs)
        update_master_selection()
        update_cue_listbox_display()
        update_cuelist_selection()
        update_map_display()
        update_device_display()
        update_device_buttons()
        update_pedal_display()
        update_PatchStep_ListBox()
        update_footswitch_display()
        ' Selecting footswitch 1 comes after update_footswitch_display, so the first static button
        ' is the current foot at startup.
        Foot_Static_Button_Click(Foot_Static_Button1, New System.EventArgs)

        'copy interface positions to array
        For index = 0 To 31
            ' Defaults are read from the designer layout before any saved positions are applied,
            ' so they keep the designer's placement.
            Foot_Default_Locations(index) = Foot_buttons(index).Location
        Next

        'set foot positions from settings file if any are set
        If My.Settings.FootSwitch_Positions = "" Then
            ' A copy, so that moving a button leaves the defaults that a reset goes back to.
            Foot_Locations = Foot_Default_Locations.Clone()
        Else
            Dim positions() As String
            Dim point() As String
            ' The setting must hold at least 32 tab-separated "X,Y" pairs, such as "10,20" then a
            ' tab then "30,40". Fewer pairs raise an index error, and a non-numeric part makes
            ' CInt throw.
            positions = Split(My.Settings.FootSwitch_Positions, vbTab)
            For index = 0 To 31
                point = positions(index).Split(",".ToCharArray)
                Foot_Locations(index).X = CInt(point(0))
                Foot_Locations(index).Y = CInt(point(1))

                Foot_buttons(index).Location = Foot_Locations(index)
            Next
        End If

        version_label.Text = version_string
        ' Help text for the device value-label editor. It explains that blank labels inherit the
        ' nearest label above them and that 'EOM' marks the end of the values.
        Devie_VM_help_label.Text = "Place label data into the CC values in the list" & vbCrLf & _
                        "Any blank CC that has a blank label will track upward in the list looking for a label" & vbCrLf & _
                        "The tracked label will be displayed" & vbCrLf & vbCrLf & _
                        "So if the same text is to appear over multiple sequential values -" & vbCrLf & _
                        "you only need to enter the label once" & vbCrLf & vbCrLf & _
                        "End Of Midi can be triggered by 'EOM' (without quotes)" & vbCrLf & _
                        "PB will warn of any values triggered that are equal to or above EOM" & vbCrLf & _
                        "This is useful for things like Amp type - where only the first 30 or so values are relevant"

        ' Lists the available MIDI output and input ports for the user to choose from.
        midihelp.fill_outputdevice_combobox(MidiOut_ComboBox)
        midihelp.fill_inputdevice_combobox(MidiIn_ComboBox)


        ' Places the upload note exactly over the progress bar so that the two share one spot on
        ' the form.
        Master_Midi_uploadnote_label.Bounds = Master_MIDI_ProgressBar.Bounds
        Master_Midi_uploadnote_label.Location = Master_MIDI_ProgressBar.Location

        Global_Numeric_picID.Value = My.Settings.picID
        Global_Midi_useFB_checkbox.Checked = My.Settings.use_feedback

        currentPedalSwap = 10

        ' Hidden tabs are removed from the TabControl, not just hidden, based on the saved
        ' settings.
        If Not My.Settings.FootTab_visible Then TabControl1.TabPages.Remove(TabMasterFootswitch)
        If Not My.Settings.GigTab_visible Then TabControl1.TabPages.Remove(TabMasterCue)
        Master_pedalswap_group.Visible = My.Settings.PedalSwap_visible
        Relay_GroupBox.Visible = My.Settings.Relay_visible
        'is there something in commandline to load
        If My.Application.CommandLineArgs.Count > 0 Then
            ' The type is decided by the ending, in any case, so "song.pbx" and "SONG.PBX" load as
            ' a project and an argument with no such ending loads nothing.
            If My.Application.CommandLineArgs(0).EndsWith(".pbx", StringComparison.OrdinalIgnoreCase) Then
                Load_PBX(My.Application.CommandLineArgs(0))
            ElseIf My.Application.CommandLineArgs(0).EndsWith(".rbs", StringComparison.OrdinalIgnoreCase) Or My.Application.CommandLineArgs(0).EndsWith(".syx", StringComparison.OrdinalIgnoreCase) Then
                ' Both .rbs and .syx files go through the same loader.
                Load_rbs_syx(My.Application.CommandLineArgs(0))
            End If
        End If
    End Sub
#End Region

#Region "MidiIO Initializations"
    'connect MIDI out with Midi functions
    Public WithEvents Midi_Out As OutputDevice

    'connect MIDI In with Midi functions
    Public WithEvents Midi_In As InputDevice
#End Region

End Class
