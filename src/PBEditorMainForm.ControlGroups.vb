' Wires the form's designer controls to shared helper routines: each handler casts its sender to a
' CButtonLib.CButton (or the name box to a MaskedTextBox) and forwards it with the event
' arguments. The same helper is shared by a whole group of controls, so it must tell them apart by
' the sender it receives. The foot-switch buttons feed click, mouse-down, mouse-move and mouse-up
' to separate helpers, and the pedal buttons feed drag-enter, drag-leave and drop. The last
' handler runs a shutdown routine as the form closes.
Partial Public Class PBEditorMainForm
    Inherits System.Windows.Forms.Form

#Region "Foot Pedals Section"

#Region "Sysex In/Out Ports"

    ''' <summary>
    ''' States for incoming system-exclusive traffic: not expecting anything, expecting a dump, or
    ''' expecting an acknowledgement. With no explicit values, the members are numbered 0, 1 and 2
    ''' in declaration order.
    ''' </summary>
    Public Enum SysexRecieveMode
        IDLE
        RECIEVE_DUMP
        RECIEVE_ACK
    End Enum

#End Region

#Region " Foot Pedal Stuff "

    ''' <summary>
    ''' Every static footswitch button is in this Click list and in the MouseUp, MouseDown and
    ''' MouseMove lists below, so each one can be selected and dragged.
    ''' </summary>
    Private Sub Foot_Static_Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Foot_Static_Button10.Click, Foot_Static_Button9.Click, Foot_Static_Button2.Click, Foot_Static_Button3.Click, Foot_Static_Button1.Click, _
        Foot_Static_Button4.Click, Foot_Static_Button5.Click, Foot_Static_Button6.Click, Foot_Static_Button7.Click, Foot_Static_Button8.Click, Foot_Static_Button11.Click, Foot_Static_Button12.Click, Foot_Static_Button13.Click, Foot_Static_Button14.Click, Foot_Static_Button15.Click, Foot_Static_Button16.Click
        Foot_Static_Button_Click(DirectCast(sender, CButtonLib.CButton), e)
    End Sub

    ''' <summary>
    ''' The up, down and move handlers are split so the helpers can track a press, the movement
    ''' while held, and the release in that order.
    ''' </summary>
    Private Sub Foot_Static_Button10_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Foot_Static_Button10.MouseUp, Foot_Static_Button9.MouseUp, Foot_Static_Button2.MouseUp, Foot_Static_Button1.MouseUp, _
        Foot_Static_Button3.MouseUp, Foot_Static_Button4.MouseUp, Foot_Static_Button5.MouseUp, Foot_Static_Button6.MouseUp, Foot_Static_Button7.MouseUp, Foot_Static_Button8.MouseUp, Foot_Static_Button11.MouseUp, Foot_Static_Button12.MouseUp, Foot_Static_Button13.MouseUp, Foot_Static_Button14.MouseUp, Foot_Static_Button15.MouseUp, Foot_Static_Button16.MouseUp, _
        Foot_Banked_Button1.MouseUp, Foot_Banked_Button2.MouseUp, Foot_Banked_Button3.MouseUp, Foot_Banked_Button4.MouseUp, Foot_Banked_Button5.MouseUp, Foot_Banked_Button6.MouseUp, Foot_Banked_Button7.MouseUp, Foot_Banked_Button8.MouseUp, Foot_Banked_Button9.MouseUp, Foot_Banked_Button10.MouseUp, Foot_Banked_Button11.MouseUp, Foot_Banked_Button12.MouseUp, Foot_Banked_Button13.MouseUp, Foot_Banked_Button14.MouseUp, Foot_Banked_Button15.MouseUp, Foot_Banked_Button16.MouseUp
        Foot_Button_up(DirectCast(sender, CButtonLib.CButton), e)
    End Sub

    Private Sub Foot_Static_Button10_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Foot_Static_Button10.MouseDown, Foot_Static_Button9.MouseDown, Foot_Static_Button2.MouseDown, Foot_Static_Button1.MouseDown, _
        Foot_Static_Button3.MouseDown, Foot_Static_Button4.MouseDown, Foot_Static_Button5.MouseDown, Foot_Static_Button6.MouseDown, Foot_Static_Button7.MouseDown, Foot_Static_Button8.MouseDown, Foot_Static_Button11.MouseDown, Foot_Static_Button12.MouseDown, Foot_Static_Button13.MouseDown, Foot_Static_Button14.MouseDown, Foot_Static_Button15.MouseDown, Foot_Static_Button16.MouseDown, _
        Foot_Banked_Button1.MouseDown, Foot_Banked_Button2.MouseDown, Foot_Banked_Button3.MouseDown, Foot_Banked_Button4.MouseDown, Foot_Banked_Button5.MouseDown, Foot_Banked_Button6.MouseDown, Foot_Banked_Button7.MouseDown, Foot_Banked_Button8.MouseDown, Foot_Banked_Button9.MouseDown, Foot_Banked_Button10.MouseDown, Foot_Banked_Button11.MouseDown, Foot_Banked_Button12.MouseDown, Foot_Banked_Button13.MouseDown, Foot_Banked_Button14.MouseDown, Foot_Banked_Button15.MouseDown, Foot_Banked_Button16.MouseDown
        Foot_Button_down(DirectCast(sender, CButtonLib.CButton), e)
    End Sub

    Private Sub Foot_Static_Button10_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Foot_Static_Button10.MouseMove, Foot_Static_Button9.MouseMove, Foot_Static_Button2.MouseMove, Foot_Static_Button1.MouseMove, _
        Foot_Static_Button3.MouseMove, Foot_Static_Button4.MouseMove, Foot_Static_Button5.MouseMove, Foot_Static_Button6.MouseMove, Foot_Static_Button7.MouseMove, Foot_Static_Button8.MouseMove, Foot_Static_Button11.MouseMove, Foot_Static_Button12.MouseMove, Foot_Static_Button13.MouseMove, Foot_Static_Button14.MouseMove, Foot_Static_Button15.MouseMove, Foot_Static_Button16.MouseMove, _
        Foot_Banked_Button1.MouseMove, Foot_Banked_Button2.MouseMove, Foot_Banked_Button3.MouseMove, Foot_Banked_Button4.MouseMove, Foot_Banked_Button5.MouseMove, Foot_Banked_Button6.MouseMove, Foot_Banked_Button7.MouseMove, Foot_Banked_Button8.MouseMove, Foot_Banked_Button9.MouseMove, Foot_Banked_Button10.MouseMove, Foot_Banked_Button11.MouseMove, Foot_Banked_Button12.MouseMove, Foot_Banked_Button13.MouseMove, Foot_Banked_Button14.MouseMove, Foot_Banked_Button15.MouseMove, Foot_Banked_Button16.MouseMove
        Foot_Button_Drag(DirectCast(sender, CButtonLib.CButton), e)
    End Sub

#End Region

#End Region

#Region "Master Name Block"

    ''' <summary>
    ''' Runs on KeyDown, before the key reaches the box, so the shared validator can inspect or
    ''' suppress the keystroke through e.
    ''' </summary>
    Private Sub Master_NameBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Master_NameBox.KeyDown, _
        Cuelist_TextBox_Name.KeyDown, Device_Box_CC_Name.KeyDown, Device_Box_PC_Name.KeyDown, Device_Box_VM_Name.KeyDown, Device_TextBox_Title.KeyDown, PatchName_TextBox.KeyDown
        validate_16char_textbox_input(DirectCast(sender, System.Windows.Forms.MaskedTextBox), e)
    End Sub

#End Region

#Region "Device Checkboxes"

    ''' <summary>
    ''' DirectCast throws InvalidCastException if any handled control is not a CButton, so every
    ''' control added to this list must be one.
    ''' </summary>
    Private Sub Device_ButtonA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Device_ButtonA1.Click, Device_ButtonA2.Click, Device_ButtonA3.Click, Device_ButtonA4.Click, Device_ButtonA5.Click, _
      Device_ButtonA6.Click, Device_ButtonA7.Click
        Device_Button_Click(DirectCast(sender, CButtonLib.CButton), e)
    End Sub

#End Region

#Region "Relays Panel Button"

    ''' <summary>
    ''' Hooked to the ClickButtonArea event rather than Click, like the relay buttons below.
    ''' </summary>
    Private Sub Patch_Button_enabled_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles Patch_Button_enabled.ClickButtonArea
        Patch_Button_enabled_ClickButtonArea(DirectCast(sender, CButtonLib.CButton), e)
    End Sub

    Private Sub Relay_Buttons_ClickButtonArea(ByVal sender As Object, ByVal e As System.EventArgs) Handles Relay_Button1.ClickButtonArea, Relay_Button2.ClickButtonArea, Relay_Button3.ClickButtonArea, Relay_Button4.ClickButtonArea, Relay_Button5.ClickButtonArea, _
                Relay_Button6.ClickButtonArea, Relay_Button7.ClickButtonArea, Relay_Button8.ClickButtonArea
        Relay_Button_ClickButtonArea(DirectCast(sender, CButtonLib.CButton), e)
    End Sub

#End Region

#Region "Pedal Panel Setting Buttons"
    ''' <summary>
    ''' The drop, enter, leave and mouse-down handlers cover the same eight pedal buttons, so a
    ''' button added to one list needs adding to the others for dragging to work on it.
    ''' </summary>
    Private Sub Pedal_Buttons_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Pedal_Button1.DragDrop, Pedal_Button2.DragDrop, Pedal_Button3.DragDrop, Pedal_Button4.DragDrop, _
        Pedal_Button5.DragDrop, Pedal_Button6.DragDrop, Pedal_Button7.DragDrop, Pedal_Button8.DragDrop
        Pedal_Button_dragdrop(DirectCast(sender, CButtonLib.CButton), e)

    End Sub

    Private Sub Pedal_Buttons_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pedal_Button1.DragLeave, Pedal_Button2.DragLeave, Pedal_Button3.DragLeave, Pedal_Button4.DragLeave, _
                  Pedal_Button5.DragLeave, Pedal_Button6.DragLeave, Pedal_Button7.DragLeave, Pedal_Button8.DragLeave

        ' WinForms raises DragLeave with a plain EventArgs, so TryCast gives Nothing whenever e is
        ' not a DragEventArgs, and the helper must accept a null second argument.
        Pedal_Button_dragleave(DirectCast(sender, CButtonLib.CButton), TryCast(e, System.Windows.Forms.DragEventArgs))

    End Sub

    Private Sub Pedal_Buttons_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Pedal_Button1.DragEnter, Pedal_Button2.DragEnter, Pedal_Button3.DragEnter, Pedal_Button4.DragEnter, _
    Pedal_Button5.DragEnter, Pedal_Button6.DragEnter, Pedal_Button7.DragEnter, Pedal_Button8.DragEnter

        Pedal_Button_dragenter(DirectCast(sender, CButtonLib.CButton), e)

    End Sub

    Private Sub Pedal_Buttons_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pedal_Button1.MouseDown, Pedal_Button2.MouseDown, Pedal_Button3.MouseDown, Pedal_Button4.MouseDown, _
    Pedal_Button5.MouseDown, Pedal_Button6.MouseDown, Pedal_Button7.MouseDown, Pedal_Button8.MouseDown

        Pedal_Button_mousedown(DirectCast(sender, CButtonLib.CButton), e)

    End Sub
#End Region

#Region "Miscellaneous ToDos"
    ''' <summary>
    ''' Runs before the form closes and leaves e.Cancel untouched, so closing goes ahead unless
    ''' onclose changes it.
    ''' </summary>
    Private Sub PBEditorMainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        onclose()
    End Sub

#End Region

End Class
