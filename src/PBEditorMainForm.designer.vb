Partial Class PBEditorMainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Patch_Numeric_high As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabMasterCue As Dotnetrix.Controls.TabPageEX
    Friend WithEvents Cuelist_Label_Name As System.Windows.Forms.Label
    Friend WithEvents Cuelist_TextBox_Name As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Cue_ListBox As System.Windows.Forms.ListBox
    Friend WithEvents Cuelist_ListBox As System.Windows.Forms.ListBox
    Friend WithEvents Cue_Combo_PatchSelect As System.Windows.Forms.ComboBox
    Friend WithEvents DeviceSettings_Tab As Dotnetrix.Controls.TabPageEX
    Friend WithEvents Cue_GroupBox_PatchSelect As System.Windows.Forms.GroupBox
    Friend WithEvents Device_GroupBox_PC As System.Windows.Forms.GroupBox
    Friend WithEvents Decive_Label_PCName As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Device_GroupBox_VMEdit As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Pedal_Patch_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Pedal_Patch_ComboBox_Event As System.Windows.Forms.ComboBox
    Friend WithEvents Pedal_Patch_ComboBox_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Pedal_Patch_ComboBox_BS As System.Windows.Forms.ComboBox
    Friend WithEvents Pedal_Patch_Numeric_MaxValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Pedal_Patch_ListBox As System.Windows.Forms.ListBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Pedal_Static_NoteLabel As System.Windows.Forms.Label
    Friend WithEvents Pedal_Stati_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Pedal_Static_NoteLabel2 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Pedal_Patch_Numeric_MinValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Foot_GroupBox_MIDI As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Foot_Numeric_OffValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Foot_Label_Action As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Foot_ComboBox_Action As System.Windows.Forms.ComboBox
    Friend WithEvents Foot_ComboBox_Event As System.Windows.Forms.ComboBox
    Friend WithEvents Foot_ComboBox_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Foot_ComboBox_BS As System.Windows.Forms.ComboBox
    Friend WithEvents Foot_Numeric_OnValue As System.Windows.Forms.NumericUpDown

    'Required by the Windows Form Designer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CBlendItems1 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.LightSkyBlue, System.Drawing.Color.RoyalBlue}, New Single() {0.0!, 1.0!})
        Dim CBlendItems2 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.Gainsboro, System.Drawing.Color.SlateGray}, New Single() {0.0!, 1.0!})
        Dim CBlendItems3 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.Moccasin, System.Drawing.Color.DarkOrange}, New Single() {0.0!, 1.0!})
        Dim CBlendItems4 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}, New Single() {0.0!, 1.0!})
        Dim CBlendItems5 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.PaleGreen, System.Drawing.Color.ForestGreen}, New Single() {0.0!, 1.0!})
        Dim CBlendItems6 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DarkGray}, New Single() {0.0!, 1.0!})
        Dim CBlendItems7 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.LightYellow, System.Drawing.Color.Gold}, New Single() {0.0!, 1.0!})
        Dim CBlendItems8 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.Gainsboro, System.Drawing.Color.Gray}, New Single() {0.0!, 1.0!})
        Dim CBlendItems9 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.Gainsboro, System.Drawing.Color.DimGray}, New Single() {0.0!, 1.0!})
        Dim CBlendItems10 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.PaleGreen, System.Drawing.Color.Green}, New Single() {0.0!, 1.0!})
        Dim CBlendItems11 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.LightSalmon, System.Drawing.Color.Red}, New Single() {0.0!, 1.0!})
        Dim CBlendItems12 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.LightYellow, System.Drawing.Color.Goldenrod}, New Single() {0.0!, 1.0!})
        Dim CBlendItems13 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.LightSteelBlue, System.Drawing.Color.SteelBlue}, New Single() {0.0!, 1.0!})
        Dim CBlendItems14 As CButtonLib.cBlendItems = New CButtonLib.cBlendItems(New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.Silver}, New Single() {0.0!, 1.0!})
        Me.Top_Logo = New CButtonLib.CButton()
        Me.version_label = New System.Windows.Forms.Label()
        Me.TabControl1 = New Dotnetrix.Controls.TabControlEX()
        Me.TabMasterSettings = New Dotnetrix.Controls.TabPageEX()
        Me.TabMasterPatch = New Dotnetrix.Controls.TabPageEX()
        Me.TabMasterPedal = New Dotnetrix.Controls.TabPageEX()
        Me.TabMasterFootswitch = New Dotnetrix.Controls.TabPageEX()
        Me.TabMasterCue = New Dotnetrix.Controls.TabPageEX()
        Me.TabDevice = New Dotnetrix.Controls.TabPageEX()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Foot_Timer_drag = New System.Windows.Forms.Timer(Me.components)
        Me.display_timer = New System.Windows.Forms.Timer(Me.components)
        Me.overlaytimer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Master_Label_Title = New System.Windows.Forms.Label()
        Me.Master_NameBox = New System.Windows.Forms.MaskedTextBox()
        Me.Master_Label_Channel = New System.Windows.Forms.Label()
        Me.Master_ChannelBox = New System.Windows.Forms.NumericUpDown()
        Me.MIDI_GroupBox = New System.Windows.Forms.GroupBox()
        Me.Master_ActiveCuelist1_Label = New System.Windows.Forms.Label()
        Me.Master_ActiveCuelist1_Combo = New System.Windows.Forms.ComboBox()
        Me.Master_ActiveCuelist2_Label = New System.Windows.Forms.Label()
        Me.Master_ActiveCuelist2_Combo = New System.Windows.Forms.ComboBox()
        Me.Master_Button_Save = New CButtonLib.CButton()
        Me.Button_Load = New CButtonLib.CButton()
        Me.Global_Button_Save = New CButtonLib.CButton()
        Me.Global_Button_Load = New CButtonLib.CButton()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.MIDI_Output_label = New System.Windows.Forms.Label()
        Me.MidiOut_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Midi_In_Label = New System.Windows.Forms.Label()
        Me.MidiIn_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Global_label_picID = New System.Windows.Forms.Label()
        Me.Global_Numeric_picID = New System.Windows.Forms.NumericUpDown()
        Me.Global_Midi_useFB_checkbox = New System.Windows.Forms.CheckBox()
        Me.Master_Send_Button = New CButtonLib.CButton()
        Me.Master_cancelUpload_Button = New CButtonLib.CButton()
        Me.Master_MIDI_ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.Master_Midi_uploadnote_label = New System.Windows.Forms.Label()
        Me.ListBox_Patchs = New System.Windows.Forms.ListBox()
        Me.Patch_Button_Pup = New CButtonLib.CButton()
        Me.Patch_Button_Pdown = New CButtonLib.CButton()
        Me.Pedal_CheckBox_MoveSettingsAswell = New System.Windows.Forms.CheckBox()
        Me.Patch_Label_Name = New System.Windows.Forms.Label()
        Me.PatchName_TextBox = New System.Windows.Forms.MaskedTextBox()
        Me.Patch_Matchnames_Button = New CButtonLib.CButton()
        Me.PatchStep_ListBox = New System.Windows.Forms.ListBox()
        Me.PatchStep_Button_Pup = New CButtonLib.CButton()
        Me.PatchStep_Button_Pdown = New CButtonLib.CButton()
        Me.Patch_MIDI_GroupBox = New System.Windows.Forms.GroupBox()
        Me.Patch_Label_MIDI_BS = New System.Windows.Forms.Label()
        Me.Patch_ComboBox_BS = New System.Windows.Forms.ComboBox()
        Me.Patch_Label_MIDI_Type = New System.Windows.Forms.Label()
        Me.Patch_ComboBox_type = New System.Windows.Forms.ComboBox()
        Me.Patch_Label_MIDIEvent = New System.Windows.Forms.Label()
        Me.Patch_ComboBox_entry = New System.Windows.Forms.ComboBox()
        Me.Patch_Label_MIDI_Value = New System.Windows.Forms.Label()
        Me.Patch_Numeric_high = New System.Windows.Forms.NumericUpDown()
        Me.Patch_Button_enabled = New CButtonLib.CButton()
        Me.Patch_Button_MIDI_Copy = New CButtonLib.CButton()
        Me.Patch_Button_MIDI_Paste = New CButtonLib.CButton()
        Me.Patch_PC_Button = New CButtonLib.CButton()
        Me.Relay_GroupBox = New System.Windows.Forms.GroupBox()
        Me.Relay_Button1 = New CButtonLib.CButton()
        Me.Relay_Button2 = New CButtonLib.CButton()
        Me.Relay_Button3 = New CButtonLib.CButton()
        Me.Relay_Button4 = New CButtonLib.CButton()
        Me.Relay_Button5 = New CButtonLib.CButton()
        Me.Relay_Button6 = New CButtonLib.CButton()
        Me.Relay_Button7 = New CButtonLib.CButton()
        Me.Relay_Button8 = New CButtonLib.CButton()
        Me.Relay_Button_NC = New CButtonLib.CButton()
        Me.Relay_Button_ON = New CButtonLib.CButton()
        Me.Relay_Button_OFF = New CButtonLib.CButton()
        Me.Pedal_LayoutPane = New System.Windows.Forms.TableLayoutPanel()
        Me.Pedal_Button1 = New CButtonLib.CButton()
        Me.Pedal_Button2 = New CButtonLib.CButton()
        Me.Pedal_Button3 = New CButtonLib.CButton()
        Me.Pedal_Button4 = New CButtonLib.CButton()
        Me.Pedal_Button5 = New CButtonLib.CButton()
        Me.Pedal_Button6 = New CButtonLib.CButton()
        Me.Pedal_Button7 = New CButtonLib.CButton()
        Me.Pedal_Button8 = New CButtonLib.CButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Pedal_Info_Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Pedal_Info_Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Pedal_Info_Label3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.Pedal_Info_Label4 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.Pedal_Info_Label5 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.Pedal_Info_Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.Pedal_Info_Label7 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.Pedal_Info_Label8 = New System.Windows.Forms.Label()
        Me.Pedal_Patch_ListBox = New System.Windows.Forms.ListBox()
        Me.Pedal_Button_Pup = New CButtonLib.CButton()
        Me.Pedal_Button_Pdown = New CButtonLib.CButton()
        Me.Pedal_Patch_GroupBox = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Pedal_Patch_ComboBox_BS = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Pedal_Patch_ComboBox_Type = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Pedal_Patch_ComboBox_Event = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Pedal_Patch_Numeric_MaxValue = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Pedal_Patch_Numeric_MinValue = New System.Windows.Forms.NumericUpDown()
        Me.Pedal_Button_Copy = New CButtonLib.CButton()
        Me.Pedal_Button_Paste = New CButtonLib.CButton()
        Me.Pedal_Static_NoteLabel = New System.Windows.Forms.Label()
        Me.Pedal_Stati_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Pedal_Static_NoteLabel2 = New System.Windows.Forms.Label()
        Me.Pedal_Button_DynToStatic = New CButtonLib.CButton()
        Me.Master_pedalswap_group = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Master_PedalSwap1_Button = New CButtonLib.CButton()
        Me.Master_PedalSwap2_Button = New CButtonLib.CButton()
        Me.Master_PedalSwap3_Button = New CButtonLib.CButton()
        Me.Master_PedalSwap4_Button = New CButtonLib.CButton()
        Me.Master_PedalSwap5_Button = New CButtonLib.CButton()
        Me.Master_PedalSwap6_Button = New CButtonLib.CButton()
        Me.Master_PedalSwapNONE_Button = New CButtonLib.CButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Foot_Static_Button1 = New CButtonLib.CButton()
        Me.Foot_Static_Button2 = New CButtonLib.CButton()
        Me.Foot_Static_Button3 = New CButtonLib.CButton()
        Me.Foot_Static_Button4 = New CButtonLib.CButton()
        Me.Foot_Static_Button5 = New CButtonLib.CButton()
        Me.Foot_Static_Button6 = New CButtonLib.CButton()
        Me.Foot_Static_Button7 = New CButtonLib.CButton()
        Me.Foot_Static_Button8 = New CButtonLib.CButton()
        Me.Foot_Static_Button9 = New CButtonLib.CButton()
        Me.Foot_Static_Button10 = New CButtonLib.CButton()
        Me.Foot_Static_Button11 = New CButtonLib.CButton()
        Me.Foot_Static_Button12 = New CButtonLib.CButton()
        Me.Foot_Static_Button13 = New CButtonLib.CButton()
        Me.Foot_Static_Button14 = New CButtonLib.CButton()
        Me.Foot_Static_Button15 = New CButtonLib.CButton()
        Me.Foot_Static_Button16 = New CButtonLib.CButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Foot_Banked_Button1 = New CButtonLib.CButton()
        Me.Foot_Banked_Button2 = New CButtonLib.CButton()
        Me.Foot_Banked_Button3 = New CButtonLib.CButton()
        Me.Foot_Banked_Button4 = New CButtonLib.CButton()
        Me.Foot_Banked_Button5 = New CButtonLib.CButton()
        Me.Foot_Banked_Button6 = New CButtonLib.CButton()
        Me.Foot_Banked_Button7 = New CButtonLib.CButton()
        Me.Foot_Banked_Button8 = New CButtonLib.CButton()
        Me.Foot_Banked_Button9 = New CButtonLib.CButton()
        Me.Foot_Banked_Button10 = New CButtonLib.CButton()
        Me.Foot_Banked_Button11 = New CButtonLib.CButton()
        Me.Foot_Banked_Button12 = New CButtonLib.CButton()
        Me.Foot_Banked_Button13 = New CButtonLib.CButton()
        Me.Foot_Banked_Button14 = New CButtonLib.CButton()
        Me.Foot_Banked_Button15 = New CButtonLib.CButton()
        Me.Foot_Banked_Button16 = New CButtonLib.CButton()
        Me.Foot_Label_holdbuttons = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Foot_Label_Bank = New System.Windows.Forms.Label()
        Me.Foot_Numeric_BankSelect = New System.Windows.Forms.NumericUpDown()
        Me.Foot_GroupBox_MIDI = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Foot_ComboBox_BS = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Foot_ComboBox_Type = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Foot_ComboBox_Event = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Foot_Numeric_OnValue = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Foot_Numeric_OffValue = New System.Windows.Forms.NumericUpDown()
        Me.Foot_Label_Action = New System.Windows.Forms.Label()
        Me.Foot_ComboBox_Action = New System.Windows.Forms.ComboBox()
        Me.Foot_overlay_display_label = New System.Windows.Forms.Label()
        Me.Foot_Button_Copy = New CButtonLib.CButton()
        Me.Foot_Button_Paste = New CButtonLib.CButton()
        Me.Foot_Button_MakeBankedSame = New CButtonLib.CButton()
        Me.Foot_Button_AutoPC = New CButtonLib.CButton()
        Me.Foot_Button_ResetPos = New CButtonLib.CButton()
        Me.Cuelist_ListBox = New System.Windows.Forms.ListBox()
        Me.Button_Cuelist_Up = New CButtonLib.CButton()
        Me.Button_Cuelist_Down = New CButtonLib.CButton()
        Me.Cuelist_Label_Name = New System.Windows.Forms.Label()
        Me.Cuelist_TextBox_Name = New System.Windows.Forms.MaskedTextBox()
        Me.Cue_ListBox = New System.Windows.Forms.ListBox()
        Me.Button_Cuelist_patchUp = New CButtonLib.CButton()
        Me.Button_Cuelist_patchDown = New CButtonLib.CButton()
        Me.Cue_GroupBox_PatchSelect = New System.Windows.Forms.GroupBox()
        Me.Cue_Combo_PatchSelect = New System.Windows.Forms.ComboBox()
        Me.Cuelist_help_label = New System.Windows.Forms.Label()
        Me.Device_Panel = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Device_ButtonA1 = New CButtonLib.CButton()
        Me.Device_ButtonA2 = New CButtonLib.CButton()
        Me.Device_ButtonA3 = New CButtonLib.CButton()
        Me.Device_ButtonA4 = New CButtonLib.CButton()
        Me.Device_ButtonA5 = New CButtonLib.CButton()
        Me.Device_ButtonA6 = New CButtonLib.CButton()
        Me.Device_ButtonA7 = New CButtonLib.CButton()
        Me.Device_TabControl = New Dotnetrix.Controls.TabControlEX()
        Me.DeviceSettings_Tab = New Dotnetrix.Controls.TabPageEX()
        Me.Program_Tab = New Dotnetrix.Controls.TabPageEX()
        Me.Control_Tab = New Dotnetrix.Controls.TabPageEX()
        Me.ValueMap_Tab = New Dotnetrix.Controls.TabPageEX()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Device_Label_Name = New System.Windows.Forms.Label()
        Me.Device_TextBox_Title = New System.Windows.Forms.MaskedTextBox()
        Me.Device_Label_Channel = New System.Windows.Forms.Label()
        Me.Device_Box_Channel = New System.Windows.Forms.NumericUpDown()
        Me.Device_Button_Save = New CButtonLib.CButton()
        Me.Device_Button_Load = New CButtonLib.CButton()
        Me.Device_ListBox_PC = New System.Windows.Forms.ListBox()
        Me.Button_Progchange_Up = New CButtonLib.CButton()
        Me.Button_Progchange_Down = New CButtonLib.CButton()
        Me.Device_GroupBox_PC = New System.Windows.Forms.GroupBox()
        Me.Decive_Label_PCName = New System.Windows.Forms.Label()
        Me.Device_Box_PC_Name = New System.Windows.Forms.MaskedTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PC_Foot_CheckBox_MoveSettingsAswell = New System.Windows.Forms.CheckBox()
        Me.PC_Patch_CheckBox_MoveSettingsAswell = New System.Windows.Forms.CheckBox()
        Me.Device_ListBox_CC = New System.Windows.Forms.ListBox()
        Me.Button_Control_Up = New CButtonLib.CButton()
        Me.Button_Control_Down = New CButtonLib.CButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Device_Label_CCname = New System.Windows.Forms.Label()
        Me.Device_Box_CC_Name = New System.Windows.Forms.MaskedTextBox()
        Me.Device_Label_handlerCC = New System.Windows.Forms.Label()
        Me.Device_Combo_Handler = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CC_Foot_CheckBox_MoveSettingsAswell = New System.Windows.Forms.CheckBox()
        Me.CC_Pedal_CheckBox_MoveSettingsAswell = New System.Windows.Forms.CheckBox()
        Me.CC_Patch_CheckBox_MoveSettingsAswell = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Map_Button1 = New CButtonLib.CButton()
        Me.Map_Button2 = New CButtonLib.CButton()
        Me.Map_Button3 = New CButtonLib.CButton()
        Me.Map_Button4 = New CButtonLib.CButton()
        Me.Map_Button5 = New CButtonLib.CButton()
        Me.Map_Button6 = New CButtonLib.CButton()
        Me.Map_Button7 = New CButtonLib.CButton()
        Me.Map_Button8 = New CButtonLib.CButton()
        Me.Map_Button9 = New CButtonLib.CButton()
        Me.Map_Button10 = New CButtonLib.CButton()
        Me.Device_ListBox_VM = New System.Windows.Forms.ListBox()
        Me.Button_Valuemap_Up = New CButtonLib.CButton()
        Me.Button_Valuemap_Down = New CButtonLib.CButton()
        Me.Device_GroupBox_VMEdit = New System.Windows.Forms.GroupBox()
        Me.Device_Label_VMname = New System.Windows.Forms.Label()
        Me.Device_Box_VM_Name = New System.Windows.Forms.MaskedTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Device_VM_assigned_label = New System.Windows.Forms.Label()
        Me.Devie_VM_help_label = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabMasterSettings.SuspendLayout()
        Me.TabMasterPatch.SuspendLayout()
        Me.TabMasterPedal.SuspendLayout()
        Me.TabMasterFootswitch.SuspendLayout()
        Me.TabMasterCue.SuspendLayout()
        Me.TabDevice.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.MIDI_GroupBox.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.Patch_MIDI_GroupBox.SuspendLayout()
        Me.Relay_GroupBox.SuspendLayout()
        Me.Pedal_LayoutPane.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.TableLayoutPanel9.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel13.SuspendLayout()
        Me.Pedal_Patch_GroupBox.SuspendLayout()
        Me.Master_pedalswap_group.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Foot_GroupBox_MIDI.SuspendLayout()
        Me.Cue_GroupBox_PatchSelect.SuspendLayout()
        Me.Device_Panel.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.Device_TabControl.SuspendLayout()
        Me.DeviceSettings_Tab.SuspendLayout()
        Me.Program_Tab.SuspendLayout()
        Me.Control_Tab.SuspendLayout()
        Me.ValueMap_Tab.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Device_GroupBox_PC.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Device_GroupBox_VMEdit.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Master_ChannelBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Global_Numeric_picID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Patch_Numeric_high, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pedal_Patch_Numeric_MaxValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pedal_Patch_Numeric_MinValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Foot_Numeric_BankSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Foot_Numeric_OnValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Foot_Numeric_OffValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Device_Box_Channel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Top_Logo
        '
        Me.Top_Logo.ColorFillBlend = CBlendItems14
        Me.Top_Logo.Location = New System.Drawing.Point(12, 6)
        Me.Top_Logo.Name = "Top_Logo"
        Me.Top_Logo.Size = New System.Drawing.Size(230, 44)
        Me.Top_Logo.TabIndex = 0
        Me.Top_Logo.Text = "PB Editor"
        '
        'version_label
        '
        Me.version_label.AutoSize = True
        Me.version_label.Location = New System.Drawing.Point(256, 22)
        Me.version_label.Name = "version_label"
        Me.version_label.TabIndex = 1
        Me.version_label.Text = "Version"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabMasterSettings)
        Me.TabControl1.Controls.Add(Me.TabMasterPatch)
        Me.TabControl1.Controls.Add(Me.TabMasterPedal)
        Me.TabControl1.Controls.Add(Me.TabMasterFootswitch)
        Me.TabControl1.Controls.Add(Me.TabMasterCue)
        Me.TabControl1.Controls.Add(Me.TabDevice)
        Me.TabControl1.Location = New System.Drawing.Point(12, 56)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(976, 652)
        Me.TabControl1.TabIndex = 2
        '
        'TabMasterSettings
        '
        Me.TabMasterSettings.Controls.Add(Me.Panel2)
        Me.TabMasterSettings.Location = New System.Drawing.Point(4, 22)
        Me.TabMasterSettings.Name = "TabMasterSettings"
        Me.TabMasterSettings.Size = New System.Drawing.Size(968, 626)
        Me.TabMasterSettings.TabIndex = 0
        Me.TabMasterSettings.Text = "Master and Settings"
        '
        'TabMasterPatch
        '
        Me.TabMasterPatch.Controls.Add(Me.ListBox_Patchs)
        Me.TabMasterPatch.Controls.Add(Me.Patch_Button_Pup)
        Me.TabMasterPatch.Controls.Add(Me.Patch_Button_Pdown)
        Me.TabMasterPatch.Controls.Add(Me.Pedal_CheckBox_MoveSettingsAswell)
        Me.TabMasterPatch.Controls.Add(Me.Patch_Label_Name)
        Me.TabMasterPatch.Controls.Add(Me.PatchName_TextBox)
        Me.TabMasterPatch.Controls.Add(Me.Patch_Matchnames_Button)
        Me.TabMasterPatch.Controls.Add(Me.PatchStep_ListBox)
        Me.TabMasterPatch.Controls.Add(Me.PatchStep_Button_Pup)
        Me.TabMasterPatch.Controls.Add(Me.PatchStep_Button_Pdown)
        Me.TabMasterPatch.Controls.Add(Me.Patch_MIDI_GroupBox)
        Me.TabMasterPatch.Controls.Add(Me.Relay_GroupBox)
        Me.TabMasterPatch.Location = New System.Drawing.Point(4, 22)
        Me.TabMasterPatch.Name = "TabMasterPatch"
        Me.TabMasterPatch.Size = New System.Drawing.Size(968, 626)
        Me.TabMasterPatch.TabIndex = 1
        Me.TabMasterPatch.Text = "Patches"
        '
        'TabMasterPedal
        '
        Me.TabMasterPedal.Controls.Add(Me.Pedal_LayoutPane)
        Me.TabMasterPedal.Controls.Add(Me.Pedal_Patch_ListBox)
        Me.TabMasterPedal.Controls.Add(Me.Pedal_Button_Pup)
        Me.TabMasterPedal.Controls.Add(Me.Pedal_Button_Pdown)
        Me.TabMasterPedal.Controls.Add(Me.Pedal_Patch_GroupBox)
        Me.TabMasterPedal.Controls.Add(Me.Pedal_Static_NoteLabel)
        Me.TabMasterPedal.Controls.Add(Me.Pedal_Stati_CheckBox)
        Me.TabMasterPedal.Controls.Add(Me.Pedal_Static_NoteLabel2)
        Me.TabMasterPedal.Controls.Add(Me.Pedal_Button_DynToStatic)
        Me.TabMasterPedal.Controls.Add(Me.Master_pedalswap_group)
        Me.TabMasterPedal.Location = New System.Drawing.Point(4, 22)
        Me.TabMasterPedal.Name = "TabMasterPedal"
        Me.TabMasterPedal.Size = New System.Drawing.Size(968, 626)
        Me.TabMasterPedal.TabIndex = 2
        Me.TabMasterPedal.Text = "Pedals"
        '
        'TabMasterFootswitch
        '
        Me.TabMasterFootswitch.Controls.Add(Me.Label20)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button1)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button2)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button3)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button4)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button5)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button6)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button7)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button8)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button9)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button10)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button11)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button12)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button13)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button14)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button15)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Static_Button16)
        Me.TabMasterFootswitch.Controls.Add(Me.Label21)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button1)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button2)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button3)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button4)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button5)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button6)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button7)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button8)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button9)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button10)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button11)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button12)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button13)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button14)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button15)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Banked_Button16)
        Me.TabMasterFootswitch.Controls.Add(Me.Foot_Label_holdbuttons)
        Me.TabMasterFootswitch.Controls.Add(Me.Panel1)
        Me.TabMasterFootswitch.Location = New System.Drawing.Point(4, 22)
        Me.TabMasterFootswitch.Name = "TabMasterFootswitch"
        Me.TabMasterFootswitch.Size = New System.Drawing.Size(968, 626)
        Me.TabMasterFootswitch.TabIndex = 3
        Me.TabMasterFootswitch.Text = "Footswitches"
        '
        'TabMasterCue
        '
        Me.TabMasterCue.Controls.Add(Me.Cuelist_ListBox)
        Me.TabMasterCue.Controls.Add(Me.Button_Cuelist_Up)
        Me.TabMasterCue.Controls.Add(Me.Button_Cuelist_Down)
        Me.TabMasterCue.Controls.Add(Me.Cuelist_Label_Name)
        Me.TabMasterCue.Controls.Add(Me.Cuelist_TextBox_Name)
        Me.TabMasterCue.Controls.Add(Me.Cue_ListBox)
        Me.TabMasterCue.Controls.Add(Me.Button_Cuelist_patchUp)
        Me.TabMasterCue.Controls.Add(Me.Button_Cuelist_patchDown)
        Me.TabMasterCue.Controls.Add(Me.Cue_GroupBox_PatchSelect)
        Me.TabMasterCue.Controls.Add(Me.Cuelist_help_label)
        Me.TabMasterCue.Location = New System.Drawing.Point(4, 22)
        Me.TabMasterCue.Name = "TabMasterCue"
        Me.TabMasterCue.Size = New System.Drawing.Size(968, 626)
        Me.TabMasterCue.TabIndex = 4
        Me.TabMasterCue.Text = "Cuelists"
        '
        'TabDevice
        '
        Me.TabDevice.Controls.Add(Me.Device_Panel)
        Me.TabDevice.Location = New System.Drawing.Point(4, 22)
        Me.TabDevice.Name = "TabDevice"
        Me.TabDevice.Size = New System.Drawing.Size(968, 626)
        Me.TabDevice.TabIndex = 5
        Me.TabDevice.Text = "Devices"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 10)
        Me.Label1.TabIndex = 3
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 10)
        Me.Label2.TabIndex = 4
        Me.Label2.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(10, 10)
        Me.ComboBox1.TabIndex = 5
        Me.ComboBox1.Visible = False
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(10, 10)
        Me.MaskedTextBox1.TabIndex = 6
        Me.MaskedTextBox1.Visible = False
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(10, 10)
        Me.CheckBox3.TabIndex = 7
        Me.CheckBox3.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 10)
        Me.Label3.TabIndex = 8
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 10)
        Me.Label4.TabIndex = 9
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 10)
        Me.Label5.TabIndex = 10
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 10)
        Me.Label6.TabIndex = 11
        Me.Label6.Visible = False
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(10, 10)
        Me.ComboBox2.TabIndex = 12
        Me.ComboBox2.Visible = False
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(10, 10)
        Me.ComboBox3.TabIndex = 13
        Me.ComboBox3.Visible = False
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(10, 10)
        Me.ComboBox4.TabIndex = 14
        Me.ComboBox4.Visible = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(0, 0)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(10, 10)
        Me.NumericUpDown1.TabIndex = 15
        Me.NumericUpDown1.Visible = False
        '
        'Foot_Timer_drag
        '
        Me.Foot_Timer_drag.Interval = 100
        '
        'display_timer
        '
        Me.display_timer.Interval = 100
        '
        'overlaytimer
        '
        Me.overlaytimer.Enabled = True
        Me.overlaytimer.Interval = 500
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Bank Files (*.syx;*.rbs)|*.syx;*.rbs|Bank SysEx (*.syx)|*.syx|Bank Image (*.rbs)|*.rbs"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Bank SysEx (*.syx)|*.syx|Bank Image (*.rbs)|*.rbs"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "PB Setup (*.pbx)|*.pbx"
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.Filter = "PB Setup (*.pbx)|*.pbx"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel2.Controls.Add(Me.MIDI_GroupBox)
        Me.Panel2.Controls.Add(Me.Master_ActiveCuelist1_Label)
        Me.Panel2.Controls.Add(Me.Master_ActiveCuelist1_Combo)
        Me.Panel2.Controls.Add(Me.Master_ActiveCuelist2_Label)
        Me.Panel2.Controls.Add(Me.Master_ActiveCuelist2_Combo)
        Me.Panel2.Controls.Add(Me.Master_Button_Save)
        Me.Panel2.Controls.Add(Me.Button_Load)
        Me.Panel2.Controls.Add(Me.Global_Button_Save)
        Me.Panel2.Controls.Add(Me.Global_Button_Load)
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(950, 610)
        Me.Panel2.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Master_Label_Title, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Master_NameBox, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Master_Label_Channel, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Master_ChannelBox, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(20, 20)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(420, 60)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Master_Label_Title
        '
        Me.Master_Label_Title.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Master_Label_Title.AutoSize = True
        Me.Master_Label_Title.Name = "Master_Label_Title"
        Me.Master_Label_Title.TabIndex = 0
        Me.Master_Label_Title.Text = "Master Name"
        '
        'Master_NameBox
        '
        Me.Master_NameBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Master_NameBox.Location = New System.Drawing.Point(0, 0)
        Me.Master_NameBox.Name = "Master_NameBox"
        Me.Master_NameBox.Size = New System.Drawing.Size(180, 20)
        Me.Master_NameBox.TabIndex = 1
        '
        'Master_Label_Channel
        '
        Me.Master_Label_Channel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Master_Label_Channel.AutoSize = True
        Me.Master_Label_Channel.Name = "Master_Label_Channel"
        Me.Master_Label_Channel.TabIndex = 2
        Me.Master_Label_Channel.Text = "Channel"
        '
        'Master_ChannelBox
        '
        Me.Master_ChannelBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Master_ChannelBox.Location = New System.Drawing.Point(0, 0)
        Me.Master_ChannelBox.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.Master_ChannelBox.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Master_ChannelBox.Name = "Master_ChannelBox"
        Me.Master_ChannelBox.Size = New System.Drawing.Size(60, 20)
        Me.Master_ChannelBox.TabIndex = 3
        Me.Master_ChannelBox.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'MIDI_GroupBox
        '
        Me.MIDI_GroupBox.Controls.Add(Me.TableLayoutPanel6)
        Me.MIDI_GroupBox.Controls.Add(Me.Global_label_picID)
        Me.MIDI_GroupBox.Controls.Add(Me.Global_Numeric_picID)
        Me.MIDI_GroupBox.Controls.Add(Me.Global_Midi_useFB_checkbox)
        Me.MIDI_GroupBox.Controls.Add(Me.Master_Send_Button)
        Me.MIDI_GroupBox.Controls.Add(Me.Master_cancelUpload_Button)
        Me.MIDI_GroupBox.Controls.Add(Me.Master_MIDI_ProgressBar)
        Me.MIDI_GroupBox.Controls.Add(Me.Master_Midi_uploadnote_label)
        Me.MIDI_GroupBox.Location = New System.Drawing.Point(2, 99)
        Me.MIDI_GroupBox.Name = "MIDI_GroupBox"
        Me.MIDI_GroupBox.Size = New System.Drawing.Size(440, 200)
        Me.MIDI_GroupBox.TabIndex = 1
        Me.MIDI_GroupBox.Text = "MIDI"
        '
        'Master_ActiveCuelist1_Label
        '
        Me.Master_ActiveCuelist1_Label.Location = New System.Drawing.Point(480, 24)
        Me.Master_ActiveCuelist1_Label.Name = "Master_ActiveCuelist1_Label"
        Me.Master_ActiveCuelist1_Label.Size = New System.Drawing.Size(110, 13)
        Me.Master_ActiveCuelist1_Label.TabIndex = 2
        Me.Master_ActiveCuelist1_Label.Text = "Active Cuelist 1"
        '
        'Master_ActiveCuelist1_Combo
        '
        Me.Master_ActiveCuelist1_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Master_ActiveCuelist1_Combo.Location = New System.Drawing.Point(600, 20)
        Me.Master_ActiveCuelist1_Combo.Name = "Master_ActiveCuelist1_Combo"
        Me.Master_ActiveCuelist1_Combo.Size = New System.Drawing.Size(200, 21)
        Me.Master_ActiveCuelist1_Combo.TabIndex = 3
        Me.Master_ActiveCuelist1_Combo.Tag = 0
        '
        'Master_ActiveCuelist2_Label
        '
        Me.Master_ActiveCuelist2_Label.Location = New System.Drawing.Point(480, 54)
        Me.Master_ActiveCuelist2_Label.Name = "Master_ActiveCuelist2_Label"
        Me.Master_ActiveCuelist2_Label.Size = New System.Drawing.Size(110, 13)
        Me.Master_ActiveCuelist2_Label.TabIndex = 4
        Me.Master_ActiveCuelist2_Label.Text = "Active Cuelist 2"
        '
        'Master_ActiveCuelist2_Combo
        '
        Me.Master_ActiveCuelist2_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Master_ActiveCuelist2_Combo.Location = New System.Drawing.Point(600, 50)
        Me.Master_ActiveCuelist2_Combo.Name = "Master_ActiveCuelist2_Combo"
        Me.Master_ActiveCuelist2_Combo.Size = New System.Drawing.Size(200, 21)
        Me.Master_ActiveCuelist2_Combo.TabIndex = 5
        Me.Master_ActiveCuelist2_Combo.Tag = 1
        '
        'Master_Button_Save
        '
        Me.Master_Button_Save.ColorFillBlend = CBlendItems12
        Me.Master_Button_Save.Location = New System.Drawing.Point(480, 110)
        Me.Master_Button_Save.Name = "Master_Button_Save"
        Me.Master_Button_Save.Size = New System.Drawing.Size(150, 40)
        Me.Master_Button_Save.TabIndex = 6
        Me.Master_Button_Save.Text = "Save Master Bank"
        '
        'Button_Load
        '
        Me.Button_Load.ColorFillBlend = CBlendItems12
        Me.Button_Load.Location = New System.Drawing.Point(640, 110)
        Me.Button_Load.Name = "Button_Load"
        Me.Button_Load.Size = New System.Drawing.Size(150, 40)
        Me.Button_Load.TabIndex = 7
        Me.Button_Load.Text = "Load Master Bank"
        '
        'Global_Button_Save
        '
        Me.Global_Button_Save.ColorFillBlend = CBlendItems14
        Me.Global_Button_Save.Location = New System.Drawing.Point(480, 170)
        Me.Global_Button_Save.Name = "Global_Button_Save"
        Me.Global_Button_Save.Size = New System.Drawing.Size(150, 40)
        Me.Global_Button_Save.TabIndex = 8
        Me.Global_Button_Save.Text = "Save Setup (.pbx)"
        '
        'Global_Button_Load
        '
        Me.Global_Button_Load.ColorFillBlend = CBlendItems14
        Me.Global_Button_Load.Location = New System.Drawing.Point(640, 170)
        Me.Global_Button_Load.Name = "Global_Button_Load"
        Me.Global_Button_Load.Size = New System.Drawing.Size(150, 40)
        Me.Global_Button_Load.TabIndex = 9
        Me.Global_Button_Load.Text = "Load Setup (.pbx)"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.MIDI_Output_label, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.MidiOut_ComboBox, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Midi_In_Label, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.MidiIn_ComboBox, 1, 1)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(10, 18)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(420, 56)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'MIDI_Output_label
        '
        Me.MIDI_Output_label.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MIDI_Output_label.AutoSize = True
        Me.MIDI_Output_label.Name = "MIDI_Output_label"
        Me.MIDI_Output_label.TabIndex = 0
        Me.MIDI_Output_label.Text = "MIDI Out"
        '
        'MidiOut_ComboBox
        '
        Me.MidiOut_ComboBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MidiOut_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MidiOut_ComboBox.Location = New System.Drawing.Point(0, 0)
        Me.MidiOut_ComboBox.Name = "MidiOut_ComboBox"
        Me.MidiOut_ComboBox.Size = New System.Drawing.Size(320, 21)
        Me.MidiOut_ComboBox.TabIndex = 1
        '
        'Midi_In_Label
        '
        Me.Midi_In_Label.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Midi_In_Label.AutoSize = True
        Me.Midi_In_Label.Name = "Midi_In_Label"
        Me.Midi_In_Label.TabIndex = 2
        Me.Midi_In_Label.Text = "MIDI In"
        '
        'MidiIn_ComboBox
        '
        Me.MidiIn_ComboBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MidiIn_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MidiIn_ComboBox.Location = New System.Drawing.Point(0, 0)
        Me.MidiIn_ComboBox.Name = "MidiIn_ComboBox"
        Me.MidiIn_ComboBox.Size = New System.Drawing.Size(320, 21)
        Me.MidiIn_ComboBox.TabIndex = 3
        '
        'Global_label_picID
        '
        Me.Global_label_picID.Location = New System.Drawing.Point(10, 86)
        Me.Global_label_picID.Name = "Global_label_picID"
        Me.Global_label_picID.Size = New System.Drawing.Size(60, 13)
        Me.Global_label_picID.TabIndex = 1
        Me.Global_label_picID.Text = "Device ID"
        '
        'Global_Numeric_picID
        '
        Me.Global_Numeric_picID.Location = New System.Drawing.Point(76, 82)
        Me.Global_Numeric_picID.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.Global_Numeric_picID.Name = "Global_Numeric_picID"
        Me.Global_Numeric_picID.Size = New System.Drawing.Size(60, 20)
        Me.Global_Numeric_picID.TabIndex = 2
        '
        'Global_Midi_useFB_checkbox
        '
        Me.Global_Midi_useFB_checkbox.Location = New System.Drawing.Point(150, 82)
        Me.Global_Midi_useFB_checkbox.Name = "Global_Midi_useFB_checkbox"
        Me.Global_Midi_useFB_checkbox.Size = New System.Drawing.Size(280, 20)
        Me.Global_Midi_useFB_checkbox.TabIndex = 3
        Me.Global_Midi_useFB_checkbox.Text = "Use feedback (needs MIDI In)"
        '
        'Master_Send_Button
        '
        Me.Master_Send_Button.ColorFillBlend = CBlendItems12
        Me.Master_Send_Button.Location = New System.Drawing.Point(10, 112)
        Me.Master_Send_Button.Name = "Master_Send_Button"
        Me.Master_Send_Button.Size = New System.Drawing.Size(130, 36)
        Me.Master_Send_Button.TabIndex = 4
        Me.Master_Send_Button.Text = "Send to PB"
        '
        'Master_cancelUpload_Button
        '
        Me.Master_cancelUpload_Button.ColorFillBlend = CBlendItems14
        Me.Master_cancelUpload_Button.Location = New System.Drawing.Point(150, 112)
        Me.Master_cancelUpload_Button.Name = "Master_cancelUpload_Button"
        Me.Master_cancelUpload_Button.Size = New System.Drawing.Size(100, 36)
        Me.Master_cancelUpload_Button.TabIndex = 5
        Me.Master_cancelUpload_Button.Text = "Cancel"
        '
        'Master_MIDI_ProgressBar
        '
        Me.Master_MIDI_ProgressBar.Location = New System.Drawing.Point(10, 162)
        Me.Master_MIDI_ProgressBar.Name = "Master_MIDI_ProgressBar"
        Me.Master_MIDI_ProgressBar.Size = New System.Drawing.Size(420, 24)
        Me.Master_MIDI_ProgressBar.TabIndex = 6
        '
        'Master_Midi_uploadnote_label
        '
        Me.Master_Midi_uploadnote_label.Location = New System.Drawing.Point(10, 162)
        Me.Master_Midi_uploadnote_label.Name = "Master_Midi_uploadnote_label"
        Me.Master_Midi_uploadnote_label.Size = New System.Drawing.Size(420, 24)
        Me.Master_Midi_uploadnote_label.TabIndex = 7
        Me.Master_Midi_uploadnote_label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Master_Midi_uploadnote_label.Visible = False
        '
        'ListBox_Patchs
        '
        Me.ListBox_Patchs.IntegralHeight = False
        Me.ListBox_Patchs.Location = New System.Drawing.Point(10, 10)
        Me.ListBox_Patchs.Name = "ListBox_Patchs"
        Me.ListBox_Patchs.Size = New System.Drawing.Size(200, 560)
        Me.ListBox_Patchs.TabIndex = 0
        '
        'Patch_Button_Pup
        '
        Me.Patch_Button_Pup.ColorFillBlend = CBlendItems14
        Me.Patch_Button_Pup.Location = New System.Drawing.Point(215, 10)
        Me.Patch_Button_Pup.Name = "Patch_Button_Pup"
        Me.Patch_Button_Pup.Size = New System.Drawing.Size(60, 30)
        Me.Patch_Button_Pup.TabIndex = 1
        Me.Patch_Button_Pup.Tag = "up"
        Me.Patch_Button_Pup.Text = "Up"
        '
        'Patch_Button_Pdown
        '
        Me.Patch_Button_Pdown.ColorFillBlend = CBlendItems14
        Me.Patch_Button_Pdown.Location = New System.Drawing.Point(215, 45)
        Me.Patch_Button_Pdown.Name = "Patch_Button_Pdown"
        Me.Patch_Button_Pdown.Size = New System.Drawing.Size(60, 30)
        Me.Patch_Button_Pdown.TabIndex = 2
        Me.Patch_Button_Pdown.Tag = "down"
        Me.Patch_Button_Pdown.Text = "Down"
        '
        'Pedal_CheckBox_MoveSettingsAswell
        '
        Me.Pedal_CheckBox_MoveSettingsAswell.Location = New System.Drawing.Point(215, 85)
        Me.Pedal_CheckBox_MoveSettingsAswell.Name = "Pedal_CheckBox_MoveSettingsAswell"
        Me.Pedal_CheckBox_MoveSettingsAswell.Size = New System.Drawing.Size(70, 80)
        Me.Pedal_CheckBox_MoveSettingsAswell.TabIndex = 3
        Me.Pedal_CheckBox_MoveSettingsAswell.Text = "Move footswitch settings with the patch"
        '
        'Patch_Label_Name
        '
        Me.Patch_Label_Name.Location = New System.Drawing.Point(290, 13)
        Me.Patch_Label_Name.Name = "Patch_Label_Name"
        Me.Patch_Label_Name.Size = New System.Drawing.Size(70, 13)
        Me.Patch_Label_Name.TabIndex = 4
        Me.Patch_Label_Name.Text = "Patch Name"
        '
        'PatchName_TextBox
        '
        Me.PatchName_TextBox.Location = New System.Drawing.Point(370, 10)
        Me.PatchName_TextBox.Name = "PatchName_TextBox"
        Me.PatchName_TextBox.Size = New System.Drawing.Size(160, 20)
        Me.PatchName_TextBox.TabIndex = 5
        '
        'Patch_Matchnames_Button
        '
        Me.Patch_Matchnames_Button.ColorFillBlend = CBlendItems14
        Me.Patch_Matchnames_Button.Location = New System.Drawing.Point(540, 5)
        Me.Patch_Matchnames_Button.Name = "Patch_Matchnames_Button"
        Me.Patch_Matchnames_Button.Size = New System.Drawing.Size(200, 30)
        Me.Patch_Matchnames_Button.TabIndex = 6
        Me.Patch_Matchnames_Button.Text = "Patch names from PC names"
        '
        'PatchStep_ListBox
        '
        Me.PatchStep_ListBox.IntegralHeight = False
        Me.PatchStep_ListBox.Location = New System.Drawing.Point(290, 40)
        Me.PatchStep_ListBox.Name = "PatchStep_ListBox"
        Me.PatchStep_ListBox.Size = New System.Drawing.Size(300, 440)
        Me.PatchStep_ListBox.TabIndex = 7
        '
        'PatchStep_Button_Pup
        '
        Me.PatchStep_Button_Pup.ColorFillBlend = CBlendItems14
        Me.PatchStep_Button_Pup.Location = New System.Drawing.Point(595, 40)
        Me.PatchStep_Button_Pup.Name = "PatchStep_Button_Pup"
        Me.PatchStep_Button_Pup.Size = New System.Drawing.Size(60, 30)
        Me.PatchStep_Button_Pup.TabIndex = 8
        Me.PatchStep_Button_Pup.Tag = "up"
        Me.PatchStep_Button_Pup.Text = "Up"
        '
        'PatchStep_Button_Pdown
        '
        Me.PatchStep_Button_Pdown.ColorFillBlend = CBlendItems14
        Me.PatchStep_Button_Pdown.Location = New System.Drawing.Point(595, 75)
        Me.PatchStep_Button_Pdown.Name = "PatchStep_Button_Pdown"
        Me.PatchStep_Button_Pdown.Size = New System.Drawing.Size(60, 30)
        Me.PatchStep_Button_Pdown.TabIndex = 9
        Me.PatchStep_Button_Pdown.Tag = "down"
        Me.PatchStep_Button_Pdown.Text = "Down"
        '
        'Patch_MIDI_GroupBox
        '
        Me.Patch_MIDI_GroupBox.Controls.Add(Me.Patch_Label_MIDI_BS)
        Me.Patch_MIDI_GroupBox.Controls.Add(Me.Patch_ComboBox_BS)
        Me.Patch_MIDI_GroupBox.Controls.Add(Me.Patch_Label_MIDI_Type)
        Me.Patch_MIDI_GroupBox.Controls.Add(Me.Patch_ComboBox_type)
        Me.Patch_MIDI_GroupBox.Controls.Add(Me.Patch_Label_MIDIEvent)
        Me.Patch_MIDI_GroupBox.Controls.Add(Me.Patch_ComboBox_entry)
        Me.Patch_MIDI_GroupBox.Controls.Add(Me.Patch_Label_MIDI_Value)
        Me.Patch_MIDI_GroupBox.Controls.Add(Me.Patch_Numeric_high)
        Me.Patch_MIDI_GroupBox.Controls.Add(Me.Patch_Button_enabled)
        Me.Patch_MIDI_GroupBox.Controls.Add(Me.Patch_Button_MIDI_Copy)
        Me.Patch_MIDI_GroupBox.Controls.Add(Me.Patch_Button_MIDI_Paste)
        Me.Patch_MIDI_GroupBox.Controls.Add(Me.Patch_PC_Button)
        Me.Patch_MIDI_GroupBox.Location = New System.Drawing.Point(665, 40)
        Me.Patch_MIDI_GroupBox.Name = "Patch_MIDI_GroupBox"
        Me.Patch_MIDI_GroupBox.Size = New System.Drawing.Size(290, 230)
        Me.Patch_MIDI_GroupBox.TabIndex = 10
        Me.Patch_MIDI_GroupBox.Text = "MIDI Step"
        '
        'Patch_Label_MIDI_BS
        '
        Me.Patch_Label_MIDI_BS.Location = New System.Drawing.Point(10, 24)
        Me.Patch_Label_MIDI_BS.Name = "Patch_Label_MIDI_BS"
        Me.Patch_Label_MIDI_BS.Size = New System.Drawing.Size(70, 13)
        Me.Patch_Label_MIDI_BS.TabIndex = 0
        Me.Patch_Label_MIDI_BS.Text = "Bankstick"
        '
        'Patch_ComboBox_BS
        '
        Me.Patch_ComboBox_BS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Patch_ComboBox_BS.Location = New System.Drawing.Point(85, 20)
        Me.Patch_ComboBox_BS.Name = "Patch_ComboBox_BS"
        Me.Patch_ComboBox_BS.Size = New System.Drawing.Size(195, 21)
        Me.Patch_ComboBox_BS.TabIndex = 1
        '
        'Patch_Label_MIDI_Type
        '
        Me.Patch_Label_MIDI_Type.Location = New System.Drawing.Point(10, 54)
        Me.Patch_Label_MIDI_Type.Name = "Patch_Label_MIDI_Type"
        Me.Patch_Label_MIDI_Type.Size = New System.Drawing.Size(70, 13)
        Me.Patch_Label_MIDI_Type.TabIndex = 2
        Me.Patch_Label_MIDI_Type.Text = "Type"
        '
        'Patch_ComboBox_type
        '
        Me.Patch_ComboBox_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Patch_ComboBox_type.Items.AddRange(New Object() {"Note Off", "Note On", "Aftertouch", "Control", "Program", "Pressure", "Pitch Bend", "Special"})
        Me.Patch_ComboBox_type.Location = New System.Drawing.Point(85, 50)
        Me.Patch_ComboBox_type.Name = "Patch_ComboBox_type"
        Me.Patch_ComboBox_type.Size = New System.Drawing.Size(195, 21)
        Me.Patch_ComboBox_type.TabIndex = 3
        '
        'Patch_Label_MIDIEvent
        '
        Me.Patch_Label_MIDIEvent.Location = New System.Drawing.Point(10, 84)
        Me.Patch_Label_MIDIEvent.Name = "Patch_Label_MIDIEvent"
        Me.Patch_Label_MIDIEvent.Size = New System.Drawing.Size(70, 13)
        Me.Patch_Label_MIDIEvent.TabIndex = 4
        Me.Patch_Label_MIDIEvent.Text = "Event"
        '
        'Patch_ComboBox_entry
        '
        Me.Patch_ComboBox_entry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Patch_ComboBox_entry.Location = New System.Drawing.Point(85, 80)
        Me.Patch_ComboBox_entry.Name = "Patch_ComboBox_entry"
        Me.Patch_ComboBox_entry.Size = New System.Drawing.Size(195, 21)
        Me.Patch_ComboBox_entry.TabIndex = 5
        '
        'Patch_Label_MIDI_Value
        '
        Me.Patch_Label_MIDI_Value.Location = New System.Drawing.Point(10, 114)
        Me.Patch_Label_MIDI_Value.Name = "Patch_Label_MIDI_Value"
        Me.Patch_Label_MIDI_Value.Size = New System.Drawing.Size(70, 13)
        Me.Patch_Label_MIDI_Value.TabIndex = 6
        Me.Patch_Label_MIDI_Value.Text = "Value"
        '
        'Patch_Numeric_high
        '
        Me.Patch_Numeric_high.Location = New System.Drawing.Point(85, 110)
        Me.Patch_Numeric_high.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.Patch_Numeric_high.Name = "Patch_Numeric_high"
        Me.Patch_Numeric_high.Size = New System.Drawing.Size(70, 20)
        Me.Patch_Numeric_high.TabIndex = 7
        '
        'Patch_Button_enabled
        '
        Me.Patch_Button_enabled.ColorFillBlend = CBlendItems4
        Me.Patch_Button_enabled.Location = New System.Drawing.Point(10, 145)
        Me.Patch_Button_enabled.Name = "Patch_Button_enabled"
        Me.Patch_Button_enabled.Size = New System.Drawing.Size(130, 30)
        Me.Patch_Button_enabled.TabIndex = 8
        Me.Patch_Button_enabled.Tag = 0
        Me.Patch_Button_enabled.Text = "Send Disabled"
        '
        'Patch_Button_MIDI_Copy
        '
        Me.Patch_Button_MIDI_Copy.ColorFillBlend = CBlendItems14
        Me.Patch_Button_MIDI_Copy.Location = New System.Drawing.Point(150, 145)
        Me.Patch_Button_MIDI_Copy.Name = "Patch_Button_MIDI_Copy"
        Me.Patch_Button_MIDI_Copy.Size = New System.Drawing.Size(60, 30)
        Me.Patch_Button_MIDI_Copy.TabIndex = 9
        Me.Patch_Button_MIDI_Copy.Text = "Copy"
        '
        'Patch_Button_MIDI_Paste
        '
        Me.Patch_Button_MIDI_Paste.ColorFillBlend = CBlendItems14
        Me.Patch_Button_MIDI_Paste.Location = New System.Drawing.Point(220, 145)
        Me.Patch_Button_MIDI_Paste.Name = "Patch_Button_MIDI_Paste"
        Me.Patch_Button_MIDI_Paste.Size = New System.Drawing.Size(60, 30)
        Me.Patch_Button_MIDI_Paste.TabIndex = 10
        Me.Patch_Button_MIDI_Paste.Text = "Paste"
        '
        'Patch_PC_Button
        '
        Me.Patch_PC_Button.ColorFillBlend = CBlendItems14
        Me.Patch_PC_Button.Location = New System.Drawing.Point(10, 185)
        Me.Patch_PC_Button.Name = "Patch_PC_Button"
        Me.Patch_PC_Button.Size = New System.Drawing.Size(270, 30)
        Me.Patch_PC_Button.TabIndex = 11
        Me.Patch_PC_Button.Text = "Sequential program changes on this step"
        '
        'Relay_GroupBox
        '
        Me.Relay_GroupBox.Controls.Add(Me.Relay_Button1)
        Me.Relay_GroupBox.Controls.Add(Me.Relay_Button2)
        Me.Relay_GroupBox.Controls.Add(Me.Relay_Button3)
        Me.Relay_GroupBox.Controls.Add(Me.Relay_Button4)
        Me.Relay_GroupBox.Controls.Add(Me.Relay_Button5)
        Me.Relay_GroupBox.Controls.Add(Me.Relay_Button6)
        Me.Relay_GroupBox.Controls.Add(Me.Relay_Button7)
        Me.Relay_GroupBox.Controls.Add(Me.Relay_Button8)
        Me.Relay_GroupBox.Controls.Add(Me.Relay_Button_NC)
        Me.Relay_GroupBox.Controls.Add(Me.Relay_Button_ON)
        Me.Relay_GroupBox.Controls.Add(Me.Relay_Button_OFF)
        Me.Relay_GroupBox.Location = New System.Drawing.Point(290, 490)
        Me.Relay_GroupBox.Name = "Relay_GroupBox"
        Me.Relay_GroupBox.Size = New System.Drawing.Size(665, 70)
        Me.Relay_GroupBox.TabIndex = 11
        Me.Relay_GroupBox.Text = "Relays"
        '
        'Relay_Button1
        '
        Me.Relay_Button1.ColorFillBlend = CBlendItems9
        Me.Relay_Button1.Location = New System.Drawing.Point(10, 24)
        Me.Relay_Button1.Name = "Relay_Button1"
        Me.Relay_Button1.Size = New System.Drawing.Size(50, 30)
        Me.Relay_Button1.TabIndex = 0
        Me.Relay_Button1.Tag = 0
        Me.Relay_Button1.Text = "1"
        '
        'Relay_Button2
        '
        Me.Relay_Button2.ColorFillBlend = CBlendItems9
        Me.Relay_Button2.Location = New System.Drawing.Point(65, 24)
        Me.Relay_Button2.Name = "Relay_Button2"
        Me.Relay_Button2.Size = New System.Drawing.Size(50, 30)
        Me.Relay_Button2.TabIndex = 1
        Me.Relay_Button2.Tag = 0
        Me.Relay_Button2.Text = "2"
        '
        'Relay_Button3
        '
        Me.Relay_Button3.ColorFillBlend = CBlendItems9
        Me.Relay_Button3.Location = New System.Drawing.Point(120, 24)
        Me.Relay_Button3.Name = "Relay_Button3"
        Me.Relay_Button3.Size = New System.Drawing.Size(50, 30)
        Me.Relay_Button3.TabIndex = 2
        Me.Relay_Button3.Tag = 0
        Me.Relay_Button3.Text = "3"
        '
        'Relay_Button4
        '
        Me.Relay_Button4.ColorFillBlend = CBlendItems9
        Me.Relay_Button4.Location = New System.Drawing.Point(175, 24)
        Me.Relay_Button4.Name = "Relay_Button4"
        Me.Relay_Button4.Size = New System.Drawing.Size(50, 30)
        Me.Relay_Button4.TabIndex = 3
        Me.Relay_Button4.Tag = 0
        Me.Relay_Button4.Text = "4"
        '
        'Relay_Button5
        '
        Me.Relay_Button5.ColorFillBlend = CBlendItems9
        Me.Relay_Button5.Location = New System.Drawing.Point(230, 24)
        Me.Relay_Button5.Name = "Relay_Button5"
        Me.Relay_Button5.Size = New System.Drawing.Size(50, 30)
        Me.Relay_Button5.TabIndex = 4
        Me.Relay_Button5.Tag = 0
        Me.Relay_Button5.Text = "5"
        '
        'Relay_Button6
        '
        Me.Relay_Button6.ColorFillBlend = CBlendItems9
        Me.Relay_Button6.Location = New System.Drawing.Point(285, 24)
        Me.Relay_Button6.Name = "Relay_Button6"
        Me.Relay_Button6.Size = New System.Drawing.Size(50, 30)
        Me.Relay_Button6.TabIndex = 5
        Me.Relay_Button6.Tag = 0
        Me.Relay_Button6.Text = "6"
        '
        'Relay_Button7
        '
        Me.Relay_Button7.ColorFillBlend = CBlendItems9
        Me.Relay_Button7.Location = New System.Drawing.Point(340, 24)
        Me.Relay_Button7.Name = "Relay_Button7"
        Me.Relay_Button7.Size = New System.Drawing.Size(50, 30)
        Me.Relay_Button7.TabIndex = 6
        Me.Relay_Button7.Tag = 0
        Me.Relay_Button7.Text = "7"
        '
        'Relay_Button8
        '
        Me.Relay_Button8.ColorFillBlend = CBlendItems9
        Me.Relay_Button8.Location = New System.Drawing.Point(395, 24)
        Me.Relay_Button8.Name = "Relay_Button8"
        Me.Relay_Button8.Size = New System.Drawing.Size(50, 30)
        Me.Relay_Button8.TabIndex = 7
        Me.Relay_Button8.Tag = 0
        Me.Relay_Button8.Text = "8"
        '
        'Relay_Button_NC
        '
        Me.Relay_Button_NC.ColorFillBlend = CBlendItems9
        Me.Relay_Button_NC.Location = New System.Drawing.Point(470, 24)
        Me.Relay_Button_NC.Name = "Relay_Button_NC"
        Me.Relay_Button_NC.Size = New System.Drawing.Size(55, 30)
        Me.Relay_Button_NC.TabIndex = 8
        Me.Relay_Button_NC.Text = "NC"
        '
        'Relay_Button_ON
        '
        Me.Relay_Button_ON.ColorFillBlend = CBlendItems10
        Me.Relay_Button_ON.Location = New System.Drawing.Point(530, 24)
        Me.Relay_Button_ON.Name = "Relay_Button_ON"
        Me.Relay_Button_ON.Size = New System.Drawing.Size(55, 30)
        Me.Relay_Button_ON.TabIndex = 9
        Me.Relay_Button_ON.Text = "ON"
        '
        'Relay_Button_OFF
        '
        Me.Relay_Button_OFF.ColorFillBlend = CBlendItems11
        Me.Relay_Button_OFF.Location = New System.Drawing.Point(590, 24)
        Me.Relay_Button_OFF.Name = "Relay_Button_OFF"
        Me.Relay_Button_OFF.Size = New System.Drawing.Size(55, 30)
        Me.Relay_Button_OFF.TabIndex = 10
        Me.Relay_Button_OFF.Text = "OFF"
        '
        'Pedal_LayoutPane
        '
        Me.Pedal_LayoutPane.ColumnCount = 8
        Me.Pedal_LayoutPane.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.Pedal_LayoutPane.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.Pedal_LayoutPane.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.Pedal_LayoutPane.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.Pedal_LayoutPane.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.Pedal_LayoutPane.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.Pedal_LayoutPane.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.Pedal_LayoutPane.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.Pedal_LayoutPane.Controls.Add(Me.Pedal_Button1, 0, 0)
        Me.Pedal_LayoutPane.Controls.Add(Me.Pedal_Button2, 1, 0)
        Me.Pedal_LayoutPane.Controls.Add(Me.Pedal_Button3, 2, 0)
        Me.Pedal_LayoutPane.Controls.Add(Me.Pedal_Button4, 3, 0)
        Me.Pedal_LayoutPane.Controls.Add(Me.Pedal_Button5, 4, 0)
        Me.Pedal_LayoutPane.Controls.Add(Me.Pedal_Button6, 5, 0)
        Me.Pedal_LayoutPane.Controls.Add(Me.Pedal_Button7, 6, 0)
        Me.Pedal_LayoutPane.Controls.Add(Me.Pedal_Button8, 7, 0)
        Me.Pedal_LayoutPane.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.Pedal_LayoutPane.Controls.Add(Me.TableLayoutPanel7, 1, 1)
        Me.Pedal_LayoutPane.Controls.Add(Me.TableLayoutPanel8, 2, 1)
        Me.Pedal_LayoutPane.Controls.Add(Me.TableLayoutPanel9, 3, 1)
        Me.Pedal_LayoutPane.Controls.Add(Me.TableLayoutPanel10, 4, 1)
        Me.Pedal_LayoutPane.Controls.Add(Me.TableLayoutPanel11, 5, 1)
        Me.Pedal_LayoutPane.Controls.Add(Me.TableLayoutPanel12, 6, 1)
        Me.Pedal_LayoutPane.Controls.Add(Me.TableLayoutPanel13, 7, 1)
        Me.Pedal_LayoutPane.Location = New System.Drawing.Point(10, 10)
        Me.Pedal_LayoutPane.Name = "Pedal_LayoutPane"
        Me.Pedal_LayoutPane.RowCount = 2
        Me.Pedal_LayoutPane.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Pedal_LayoutPane.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Pedal_LayoutPane.Size = New System.Drawing.Size(940, 130)
        Me.Pedal_LayoutPane.TabIndex = 0
        '
        'Pedal_Button1
        '
        Me.Pedal_Button1.AllowDrop = True
        Me.Pedal_Button1.ColorFillBlend = CBlendItems7
        Me.Pedal_Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Button1.Name = "Pedal_Button1"
        Me.Pedal_Button1.TabIndex = 0
        Me.Pedal_Button1.Tag = 0
        '
        'Pedal_Button2
        '
        Me.Pedal_Button2.AllowDrop = True
        Me.Pedal_Button2.ColorFillBlend = CBlendItems8
        Me.Pedal_Button2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Button2.Name = "Pedal_Button2"
        Me.Pedal_Button2.TabIndex = 1
        Me.Pedal_Button2.Tag = 1
        '
        'Pedal_Button3
        '
        Me.Pedal_Button3.AllowDrop = True
        Me.Pedal_Button3.ColorFillBlend = CBlendItems8
        Me.Pedal_Button3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Button3.Name = "Pedal_Button3"
        Me.Pedal_Button3.TabIndex = 2
        Me.Pedal_Button3.Tag = 2
        '
        'Pedal_Button4
        '
        Me.Pedal_Button4.AllowDrop = True
        Me.Pedal_Button4.ColorFillBlend = CBlendItems8
        Me.Pedal_Button4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Button4.Name = "Pedal_Button4"
        Me.Pedal_Button4.TabIndex = 3
        Me.Pedal_Button4.Tag = 3
        '
        'Pedal_Button5
        '
        Me.Pedal_Button5.AllowDrop = True
        Me.Pedal_Button5.ColorFillBlend = CBlendItems8
        Me.Pedal_Button5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Button5.Name = "Pedal_Button5"
        Me.Pedal_Button5.TabIndex = 4
        Me.Pedal_Button5.Tag = 4
        '
        'Pedal_Button6
        '
        Me.Pedal_Button6.AllowDrop = True
        Me.Pedal_Button6.ColorFillBlend = CBlendItems8
        Me.Pedal_Button6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Button6.Name = "Pedal_Button6"
        Me.Pedal_Button6.TabIndex = 5
        Me.Pedal_Button6.Tag = 5
        '
        'Pedal_Button7
        '
        Me.Pedal_Button7.AllowDrop = True
        Me.Pedal_Button7.ColorFillBlend = CBlendItems8
        Me.Pedal_Button7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Button7.Name = "Pedal_Button7"
        Me.Pedal_Button7.TabIndex = 6
        Me.Pedal_Button7.Tag = 6
        '
        'Pedal_Button8
        '
        Me.Pedal_Button8.AllowDrop = True
        Me.Pedal_Button8.ColorFillBlend = CBlendItems8
        Me.Pedal_Button8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Button8.Name = "Pedal_Button8"
        Me.Pedal_Button8.TabIndex = 7
        Me.Pedal_Button8.Tag = 7
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Pedal_Info_Label1, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.TabIndex = 8
        '
        'Pedal_Info_Label1
        '
        Me.Pedal_Info_Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Info_Label1.Name = "Pedal_Info_Label1"
        Me.Pedal_Info_Label1.TabIndex = 0
        Me.Pedal_Info_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Pedal_Info_Label2, 0, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.TabIndex = 9
        '
        'Pedal_Info_Label2
        '
        Me.Pedal_Info_Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Info_Label2.Name = "Pedal_Info_Label2"
        Me.Pedal_Info_Label2.TabIndex = 0
        Me.Pedal_Info_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Pedal_Info_Label3, 0, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.TabIndex = 10
        '
        'Pedal_Info_Label3
        '
        Me.Pedal_Info_Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Info_Label3.Name = "Pedal_Info_Label3"
        Me.Pedal_Info_Label3.TabIndex = 0
        Me.Pedal_Info_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 1
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Pedal_Info_Label4, 0, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 1
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel9.TabIndex = 11
        '
        'Pedal_Info_Label4
        '
        Me.Pedal_Info_Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Info_Label4.Name = "Pedal_Info_Label4"
        Me.Pedal_Info_Label4.TabIndex = 0
        Me.Pedal_Info_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 1
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.Pedal_Info_Label5, 0, 0)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.TabIndex = 12
        '
        'Pedal_Info_Label5
        '
        Me.Pedal_Info_Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Info_Label5.Name = "Pedal_Info_Label5"
        Me.Pedal_Info_Label5.TabIndex = 0
        Me.Pedal_Info_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 1
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.Pedal_Info_Label6, 0, 0)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.TabIndex = 13
        '
        'Pedal_Info_Label6
        '
        Me.Pedal_Info_Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Info_Label6.Name = "Pedal_Info_Label6"
        Me.Pedal_Info_Label6.TabIndex = 0
        Me.Pedal_Info_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 1
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.Pedal_Info_Label7, 0, 0)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 1
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.TabIndex = 14
        '
        'Pedal_Info_Label7
        '
        Me.Pedal_Info_Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Info_Label7.Name = "Pedal_Info_Label7"
        Me.Pedal_Info_Label7.TabIndex = 0
        Me.Pedal_Info_Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 1
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.Pedal_Info_Label8, 0, 0)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 1
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.TabIndex = 15
        '
        'Pedal_Info_Label8
        '
        Me.Pedal_Info_Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pedal_Info_Label8.Name = "Pedal_Info_Label8"
        Me.Pedal_Info_Label8.TabIndex = 0
        Me.Pedal_Info_Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pedal_Patch_ListBox
        '
        Me.Pedal_Patch_ListBox.IntegralHeight = False
        Me.Pedal_Patch_ListBox.Location = New System.Drawing.Point(10, 150)
        Me.Pedal_Patch_ListBox.Name = "Pedal_Patch_ListBox"
        Me.Pedal_Patch_ListBox.Size = New System.Drawing.Size(200, 420)
        Me.Pedal_Patch_ListBox.TabIndex = 1
        '
        'Pedal_Button_Pup
        '
        Me.Pedal_Button_Pup.ColorFillBlend = CBlendItems14
        Me.Pedal_Button_Pup.Location = New System.Drawing.Point(215, 150)
        Me.Pedal_Button_Pup.Name = "Pedal_Button_Pup"
        Me.Pedal_Button_Pup.Size = New System.Drawing.Size(60, 30)
        Me.Pedal_Button_Pup.TabIndex = 2
        Me.Pedal_Button_Pup.Tag = "up"
        Me.Pedal_Button_Pup.Text = "Up"
        '
        'Pedal_Button_Pdown
        '
        Me.Pedal_Button_Pdown.ColorFillBlend = CBlendItems14
        Me.Pedal_Button_Pdown.Location = New System.Drawing.Point(215, 185)
        Me.Pedal_Button_Pdown.Name = "Pedal_Button_Pdown"
        Me.Pedal_Button_Pdown.Size = New System.Drawing.Size(60, 30)
        Me.Pedal_Button_Pdown.TabIndex = 3
        Me.Pedal_Button_Pdown.Tag = "down"
        Me.Pedal_Button_Pdown.Text = "Down"
        '
        'Pedal_Patch_GroupBox
        '
        Me.Pedal_Patch_GroupBox.Controls.Add(Me.Label7)
        Me.Pedal_Patch_GroupBox.Controls.Add(Me.Pedal_Patch_ComboBox_BS)
        Me.Pedal_Patch_GroupBox.Controls.Add(Me.Label8)
        Me.Pedal_Patch_GroupBox.Controls.Add(Me.Pedal_Patch_ComboBox_Type)
        Me.Pedal_Patch_GroupBox.Controls.Add(Me.Label9)
        Me.Pedal_Patch_GroupBox.Controls.Add(Me.Pedal_Patch_ComboBox_Event)
        Me.Pedal_Patch_GroupBox.Controls.Add(Me.Label10)
        Me.Pedal_Patch_GroupBox.Controls.Add(Me.Pedal_Patch_Numeric_MaxValue)
        Me.Pedal_Patch_GroupBox.Controls.Add(Me.Label15)
        Me.Pedal_Patch_GroupBox.Controls.Add(Me.Pedal_Patch_Numeric_MinValue)
        Me.Pedal_Patch_GroupBox.Controls.Add(Me.Pedal_Button_Copy)
        Me.Pedal_Patch_GroupBox.Controls.Add(Me.Pedal_Button_Paste)
        Me.Pedal_Patch_GroupBox.Location = New System.Drawing.Point(290, 150)
        Me.Pedal_Patch_GroupBox.Name = "Pedal_Patch_GroupBox"
        Me.Pedal_Patch_GroupBox.Size = New System.Drawing.Size(300, 225)
        Me.Pedal_Patch_GroupBox.TabIndex = 4
        Me.Pedal_Patch_GroupBox.Text = "Pedal Setting for the selected Patch"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Bankstick"
        '
        'Pedal_Patch_ComboBox_BS
        '
        Me.Pedal_Patch_ComboBox_BS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pedal_Patch_ComboBox_BS.Location = New System.Drawing.Point(95, 20)
        Me.Pedal_Patch_ComboBox_BS.Name = "Pedal_Patch_ComboBox_BS"
        Me.Pedal_Patch_ComboBox_BS.Size = New System.Drawing.Size(195, 21)
        Me.Pedal_Patch_ComboBox_BS.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Type"
        '
        'Pedal_Patch_ComboBox_Type
        '
        Me.Pedal_Patch_ComboBox_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pedal_Patch_ComboBox_Type.Items.AddRange(New Object() {"Note Off", "Note On", "Aftertouch", "Control", "Program", "Pressure", "Pitch Bend", "Special"})
        Me.Pedal_Patch_ComboBox_Type.Location = New System.Drawing.Point(95, 50)
        Me.Pedal_Patch_ComboBox_Type.Name = "Pedal_Patch_ComboBox_Type"
        Me.Pedal_Patch_ComboBox_Type.Size = New System.Drawing.Size(195, 21)
        Me.Pedal_Patch_ComboBox_Type.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Event"
        '
        'Pedal_Patch_ComboBox_Event
        '
        Me.Pedal_Patch_ComboBox_Event.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pedal_Patch_ComboBox_Event.Location = New System.Drawing.Point(95, 80)
        Me.Pedal_Patch_ComboBox_Event.Name = "Pedal_Patch_ComboBox_Event"
        Me.Pedal_Patch_ComboBox_Event.Size = New System.Drawing.Size(195, 21)
        Me.Pedal_Patch_ComboBox_Event.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 114)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Max Value"
        '
        'Pedal_Patch_Numeric_MaxValue
        '
        Me.Pedal_Patch_Numeric_MaxValue.Location = New System.Drawing.Point(95, 110)
        Me.Pedal_Patch_Numeric_MaxValue.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.Pedal_Patch_Numeric_MaxValue.Name = "Pedal_Patch_Numeric_MaxValue"
        Me.Pedal_Patch_Numeric_MaxValue.Size = New System.Drawing.Size(70, 20)
        Me.Pedal_Patch_Numeric_MaxValue.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 144)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Min Value"
        '
        'Pedal_Patch_Numeric_MinValue
        '
        Me.Pedal_Patch_Numeric_MinValue.Location = New System.Drawing.Point(95, 140)
        Me.Pedal_Patch_Numeric_MinValue.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.Pedal_Patch_Numeric_MinValue.Name = "Pedal_Patch_Numeric_MinValue"
        Me.Pedal_Patch_Numeric_MinValue.Size = New System.Drawing.Size(70, 20)
        Me.Pedal_Patch_Numeric_MinValue.TabIndex = 9
        '
        'Pedal_Button_Copy
        '
        Me.Pedal_Button_Copy.ColorFillBlend = CBlendItems14
        Me.Pedal_Button_Copy.Location = New System.Drawing.Point(10, 180)
        Me.Pedal_Button_Copy.Name = "Pedal_Button_Copy"
        Me.Pedal_Button_Copy.Size = New System.Drawing.Size(80, 30)
        Me.Pedal_Button_Copy.TabIndex = 10
        Me.Pedal_Button_Copy.Text = "Copy"
        '
        'Pedal_Button_Paste
        '
        Me.Pedal_Button_Paste.ColorFillBlend = CBlendItems14
        Me.Pedal_Button_Paste.Location = New System.Drawing.Point(100, 180)
        Me.Pedal_Button_Paste.Name = "Pedal_Button_Paste"
        Me.Pedal_Button_Paste.Size = New System.Drawing.Size(80, 30)
        Me.Pedal_Button_Paste.TabIndex = 11
        Me.Pedal_Button_Paste.Text = "Paste"
        '
        'Pedal_Static_NoteLabel
        '
        Me.Pedal_Static_NoteLabel.Location = New System.Drawing.Point(610, 152)
        Me.Pedal_Static_NoteLabel.Name = "Pedal_Static_NoteLabel"
        Me.Pedal_Static_NoteLabel.Size = New System.Drawing.Size(100, 13)
        Me.Pedal_Static_NoteLabel.TabIndex = 5
        Me.Pedal_Static_NoteLabel.Text = "Pedal mode:"
        '
        'Pedal_Stati_CheckBox
        '
        Me.Pedal_Stati_CheckBox.Location = New System.Drawing.Point(715, 148)
        Me.Pedal_Stati_CheckBox.Name = "Pedal_Stati_CheckBox"
        Me.Pedal_Stati_CheckBox.Size = New System.Drawing.Size(120, 20)
        Me.Pedal_Stati_CheckBox.TabIndex = 6
        Me.Pedal_Stati_CheckBox.Text = "Dynamic"
        '
        'Pedal_Static_NoteLabel2
        '
        Me.Pedal_Static_NoteLabel2.Location = New System.Drawing.Point(610, 190)
        Me.Pedal_Static_NoteLabel2.Name = "Pedal_Static_NoteLabel2"
        Me.Pedal_Static_NoteLabel2.Size = New System.Drawing.Size(330, 13)
        Me.Pedal_Static_NoteLabel2.TabIndex = 7
        Me.Pedal_Static_NoteLabel2.Text = "Copy setting 0 to every patch of this pedal:"
        '
        'Pedal_Button_DynToStatic
        '
        Me.Pedal_Button_DynToStatic.ColorFillBlend = CBlendItems14
        Me.Pedal_Button_DynToStatic.Location = New System.Drawing.Point(610, 210)
        Me.Pedal_Button_DynToStatic.Name = "Pedal_Button_DynToStatic"
        Me.Pedal_Button_DynToStatic.Size = New System.Drawing.Size(200, 30)
        Me.Pedal_Button_DynToStatic.TabIndex = 8
        Me.Pedal_Button_DynToStatic.Text = "Make all like setting 0"
        '
        'Master_pedalswap_group
        '
        Me.Master_pedalswap_group.Controls.Add(Me.FlowLayoutPanel3)
        Me.Master_pedalswap_group.Location = New System.Drawing.Point(610, 260)
        Me.Master_pedalswap_group.Name = "Master_pedalswap_group"
        Me.Master_pedalswap_group.Size = New System.Drawing.Size(340, 80)
        Me.Master_pedalswap_group.TabIndex = 9
        Me.Master_pedalswap_group.Text = "Pedal Swap slot of the selected Patch"
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.Master_PedalSwap1_Button)
        Me.FlowLayoutPanel3.Controls.Add(Me.Master_PedalSwap2_Button)
        Me.FlowLayoutPanel3.Controls.Add(Me.Master_PedalSwap3_Button)
        Me.FlowLayoutPanel3.Controls.Add(Me.Master_PedalSwap4_Button)
        Me.FlowLayoutPanel3.Controls.Add(Me.Master_PedalSwap5_Button)
        Me.FlowLayoutPanel3.Controls.Add(Me.Master_PedalSwap6_Button)
        Me.FlowLayoutPanel3.Controls.Add(Me.Master_PedalSwapNONE_Button)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(6, 20)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(328, 50)
        Me.FlowLayoutPanel3.TabIndex = 0
        '
        'Master_PedalSwap1_Button
        '
        Me.Master_PedalSwap1_Button.ColorFillBlend = CBlendItems9
        Me.Master_PedalSwap1_Button.Location = New System.Drawing.Point(0, 0)
        Me.Master_PedalSwap1_Button.Name = "Master_PedalSwap1_Button"
        Me.Master_PedalSwap1_Button.Size = New System.Drawing.Size(38, 30)
        Me.Master_PedalSwap1_Button.TabIndex = 0
        Me.Master_PedalSwap1_Button.Tag = 0
        Me.Master_PedalSwap1_Button.Text = "1"
        '
        'Master_PedalSwap2_Button
        '
        Me.Master_PedalSwap2_Button.ColorFillBlend = CBlendItems9
        Me.Master_PedalSwap2_Button.Location = New System.Drawing.Point(0, 0)
        Me.Master_PedalSwap2_Button.Name = "Master_PedalSwap2_Button"
        Me.Master_PedalSwap2_Button.Size = New System.Drawing.Size(38, 30)
        Me.Master_PedalSwap2_Button.TabIndex = 1
        Me.Master_PedalSwap2_Button.Tag = 0
        Me.Master_PedalSwap2_Button.Text = "2"
        '
        'Master_PedalSwap3_Button
        '
        Me.Master_PedalSwap3_Button.ColorFillBlend = CBlendItems9
        Me.Master_PedalSwap3_Button.Location = New System.Drawing.Point(0, 0)
        Me.Master_PedalSwap3_Button.Name = "Master_PedalSwap3_Button"
        Me.Master_PedalSwap3_Button.Size = New System.Drawing.Size(38, 30)
        Me.Master_PedalSwap3_Button.TabIndex = 2
        Me.Master_PedalSwap3_Button.Tag = 0
        Me.Master_PedalSwap3_Button.Text = "3"
        '
        'Master_PedalSwap4_Button
        '
        Me.Master_PedalSwap4_Button.ColorFillBlend = CBlendItems9
        Me.Master_PedalSwap4_Button.Location = New System.Drawing.Point(0, 0)
        Me.Master_PedalSwap4_Button.Name = "Master_PedalSwap4_Button"
        Me.Master_PedalSwap4_Button.Size = New System.Drawing.Size(38, 30)
        Me.Master_PedalSwap4_Button.TabIndex = 3
        Me.Master_PedalSwap4_Button.Tag = 0
        Me.Master_PedalSwap4_Button.Text = "4"
        '
        'Master_PedalSwap5_Button
        '
        Me.Master_PedalSwap5_Button.ColorFillBlend = CBlendItems9
        Me.Master_PedalSwap5_Button.Location = New System.Drawing.Point(0, 0)
        Me.Master_PedalSwap5_Button.Name = "Master_PedalSwap5_Button"
        Me.Master_PedalSwap5_Button.Size = New System.Drawing.Size(38, 30)
        Me.Master_PedalSwap5_Button.TabIndex = 4
        Me.Master_PedalSwap5_Button.Tag = 0
        Me.Master_PedalSwap5_Button.Text = "5"
        '
        'Master_PedalSwap6_Button
        '
        Me.Master_PedalSwap6_Button.ColorFillBlend = CBlendItems9
        Me.Master_PedalSwap6_Button.Location = New System.Drawing.Point(0, 0)
        Me.Master_PedalSwap6_Button.Name = "Master_PedalSwap6_Button"
        Me.Master_PedalSwap6_Button.Size = New System.Drawing.Size(38, 30)
        Me.Master_PedalSwap6_Button.TabIndex = 5
        Me.Master_PedalSwap6_Button.Tag = 0
        Me.Master_PedalSwap6_Button.Text = "6"
        '
        'Master_PedalSwapNONE_Button
        '
        Me.Master_PedalSwapNONE_Button.ColorFillBlend = CBlendItems9
        Me.Master_PedalSwapNONE_Button.Location = New System.Drawing.Point(0, 0)
        Me.Master_PedalSwapNONE_Button.Name = "Master_PedalSwapNONE_Button"
        Me.Master_PedalSwapNONE_Button.Size = New System.Drawing.Size(60, 30)
        Me.Master_PedalSwapNONE_Button.TabIndex = 6
        Me.Master_PedalSwapNONE_Button.Tag = 0
        Me.Master_PedalSwapNONE_Button.Text = "None"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(10, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(200, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Static Footswitches"
        '
        'Foot_Static_Button1
        '
        Me.Foot_Static_Button1.ColorFillBlend = CBlendItems5
        Me.Foot_Static_Button1.Location = New System.Drawing.Point(10, 30)
        Me.Foot_Static_Button1.Name = "Foot_Static_Button1"
        Me.Foot_Static_Button1.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button1.TabIndex = 1
        Me.Foot_Static_Button1.Tag = 0
        Me.Foot_Static_Button1.Text = "Static 1"
        '
        'Foot_Static_Button2
        '
        Me.Foot_Static_Button2.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button2.Location = New System.Drawing.Point(90, 30)
        Me.Foot_Static_Button2.Name = "Foot_Static_Button2"
        Me.Foot_Static_Button2.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button2.TabIndex = 2
        Me.Foot_Static_Button2.Tag = 1
        Me.Foot_Static_Button2.Text = "Static 2"
        '
        'Foot_Static_Button3
        '
        Me.Foot_Static_Button3.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button3.Location = New System.Drawing.Point(170, 30)
        Me.Foot_Static_Button3.Name = "Foot_Static_Button3"
        Me.Foot_Static_Button3.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button3.TabIndex = 3
        Me.Foot_Static_Button3.Tag = 2
        Me.Foot_Static_Button3.Text = "Static 3"
        '
        'Foot_Static_Button4
        '
        Me.Foot_Static_Button4.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button4.Location = New System.Drawing.Point(250, 30)
        Me.Foot_Static_Button4.Name = "Foot_Static_Button4"
        Me.Foot_Static_Button4.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button4.TabIndex = 4
        Me.Foot_Static_Button4.Tag = 3
        Me.Foot_Static_Button4.Text = "Static 4"
        '
        'Foot_Static_Button5
        '
        Me.Foot_Static_Button5.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button5.Location = New System.Drawing.Point(330, 30)
        Me.Foot_Static_Button5.Name = "Foot_Static_Button5"
        Me.Foot_Static_Button5.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button5.TabIndex = 5
        Me.Foot_Static_Button5.Tag = 4
        Me.Foot_Static_Button5.Text = "Static 5"
        '
        'Foot_Static_Button6
        '
        Me.Foot_Static_Button6.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button6.Location = New System.Drawing.Point(410, 30)
        Me.Foot_Static_Button6.Name = "Foot_Static_Button6"
        Me.Foot_Static_Button6.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button6.TabIndex = 6
        Me.Foot_Static_Button6.Tag = 5
        Me.Foot_Static_Button6.Text = "Static 6"
        '
        'Foot_Static_Button7
        '
        Me.Foot_Static_Button7.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button7.Location = New System.Drawing.Point(490, 30)
        Me.Foot_Static_Button7.Name = "Foot_Static_Button7"
        Me.Foot_Static_Button7.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button7.TabIndex = 7
        Me.Foot_Static_Button7.Tag = 6
        Me.Foot_Static_Button7.Text = "Static 7"
        '
        'Foot_Static_Button8
        '
        Me.Foot_Static_Button8.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button8.Location = New System.Drawing.Point(570, 30)
        Me.Foot_Static_Button8.Name = "Foot_Static_Button8"
        Me.Foot_Static_Button8.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button8.TabIndex = 8
        Me.Foot_Static_Button8.Tag = 7
        Me.Foot_Static_Button8.Text = "Static 8"
        '
        'Foot_Static_Button9
        '
        Me.Foot_Static_Button9.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button9.Location = New System.Drawing.Point(10, 90)
        Me.Foot_Static_Button9.Name = "Foot_Static_Button9"
        Me.Foot_Static_Button9.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button9.TabIndex = 9
        Me.Foot_Static_Button9.Tag = 8
        Me.Foot_Static_Button9.Text = "Static 9"
        '
        'Foot_Static_Button10
        '
        Me.Foot_Static_Button10.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button10.Location = New System.Drawing.Point(90, 90)
        Me.Foot_Static_Button10.Name = "Foot_Static_Button10"
        Me.Foot_Static_Button10.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button10.TabIndex = 10
        Me.Foot_Static_Button10.Tag = 9
        Me.Foot_Static_Button10.Text = "Static 10"
        '
        'Foot_Static_Button11
        '
        Me.Foot_Static_Button11.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button11.Location = New System.Drawing.Point(170, 90)
        Me.Foot_Static_Button11.Name = "Foot_Static_Button11"
        Me.Foot_Static_Button11.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button11.TabIndex = 11
        Me.Foot_Static_Button11.Tag = 10
        Me.Foot_Static_Button11.Text = "Static 11"
        '
        'Foot_Static_Button12
        '
        Me.Foot_Static_Button12.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button12.Location = New System.Drawing.Point(250, 90)
        Me.Foot_Static_Button12.Name = "Foot_Static_Button12"
        Me.Foot_Static_Button12.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button12.TabIndex = 12
        Me.Foot_Static_Button12.Tag = 11
        Me.Foot_Static_Button12.Text = "Static 12"
        '
        'Foot_Static_Button13
        '
        Me.Foot_Static_Button13.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button13.Location = New System.Drawing.Point(330, 90)
        Me.Foot_Static_Button13.Name = "Foot_Static_Button13"
        Me.Foot_Static_Button13.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button13.TabIndex = 13
        Me.Foot_Static_Button13.Tag = 12
        Me.Foot_Static_Button13.Text = "Static 13"
        '
        'Foot_Static_Button14
        '
        Me.Foot_Static_Button14.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button14.Location = New System.Drawing.Point(410, 90)
        Me.Foot_Static_Button14.Name = "Foot_Static_Button14"
        Me.Foot_Static_Button14.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button14.TabIndex = 14
        Me.Foot_Static_Button14.Tag = 13
        Me.Foot_Static_Button14.Text = "Static 14"
        '
        'Foot_Static_Button15
        '
        Me.Foot_Static_Button15.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button15.Location = New System.Drawing.Point(490, 90)
        Me.Foot_Static_Button15.Name = "Foot_Static_Button15"
        Me.Foot_Static_Button15.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button15.TabIndex = 15
        Me.Foot_Static_Button15.Tag = 14
        Me.Foot_Static_Button15.Text = "Static 15"
        '
        'Foot_Static_Button16
        '
        Me.Foot_Static_Button16.ColorFillBlend = CBlendItems6
        Me.Foot_Static_Button16.Location = New System.Drawing.Point(570, 90)
        Me.Foot_Static_Button16.Name = "Foot_Static_Button16"
        Me.Foot_Static_Button16.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Static_Button16.TabIndex = 16
        Me.Foot_Static_Button16.Tag = 15
        Me.Foot_Static_Button16.Text = "Static 16"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(10, 160)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(200, 13)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "Banked Footswitches"
        '
        'Foot_Banked_Button1
        '
        Me.Foot_Banked_Button1.ColorFillBlend = CBlendItems3
        Me.Foot_Banked_Button1.Location = New System.Drawing.Point(10, 180)
        Me.Foot_Banked_Button1.Name = "Foot_Banked_Button1"
        Me.Foot_Banked_Button1.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button1.TabIndex = 18
        Me.Foot_Banked_Button1.Tag = 0
        Me.Foot_Banked_Button1.Text = "Banked 1"
        '
        'Foot_Banked_Button2
        '
        Me.Foot_Banked_Button2.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button2.Location = New System.Drawing.Point(90, 180)
        Me.Foot_Banked_Button2.Name = "Foot_Banked_Button2"
        Me.Foot_Banked_Button2.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button2.TabIndex = 19
        Me.Foot_Banked_Button2.Tag = 1
        Me.Foot_Banked_Button2.Text = "Banked 2"
        '
        'Foot_Banked_Button3
        '
        Me.Foot_Banked_Button3.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button3.Location = New System.Drawing.Point(170, 180)
        Me.Foot_Banked_Button3.Name = "Foot_Banked_Button3"
        Me.Foot_Banked_Button3.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button3.TabIndex = 20
        Me.Foot_Banked_Button3.Tag = 2
        Me.Foot_Banked_Button3.Text = "Banked 3"
        '
        'Foot_Banked_Button4
        '
        Me.Foot_Banked_Button4.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button4.Location = New System.Drawing.Point(250, 180)
        Me.Foot_Banked_Button4.Name = "Foot_Banked_Button4"
        Me.Foot_Banked_Button4.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button4.TabIndex = 21
        Me.Foot_Banked_Button4.Tag = 3
        Me.Foot_Banked_Button4.Text = "Banked 4"
        '
        'Foot_Banked_Button5
        '
        Me.Foot_Banked_Button5.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button5.Location = New System.Drawing.Point(330, 180)
        Me.Foot_Banked_Button5.Name = "Foot_Banked_Button5"
        Me.Foot_Banked_Button5.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button5.TabIndex = 22
        Me.Foot_Banked_Button5.Tag = 4
        Me.Foot_Banked_Button5.Text = "Banked 5"
        '
        'Foot_Banked_Button6
        '
        Me.Foot_Banked_Button6.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button6.Location = New System.Drawing.Point(410, 180)
        Me.Foot_Banked_Button6.Name = "Foot_Banked_Button6"
        Me.Foot_Banked_Button6.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button6.TabIndex = 23
        Me.Foot_Banked_Button6.Tag = 5
        Me.Foot_Banked_Button6.Text = "Banked 6"
        '
        'Foot_Banked_Button7
        '
        Me.Foot_Banked_Button7.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button7.Location = New System.Drawing.Point(490, 180)
        Me.Foot_Banked_Button7.Name = "Foot_Banked_Button7"
        Me.Foot_Banked_Button7.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button7.TabIndex = 24
        Me.Foot_Banked_Button7.Tag = 6
        Me.Foot_Banked_Button7.Text = "Banked 7"
        '
        'Foot_Banked_Button8
        '
        Me.Foot_Banked_Button8.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button8.Location = New System.Drawing.Point(570, 180)
        Me.Foot_Banked_Button8.Name = "Foot_Banked_Button8"
        Me.Foot_Banked_Button8.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button8.TabIndex = 25
        Me.Foot_Banked_Button8.Tag = 7
        Me.Foot_Banked_Button8.Text = "Banked 8"
        '
        'Foot_Banked_Button9
        '
        Me.Foot_Banked_Button9.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button9.Location = New System.Drawing.Point(10, 240)
        Me.Foot_Banked_Button9.Name = "Foot_Banked_Button9"
        Me.Foot_Banked_Button9.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button9.TabIndex = 26
        Me.Foot_Banked_Button9.Tag = 8
        Me.Foot_Banked_Button9.Text = "Banked 9"
        '
        'Foot_Banked_Button10
        '
        Me.Foot_Banked_Button10.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button10.Location = New System.Drawing.Point(90, 240)
        Me.Foot_Banked_Button10.Name = "Foot_Banked_Button10"
        Me.Foot_Banked_Button10.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button10.TabIndex = 27
        Me.Foot_Banked_Button10.Tag = 9
        Me.Foot_Banked_Button10.Text = "Banked 10"
        '
        'Foot_Banked_Button11
        '
        Me.Foot_Banked_Button11.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button11.Location = New System.Drawing.Point(170, 240)
        Me.Foot_Banked_Button11.Name = "Foot_Banked_Button11"
        Me.Foot_Banked_Button11.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button11.TabIndex = 28
        Me.Foot_Banked_Button11.Tag = 10
        Me.Foot_Banked_Button11.Text = "Banked 11"
        '
        'Foot_Banked_Button12
        '
        Me.Foot_Banked_Button12.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button12.Location = New System.Drawing.Point(250, 240)
        Me.Foot_Banked_Button12.Name = "Foot_Banked_Button12"
        Me.Foot_Banked_Button12.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button12.TabIndex = 29
        Me.Foot_Banked_Button12.Tag = 11
        Me.Foot_Banked_Button12.Text = "Banked 12"
        '
        'Foot_Banked_Button13
        '
        Me.Foot_Banked_Button13.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button13.Location = New System.Drawing.Point(330, 240)
        Me.Foot_Banked_Button13.Name = "Foot_Banked_Button13"
        Me.Foot_Banked_Button13.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button13.TabIndex = 30
        Me.Foot_Banked_Button13.Tag = 12
        Me.Foot_Banked_Button13.Text = "Banked 13"
        '
        'Foot_Banked_Button14
        '
        Me.Foot_Banked_Button14.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button14.Location = New System.Drawing.Point(410, 240)
        Me.Foot_Banked_Button14.Name = "Foot_Banked_Button14"
        Me.Foot_Banked_Button14.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button14.TabIndex = 31
        Me.Foot_Banked_Button14.Tag = 13
        Me.Foot_Banked_Button14.Text = "Banked 14"
        '
        'Foot_Banked_Button15
        '
        Me.Foot_Banked_Button15.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button15.Location = New System.Drawing.Point(490, 240)
        Me.Foot_Banked_Button15.Name = "Foot_Banked_Button15"
        Me.Foot_Banked_Button15.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button15.TabIndex = 32
        Me.Foot_Banked_Button15.Tag = 14
        Me.Foot_Banked_Button15.Text = "Banked 15"
        '
        'Foot_Banked_Button16
        '
        Me.Foot_Banked_Button16.ColorFillBlend = CBlendItems4
        Me.Foot_Banked_Button16.Location = New System.Drawing.Point(570, 240)
        Me.Foot_Banked_Button16.Name = "Foot_Banked_Button16"
        Me.Foot_Banked_Button16.Size = New System.Drawing.Size(70, 50)
        Me.Foot_Banked_Button16.TabIndex = 33
        Me.Foot_Banked_Button16.Tag = 15
        Me.Foot_Banked_Button16.Text = "Banked 16"
        '
        'Foot_Label_holdbuttons
        '
        Me.Foot_Label_holdbuttons.Location = New System.Drawing.Point(10, 310)
        Me.Foot_Label_holdbuttons.Name = "Foot_Label_holdbuttons"
        Me.Foot_Label_holdbuttons.Size = New System.Drawing.Size(400, 13)
        Me.Foot_Label_holdbuttons.TabIndex = 34
        Me.Foot_Label_holdbuttons.Text = "Hold a footswitch down to drag it to a new place"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Foot_Label_Bank)
        Me.Panel1.Controls.Add(Me.Foot_Numeric_BankSelect)
        Me.Panel1.Controls.Add(Me.Foot_GroupBox_MIDI)
        Me.Panel1.Controls.Add(Me.Foot_overlay_display_label)
        Me.Panel1.Controls.Add(Me.Foot_Button_Copy)
        Me.Panel1.Controls.Add(Me.Foot_Button_Paste)
        Me.Panel1.Controls.Add(Me.Foot_Button_MakeBankedSame)
        Me.Panel1.Controls.Add(Me.Foot_Button_AutoPC)
        Me.Panel1.Controls.Add(Me.Foot_Button_ResetPos)
        Me.Panel1.Location = New System.Drawing.Point(660, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(295, 590)
        Me.Panel1.TabIndex = 35
        '
        'Foot_Label_Bank
        '
        Me.Foot_Label_Bank.Location = New System.Drawing.Point(4, 12)
        Me.Foot_Label_Bank.Name = "Foot_Label_Bank"
        Me.Foot_Label_Bank.Size = New System.Drawing.Size(40, 13)
        Me.Foot_Label_Bank.TabIndex = 0
        Me.Foot_Label_Bank.Text = "Bank"
        '
        'Foot_Numeric_BankSelect
        '
        Me.Foot_Numeric_BankSelect.Location = New System.Drawing.Point(50, 8)
        Me.Foot_Numeric_BankSelect.Name = "Foot_Numeric_BankSelect"
        Me.Foot_Numeric_BankSelect.Size = New System.Drawing.Size(60, 20)
        Me.Foot_Numeric_BankSelect.TabIndex = 1
        '
        'Foot_GroupBox_MIDI
        '
        Me.Foot_GroupBox_MIDI.Controls.Add(Me.Label11)
        Me.Foot_GroupBox_MIDI.Controls.Add(Me.Foot_ComboBox_BS)
        Me.Foot_GroupBox_MIDI.Controls.Add(Me.Label12)
        Me.Foot_GroupBox_MIDI.Controls.Add(Me.Foot_ComboBox_Type)
        Me.Foot_GroupBox_MIDI.Controls.Add(Me.Label13)
        Me.Foot_GroupBox_MIDI.Controls.Add(Me.Foot_ComboBox_Event)
        Me.Foot_GroupBox_MIDI.Controls.Add(Me.Label14)
        Me.Foot_GroupBox_MIDI.Controls.Add(Me.Foot_Numeric_OnValue)
        Me.Foot_GroupBox_MIDI.Controls.Add(Me.Label16)
        Me.Foot_GroupBox_MIDI.Controls.Add(Me.Foot_Numeric_OffValue)
        Me.Foot_GroupBox_MIDI.Controls.Add(Me.Foot_Label_Action)
        Me.Foot_GroupBox_MIDI.Controls.Add(Me.Foot_ComboBox_Action)
        Me.Foot_GroupBox_MIDI.Location = New System.Drawing.Point(0, 40)
        Me.Foot_GroupBox_MIDI.Name = "Foot_GroupBox_MIDI"
        Me.Foot_GroupBox_MIDI.Size = New System.Drawing.Size(290, 220)
        Me.Foot_GroupBox_MIDI.TabIndex = 2
        Me.Foot_GroupBox_MIDI.Text = "MIDI Send for Static Button 1"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Bankstick"
        '
        'Foot_ComboBox_BS
        '
        Me.Foot_ComboBox_BS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Foot_ComboBox_BS.Location = New System.Drawing.Point(85, 20)
        Me.Foot_ComboBox_BS.Name = "Foot_ComboBox_BS"
        Me.Foot_ComboBox_BS.Size = New System.Drawing.Size(195, 21)
        Me.Foot_ComboBox_BS.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Type"
        '
        'Foot_ComboBox_Type
        '
        Me.Foot_ComboBox_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Foot_ComboBox_Type.Items.AddRange(New Object() {"Note Off", "Note On", "Aftertouch", "Control", "Program", "Pressure", "Pitch Bend", "Special"})
        Me.Foot_ComboBox_Type.Location = New System.Drawing.Point(85, 50)
        Me.Foot_ComboBox_Type.Name = "Foot_ComboBox_Type"
        Me.Foot_ComboBox_Type.Size = New System.Drawing.Size(195, 21)
        Me.Foot_ComboBox_Type.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(10, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Event"
        '
        'Foot_ComboBox_Event
        '
        Me.Foot_ComboBox_Event.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Foot_ComboBox_Event.Location = New System.Drawing.Point(85, 80)
        Me.Foot_ComboBox_Event.Name = "Foot_ComboBox_Event"
        Me.Foot_ComboBox_Event.Size = New System.Drawing.Size(195, 21)
        Me.Foot_ComboBox_Event.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "On Value"
        '
        'Foot_Numeric_OnValue
        '
        Me.Foot_Numeric_OnValue.Location = New System.Drawing.Point(85, 110)
        Me.Foot_Numeric_OnValue.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.Foot_Numeric_OnValue.Name = "Foot_Numeric_OnValue"
        Me.Foot_Numeric_OnValue.Size = New System.Drawing.Size(70, 20)
        Me.Foot_Numeric_OnValue.TabIndex = 7
        Me.Foot_Numeric_OnValue.Tag = "On: "
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 144)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Off Value"
        '
        'Foot_Numeric_OffValue
        '
        Me.Foot_Numeric_OffValue.Location = New System.Drawing.Point(85, 140)
        Me.Foot_Numeric_OffValue.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.Foot_Numeric_OffValue.Name = "Foot_Numeric_OffValue"
        Me.Foot_Numeric_OffValue.Size = New System.Drawing.Size(70, 20)
        Me.Foot_Numeric_OffValue.TabIndex = 9
        Me.Foot_Numeric_OffValue.Tag = "Off: "
        '
        'Foot_Label_Action
        '
        Me.Foot_Label_Action.Location = New System.Drawing.Point(10, 174)
        Me.Foot_Label_Action.Name = "Foot_Label_Action"
        Me.Foot_Label_Action.Size = New System.Drawing.Size(70, 13)
        Me.Foot_Label_Action.TabIndex = 10
        Me.Foot_Label_Action.Text = "Action"
        '
        'Foot_ComboBox_Action
        '
        Me.Foot_ComboBox_Action.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Foot_ComboBox_Action.Items.AddRange(New Object() {"Momentary", "Toggle"})
        Me.Foot_ComboBox_Action.Location = New System.Drawing.Point(85, 170)
        Me.Foot_ComboBox_Action.Name = "Foot_ComboBox_Action"
        Me.Foot_ComboBox_Action.Size = New System.Drawing.Size(195, 21)
        Me.Foot_ComboBox_Action.TabIndex = 11
        '
        'Foot_overlay_display_label
        '
        Me.Foot_overlay_display_label.BackColor = System.Drawing.Color.LightYellow
        Me.Foot_overlay_display_label.ForeColor = System.Drawing.Color.Black
        Me.Foot_overlay_display_label.Location = New System.Drawing.Point(0, 266)
        Me.Foot_overlay_display_label.Name = "Foot_overlay_display_label"
        Me.Foot_overlay_display_label.Size = New System.Drawing.Size(290, 24)
        Me.Foot_overlay_display_label.TabIndex = 3
        Me.Foot_overlay_display_label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Foot_overlay_display_label.Visible = False
        '
        'Foot_Button_Copy
        '
        Me.Foot_Button_Copy.ColorFillBlend = CBlendItems14
        Me.Foot_Button_Copy.Location = New System.Drawing.Point(0, 300)
        Me.Foot_Button_Copy.Name = "Foot_Button_Copy"
        Me.Foot_Button_Copy.Size = New System.Drawing.Size(140, 30)
        Me.Foot_Button_Copy.TabIndex = 4
        Me.Foot_Button_Copy.Text = "Copy"
        '
        'Foot_Button_Paste
        '
        Me.Foot_Button_Paste.ColorFillBlend = CBlendItems14
        Me.Foot_Button_Paste.Location = New System.Drawing.Point(150, 300)
        Me.Foot_Button_Paste.Name = "Foot_Button_Paste"
        Me.Foot_Button_Paste.Size = New System.Drawing.Size(140, 30)
        Me.Foot_Button_Paste.TabIndex = 5
        Me.Foot_Button_Paste.Text = "Paste"
        '
        'Foot_Button_MakeBankedSame
        '
        Me.Foot_Button_MakeBankedSame.ColorFillBlend = CBlendItems14
        Me.Foot_Button_MakeBankedSame.Location = New System.Drawing.Point(0, 340)
        Me.Foot_Button_MakeBankedSame.Name = "Foot_Button_MakeBankedSame"
        Me.Foot_Button_MakeBankedSame.Size = New System.Drawing.Size(290, 30)
        Me.Foot_Button_MakeBankedSame.TabIndex = 6
        Me.Foot_Button_MakeBankedSame.Text = "Same setting in all banks"
        '
        'Foot_Button_AutoPC
        '
        Me.Foot_Button_AutoPC.ColorFillBlend = CBlendItems14
        Me.Foot_Button_AutoPC.Location = New System.Drawing.Point(0, 380)
        Me.Foot_Button_AutoPC.Name = "Foot_Button_AutoPC"
        Me.Foot_Button_AutoPC.Size = New System.Drawing.Size(290, 30)
        Me.Foot_Button_AutoPC.TabIndex = 7
        Me.Foot_Button_AutoPC.Text = "Auto assign program changes"
        '
        'Foot_Button_ResetPos
        '
        Me.Foot_Button_ResetPos.ColorFillBlend = CBlendItems14
        Me.Foot_Button_ResetPos.Location = New System.Drawing.Point(0, 420)
        Me.Foot_Button_ResetPos.Name = "Foot_Button_ResetPos"
        Me.Foot_Button_ResetPos.Size = New System.Drawing.Size(290, 30)
        Me.Foot_Button_ResetPos.TabIndex = 8
        Me.Foot_Button_ResetPos.Text = "Reset footswitch positions"
        '
        'Cuelist_ListBox
        '
        Me.Cuelist_ListBox.IntegralHeight = False
        Me.Cuelist_ListBox.Location = New System.Drawing.Point(10, 10)
        Me.Cuelist_ListBox.Name = "Cuelist_ListBox"
        Me.Cuelist_ListBox.Size = New System.Drawing.Size(200, 400)
        Me.Cuelist_ListBox.TabIndex = 0
        '
        'Button_Cuelist_Up
        '
        Me.Button_Cuelist_Up.ColorFillBlend = CBlendItems14
        Me.Button_Cuelist_Up.Location = New System.Drawing.Point(215, 10)
        Me.Button_Cuelist_Up.Name = "Button_Cuelist_Up"
        Me.Button_Cuelist_Up.Size = New System.Drawing.Size(60, 30)
        Me.Button_Cuelist_Up.TabIndex = 1
        Me.Button_Cuelist_Up.Tag = "up"
        Me.Button_Cuelist_Up.Text = "Up"
        '
        'Button_Cuelist_Down
        '
        Me.Button_Cuelist_Down.ColorFillBlend = CBlendItems14
        Me.Button_Cuelist_Down.Location = New System.Drawing.Point(215, 45)
        Me.Button_Cuelist_Down.Name = "Button_Cuelist_Down"
        Me.Button_Cuelist_Down.Size = New System.Drawing.Size(60, 30)
        Me.Button_Cuelist_Down.TabIndex = 2
        Me.Button_Cuelist_Down.Tag = "down"
        Me.Button_Cuelist_Down.Text = "Down"
        '
        'Cuelist_Label_Name
        '
        Me.Cuelist_Label_Name.Location = New System.Drawing.Point(10, 424)
        Me.Cuelist_Label_Name.Name = "Cuelist_Label_Name"
        Me.Cuelist_Label_Name.Size = New System.Drawing.Size(80, 13)
        Me.Cuelist_Label_Name.TabIndex = 3
        Me.Cuelist_Label_Name.Text = "Cuelist Name"
        '
        'Cuelist_TextBox_Name
        '
        Me.Cuelist_TextBox_Name.Location = New System.Drawing.Point(95, 420)
        Me.Cuelist_TextBox_Name.Name = "Cuelist_TextBox_Name"
        Me.Cuelist_TextBox_Name.Size = New System.Drawing.Size(160, 20)
        Me.Cuelist_TextBox_Name.TabIndex = 4
        '
        'Cue_ListBox
        '
        Me.Cue_ListBox.IntegralHeight = False
        Me.Cue_ListBox.Location = New System.Drawing.Point(290, 10)
        Me.Cue_ListBox.Name = "Cue_ListBox"
        Me.Cue_ListBox.Size = New System.Drawing.Size(250, 560)
        Me.Cue_ListBox.TabIndex = 5
        '
        'Button_Cuelist_patchUp
        '
        Me.Button_Cuelist_patchUp.ColorFillBlend = CBlendItems14
        Me.Button_Cuelist_patchUp.Location = New System.Drawing.Point(545, 10)
        Me.Button_Cuelist_patchUp.Name = "Button_Cuelist_patchUp"
        Me.Button_Cuelist_patchUp.Size = New System.Drawing.Size(60, 30)
        Me.Button_Cuelist_patchUp.TabIndex = 6
        Me.Button_Cuelist_patchUp.Tag = "up"
        Me.Button_Cuelist_patchUp.Text = "Up"
        '
        'Button_Cuelist_patchDown
        '
        Me.Button_Cuelist_patchDown.ColorFillBlend = CBlendItems14
        Me.Button_Cuelist_patchDown.Location = New System.Drawing.Point(545, 45)
        Me.Button_Cuelist_patchDown.Name = "Button_Cuelist_patchDown"
        Me.Button_Cuelist_patchDown.Size = New System.Drawing.Size(60, 30)
        Me.Button_Cuelist_patchDown.TabIndex = 7
        Me.Button_Cuelist_patchDown.Tag = "down"
        Me.Button_Cuelist_patchDown.Text = "Down"
        '
        'Cue_GroupBox_PatchSelect
        '
        Me.Cue_GroupBox_PatchSelect.Controls.Add(Me.Cue_Combo_PatchSelect)
        Me.Cue_GroupBox_PatchSelect.Location = New System.Drawing.Point(620, 10)
        Me.Cue_GroupBox_PatchSelect.Name = "Cue_GroupBox_PatchSelect"
        Me.Cue_GroupBox_PatchSelect.Size = New System.Drawing.Size(300, 60)
        Me.Cue_GroupBox_PatchSelect.TabIndex = 8
        Me.Cue_GroupBox_PatchSelect.Text = "Patch of the selected Cue"
        '
        'Cue_Combo_PatchSelect
        '
        Me.Cue_Combo_PatchSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cue_Combo_PatchSelect.Location = New System.Drawing.Point(10, 24)
        Me.Cue_Combo_PatchSelect.Name = "Cue_Combo_PatchSelect"
        Me.Cue_Combo_PatchSelect.Size = New System.Drawing.Size(280, 21)
        Me.Cue_Combo_PatchSelect.TabIndex = 0
        '
        'Cuelist_help_label
        '
        Me.Cuelist_help_label.Location = New System.Drawing.Point(620, 80)
        Me.Cuelist_help_label.Name = "Cuelist_help_label"
        Me.Cuelist_help_label.Size = New System.Drawing.Size(300, 60)
        Me.Cuelist_help_label.TabIndex = 9
        Me.Cuelist_help_label.Text = "Pick a cue, then the patch it recalls. EOCL marks the end of the cuelist."
        '
        'Device_Panel
        '
        Me.Device_Panel.Controls.Add(Me.TableLayoutPanel5)
        Me.Device_Panel.Controls.Add(Me.Device_TabControl)
        Me.Device_Panel.Location = New System.Drawing.Point(6, 6)
        Me.Device_Panel.Name = "Device_Panel"
        Me.Device_Panel.Size = New System.Drawing.Size(950, 610)
        Me.Device_Panel.TabIndex = 0
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Device_ButtonA1, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Device_ButtonA2, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.Device_ButtonA3, 0, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.Device_ButtonA4, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.Device_ButtonA5, 0, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.Device_ButtonA6, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.Device_ButtonA7, 0, 6)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 7
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.29!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(170, 460)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'Device_ButtonA1
        '
        Me.Device_ButtonA1.ColorFillBlend = CBlendItems1
        Me.Device_ButtonA1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Device_ButtonA1.Name = "Device_ButtonA1"
        Me.Device_ButtonA1.TabIndex = 0
        Me.Device_ButtonA1.Tag = 0
        '
        'Device_ButtonA2
        '
        Me.Device_ButtonA2.ColorFillBlend = CBlendItems2
        Me.Device_ButtonA2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Device_ButtonA2.Name = "Device_ButtonA2"
        Me.Device_ButtonA2.TabIndex = 1
        Me.Device_ButtonA2.Tag = 1
        '
        'Device_ButtonA3
        '
        Me.Device_ButtonA3.ColorFillBlend = CBlendItems2
        Me.Device_ButtonA3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Device_ButtonA3.Name = "Device_ButtonA3"
        Me.Device_ButtonA3.TabIndex = 2
        Me.Device_ButtonA3.Tag = 2
        '
        'Device_ButtonA4
        '
        Me.Device_ButtonA4.ColorFillBlend = CBlendItems2
        Me.Device_ButtonA4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Device_ButtonA4.Name = "Device_ButtonA4"
        Me.Device_ButtonA4.TabIndex = 3
        Me.Device_ButtonA4.Tag = 3
        '
        'Device_ButtonA5
        '
        Me.Device_ButtonA5.ColorFillBlend = CBlendItems2
        Me.Device_ButtonA5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Device_ButtonA5.Name = "Device_ButtonA5"
        Me.Device_ButtonA5.TabIndex = 4
        Me.Device_ButtonA5.Tag = 4
        '
        'Device_ButtonA6
        '
        Me.Device_ButtonA6.ColorFillBlend = CBlendItems2
        Me.Device_ButtonA6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Device_ButtonA6.Name = "Device_ButtonA6"
        Me.Device_ButtonA6.TabIndex = 5
        Me.Device_ButtonA6.Tag = 5
        '
        'Device_ButtonA7
        '
        Me.Device_ButtonA7.ColorFillBlend = CBlendItems2
        Me.Device_ButtonA7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Device_ButtonA7.Name = "Device_ButtonA7"
        Me.Device_ButtonA7.TabIndex = 6
        Me.Device_ButtonA7.Tag = 6
        '
        'Device_TabControl
        '
        Me.Device_TabControl.Controls.Add(Me.DeviceSettings_Tab)
        Me.Device_TabControl.Controls.Add(Me.Program_Tab)
        Me.Device_TabControl.Controls.Add(Me.Control_Tab)
        Me.Device_TabControl.Controls.Add(Me.ValueMap_Tab)
        Me.Device_TabControl.Location = New System.Drawing.Point(180, 0)
        Me.Device_TabControl.Name = "Device_TabControl"
        Me.Device_TabControl.Size = New System.Drawing.Size(765, 605)
        Me.Device_TabControl.TabIndex = 1
        '
        'DeviceSettings_Tab
        '
        Me.DeviceSettings_Tab.Controls.Add(Me.TableLayoutPanel3)
        Me.DeviceSettings_Tab.Controls.Add(Me.Device_Button_Save)
        Me.DeviceSettings_Tab.Controls.Add(Me.Device_Button_Load)
        Me.DeviceSettings_Tab.Location = New System.Drawing.Point(4, 22)
        Me.DeviceSettings_Tab.Name = "DeviceSettings_Tab"
        Me.DeviceSettings_Tab.Size = New System.Drawing.Size(757, 579)
        Me.DeviceSettings_Tab.TabIndex = 0
        Me.DeviceSettings_Tab.Text = "Settings"
        '
        'Program_Tab
        '
        Me.Program_Tab.Controls.Add(Me.Device_ListBox_PC)
        Me.Program_Tab.Controls.Add(Me.Button_Progchange_Up)
        Me.Program_Tab.Controls.Add(Me.Button_Progchange_Down)
        Me.Program_Tab.Controls.Add(Me.Device_GroupBox_PC)
        Me.Program_Tab.Controls.Add(Me.Label17)
        Me.Program_Tab.Controls.Add(Me.PC_Foot_CheckBox_MoveSettingsAswell)
        Me.Program_Tab.Controls.Add(Me.PC_Patch_CheckBox_MoveSettingsAswell)
        Me.Program_Tab.Location = New System.Drawing.Point(4, 22)
        Me.Program_Tab.Name = "Program_Tab"
        Me.Program_Tab.Size = New System.Drawing.Size(757, 579)
        Me.Program_Tab.TabIndex = 1
        Me.Program_Tab.Text = "Program Changes"
        '
        'Control_Tab
        '
        Me.Control_Tab.Controls.Add(Me.Device_ListBox_CC)
        Me.Control_Tab.Controls.Add(Me.Button_Control_Up)
        Me.Control_Tab.Controls.Add(Me.Button_Control_Down)
        Me.Control_Tab.Controls.Add(Me.GroupBox1)
        Me.Control_Tab.Controls.Add(Me.Label18)
        Me.Control_Tab.Controls.Add(Me.CC_Foot_CheckBox_MoveSettingsAswell)
        Me.Control_Tab.Controls.Add(Me.CC_Pedal_CheckBox_MoveSettingsAswell)
        Me.Control_Tab.Controls.Add(Me.CC_Patch_CheckBox_MoveSettingsAswell)
        Me.Control_Tab.Location = New System.Drawing.Point(4, 22)
        Me.Control_Tab.Name = "Control_Tab"
        Me.Control_Tab.Size = New System.Drawing.Size(757, 579)
        Me.Control_Tab.TabIndex = 2
        Me.Control_Tab.Text = "Control Changes"
        '
        'ValueMap_Tab
        '
        Me.ValueMap_Tab.Controls.Add(Me.TableLayoutPanel4)
        Me.ValueMap_Tab.Controls.Add(Me.Device_ListBox_VM)
        Me.ValueMap_Tab.Controls.Add(Me.Button_Valuemap_Up)
        Me.ValueMap_Tab.Controls.Add(Me.Button_Valuemap_Down)
        Me.ValueMap_Tab.Controls.Add(Me.Device_GroupBox_VMEdit)
        Me.ValueMap_Tab.Controls.Add(Me.Label19)
        Me.ValueMap_Tab.Controls.Add(Me.Device_VM_assigned_label)
        Me.ValueMap_Tab.Controls.Add(Me.Devie_VM_help_label)
        Me.ValueMap_Tab.Location = New System.Drawing.Point(4, 22)
        Me.ValueMap_Tab.Name = "ValueMap_Tab"
        Me.ValueMap_Tab.Size = New System.Drawing.Size(757, 579)
        Me.ValueMap_Tab.TabIndex = 3
        Me.ValueMap_Tab.Text = "Value Maps"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Device_Label_Name, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Device_TextBox_Title, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Device_Label_Channel, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Device_Box_Channel, 1, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(20, 20)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(420, 60)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Device_Label_Name
        '
        Me.Device_Label_Name.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Device_Label_Name.AutoSize = True
        Me.Device_Label_Name.Name = "Device_Label_Name"
        Me.Device_Label_Name.TabIndex = 0
        Me.Device_Label_Name.Text = "Device Name"
        '
        'Device_TextBox_Title
        '
        Me.Device_TextBox_Title.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Device_TextBox_Title.Location = New System.Drawing.Point(0, 0)
        Me.Device_TextBox_Title.Name = "Device_TextBox_Title"
        Me.Device_TextBox_Title.Size = New System.Drawing.Size(180, 20)
        Me.Device_TextBox_Title.TabIndex = 1
        '
        'Device_Label_Channel
        '
        Me.Device_Label_Channel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Device_Label_Channel.AutoSize = True
        Me.Device_Label_Channel.Name = "Device_Label_Channel"
        Me.Device_Label_Channel.TabIndex = 2
        Me.Device_Label_Channel.Text = "Channel"
        '
        'Device_Box_Channel
        '
        Me.Device_Box_Channel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Device_Box_Channel.Location = New System.Drawing.Point(0, 0)
        Me.Device_Box_Channel.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.Device_Box_Channel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Device_Box_Channel.Name = "Device_Box_Channel"
        Me.Device_Box_Channel.Size = New System.Drawing.Size(60, 20)
        Me.Device_Box_Channel.TabIndex = 3
        Me.Device_Box_Channel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Device_Button_Save
        '
        Me.Device_Button_Save.ColorFillBlend = CBlendItems13
        Me.Device_Button_Save.Location = New System.Drawing.Point(460, 20)
        Me.Device_Button_Save.Name = "Device_Button_Save"
        Me.Device_Button_Save.Size = New System.Drawing.Size(140, 40)
        Me.Device_Button_Save.TabIndex = 1
        Me.Device_Button_Save.Text = "Save Device Bank"
        '
        'Device_Button_Load
        '
        Me.Device_Button_Load.ColorFillBlend = CBlendItems13
        Me.Device_Button_Load.Location = New System.Drawing.Point(610, 20)
        Me.Device_Button_Load.Name = "Device_Button_Load"
        Me.Device_Button_Load.Size = New System.Drawing.Size(140, 40)
        Me.Device_Button_Load.TabIndex = 2
        Me.Device_Button_Load.Text = "Load Device Bank"
        '
        'Device_ListBox_PC
        '
        Me.Device_ListBox_PC.IntegralHeight = False
        Me.Device_ListBox_PC.Location = New System.Drawing.Point(10, 10)
        Me.Device_ListBox_PC.Name = "Device_ListBox_PC"
        Me.Device_ListBox_PC.Size = New System.Drawing.Size(250, 540)
        Me.Device_ListBox_PC.TabIndex = 0
        '
        'Button_Progchange_Up
        '
        Me.Button_Progchange_Up.ColorFillBlend = CBlendItems14
        Me.Button_Progchange_Up.Location = New System.Drawing.Point(265, 10)
        Me.Button_Progchange_Up.Name = "Button_Progchange_Up"
        Me.Button_Progchange_Up.Size = New System.Drawing.Size(60, 30)
        Me.Button_Progchange_Up.TabIndex = 1
        Me.Button_Progchange_Up.Tag = "up"
        Me.Button_Progchange_Up.Text = "Up"
        '
        'Button_Progchange_Down
        '
        Me.Button_Progchange_Down.ColorFillBlend = CBlendItems14
        Me.Button_Progchange_Down.Location = New System.Drawing.Point(265, 45)
        Me.Button_Progchange_Down.Name = "Button_Progchange_Down"
        Me.Button_Progchange_Down.Size = New System.Drawing.Size(60, 30)
        Me.Button_Progchange_Down.TabIndex = 2
        Me.Button_Progchange_Down.Tag = "down"
        Me.Button_Progchange_Down.Text = "Down"
        '
        'Device_GroupBox_PC
        '
        Me.Device_GroupBox_PC.Controls.Add(Me.Decive_Label_PCName)
        Me.Device_GroupBox_PC.Controls.Add(Me.Device_Box_PC_Name)
        Me.Device_GroupBox_PC.Location = New System.Drawing.Point(340, 10)
        Me.Device_GroupBox_PC.Name = "Device_GroupBox_PC"
        Me.Device_GroupBox_PC.Size = New System.Drawing.Size(300, 60)
        Me.Device_GroupBox_PC.TabIndex = 3
        Me.Device_GroupBox_PC.Text = "Program Change"
        '
        'Decive_Label_PCName
        '
        Me.Decive_Label_PCName.Location = New System.Drawing.Point(10, 28)
        Me.Decive_Label_PCName.Name = "Decive_Label_PCName"
        Me.Decive_Label_PCName.Size = New System.Drawing.Size(45, 13)
        Me.Decive_Label_PCName.TabIndex = 0
        Me.Decive_Label_PCName.Text = "Name"
        '
        'Device_Box_PC_Name
        '
        Me.Device_Box_PC_Name.Location = New System.Drawing.Point(60, 24)
        Me.Device_Box_PC_Name.Name = "Device_Box_PC_Name"
        Me.Device_Box_PC_Name.Size = New System.Drawing.Size(180, 20)
        Me.Device_Box_PC_Name.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(340, 90)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(300, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "When moving, also move the references in"
        '
        'PC_Foot_CheckBox_MoveSettingsAswell
        '
        Me.PC_Foot_CheckBox_MoveSettingsAswell.Location = New System.Drawing.Point(340, 110)
        Me.PC_Foot_CheckBox_MoveSettingsAswell.Name = "PC_Foot_CheckBox_MoveSettingsAswell"
        Me.PC_Foot_CheckBox_MoveSettingsAswell.Size = New System.Drawing.Size(200, 20)
        Me.PC_Foot_CheckBox_MoveSettingsAswell.TabIndex = 5
        Me.PC_Foot_CheckBox_MoveSettingsAswell.Text = "Footswitches"
        '
        'PC_Patch_CheckBox_MoveSettingsAswell
        '
        Me.PC_Patch_CheckBox_MoveSettingsAswell.Location = New System.Drawing.Point(340, 135)
        Me.PC_Patch_CheckBox_MoveSettingsAswell.Name = "PC_Patch_CheckBox_MoveSettingsAswell"
        Me.PC_Patch_CheckBox_MoveSettingsAswell.Size = New System.Drawing.Size(200, 20)
        Me.PC_Patch_CheckBox_MoveSettingsAswell.TabIndex = 6
        Me.PC_Patch_CheckBox_MoveSettingsAswell.Text = "Patches"
        '
        'Device_ListBox_CC
        '
        Me.Device_ListBox_CC.IntegralHeight = False
        Me.Device_ListBox_CC.Location = New System.Drawing.Point(10, 10)
        Me.Device_ListBox_CC.Name = "Device_ListBox_CC"
        Me.Device_ListBox_CC.Size = New System.Drawing.Size(250, 540)
        Me.Device_ListBox_CC.TabIndex = 0
        '
        'Button_Control_Up
        '
        Me.Button_Control_Up.ColorFillBlend = CBlendItems14
        Me.Button_Control_Up.Location = New System.Drawing.Point(265, 10)
        Me.Button_Control_Up.Name = "Button_Control_Up"
        Me.Button_Control_Up.Size = New System.Drawing.Size(60, 30)
        Me.Button_Control_Up.TabIndex = 1
        Me.Button_Control_Up.Tag = "up"
        Me.Button_Control_Up.Text = "Up"
        '
        'Button_Control_Down
        '
        Me.Button_Control_Down.ColorFillBlend = CBlendItems14
        Me.Button_Control_Down.Location = New System.Drawing.Point(265, 45)
        Me.Button_Control_Down.Name = "Button_Control_Down"
        Me.Button_Control_Down.Size = New System.Drawing.Size(60, 30)
        Me.Button_Control_Down.TabIndex = 2
        Me.Button_Control_Down.Tag = "down"
        Me.Button_Control_Down.Text = "Down"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Device_Label_CCname)
        Me.GroupBox1.Controls.Add(Me.Device_Box_CC_Name)
        Me.GroupBox1.Controls.Add(Me.Device_Label_handlerCC)
        Me.GroupBox1.Controls.Add(Me.Device_Combo_Handler)
        Me.GroupBox1.Location = New System.Drawing.Point(340, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 90)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.Text = "Control Change"
        '
        'Device_Label_CCname
        '
        Me.Device_Label_CCname.Location = New System.Drawing.Point(10, 28)
        Me.Device_Label_CCname.Name = "Device_Label_CCname"
        Me.Device_Label_CCname.Size = New System.Drawing.Size(50, 13)
        Me.Device_Label_CCname.TabIndex = 0
        Me.Device_Label_CCname.Text = "Name"
        '
        'Device_Box_CC_Name
        '
        Me.Device_Box_CC_Name.Location = New System.Drawing.Point(65, 24)
        Me.Device_Box_CC_Name.Name = "Device_Box_CC_Name"
        Me.Device_Box_CC_Name.Size = New System.Drawing.Size(180, 20)
        Me.Device_Box_CC_Name.TabIndex = 1
        '
        'Device_Label_handlerCC
        '
        Me.Device_Label_handlerCC.Location = New System.Drawing.Point(10, 58)
        Me.Device_Label_handlerCC.Name = "Device_Label_handlerCC"
        Me.Device_Label_handlerCC.Size = New System.Drawing.Size(50, 13)
        Me.Device_Label_handlerCC.TabIndex = 2
        Me.Device_Label_handlerCC.Text = "Handler"
        '
        'Device_Combo_Handler
        '
        Me.Device_Combo_Handler.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Device_Combo_Handler.Items.AddRange(New Object() {"On/Off Only", "Tap Tempo", "Meter Only", "Meter Off", "Meter On/Off", "Meter Pan", "Value", "Use Map 1", "Use Map 2", "Use Map 3", "Use Map 4", "Use Map 5", "Use Map 6", "Use Map 7", "Use Map 8", "Use Map 9", "Use Map 10", "Note Off", "Note On", "After Touch", "Pressure", "Pitch Bend"})
        Me.Device_Combo_Handler.Location = New System.Drawing.Point(65, 54)
        Me.Device_Combo_Handler.Name = "Device_Combo_Handler"
        Me.Device_Combo_Handler.Size = New System.Drawing.Size(180, 21)
        Me.Device_Combo_Handler.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(340, 120)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(300, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "When moving, also move the references in"
        '
        'CC_Foot_CheckBox_MoveSettingsAswell
        '
        Me.CC_Foot_CheckBox_MoveSettingsAswell.Location = New System.Drawing.Point(340, 140)
        Me.CC_Foot_CheckBox_MoveSettingsAswell.Name = "CC_Foot_CheckBox_MoveSettingsAswell"
        Me.CC_Foot_CheckBox_MoveSettingsAswell.Size = New System.Drawing.Size(200, 20)
        Me.CC_Foot_CheckBox_MoveSettingsAswell.TabIndex = 5
        Me.CC_Foot_CheckBox_MoveSettingsAswell.Text = "Footswitches"
        '
        'CC_Pedal_CheckBox_MoveSettingsAswell
        '
        Me.CC_Pedal_CheckBox_MoveSettingsAswell.Location = New System.Drawing.Point(340, 165)
        Me.CC_Pedal_CheckBox_MoveSettingsAswell.Name = "CC_Pedal_CheckBox_MoveSettingsAswell"
        Me.CC_Pedal_CheckBox_MoveSettingsAswell.Size = New System.Drawing.Size(200, 20)
        Me.CC_Pedal_CheckBox_MoveSettingsAswell.TabIndex = 6
        Me.CC_Pedal_CheckBox_MoveSettingsAswell.Text = "Pedals"
        '
        'CC_Patch_CheckBox_MoveSettingsAswell
        '
        Me.CC_Patch_CheckBox_MoveSettingsAswell.Location = New System.Drawing.Point(340, 190)
        Me.CC_Patch_CheckBox_MoveSettingsAswell.Name = "CC_Patch_CheckBox_MoveSettingsAswell"
        Me.CC_Patch_CheckBox_MoveSettingsAswell.Size = New System.Drawing.Size(200, 20)
        Me.CC_Patch_CheckBox_MoveSettingsAswell.TabIndex = 7
        Me.CC_Patch_CheckBox_MoveSettingsAswell.Text = "Patches"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 10
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Map_Button1, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Map_Button2, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Map_Button3, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Map_Button4, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Map_Button5, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Map_Button6, 5, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Map_Button7, 6, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Map_Button8, 7, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Map_Button9, 8, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Map_Button10, 9, 0)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(735, 40)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'Map_Button1
        '
        Me.Map_Button1.ColorFillBlend = CBlendItems1
        Me.Map_Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Map_Button1.Name = "Map_Button1"
        Me.Map_Button1.TabIndex = 0
        Me.Map_Button1.Tag = 0
        Me.Map_Button1.Text = "Map 1"
        '
        'Map_Button2
        '
        Me.Map_Button2.ColorFillBlend = CBlendItems2
        Me.Map_Button2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Map_Button2.Name = "Map_Button2"
        Me.Map_Button2.TabIndex = 1
        Me.Map_Button2.Tag = 1
        Me.Map_Button2.Text = "Map 2"
        '
        'Map_Button3
        '
        Me.Map_Button3.ColorFillBlend = CBlendItems2
        Me.Map_Button3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Map_Button3.Name = "Map_Button3"
        Me.Map_Button3.TabIndex = 2
        Me.Map_Button3.Tag = 2
        Me.Map_Button3.Text = "Map 3"
        '
        'Map_Button4
        '
        Me.Map_Button4.ColorFillBlend = CBlendItems2
        Me.Map_Button4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Map_Button4.Name = "Map_Button4"
        Me.Map_Button4.TabIndex = 3
        Me.Map_Button4.Tag = 3
        Me.Map_Button4.Text = "Map 4"
        '
        'Map_Button5
        '
        Me.Map_Button5.ColorFillBlend = CBlendItems2
        Me.Map_Button5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Map_Button5.Name = "Map_Button5"
        Me.Map_Button5.TabIndex = 4
        Me.Map_Button5.Tag = 4
        Me.Map_Button5.Text = "Map 5"
        '
        'Map_Button6
        '
        Me.Map_Button6.ColorFillBlend = CBlendItems2
        Me.Map_Button6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Map_Button6.Name = "Map_Button6"
        Me.Map_Button6.TabIndex = 5
        Me.Map_Button6.Tag = 5
        Me.Map_Button6.Text = "Map 6"
        '
        'Map_Button7
        '
        Me.Map_Button7.ColorFillBlend = CBlendItems2
        Me.Map_Button7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Map_Button7.Name = "Map_Button7"
        Me.Map_Button7.TabIndex = 6
        Me.Map_Button7.Tag = 6
        Me.Map_Button7.Text = "Map 7"
        '
        'Map_Button8
        '
        Me.Map_Button8.ColorFillBlend = CBlendItems2
        Me.Map_Button8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Map_Button8.Name = "Map_Button8"
        Me.Map_Button8.TabIndex = 7
        Me.Map_Button8.Tag = 7
        Me.Map_Button8.Text = "Map 8"
        '
        'Map_Button9
        '
        Me.Map_Button9.ColorFillBlend = CBlendItems2
        Me.Map_Button9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Map_Button9.Name = "Map_Button9"
        Me.Map_Button9.TabIndex = 8
        Me.Map_Button9.Tag = 8
        Me.Map_Button9.Text = "Map 9"
        '
        'Map_Button10
        '
        Me.Map_Button10.ColorFillBlend = CBlendItems2
        Me.Map_Button10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Map_Button10.Name = "Map_Button10"
        Me.Map_Button10.TabIndex = 9
        Me.Map_Button10.Tag = 9
        Me.Map_Button10.Text = "Map 10"
        '
        'Device_ListBox_VM
        '
        Me.Device_ListBox_VM.IntegralHeight = False
        Me.Device_ListBox_VM.Location = New System.Drawing.Point(10, 60)
        Me.Device_ListBox_VM.Name = "Device_ListBox_VM"
        Me.Device_ListBox_VM.Size = New System.Drawing.Size(250, 490)
        Me.Device_ListBox_VM.TabIndex = 1
        '
        'Button_Valuemap_Up
        '
        Me.Button_Valuemap_Up.ColorFillBlend = CBlendItems14
        Me.Button_Valuemap_Up.Location = New System.Drawing.Point(265, 60)
        Me.Button_Valuemap_Up.Name = "Button_Valuemap_Up"
        Me.Button_Valuemap_Up.Size = New System.Drawing.Size(60, 30)
        Me.Button_Valuemap_Up.TabIndex = 2
        Me.Button_Valuemap_Up.Tag = "up"
        Me.Button_Valuemap_Up.Text = "Up"
        '
        'Button_Valuemap_Down
        '
        Me.Button_Valuemap_Down.ColorFillBlend = CBlendItems14
        Me.Button_Valuemap_Down.Location = New System.Drawing.Point(265, 95)
        Me.Button_Valuemap_Down.Name = "Button_Valuemap_Down"
        Me.Button_Valuemap_Down.Size = New System.Drawing.Size(60, 30)
        Me.Button_Valuemap_Down.TabIndex = 3
        Me.Button_Valuemap_Down.Tag = "down"
        Me.Button_Valuemap_Down.Text = "Down"
        '
        'Device_GroupBox_VMEdit
        '
        Me.Device_GroupBox_VMEdit.Controls.Add(Me.Device_Label_VMname)
        Me.Device_GroupBox_VMEdit.Controls.Add(Me.Device_Box_VM_Name)
        Me.Device_GroupBox_VMEdit.Location = New System.Drawing.Point(340, 60)
        Me.Device_GroupBox_VMEdit.Name = "Device_GroupBox_VMEdit"
        Me.Device_GroupBox_VMEdit.Size = New System.Drawing.Size(300, 60)
        Me.Device_GroupBox_VMEdit.TabIndex = 4
        Me.Device_GroupBox_VMEdit.Text = "Value Name"
        '
        'Device_Label_VMname
        '
        Me.Device_Label_VMname.Location = New System.Drawing.Point(10, 28)
        Me.Device_Label_VMname.Name = "Device_Label_VMname"
        Me.Device_Label_VMname.Size = New System.Drawing.Size(45, 13)
        Me.Device_Label_VMname.TabIndex = 0
        Me.Device_Label_VMname.Text = "Name"
        '
        'Device_Box_VM_Name
        '
        Me.Device_Box_VM_Name.Location = New System.Drawing.Point(60, 24)
        Me.Device_Box_VM_Name.Name = "Device_Box_VM_Name"
        Me.Device_Box_VM_Name.Size = New System.Drawing.Size(180, 20)
        Me.Device_Box_VM_Name.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(340, 130)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(300, 13)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "This value map:"
        '
        'Device_VM_assigned_label
        '
        Me.Device_VM_assigned_label.Location = New System.Drawing.Point(340, 150)
        Me.Device_VM_assigned_label.Name = "Device_VM_assigned_label"
        Me.Device_VM_assigned_label.Size = New System.Drawing.Size(400, 40)
        Me.Device_VM_assigned_label.TabIndex = 6
        '
        'Devie_VM_help_label
        '
        Me.Devie_VM_help_label.Location = New System.Drawing.Point(340, 200)
        Me.Devie_VM_help_label.Name = "Devie_VM_help_label"
        Me.Devie_VM_help_label.Size = New System.Drawing.Size(400, 200)
        Me.Devie_VM_help_label.TabIndex = 7
        '
        'PBEditorMainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.Top_Logo)
        Me.Controls.Add(Me.version_label)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.MaskedTextBox1)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Name = "PBEditorMainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PB Editor"
        Me.Device_GroupBox_VMEdit.ResumeLayout(False)
        Me.Device_GroupBox_VMEdit.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Device_GroupBox_PC.ResumeLayout(False)
        Me.Device_GroupBox_PC.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ValueMap_Tab.ResumeLayout(False)
        Me.ValueMap_Tab.PerformLayout()
        Me.Control_Tab.ResumeLayout(False)
        Me.Control_Tab.PerformLayout()
        Me.Program_Tab.ResumeLayout(False)
        Me.Program_Tab.PerformLayout()
        Me.DeviceSettings_Tab.ResumeLayout(False)
        Me.DeviceSettings_Tab.PerformLayout()
        Me.Device_TabControl.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.Device_Panel.ResumeLayout(False)
        Me.Device_Panel.PerformLayout()
        Me.Cue_GroupBox_PatchSelect.ResumeLayout(False)
        Me.Cue_GroupBox_PatchSelect.PerformLayout()
        Me.Foot_GroupBox_MIDI.ResumeLayout(False)
        Me.Foot_GroupBox_MIDI.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.Master_pedalswap_group.ResumeLayout(False)
        Me.Master_pedalswap_group.PerformLayout()
        Me.Pedal_Patch_GroupBox.ResumeLayout(False)
        Me.Pedal_Patch_GroupBox.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Pedal_LayoutPane.ResumeLayout(False)
        Me.Pedal_LayoutPane.PerformLayout()
        Me.Relay_GroupBox.ResumeLayout(False)
        Me.Relay_GroupBox.PerformLayout()
        Me.Patch_MIDI_GroupBox.ResumeLayout(False)
        Me.Patch_MIDI_GroupBox.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.MIDI_GroupBox.ResumeLayout(False)
        Me.MIDI_GroupBox.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabDevice.ResumeLayout(False)
        Me.TabDevice.PerformLayout()
        Me.TabMasterCue.ResumeLayout(False)
        Me.TabMasterCue.PerformLayout()
        Me.TabMasterFootswitch.ResumeLayout(False)
        Me.TabMasterFootswitch.PerformLayout()
        Me.TabMasterPedal.ResumeLayout(False)
        Me.TabMasterPedal.PerformLayout()
        Me.TabMasterPatch.ResumeLayout(False)
        Me.TabMasterPatch.PerformLayout()
        Me.TabMasterSettings.ResumeLayout(False)
        Me.TabMasterSettings.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Master_ChannelBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Global_Numeric_picID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Patch_Numeric_high, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pedal_Patch_Numeric_MaxValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pedal_Patch_Numeric_MinValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Foot_Numeric_BankSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Foot_Numeric_OnValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Foot_Numeric_OffValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Device_Box_Channel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
