' Declares the state of the editor's main window: every control it shows and the fields that track
' which device, patch, cue list, pedal or footswitch is being edited. The setup itself sits in
' BS_Master and the BS_Device array, and the current* integers pick which entry the editing
' controls show. Controls declared WithEvents can take handlers through Handles clauses, and
' assigning a new object to such a field moves those handlers to it. Every array field has no
' bounds and starts as Nothing, so it must be assigned before it is indexed.
Imports System
Imports Sanford.Multimedia
Imports Sanford.Multimedia.Midi

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PBEditorMainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Tab pages use the Dotnetrix TabPageEX type rather than the standard TabPage; as with every
    ''' WithEvents field, replacing the instance detaches Handles-bound handlers from the old page
    ''' and attaches them to the new one.
    ''' </summary>
    Friend WithEvents TabMasterPatch As Dotnetrix.Controls.TabPageEX
    Friend WithEvents TabDevice As Dotnetrix.Controls.TabPageEX
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ListBox_Patchs As System.Windows.Forms.ListBox
    Friend WithEvents PatchStep_ListBox As System.Windows.Forms.ListBox
    Friend WithEvents TabMasterPedal As Dotnetrix.Controls.TabPageEX
    Friend WithEvents TabMasterFootswitch As Dotnetrix.Controls.TabPageEX
    Friend WithEvents Device_Panel As System.Windows.Forms.Panel
    ''' <summary>
    ''' Titles and names are entered through MaskedTextBox controls, so whatever Mask each one
    ''' carries limits which characters, and how many, can be typed.
    ''' </summary>
    Friend WithEvents Device_TextBox_Title As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Program_Tab As Dotnetrix.Controls.TabPageEX
    Friend WithEvents Control_Tab As Dotnetrix.Controls.TabPageEX
    Friend WithEvents ValueMap_Tab As Dotnetrix.Controls.TabPageEX
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal kept between Minimum and Maximum; setting it from code to a
    ''' value outside that range throws ArgumentOutOfRangeException rather than clamping, so loaded
    ''' values must already fit the control's range.
    ''' </summary>
    Friend WithEvents Device_Box_Channel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Device_ListBox_PC As System.Windows.Forms.ListBox
    Friend WithEvents Device_Box_PC_Name As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Device_Label_CCname As System.Windows.Forms.Label
    Friend WithEvents Device_Combo_Handler As System.Windows.Forms.ComboBox
    Friend WithEvents Device_ListBox_CC As System.Windows.Forms.ListBox
    Friend WithEvents Device_Box_CC_Name As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Device_Label_handlerCC As System.Windows.Forms.Label
    Friend WithEvents Device_Label_VMname As System.Windows.Forms.Label
    Friend WithEvents Device_ListBox_VM As System.Windows.Forms.ListBox
    Friend WithEvents Device_Box_VM_Name As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Device_Label_Name As System.Windows.Forms.Label
    Friend WithEvents Device_Label_Channel As System.Windows.Forms.Label
    Friend WithEvents Device_Button_Load As CButtonLib.CButton
    Friend WithEvents PatchName_TextBox As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' Ten map buttons are separate fields; no array is declared for them, unlike the footswitch,
    ''' device, pedal and pedal-swap buttons, which also have array fields.
    ''' </summary>
    Friend WithEvents Map_Button1 As CButtonLib.CButton
    Friend WithEvents Map_Button2 As CButtonLib.CButton
    Friend WithEvents Map_Button3 As CButtonLib.CButton
    Friend WithEvents Map_Button4 As CButtonLib.CButton
    Friend WithEvents Map_Button5 As CButtonLib.CButton
    Friend WithEvents Map_Button6 As CButtonLib.CButton
    Friend WithEvents Map_Button7 As CButtonLib.CButton
    Friend WithEvents Map_Button8 As CButtonLib.CButton
    Friend WithEvents Map_Button9 As CButtonLib.CButton
    Friend WithEvents Map_Button10 As CButtonLib.CButton
    Friend WithEvents Patch_Label_Name As System.Windows.Forms.Label
    Friend WithEvents Relay_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Patch_MIDI_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Patch_Label_MIDI_Value As System.Windows.Forms.Label
    Friend WithEvents Patch_Label_MIDIEvent As System.Windows.Forms.Label
    Friend WithEvents Patch_Label_MIDI_Type As System.Windows.Forms.Label
    Friend WithEvents Patch_Label_MIDI_BS As System.Windows.Forms.Label
    Friend WithEvents Patch_ComboBox_entry As System.Windows.Forms.ComboBox
    Friend WithEvents Patch_ComboBox_type As System.Windows.Forms.ComboBox
    Friend WithEvents Patch_ComboBox_BS As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel12 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pedal_Info_Label7 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pedal_Info_Label6 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel10 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pedal_Info_Label5 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel9 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pedal_Info_Label4 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pedal_Info_Label3 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pedal_Info_Label2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pedal_Info_Label1 As System.Windows.Forms.Label
    Friend WithEvents overlaytimer As System.Windows.Forms.Timer
    Friend WithEvents Foot_overlay_display_label As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label

    ''' <summary>
    ''' Being a Const, the text is fixed when the program is built and cannot be changed at run
    ''' time.
    ''' </summary>
    Private Const version_string As String = "Version 1.0"
    ''' <summary>
    ''' Master_BS_Data and Device_BS_Data come from PBObjects; the seven devices sit in BS_Device.
    ''' </summary>
    Dim BS_Master As PBObjects.Master_BS_Data

    ''' <summary>
    ''' The BS_Device index of the device being edited, 0 to 6, taken from its button's Tag.
    ''' </summary>
    Dim currentDeviceNum As Integer
    Dim currentMapNum As Integer 'is device current map
    ''' <summary>
    ''' The patch being edited, from 0, as selected in ListBox_Patchs.
    ''' </summary>
    Dim currentPatch As Integer
    ''' <summary>
    ''' These indexes carry no stated base, and each starts at 0, the Integer default, until
    ''' assigned; check how each one is used before assuming it is zero- or one-based.
    ''' </summary>
    Dim currentPatchStep As Integer
    Dim currentCuelist As Integer
    Dim currentCue As Integer
    Dim currentMapStep As Integer
    Dim currentProgramChange As Integer
    Dim currentControlChange As Integer
    Dim currentPedal As Integer
    Dim currentPedalPatch As Integer
    Dim currentFootSwitch As Integer
    ''' <summary>
    ''' Holds a reference to one of the footswitch CButton controls; it is Nothing until assigned,
    ''' and reading its members before then throws NullReferenceException.
    ''' </summary>
    Dim currentPHYSICALfootSwitch As CButtonLib.CButton
    ''' <summary>
    ''' Declared without As, so its type is Object; it starts as Nothing and any operation on it is
    ''' resolved at run time.
    ''' </summary>
    Dim currentPedalSwap

    ''' <summary>
    ''' A form-level flag that starts False; for a form to see key presses aimed at its child
    ''' controls, Form.KeyPreview must be True.
    ''' </summary>
    Dim ShiftKeyDown As Boolean

    'used to drag pedal label
    Dim Drag As Boolean

    'buttons for footswitche
    Private Foot_buttons() As CButtonLib.CButton
    Private Device_buttons() As CButtonLib.CButton
    Private Pedal_buttons() As CButtonLib.CButton
    Private PedalSwap_buttons() As CButtonLib.CButton
    Private Pedal_labels() As System.Windows.Forms.Label

    ''' <summary>
    ''' Declared without a type, so it is Object and starts as Nothing; it can hold any value, and
    ''' member access on it is late-bound, resolved when the line runs.
    ''' </summary>
    Dim Copied_MIDI_Settings

    ''' <summary>
    ''' Also an untyped Object field, so arithmetic or comparison on it is resolved at run time from
    ''' whatever value it holds.
    ''' </summary>
    Dim time_counter

    ''' <summary>
    ''' Short ranges from -32768 to 32767, so any bank count stored here must stay inside that
    ''' range.
    ''' </summary>
    Dim max_bank As Short

    ''' <summary>
    ''' Public, so other classes can read and set it directly; it starts at 0. Assigning a Decimal
    ''' such as a NumericUpDown Value to it converts with round-half-to-even, so 2.5 becomes 2 and
    ''' 3.5 becomes 4.
    ''' </summary>
    Public picID As Integer

    Dim Auto_PC_Dialog As Auto_PC_Dialog


    ''' <summary>
    ''' The blend items come in highlight and normal pairs for five button groups: device, pedal,
    ''' map, static footswitch and banked footswitch.
    ''' </summary>
    Dim blend_device_highlight As CButtonLib.cBlendItems
    Dim blend_device_normal As CButtonLib.cBlendItems
    Dim blend_pedal_highlight As CButtonLib.cBlendItems
    Dim blend_pedal_normal As CButtonLib.cBlendItems
    Dim blend_map_highlight As CButtonLib.cBlendItems
    Dim blend_map_normal As CButtonLib.cBlendItems
    Dim blend_FootS_highlight As CButtonLib.cBlendItems
    Dim blend_FootS_normal As CButtonLib.cBlendItems
    Dim blend_FootB_highlight As CButtonLib.cBlendItems
    Dim blend_FootB_normal As CButtonLib.cBlendItems


    'SYSEX COMM
    Dim _sysexRecieveMode As SysexRecieveMode

    'MIDI COMM

    ''' <summary>
    ''' Point is a structure, so this starts at (0, 0) rather than Nothing, and storing a control's
    ''' Location here takes a copy of the coordinates.
    ''' </summary>
    Dim midi_groupbox_location As Point

    ''' <summary>
    ''' Unlike MIDI_GroupBox, this GroupBox field is not WithEvents, so it starts as Nothing and its
    ''' events can only be handled through AddHandler.
    ''' </summary>
    Friend Device_MIDI_Groupbox As GroupBox

    'TabControl Settings
    Friend TabAppearance As Dotnetrix.Controls.TabAppearanceEX

End Class
