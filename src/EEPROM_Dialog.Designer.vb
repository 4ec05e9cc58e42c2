<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EEPROM_Dialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Relay_TableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.Name_Label = New System.Windows.Forms.Label()
        Me.ON_Label = New System.Windows.Forms.Label()
        Me.OFF_Label = New System.Windows.Forms.Label()
        Me.Invert_Label = New System.Windows.Forms.Label()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Reset_Button = New System.Windows.Forms.Button()
        Me.Relay_TableLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Relay_TableLayoutPanel
        '
        Me.Relay_TableLayoutPanel.AutoSize = True
        Me.Relay_TableLayoutPanel.ColumnCount = 5
        Me.Relay_TableLayoutPanel.RowCount = 9
        Me.Relay_TableLayoutPanel.Controls.Add(Me.Name_Label, 1, 0)
        Me.Relay_TableLayoutPanel.Controls.Add(Me.ON_Label, 2, 0)
        Me.Relay_TableLayoutPanel.Controls.Add(Me.OFF_Label, 3, 0)
        Me.Relay_TableLayoutPanel.Controls.Add(Me.Invert_Label, 4, 0)
        Me.Relay_TableLayoutPanel.Location = New System.Drawing.Point(12, 12)
        Me.Relay_TableLayoutPanel.Name = "Relay_TableLayoutPanel"
        Me.Relay_TableLayoutPanel.TabIndex = 0
        '
        'Name_Label
        '
        Me.Name_Label.AutoSize = True
        Me.Name_Label.Name = "Name_Label"
        Me.Name_Label.Text = "Name"
        '
        'ON_Label
        '
        Me.ON_Label.AutoSize = True
        Me.ON_Label.Name = "ON_Label"
        Me.ON_Label.Text = "ON Label"
        '
        'OFF_Label
        '
        Me.OFF_Label.AutoSize = True
        Me.OFF_Label.Name = "OFF_Label"
        Me.OFF_Label.Text = "OFF Label"
        '
        'Invert_Label
        '
        Me.Invert_Label.AutoSize = True
        Me.Invert_Label.Name = "Invert_Label"
        Me.Invert_Label.Text = "Invert"
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(292, 290)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 1
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(365, 290)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Text = "Cancel"
        '
        'Reset_Button
        '
        Me.Reset_Button.Location = New System.Drawing.Point(12, 290)
        Me.Reset_Button.Name = "Reset_Button"
        Me.Reset_Button.Size = New System.Drawing.Size(120, 23)
        Me.Reset_Button.TabIndex = 3
        Me.Reset_Button.Text = "Reset to defaults"
        '
        'EEPROM_Dialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(444, 325)
        Me.Controls.Add(Me.Relay_TableLayoutPanel)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.Reset_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EEPROM_Dialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Relay Texts"
        Me.Relay_TableLayoutPanel.ResumeLayout(False)
        Me.Relay_TableLayoutPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Relay_TableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Name_Label As System.Windows.Forms.Label
    Friend WithEvents ON_Label As System.Windows.Forms.Label
    Friend WithEvents OFF_Label As System.Windows.Forms.Label
    Friend WithEvents Invert_Label As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Reset_Button As System.Windows.Forms.Button

End Class
