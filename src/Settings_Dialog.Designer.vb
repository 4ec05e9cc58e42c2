<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings_Dialog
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings_Dialog))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.ShowFoot_CheckBox = New System.Windows.Forms.CheckBox
        Me.ShowGig_CheckBox = New System.Windows.Forms.CheckBox
        Me.ShowPedalSwap_CheckBox = New System.Windows.Forms.CheckBox
        Me.ShowRelay_CheckBox = New System.Windows.Forms.CheckBox
        Me.Num_FootS_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Num_FootB_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Num_Pedal_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Num_Devices_NumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Num_FootS_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_FootB_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Pedal_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Devices_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(222, 260)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'ShowFoot_CheckBox
        '
        Me.ShowFoot_CheckBox.AutoSize = True
        Me.ShowFoot_CheckBox.Location = New System.Drawing.Point(37, 31)
        Me.ShowFoot_CheckBox.Name = "ShowFoot_CheckBox"
        Me.ShowFoot_CheckBox.Size = New System.Drawing.Size(134, 17)
        Me.ShowFoot_CheckBox.TabIndex = 1
        Me.ShowFoot_CheckBox.Text = "Show Foot Switch Tab"
        Me.ShowFoot_CheckBox.UseVisualStyleBackColor = True
        '
        'ShowGig_CheckBox
        '
        Me.ShowGig_CheckBox.AutoSize = True
        Me.ShowGig_CheckBox.Location = New System.Drawing.Point(37, 66)
        Me.ShowGig_CheckBox.Name = "ShowGig_CheckBox"
        Me.ShowGig_CheckBox.Size = New System.Drawing.Size(130, 17)
        Me.ShowGig_CheckBox.TabIndex = 2
        Me.ShowGig_CheckBox.Text = "Show Gig Control Tab"
        Me.ShowGig_CheckBox.UseVisualStyleBackColor = True
        '
        'ShowPedalSwap_CheckBox
        '
        Me.ShowPedalSwap_CheckBox.AutoSize = True
        Me.ShowPedalSwap_CheckBox.Location = New System.Drawing.Point(37, 101)
        Me.ShowPedalSwap_CheckBox.Name = "ShowPedalSwap_CheckBox"
        Me.ShowPedalSwap_CheckBox.Size = New System.Drawing.Size(144, 17)
        Me.ShowPedalSwap_CheckBox.TabIndex = 3
        Me.ShowPedalSwap_CheckBox.Text = "Show Pedal Swap Setup"
        Me.ShowPedalSwap_CheckBox.UseVisualStyleBackColor = True
        '
        'ShowRelay_CheckBox
        '
        Me.ShowRelay_CheckBox.AutoSize = True
        Me.ShowRelay_CheckBox.Location = New System.Drawing.Point(37, 135)
        Me.ShowRelay_CheckBox.Name = "ShowRelay_CheckBox"
        Me.ShowRelay_CheckBox.Size = New System.Drawing.Size(124, 17)
        Me.ShowRelay_CheckBox.TabIndex = 3
        Me.ShowRelay_CheckBox.Text = "Show Relay Settings"
        Me.ShowRelay_CheckBox.UseVisualStyleBackColor = True
        '
        'Num_FootS_NumericUpDown
        '
        Me.Num_FootS_NumericUpDown.BackColor = System.Drawing.Color.Black
        Me.Num_FootS_NumericUpDown.ForeColor = System.Drawing.Color.White
        Me.Num_FootS_NumericUpDown.Location = New System.Drawing.Point(270, 51)
        Me.Num_FootS_NumericUpDown.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.Num_FootS_NumericUpDown.Name = "Num_FootS_NumericUpDown"
        Me.Num_FootS_NumericUpDown.Size = New System.Drawing.Size(54, 20)
        Me.Num_FootS_NumericUpDown.TabIndex = 4
        Me.Num_FootS_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_FootS_NumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Num_FootB_NumericUpDown
        '
        Me.Num_FootB_NumericUpDown.BackColor = System.Drawing.Color.Black
        Me.Num_FootB_NumericUpDown.ForeColor = System.Drawing.Color.White
        Me.Num_FootB_NumericUpDown.Location = New System.Drawing.Point(270, 105)
        Me.Num_FootB_NumericUpDown.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.Num_FootB_NumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num_FootB_NumericUpDown.Name = "Num_FootB_NumericUpDown"
        Me.Num_FootB_NumericUpDown.Size = New System.Drawing.Size(54, 20)
        Me.Num_FootB_NumericUpDown.TabIndex = 4
        Me.Num_FootB_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_FootB_NumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Num_Pedal_NumericUpDown
        '
        Me.Num_Pedal_NumericUpDown.BackColor = System.Drawing.Color.Black
        Me.Num_Pedal_NumericUpDown.ForeColor = System.Drawing.Color.White
        Me.Num_Pedal_NumericUpDown.Location = New System.Drawing.Point(270, 158)
        Me.Num_Pedal_NumericUpDown.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.Num_Pedal_NumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num_Pedal_NumericUpDown.Name = "Num_Pedal_NumericUpDown"
        Me.Num_Pedal_NumericUpDown.Size = New System.Drawing.Size(54, 20)
        Me.Num_Pedal_NumericUpDown.TabIndex = 4
        Me.Num_Pedal_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_Pedal_NumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(223, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 14)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Static Footswitches"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(223, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Banked Footswitches"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(223, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Pedals"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Num_Devices_NumericUpDown
        '
        Me.Num_Devices_NumericUpDown.BackColor = System.Drawing.Color.Black
        Me.Num_Devices_NumericUpDown.ForeColor = System.Drawing.Color.White
        Me.Num_Devices_NumericUpDown.Location = New System.Drawing.Point(270, 214)
        Me.Num_Devices_NumericUpDown.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.Num_Devices_NumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num_Devices_NumericUpDown.Name = "Num_Devices_NumericUpDown"
        Me.Num_Devices_NumericUpDown.Size = New System.Drawing.Size(54, 20)
        Me.Num_Devices_NumericUpDown.TabIndex = 4
        Me.Num_Devices_NumericUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Num_Devices_NumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(223, 198)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Device Banksticks"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 268)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(193, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "These settings only effect the PC Editor"
        '
        'Settings_Dialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(380, 301)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Num_Devices_NumericUpDown)
        Me.Controls.Add(Me.Num_Pedal_NumericUpDown)
        Me.Controls.Add(Me.Num_FootB_NumericUpDown)
        Me.Controls.Add(Me.Num_FootS_NumericUpDown)
        Me.Controls.Add(Me.ShowRelay_CheckBox)
        Me.Controls.Add(Me.ShowPedalSwap_CheckBox)
        Me.Controls.Add(Me.ShowGig_CheckBox)
        Me.Controls.Add(Me.ShowFoot_CheckBox)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings_Dialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.Num_FootS_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_FootB_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Pedal_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Devices_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents ShowFoot_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowGig_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowPedalSwap_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowRelay_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Num_FootS_NumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Num_FootB_NumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Num_Pedal_NumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Num_Devices_NumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
