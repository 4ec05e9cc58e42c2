Partial Class PBEditorMainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Foot_Banked_Button2 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button9 As CButtonLib.CButton
    Friend WithEvents Foot_Banked_Button1 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button16 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button8 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button15 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button7 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button14 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button6 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button13 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button5 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button12 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button4 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button11 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button3 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button10 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button2 As CButtonLib.CButton
    Friend WithEvents Foot_Static_Button9 As CButtonLib.CButton
End Class
