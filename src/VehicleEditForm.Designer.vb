<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VehicleEditForm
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
        Me.PurchasePriceTextBox = New System.Windows.Forms.TextBox()
        Me.PurchasePriceLabel = New System.Windows.Forms.Label()
        Me.PurchaseDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.PurchaseDateLabel = New System.Windows.Forms.Label()
        Me.LicenseTextBox = New System.Windows.Forms.TextBox()
        Me.LicenseLabel = New System.Windows.Forms.Label()
        Me.VINTextBox = New System.Windows.Forms.TextBox()
        Me.VINLabel = New System.Windows.Forms.Label()
        Me.ModelYearTextBox = New System.Windows.Forms.TextBox()
        Me.ModelYearLabel = New System.Windows.Forms.Label()
        Me.ModelTextBox = New System.Windows.Forms.TextBox()
        Me.ModelLabel = New System.Windows.Forms.Label()
        Me.MakeTextBox = New System.Windows.Forms.TextBox()
        Me.MakeLabel = New System.Windows.Forms.Label()
        Me.VehicleNameTextBox = New System.Windows.Forms.TextBox()
        Me.VehicleNameLabel = New System.Windows.Forms.Label()
        Me.ImageOpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ItemTabControl.SuspendLayout()
        Me.ServiceTabPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(205, 356)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(74, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(287, 356)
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
        Me.ItemTabControl.Size = New System.Drawing.Size(350, 334)
        Me.ItemTabControl.TabIndex = 1
        '
        'ServiceTabPage
        '
        Me.ServiceTabPage.Controls.Add(Me.PurchasePriceTextBox)
        Me.ServiceTabPage.Controls.Add(Me.PurchasePriceLabel)
        Me.ServiceTabPage.Controls.Add(Me.PurchaseDateTimePicker)
        Me.ServiceTabPage.Controls.Add(Me.PurchaseDateLabel)
        Me.ServiceTabPage.Controls.Add(Me.LicenseTextBox)
        Me.ServiceTabPage.Controls.Add(Me.LicenseLabel)
        Me.ServiceTabPage.Controls.Add(Me.VINTextBox)
        Me.ServiceTabPage.Controls.Add(Me.VINLabel)
        Me.ServiceTabPage.Controls.Add(Me.ModelYearTextBox)
        Me.ServiceTabPage.Controls.Add(Me.ModelYearLabel)
        Me.ServiceTabPage.Controls.Add(Me.ModelTextBox)
        Me.ServiceTabPage.Controls.Add(Me.ModelLabel)
        Me.ServiceTabPage.Controls.Add(Me.MakeTextBox)
        Me.ServiceTabPage.Controls.Add(Me.MakeLabel)
        Me.ServiceTabPage.Controls.Add(Me.VehicleNameTextBox)
        Me.ServiceTabPage.Controls.Add(Me.VehicleNameLabel)
        Me.ServiceTabPage.Location = New System.Drawing.Point(4, 24)
        Me.ServiceTabPage.Name = "ServiceTabPage"
        Me.ServiceTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ServiceTabPage.Size = New System.Drawing.Size(342, 306)
        Me.ServiceTabPage.TabIndex = 0
        Me.ServiceTabPage.Text = "Service"
        Me.ServiceTabPage.UseVisualStyleBackColor = True
        '
        'PurchasePriceTextBox
        '
        Me.PurchasePriceTextBox.Location = New System.Drawing.Point(189, 257)
        Me.PurchasePriceTextBox.Name = "PurchasePriceTextBox"
        Me.PurchasePriceTextBox.Size = New System.Drawing.Size(121, 23)
        Me.PurchasePriceTextBox.TabIndex = 15
        '
        'PurchasePriceLabel
        '
        Me.PurchasePriceLabel.AutoSize = True
        Me.PurchasePriceLabel.Location = New System.Drawing.Point(186, 238)
        Me.PurchasePriceLabel.Name = "PurchasePriceLabel"
        Me.PurchasePriceLabel.Size = New System.Drawing.Size(92, 15)
        Me.PurchasePriceLabel.TabIndex = 14
        Me.PurchasePriceLabel.Text = "Purchase Price:"
        '
        'PurchaseDateTimePicker
        '
        Me.PurchaseDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.PurchaseDateTimePicker.Location = New System.Drawing.Point(31, 257)
        Me.PurchaseDateTimePicker.Name = "PurchaseDateTimePicker"
        Me.PurchaseDateTimePicker.Size = New System.Drawing.Size(141, 23)
        Me.PurchaseDateTimePicker.TabIndex = 13
        '
        'PurchaseDateLabel
        '
        Me.PurchaseDateLabel.AutoSize = True
        Me.PurchaseDateLabel.Location = New System.Drawing.Point(28, 238)
        Me.PurchaseDateLabel.Name = "PurchaseDateLabel"
        Me.PurchaseDateLabel.Size = New System.Drawing.Size(89, 15)
        Me.PurchaseDateLabel.TabIndex = 12
        Me.PurchaseDateLabel.Text = "Purchase Date:"
        '
        'LicenseTextBox
        '
        Me.LicenseTextBox.Location = New System.Drawing.Point(189, 202)
        Me.LicenseTextBox.MaxLength = 10
        Me.LicenseTextBox.Name = "LicenseTextBox"
        Me.LicenseTextBox.Size = New System.Drawing.Size(121, 23)
        Me.LicenseTextBox.TabIndex = 11
        '
        'LicenseLabel
        '
        Me.LicenseLabel.AutoSize = True
        Me.LicenseLabel.Location = New System.Drawing.Point(186, 184)
        Me.LicenseLabel.Name = "LicenseLabel"
        Me.LicenseLabel.Size = New System.Drawing.Size(50, 15)
        Me.LicenseLabel.TabIndex = 10
        Me.LicenseLabel.Text = "License:"
        '
        'VINTextBox
        '
        Me.VINTextBox.Location = New System.Drawing.Point(31, 202)
        Me.VINTextBox.MaxLength = 25
        Me.VINTextBox.Name = "VINTextBox"
        Me.VINTextBox.Size = New System.Drawing.Size(141, 23)
        Me.VINTextBox.TabIndex = 9
        '
        'VINLabel
        '
        Me.VINLabel.AutoSize = True
        Me.VINLabel.Location = New System.Drawing.Point(28, 184)
        Me.VINLabel.Name = "VINLabel"
        Me.VINLabel.Size = New System.Drawing.Size(29, 15)
        Me.VINLabel.TabIndex = 8
        Me.VINLabel.Text = "VIN:"
        '
        'ModelYearTextBox
        '
        Me.ModelYearTextBox.Location = New System.Drawing.Point(31, 148)
        Me.ModelYearTextBox.MaxLength = 4
        Me.ModelYearTextBox.Name = "ModelYearTextBox"
        Me.ModelYearTextBox.Size = New System.Drawing.Size(100, 23)
        Me.ModelYearTextBox.TabIndex = 7
        '
        'ModelYearLabel
        '
        Me.ModelYearLabel.AutoSize = True
        Me.ModelYearLabel.Location = New System.Drawing.Point(28, 130)
        Me.ModelYearLabel.Name = "ModelYearLabel"
        Me.ModelYearLabel.Size = New System.Drawing.Size(71, 15)
        Me.ModelYearLabel.TabIndex = 6
        Me.ModelYearLabel.Text = "Model Year:"
        '
        'ModelTextBox
        '
        Me.ModelTextBox.Location = New System.Drawing.Point(173, 93)
        Me.ModelTextBox.MaxLength = 25
        Me.ModelTextBox.Name = "ModelTextBox"
        Me.ModelTextBox.Size = New System.Drawing.Size(137, 23)
        Me.ModelTextBox.TabIndex = 5
        '
        'ModelLabel
        '
        Me.ModelLabel.AutoSize = True
        Me.ModelLabel.Location = New System.Drawing.Point(170, 75)
        Me.ModelLabel.Name = "ModelLabel"
        Me.ModelLabel.Size = New System.Drawing.Size(45, 15)
        Me.ModelLabel.TabIndex = 4
        Me.ModelLabel.Text = "Model:"
        '
        'MakeTextBox
        '
        Me.MakeTextBox.Location = New System.Drawing.Point(31, 94)
        Me.MakeTextBox.MaxLength = 25
        Me.MakeTextBox.Name = "MakeTextBox"
        Me.MakeTextBox.Size = New System.Drawing.Size(126, 23)
        Me.MakeTextBox.TabIndex = 3
        '
        'MakeLabel
        '
        Me.MakeLabel.AutoSize = True
        Me.MakeLabel.Location = New System.Drawing.Point(28, 75)
        Me.MakeLabel.Name = "MakeLabel"
        Me.MakeLabel.Size = New System.Drawing.Size(40, 15)
        Me.MakeLabel.TabIndex = 2
        Me.MakeLabel.Text = "Make:"
        '
        'VehicleNameTextBox
        '
        Me.VehicleNameTextBox.Location = New System.Drawing.Point(31, 39)
        Me.VehicleNameTextBox.MaxLength = 54
        Me.VehicleNameTextBox.Name = "VehicleNameTextBox"
        Me.VehicleNameTextBox.Size = New System.Drawing.Size(279, 23)
        Me.VehicleNameTextBox.TabIndex = 1
        '
        'VehicleNameLabel
        '
        Me.VehicleNameLabel.AutoSize = True
        Me.VehicleNameLabel.Location = New System.Drawing.Point(28, 21)
        Me.VehicleNameLabel.Name = "VehicleNameLabel"
        Me.VehicleNameLabel.Size = New System.Drawing.Size(41, 15)
        Me.VehicleNameLabel.TabIndex = 0
        Me.VehicleNameLabel.Text = "Name:"
        '
        'ImageOpenFileDialog
        '
        Me.ImageOpenFileDialog.FileName = "OpenFileDialog1"
        '
        'VehicleEditForm
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(373, 391)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.ItemTabControl)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VehicleEditForm"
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
    Friend WithEvents ImageOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents VehicleNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ModelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ModelLabel As System.Windows.Forms.Label
    Friend WithEvents MakeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MakeLabel As System.Windows.Forms.Label
    Friend WithEvents ModelYearTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ModelYearLabel As System.Windows.Forms.Label
    Friend WithEvents VINTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VINLabel As System.Windows.Forms.Label
    Friend WithEvents LicenseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LicenseLabel As System.Windows.Forms.Label
    Friend WithEvents PurchasePriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PurchasePriceLabel As System.Windows.Forms.Label
    Friend WithEvents PurchaseDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents PurchaseDateLabel As System.Windows.Forms.Label
End Class
