' The relay text dialog: for each of the eight relays its name, ON label and OFF label, and whether
' its state is shown inverted. The editor fills and reads the controls through the shared arrays,
' which the constructor points at this instance's controls. OK returns OK, Cancel returns Cancel,
' and Reset sets PBObjects.reset_on_exit_Flag and returns OK, so the editor rebuilds the relays.
Public Class EEPROM_Dialog

    Public Shared textboxes(7, 2) As TextBox
    Public Shared checkboxes(7) As CheckBox

    Public Sub New()
        InitializeComponent()
        For i As Integer = 0 To 7
            Relay_TableLayoutPanel.Controls.Add(New Label With {.Text = "Relay " & (i + 1), .AutoSize = True, .Anchor = AnchorStyles.Left}, 0, i + 1)
            For j As Integer = 0 To 2
                textboxes(i, j) = New TextBox With {.MaxLength = 16, .Width = 120}
                Relay_TableLayoutPanel.Controls.Add(textboxes(i, j), j + 1, i + 1)
            Next
            checkboxes(i) = New CheckBox With {.AutoSize = True}
            Relay_TableLayoutPanel.Controls.Add(checkboxes(i), 4, i + 1)
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Reset_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset_Button.Click
        PBObjects.reset_on_exit_Flag = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
