' Each button sets the form's result and closes it, so a modal ShowDialog call returns OK or
' Cancel.
Public Class Settings_Dialog

    ''' <summary>
    ''' Pressing Enter also runs this handler, because the form's AcceptButton is OK_Button.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
