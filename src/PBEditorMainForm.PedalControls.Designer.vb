Partial Class PBEditorMainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Master_PedalSwap1_Button As CButtonLib.CButton
    Friend WithEvents Master_PedalSwap2_Button As CButtonLib.CButton
    Friend WithEvents Master_PedalSwap3_Button As CButtonLib.CButton
    Friend WithEvents Master_PedalSwap4_Button As CButtonLib.CButton
    Friend WithEvents Master_PedalSwap5_Button As CButtonLib.CButton
    Friend WithEvents Master_PedalSwap6_Button As CButtonLib.CButton
    Friend WithEvents Top_Logo As CButtonLib.CButton
    Friend WithEvents Pedal_LayoutPane As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pedal_Button8 As CButtonLib.CButton
    Friend WithEvents Pedal_Button1 As CButtonLib.CButton
    Friend WithEvents Pedal_Button7 As CButtonLib.CButton
    Friend WithEvents Pedal_Button5 As CButtonLib.CButton
    Friend WithEvents Pedal_Button2 As CButtonLib.CButton
    Friend WithEvents Pedal_Button6 As CButtonLib.CButton
    Friend WithEvents Pedal_Button4 As CButtonLib.CButton
    Friend WithEvents Pedal_Button3 As CButtonLib.CButton
    Friend WithEvents TableLayoutPanel13 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pedal_Info_Label8 As System.Windows.Forms.Label

End Class
