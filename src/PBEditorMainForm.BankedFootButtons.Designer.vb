Partial Class PBEditorMainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Foot_Label_Bank As System.Windows.Forms.Label
    Friend WithEvents Foot_Numeric_BankSelect As System.Windows.Forms.NumericUpDown
    Friend WithEvents Foot_Button_ResetPos As CButtonLib.CButton
    Friend WithEvents Foot_Button_MakeBankedSame As CButtonLib.CButton
    Friend WithEvents Foot_Button_Paste As CButtonLib.CButton
    Friend WithEvents Foot_Button_Copy As CButtonLib.CButton
    Friend WithEvents Pedal_Button_Paste As CButtonLib.CButton
    Friend WithEvents Pedal_Button_Copy As CButtonLib.CButton
    Friend WithEvents Patch_Button_MIDI_Paste As CButtonLib.CButton
    Friend WithEvents Patch_Button_MIDI_Copy As CButtonLib.CButton
    Friend WithEvents Foot_Timer_drag As System.Windows.Forms.Timer
    Friend WithEvents Foot_Label_holdbuttons As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Foot_Banked_Button16 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button8 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button15 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button7 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button14 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button6 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button13 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button5 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button12 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button4 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button11 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button3 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button10 As CButtonLib.CButton
End Class
