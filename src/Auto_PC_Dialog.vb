' Collects a start and end banked foot switch, capped by the saved switch count; the two
' ValueChanged handlers keep From no greater than To, and OK copies both into public fields for
' the caller.
Public Class Auto_PC_Dialog

    Public start_value As Integer
    Public end_value As Integer

    Public bs As String

    Public Sub New(ByVal bankstick_name As String)
        InitializeComponent()
        Me.bs = bankstick_name
        Label1.Text = "Auto assign sequential program changes for " & bankstick_name & " between physical banked foot switch -"
        ' With a saved count of 8, To starts at 8 and From may range from 1 to 8.
        To_NumericUpDown2.Value = My.Settings.Num_Banked_FootSwitches
        To_NumericUpDown2.Maximum = My.Settings.Num_Banked_FootSwitches
        From_NumericUpDown.Maximum = To_NumericUpDown2.Value
        To_NumericUpDown2.Minimum = From_NumericUpDown.Value
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Callers should read these only after ShowDialog returns OK, since Cancel leaves both
        ' fields at their prior values.
        Me.start_value = From_NumericUpDown.Value
        Me.end_value = To_NumericUpDown2.Value
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub To_NumericUpDown2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles To_NumericUpDown2.ValueChanged
        ' Keeps From at or below To, so the chosen range never inverts.
        From_NumericUpDown.Maximum = To_NumericUpDown2.Value
    End Sub

    Private Sub From_NumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles From_NumericUpDown.ValueChanged
        To_NumericUpDown2.Minimum = From_NumericUpDown.Value
    End Sub
End Class
