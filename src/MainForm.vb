Imports System.Data.OleDb

''' <summary>
''' The code half of MainForm, whose designer half declares the controls used here. Every change to
''' the data goes through a dialog or a delete. Afterwards the trees and the grid are rebuilt from
''' the database rather than patched in place.
''' </summary>
Friend Class MainForm
    ''' <summary>
    ''' Loads both trees before the grid. The grid starts with no filter, because LoadServices is
    ''' called with both ids at their default of 0.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "RenreRel Vehicle Maintenance " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor

        'Call a function here to load the GridView
        LoadVehicleTreeView()
        LoadServiceTypeTreeView()
        LoadServices()

        ' Repeats the button rule that LoadServices already applies, for the case where no service
        ' records exist.
        If ServiceDataGridView.RowCount = 0 Then
            EditServiceToolStripButton.Enabled = False
            DeleteServiceToolStripButton.Enabled = False
        End If

        'Set the toolbar images
        AddServiceToolStripButton.Image = AppGlobal.GetImage("VehicleMaintenance.table_add.png")
        ' Together with the Add button line above, these replace the toolbar images that the
        ' designer set from the form's resources. The menu items had no images until now.
        EditServiceToolStripButton.Image = AppGlobal.GetImage("VehicleMaintenance.table_edit.png")
        DeleteServiceToolStripButton.Image = AppGlobal.GetImage("VehicleMaintenance.table_delete.png")
        ViewVehiclesToolStripMenuItem.Image = AppGlobal.GetImage("VehicleMaintenance.car.png")
        ServiceTypesToolStripMenuItem.Image = AppGlobal.GetImage("VehicleMaintenance.table.png")
        OnlineHelpToolStripMenuItem.Image = AppGlobal.GetImage("VehicleMaintenance.help.png")
        DonateToolStripMenuItem.Image = AppGlobal.GetImage("VehicleMaintenance.money.png")
        DonateToolStripButton.Image = AppGlobal.GetImage("VehicleMaintenance.money.png")

    End Sub

    ''' <summary>
    ''' Builds one query on qServices and refills the grid from it. A vehicleId above 0 takes
    ''' precedence over serviceTypeId, so LoadServices(3, 5) filters only on VehicleID = 3. Zero or
    ''' a negative value means no filter, which is what the root nodes named "0" rely on.
    ''' </summary>
    Private Sub LoadServices(Optional ByVal vehicleId As Integer = 0, Optional ByVal serviceTypeId As Integer = 0)
        Dim servicesDataReader As OleDbDataReader
        Dim sSQL As String = ""
        Dim rowIndex As Integer

        ' The trailing space keeps the optional WHERE clause apart from the table name.
        sSQL = "SELECT ServiceID, ServiceDate, Mileage, ServiceType, VehicleID, VehicleName FROM qServices "
        If vehicleId > 0 Then
            sSQL = sSQL & "WHERE VehicleID = " & vehicleId
        Else
            If serviceTypeId > 0 Then
                sSQL = sSQL & "WHERE ServiceTypeID = " & serviceTypeId
            End If
        End If
        ' The leading space is needed whether or not a WHERE clause was appended; rows are sorted
        ' by date, then vehicle, then type.
        sSQL = sSQL & " ORDER BY ServiceDate, VehicleName, ServiceType"
        servicesDataReader = AccessQuery.ExecuteQuery(sSQL)

        With ServiceDataGridView
            ' Clearing first makes every call a full reload, so repeated calls never append
            ' duplicate rows.
            .Rows.Clear()

            Do While servicesDataReader.Read()
                rowIndex = .Rows.Add()
                .Rows(rowIndex).Cells("ServiceID").Value = servicesDataReader.Item("ServiceID")
                .Rows(rowIndex).Cells("ServiceDate").Value = servicesDataReader.Item("ServiceDate")
                ' ToString turns a null Mileage or VehicleName into an empty cell. ServiceDate and
                ' ServiceType are stored as the raw reader values.
                .Rows(rowIndex).Cells("Mileage").Value = servicesDataReader.Item("Mileage").ToString()
                .Rows(rowIndex).Cells("ServiceType").Value = servicesDataReader.Item("ServiceType")
                .Rows(rowIndex).Cells("VehicleName").Value = servicesDataReader.Item("VehicleName").ToString()
            Loop

            ' EditService and DeleteService both read CurrentRow, so their buttons are enabled
            ' only while the grid has at least one row.
            If .RowCount > 0 Then
                EditServiceToolStripButton.Enabled = True
                DeleteServiceToolStripButton.Enabled = True
            Else
                EditServiceToolStripButton.Enabled = False
                DeleteServiceToolStripButton.Enabled = False
            End If
        End With
        servicesDataReader.Close()
        servicesDataReader = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the vehicle list as a flat tree. Each node's Name carries the key that
    ''' VehicleTreeView_AfterSelect parses back to an integer.
    ''' </summary>
    Private Sub LoadVehicleTreeView()
        Dim vehiclesDataReader As OleDbDataReader
        Dim vehicleNode As TreeNode

        vehiclesDataReader = AccessQuery.ExecuteQuery("SELECT VehicleID, VehicleName FROM Vehicle ORDER BY VehicleName")

        With VehicleTreeView
            .Nodes.Clear()

            'Add the root node that shows records for all vehicles
            vehicleNode = New TreeNode
            With vehicleNode
                ' The "0" name makes selecting this node call LoadServices with vehicleId 0, which
                ' lists all services.
                .Name = "0"
                .Text = "All Vehicles"
            End With
            .Nodes.Add(vehicleNode)

            Do While vehiclesDataReader.Read()
                vehicleNode = New TreeNode
                With vehicleNode
                    ' Column 0 is VehicleID, converted to a string for the node Name. Column 1 is
                    ' the text the user sees.
                    .Name = vehiclesDataReader.Item(0)
                    .Text = vehiclesDataReader.Item(1)
                End With
                .Nodes.Add(vehicleNode)
            Loop

        End With

        'Release the vehiclesDataReader
        vehiclesDataReader.Close()
        vehiclesDataReader = Nothing
        vehicleNode = Nothing
    End Sub

    ''' <summary>
    ''' Mirrors LoadVehicleTreeView for service types. Here the node Name holds the ServiceTypeID
    ''' used by ServiceTypeTreeView_AfterSelect.
    ''' </summary>
    Private Sub LoadServiceTypeTreeView()
        Dim serviceTypesDataReader As OleDbDataReader
        Dim serviceTypeNode As TreeNode

        serviceTypesDataReader = AccessQuery.ExecuteQuery("SELECT ServiceTypeID, ServiceType FROM ServiceType ORDER BY ServiceType")

        With ServiceTypeTreeView
            .Nodes.Clear()

            'Add the root node that shows records for all service types
            serviceTypeNode = New TreeNode
            With serviceTypeNode
                ' As with vehicles, the root's "0" name means no service type filter.
                .Name = "0"
                .Text = "All Service Types"
            End With
            .Nodes.Add(serviceTypeNode)

            Do While serviceTypesDataReader.Read()
                serviceTypeNode = New TreeNode
                With serviceTypeNode
                    .Name = serviceTypesDataReader.Item(0)
                    .Text = serviceTypesDataReader.Item(1)
                End With
                .Nodes.Add(serviceTypeNode)
            Loop

        End With

        'Release the serviceTypesDataReader
        serviceTypesDataReader.Close()
        serviceTypesDataReader = Nothing
        serviceTypeNode = Nothing
    End Sub

    ''' <summary>
    ''' Opens the edit dialog without setting a ServiceID. Only an OK result triggers a reload of
    ''' both trees and the unfiltered grid; cancelling leaves the view as it was.
    ''' </summary>
    Private Sub AddService()
        Dim addServiceForm As New ServiceEditForm

        If addServiceForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LoadVehicleTreeView()
            LoadServiceTypeTreeView()
            LoadServices()
        End If

        addServiceForm.Dispose()
        addServiceForm = Nothing
    End Sub

    Private Sub EditService()
        Dim editServiceForm As New ServiceEditForm
        'Load the selected Service into editServiceForm
        With editServiceForm
            ' The id comes from the hidden ServiceID column of the selected row. It must be set
            ' before ShowDialog so the dialog opens on that record.
            .ServiceID = CInt(ServiceDataGridView.CurrentRow.Cells("ServiceID").Value)
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                LoadVehicleTreeView()
                LoadServiceTypeTreeView()
                LoadServices()
            End If
        End With

        editServiceForm.Dispose()
        editServiceForm = Nothing
    End Sub

    Private Sub DeleteService()
        Dim userInput As MsgBoxResult

        ' Only a Yes answer runs the delete. The grid is reloaded either way, without any tree
        ' filter.
        userInput = MsgBox("Are you sure you want to delete this service record?", MsgBoxStyle.YesNo, "Delete Service")
        If userInput = MsgBoxResult.Yes Then
            ' The record is deleted by the id held in the hidden ServiceID column of the current
            ' row.
            AccessQuery.ExecuteNonQuery("DELETE FROM Service WHERE ServiceID = " & CInt(ServiceDataGridView.CurrentRow.Cells("ServiceID").Value))
        End If

        LoadServices()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub OnlineHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineHelpToolStripMenuItem.Click
        AppGlobal.OpenURL("http://www.renrerel.example/tutorials.aspx")
    End Sub

    Private Sub DonateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonateToolStripMenuItem.Click
        AppGlobal.OpenURL("https://www.renrerel.example/donate.aspx")
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim aboutForm As New SplashForm

        With aboutForm
            ' SplashForm is shown as the About box by setting its AboutForm flag before the modal
            ' display.
            .AboutForm = True
            .ShowDialog()
        End With
        aboutForm.Dispose()
    End Sub

    Private Sub DonateToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonateToolStripButton.Click
        AppGlobal.OpenURL("https://www.renrerel.example/donate.aspx")
    End Sub

    Private Sub VehicleTreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles VehicleTreeView.AfterSelect
        ' The node Name holds the VehicleID string. For the root node, CInt("0") gives 0, and
        ' LoadServices then shows every vehicle.
        LoadServices(vehicleId:=CInt(e.Node.Name))
    End Sub

    Private Sub AddServiceToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddServiceToolStripButton.Click
        AddService()
    End Sub

    Private Sub EditServiceToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditServiceToolStripButton.Click
        EditService()
    End Sub

    Private Sub ServiceTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceTypesToolStripMenuItem.Click
        ' After the lookup dialog closes, the service type tree and the grid are reloaded whatever
        ' the dialog result.
        Dim lookupForm As New LookupForm

        With lookupForm
            ' The LookupType must be chosen before ShowDialog, because the same form serves both
            ' vehicles and service types.
            .LookupType = LookupForm.LookupTypeValue.ServiceType
            .ShowDialog()
        End With

        LoadServiceTypeTreeView()
        LoadServices()

        lookupForm.Dispose()
        lookupForm = Nothing
    End Sub

    Private Sub DeleteServiceToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteServiceToolStripButton.Click
        DeleteService()
    End Sub

    Private Sub ServiceTypeTreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ServiceTypeTreeView.AfterSelect
        ' The node Name holds the ServiceTypeID, which filters the grid only because vehicleId is
        ' left at 0.
        LoadServices(serviceTypeId:=CInt(e.Node.Name))
    End Sub

    Private Sub VehicleTabPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VehicleTabPage.Click
        ' Rebuilds the vehicle tree when the tab page is clicked. The grid and its current filter
        ' are left as they are.
        LoadVehicleTreeView()
    End Sub

    Private Sub ServiceTypesTabPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServiceTypesTabPage.Click
        LoadServiceTypeTreeView()
    End Sub

    Private Sub ViewVehiclesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewVehiclesToolStripMenuItem.Click
        ' Follows the same pattern as the service types menu: edit the vehicle list modally, then
        ' rebuild the vehicle tree and the unfiltered grid.
        Dim lookupForm As New LookupForm

        With lookupForm
            .LookupType = LookupForm.LookupTypeValue.Vehicle
            .ShowDialog()
        End With

        LoadVehicleTreeView()
        LoadServices()

        lookupForm.Dispose()
        lookupForm = Nothing
    End Sub
End Class
