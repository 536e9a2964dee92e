<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServiceEditForm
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.ItemTabControl = New System.Windows.Forms.TabControl()
        Me.ServiceTabPage = New System.Windows.Forms.TabPage()
        Me.MileageTextBox = New System.Windows.Forms.TextBox()
        Me.MileageLabel = New System.Windows.Forms.Label()
        Me.ServiceTypeComboBox = New System.Windows.Forms.ComboBox()
        Me.ServiceDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.VehicleNameComboBox = New System.Windows.Forms.ComboBox()
        Me.ServiceTypeButton = New System.Windows.Forms.Button()
        Me.VehicleButton = New System.Windows.Forms.Button()
        Me.NotesTextBox = New System.Windows.Forms.TextBox()
        Me.NotesLabel = New System.Windows.Forms.Label()
        Me.ServiceTypeLabel = New System.Windows.Forms.Label()
        Me.ServiceDateLabel = New System.Windows.Forms.Label()
        Me.VehicleNameLabel = New System.Windows.Forms.Label()
        Me.ImageOpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ItemTabControl.SuspendLayout()
        Me.ServiceTabPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(179, 398)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(74, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(259, 398)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(74, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'ItemTabControl
        '
        Me.ItemTabControl.Controls.Add(Me.ServiceTabPage)
        Me.ItemTabControl.Location = New System.Drawing.Point(12, 12)
        Me.ItemTabControl.Name = "ItemTabControl"
        Me.ItemTabControl.SelectedIndex = 0
        Me.ItemTabControl.Size = New System.Drawing.Size(325, 373)
        Me.ItemTabControl.TabIndex = 1
        '
        'ServiceTabPage
        '
        Me.ServiceTabPage.Controls.Add(Me.MileageTextBox)
        Me.ServiceTabPage.Controls.Add(Me.MileageLabel)
        Me.ServiceTabPage.Controls.Add(Me.ServiceTypeComboBox)
        Me.ServiceTabPage.Controls.Add(Me.ServiceDateTimePicker)
        Me.ServiceTabPage.Controls.Add(Me.VehicleNameComboBox)
        Me.ServiceTabPage.Controls.Add(Me.ServiceTypeButton)
        Me.ServiceTabPage.Controls.Add(Me.VehicleButton)
        Me.ServiceTabPage.Controls.Add(Me.NotesTextBox)
        Me.ServiceTabPage.Controls.Add(Me.NotesLabel)
        Me.ServiceTabPage.Controls.Add(Me.ServiceTypeLabel)
        Me.ServiceTabPage.Controls.Add(Me.ServiceDateLabel)
        Me.ServiceTabPage.Controls.Add(Me.VehicleNameLabel)
        Me.ServiceTabPage.Location = New System.Drawing.Point(4, 24)
        Me.ServiceTabPage.Name = "ServiceTabPage"
        Me.ServiceTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ServiceTabPage.Size = New System.Drawing.Size(317, 345)
        Me.ServiceTabPage.TabIndex = 0
        Me.ServiceTabPage.Text = "Service"
        Me.ServiceTabPage.UseVisualStyleBackColor = True
        '
        'MileageTextBox
        '
        Me.MileageTextBox.Location = New System.Drawing.Point(31, 150)
        Me.MileageTextBox.Name = "MileageTextBox"
        Me.MileageTextBox.Size = New System.Drawing.Size(100, 23)
        Me.MileageTextBox.TabIndex = 6
        '
        'MileageLabel
        '
        Me.MileageLabel.AutoSize = True
        Me.MileageLabel.Location = New System.Drawing.Point(28, 132)
        Me.MileageLabel.Name = "MileageLabel"
        Me.MileageLabel.Size = New System.Drawing.Size(54, 15)
        Me.MileageLabel.TabIndex = 5
        Me.MileageLabel.Text = "Mileage:"
        '
        'ServiceTypeComboBox
        '
        Me.ServiceTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ServiceTypeComboBox.FormattingEnabled = True
        Me.ServiceTypeComboBox.Location = New System.Drawing.Point(31, 203)
        Me.ServiceTypeComboBox.Name = "ServiceTypeComboBox"
        Me.ServiceTypeComboBox.Size = New System.Drawing.Size(215, 23)
        Me.ServiceTypeComboBox.TabIndex = 8
        '
        'ServiceDateTimePicker
        '
        Me.ServiceDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ServiceDateTimePicker.Location = New System.Drawing.Point(31, 94)
        Me.ServiceDateTimePicker.Name = "ServiceDateTimePicker"
        Me.ServiceDateTimePicker.Size = New System.Drawing.Size(128, 23)
        Me.ServiceDateTimePicker.TabIndex = 4
        '
        'VehicleNameComboBox
        '
        Me.VehicleNameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VehicleNameComboBox.FormattingEnabled = True
        Me.VehicleNameComboBox.Location = New System.Drawing.Point(31, 40)
        Me.VehicleNameComboBox.Name = "VehicleNameComboBox"
        Me.VehicleNameComboBox.Size = New System.Drawing.Size(215, 23)
        Me.VehicleNameComboBox.TabIndex = 1
        '
        'ServiceTypeButton
        '
        Me.ServiceTypeButton.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServiceTypeButton.Location = New System.Drawing.Point(252, 203)
        Me.ServiceTypeButton.Name = "ServiceTypeButton"
        Me.ServiceTypeButton.Size = New System.Drawing.Size(36, 23)
        Me.ServiceTypeButton.TabIndex = 9
        Me.ServiceTypeButton.TabStop = False
        Me.ServiceTypeButton.Text = "..."
        Me.ServiceTypeButton.UseVisualStyleBackColor = True
        '
        'VehicleButton
        '
        Me.VehicleButton.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VehicleButton.Location = New System.Drawing.Point(252, 40)
        Me.VehicleButton.Name = "VehicleButton"
        Me.VehicleButton.Size = New System.Drawing.Size(36, 23)
        Me.VehicleButton.TabIndex = 2
        Me.VehicleButton.TabStop = False
        Me.VehicleButton.Text = "..."
        Me.VehicleButton.UseVisualStyleBackColor = True
        '
        'NotesTextBox
        '
        Me.NotesTextBox.Location = New System.Drawing.Point(31, 257)
        Me.NotesTextBox.MaxLength = 255
        Me.NotesTextBox.Multiline = True
        Me.NotesTextBox.Name = "NotesTextBox"
        Me.NotesTextBox.Size = New System.Drawing.Size(215, 71)
        Me.NotesTextBox.TabIndex = 11
        '
        'NotesLabel
        '
        Me.NotesLabel.AutoSize = True
        Me.NotesLabel.Location = New System.Drawing.Point(28, 239)
        Me.NotesLabel.Name = "NotesLabel"
        Me.NotesLabel.Size = New System.Drawing.Size(41, 15)
        Me.NotesLabel.TabIndex = 10
        Me.NotesLabel.Text = "Notes:"
        '
        'ServiceTypeLabel
        '
        Me.ServiceTypeLabel.AutoSize = True
        Me.ServiceTypeLabel.Location = New System.Drawing.Point(28, 184)
        Me.ServiceTypeLabel.Name = "ServiceTypeLabel"
        Me.ServiceTypeLabel.Size = New System.Drawing.Size(76, 15)
        Me.ServiceTypeLabel.TabIndex = 7
        Me.ServiceTypeLabel.Text = "Service Type:"
        '
        'ServiceDateLabel
        '
        Me.ServiceDateLabel.AutoSize = True
        Me.ServiceDateLabel.Location = New System.Drawing.Point(28, 76)
        Me.ServiceDateLabel.Name = "ServiceDateLabel"
        Me.ServiceDateLabel.Size = New System.Drawing.Size(77, 15)
        Me.ServiceDateLabel.TabIndex = 3
        Me.ServiceDateLabel.Text = "Service Date:"
        '
        'VehicleNameLabel
        '
        Me.VehicleNameLabel.AutoSize = True
        Me.VehicleNameLabel.Location = New System.Drawing.Point(28, 21)
        Me.VehicleNameLabel.Name = "VehicleNameLabel"
        Me.VehicleNameLabel.Size = New System.Drawing.Size(49, 15)
        Me.VehicleNameLabel.TabIndex = 0
        Me.VehicleNameLabel.Text = "Vehicle:"
        '
        'ImageOpenFileDialog
        '
        Me.ImageOpenFileDialog.FileName = "OpenFileDialog1"
        '
        'ServiceEditForm
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(348, 433)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.ItemTabControl)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ServiceEditForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ItemEditForm"
        Me.ItemTabControl.ResumeLayout(False)
        Me.ServiceTabPage.ResumeLayout(False)
        Me.ServiceTabPage.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents ItemTabControl As System.Windows.Forms.TabControl
    Friend WithEvents ServiceTabPage As System.Windows.Forms.TabPage
    Friend WithEvents VehicleNameLabel As System.Windows.Forms.Label
    Friend WithEvents ServiceDateLabel As System.Windows.Forms.Label
    Friend WithEvents ServiceTypeLabel As System.Windows.Forms.Label
    Friend WithEvents NotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NotesLabel As System.Windows.Forms.Label
    Friend WithEvents ImageOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents VehicleButton As System.Windows.Forms.Button
    Friend WithEvents ServiceTypeButton As System.Windows.Forms.Button
    Friend WithEvents VehicleNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ServiceDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ServiceTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MileageLabel As System.Windows.Forms.Label
    Friend WithEvents MileageTextBox As System.Windows.Forms.TextBox
End Class
