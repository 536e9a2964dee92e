<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.VehicleMaintenanceMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VehiclesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewVehiclesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LookupDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VehicleMaintenanceToolStrip = New System.Windows.Forms.ToolStrip()
        Me.AddServiceToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.EditServiceToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DeleteServiceToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DonateToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.VehicleTabPage = New System.Windows.Forms.TabPage()
        Me.VehicleTreeView = New System.Windows.Forms.TreeView()
        Me.ServiceTypesTabPage = New System.Windows.Forms.TabPage()
        Me.ServiceTypeTreeView = New System.Windows.Forms.TreeView()
        Me.ServiceDataGridView = New System.Windows.Forms.DataGridView()
        Me.ServiceID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ServiceDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mileage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ServiceType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VehicleName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VehicleMaintenanceMenuStrip.SuspendLayout()
        Me.VehicleMaintenanceToolStrip.SuspendLayout()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.VehicleTabPage.SuspendLayout()
        Me.ServiceTypesTabPage.SuspendLayout()
        CType(Me.ServiceDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'VehicleMaintenanceMenuStrip
        '
        Me.VehicleMaintenanceMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.VehiclesToolStripMenuItem, Me.LookupDataToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.VehicleMaintenanceMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.VehicleMaintenanceMenuStrip.Name = "VehicleMaintenanceMenuStrip"
        Me.VehicleMaintenanceMenuStrip.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.VehicleMaintenanceMenuStrip.Size = New System.Drawing.Size(1008, 24)
        Me.VehicleMaintenanceMenuStrip.TabIndex = 0
        Me.VehicleMaintenanceMenuStrip.Text = "Home Inventory"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'VehiclesToolStripMenuItem
        '
        Me.VehiclesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewVehiclesToolStripMenuItem})
        Me.VehiclesToolStripMenuItem.Name = "VehiclesToolStripMenuItem"
        Me.VehiclesToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.VehiclesToolStripMenuItem.Text = "&Vehicles"
        '
        'ViewVehiclesToolStripMenuItem
        '
        Me.ViewVehiclesToolStripMenuItem.Name = "ViewVehiclesToolStripMenuItem"
        Me.ViewVehiclesToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ViewVehiclesToolStripMenuItem.Text = "&View Vehicles..."
        '
        'LookupDataToolStripMenuItem
        '
        Me.LookupDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ServiceTypesToolStripMenuItem})
        Me.LookupDataToolStripMenuItem.Name = "LookupDataToolStripMenuItem"
        Me.LookupDataToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.LookupDataToolStripMenuItem.Text = "&Lookup Data"
        '
        'ServiceTypesToolStripMenuItem
        '
        Me.ServiceTypesToolStripMenuItem.Name = "ServiceTypesToolStripMenuItem"
        Me.ServiceTypesToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ServiceTypesToolStripMenuItem.Text = "&Service Types..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlineHelpToolStripMenuItem, Me.DonateToolStripMenuItem, Me.ToolStripSeparator1, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'OnlineHelpToolStripMenuItem
        '
        Me.OnlineHelpToolStripMenuItem.Name = "OnlineHelpToolStripMenuItem"
        Me.OnlineHelpToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.OnlineHelpToolStripMenuItem.Text = "&Online Help..."
        '
        'DonateToolStripMenuItem
        '
        Me.DonateToolStripMenuItem.Name = "DonateToolStripMenuItem"
        Me.DonateToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.DonateToolStripMenuItem.Text = "&Donate..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(143, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'VehicleMaintenanceToolStrip
        '
        Me.VehicleMaintenanceToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddServiceToolStripButton, Me.EditServiceToolStripButton, Me.DeleteServiceToolStripButton, Me.DonateToolStripButton})
        Me.VehicleMaintenanceToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.VehicleMaintenanceToolStrip.Name = "VehicleMaintenanceToolStrip"
        Me.VehicleMaintenanceToolStrip.Size = New System.Drawing.Size(1008, 25)
        Me.VehicleMaintenanceToolStrip.TabIndex = 1
        Me.VehicleMaintenanceToolStrip.Text = "Home Inventory"
        '
        'AddServiceToolStripButton
        '
        Me.AddServiceToolStripButton.Image = CType(resources.GetObject("AddServiceToolStripButton.Image"), System.Drawing.Image)
        Me.AddServiceToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddServiceToolStripButton.Name = "AddServiceToolStripButton"
        Me.AddServiceToolStripButton.Size = New System.Drawing.Size(98, 22)
        Me.AddServiceToolStripButton.Text = "Add Service..."
        '
        'EditServiceToolStripButton
        '
        Me.EditServiceToolStripButton.Image = CType(resources.GetObject("EditServiceToolStripButton.Image"), System.Drawing.Image)
        Me.EditServiceToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditServiceToolStripButton.Name = "EditServiceToolStripButton"
        Me.EditServiceToolStripButton.Size = New System.Drawing.Size(96, 22)
        Me.EditServiceToolStripButton.Text = "Edit Service..."
        '
        'DeleteServiceToolStripButton
        '
        Me.DeleteServiceToolStripButton.Image = CType(resources.GetObject("DeleteServiceToolStripButton.Image"), System.Drawing.Image)
        Me.DeleteServiceToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteServiceToolStripButton.Name = "DeleteServiceToolStripButton"
        Me.DeleteServiceToolStripButton.Size = New System.Drawing.Size(109, 22)
        Me.DeleteServiceToolStripButton.Text = "Delete Service..."
        '
        'DonateToolStripButton
        '
        Me.DonateToolStripButton.Image = CType(resources.GetObject("DonateToolStripButton.Image"), System.Drawing.Image)
        Me.DonateToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DonateToolStripButton.Name = "DonateToolStripButton"
        Me.DonateToolStripButton.Size = New System.Drawing.Size(74, 22)
        Me.DonateToolStripButton.Text = "Donate..."
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitContainer.IsSplitterFixed = True
        Me.MainSplitContainer.Location = New System.Drawing.Point(0, 49)
        Me.MainSplitContainer.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MainSplitContainer.Name = "MainSplitContainer"
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.MainTabControl)
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.Controls.Add(Me.ServiceDataGridView)
        Me.MainSplitContainer.Size = New System.Drawing.Size(1008, 683)
        Me.MainSplitContainer.SplitterDistance = 259
        Me.MainSplitContainer.SplitterWidth = 3
        Me.MainSplitContainer.TabIndex = 2
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.VehicleTabPage)
        Me.MainTabControl.Controls.Add(Me.ServiceTypesTabPage)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.Location = New System.Drawing.Point(0, 0)
        Me.MainTabControl.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(259, 683)
        Me.MainTabControl.TabIndex = 0
        '
        'VehicleTabPage
        '
        Me.VehicleTabPage.Controls.Add(Me.VehicleTreeView)
        Me.VehicleTabPage.Location = New System.Drawing.Point(4, 24)
        Me.VehicleTabPage.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.VehicleTabPage.Name = "VehicleTabPage"
        Me.VehicleTabPage.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.VehicleTabPage.Size = New System.Drawing.Size(251, 655)
        Me.VehicleTabPage.TabIndex = 0
        Me.VehicleTabPage.Text = "Vehicles"
        Me.VehicleTabPage.UseVisualStyleBackColor = True
        '
        'VehicleTreeView
        '
        Me.VehicleTreeView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VehicleTreeView.Location = New System.Drawing.Point(3, 2)
        Me.VehicleTreeView.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.VehicleTreeView.Name = "VehicleTreeView"
        Me.VehicleTreeView.ShowLines = False
        Me.VehicleTreeView.ShowPlusMinus = False
        Me.VehicleTreeView.ShowRootLines = False
        Me.VehicleTreeView.Size = New System.Drawing.Size(245, 651)
        Me.VehicleTreeView.TabIndex = 0
        '
        'ServiceTypesTabPage
        '
        Me.ServiceTypesTabPage.Controls.Add(Me.ServiceTypeTreeView)
        Me.ServiceTypesTabPage.Location = New System.Drawing.Point(4, 22)
        Me.ServiceTypesTabPage.Name = "ServiceTypesTabPage"
        Me.ServiceTypesTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ServiceTypesTabPage.Size = New System.Drawing.Size(251, 657)
        Me.ServiceTypesTabPage.TabIndex = 1
        Me.ServiceTypesTabPage.Text = "Service Types"
        Me.ServiceTypesTabPage.UseVisualStyleBackColor = True
        '
        'ServiceTypeTreeView
        '
        Me.ServiceTypeTreeView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ServiceTypeTreeView.Location = New System.Drawing.Point(3, 3)
        Me.ServiceTypeTreeView.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ServiceTypeTreeView.Name = "ServiceTypeTreeView"
        Me.ServiceTypeTreeView.ShowLines = False
        Me.ServiceTypeTreeView.ShowPlusMinus = False
        Me.ServiceTypeTreeView.ShowRootLines = False
        Me.ServiceTypeTreeView.Size = New System.Drawing.Size(245, 651)
        Me.ServiceTypeTreeView.TabIndex = 1
        '
        'ServiceDataGridView
        '
        Me.ServiceDataGridView.AllowUserToAddRows = False
        Me.ServiceDataGridView.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ServiceDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ServiceDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ServiceDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ServiceID, Me.ServiceDate, Me.Mileage, Me.ServiceType, Me.VehicleName})
        Me.ServiceDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ServiceDataGridView.Location = New System.Drawing.Point(0, 0)
        Me.ServiceDataGridView.Name = "ServiceDataGridView"
        Me.ServiceDataGridView.ReadOnly = True
        Me.ServiceDataGridView.RowHeadersVisible = False
        Me.ServiceDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ServiceDataGridView.Size = New System.Drawing.Size(746, 683)
        Me.ServiceDataGridView.TabIndex = 0
        '
        'ServiceID
        '
        Me.ServiceID.HeaderText = "ServiceID"
        Me.ServiceID.Name = "ServiceID"
        Me.ServiceID.ReadOnly = True
        Me.ServiceID.Visible = False
        '
        'ServiceDate
        '
        Me.ServiceDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ServiceDate.HeaderText = "Service Date"
        Me.ServiceDate.Name = "ServiceDate"
        Me.ServiceDate.ReadOnly = True
        '
        'Mileage
        '
        Me.Mileage.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Mileage.HeaderText = "Mileage"
        Me.Mileage.Name = "Mileage"
        Me.Mileage.ReadOnly = True
        '
        'ServiceType
        '
        Me.ServiceType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ServiceType.HeaderText = "Service Type"
        Me.ServiceType.Name = "ServiceType"
        Me.ServiceType.ReadOnly = True
        '
        'VehicleName
        '
        Me.VehicleName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.VehicleName.HeaderText = "Vehicle"
        Me.VehicleName.Name = "VehicleName"
        Me.VehicleName.ReadOnly = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 732)
        Me.Controls.Add(Me.MainSplitContainer)
        Me.Controls.Add(Me.VehicleMaintenanceToolStrip)
        Me.Controls.Add(Me.VehicleMaintenanceMenuStrip)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.VehicleMaintenanceMenuStrip
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "MainForm"
        Me.Text = "RenreRel Vehicle Maintenance"
        Me.VehicleMaintenanceMenuStrip.ResumeLayout(False)
        Me.VehicleMaintenanceMenuStrip.PerformLayout()
        Me.VehicleMaintenanceToolStrip.ResumeLayout(False)
        Me.VehicleMaintenanceToolStrip.PerformLayout()
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        Me.MainSplitContainer.ResumeLayout(False)
        Me.MainTabControl.ResumeLayout(False)
        Me.VehicleTabPage.ResumeLayout(False)
        Me.ServiceTypesTabPage.ResumeLayout(False)
        CType(Me.ServiceDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VehicleMaintenanceMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents VehicleMaintenanceToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents AddServiceToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditServiceToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ServiceDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DeleteServiceToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents VehiclesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewVehiclesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DonateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DonateToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents VehicleTabPage As System.Windows.Forms.TabPage
    Friend WithEvents VehicleTreeView As System.Windows.Forms.TreeView
    Friend WithEvents LookupDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiceTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiceTypesTabPage As System.Windows.Forms.TabPage
    Friend WithEvents ServiceID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ServiceDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mileage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ServiceType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VehicleName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ServiceTypeTreeView As System.Windows.Forms.TreeView

End Class
