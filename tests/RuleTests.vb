' These tests check the narrower rules beneath the jobs. They cover which filter wins in the
' service grid, when the row buttons are enabled, how the service and lookup dialogs validate,
' cancel, edit and remove, and how startup treats a different database version. Each test seeds a
' fresh database and answers modal dialogs through WhenShown and WhenMessage handlers, registered
' before the click that opens them. LookupRules sends its lookup dialogs through OnNode, which
' picks a tree node by its id key and presses one button.
Imports System.Reflection

''' <summary>
''' The rules, branches and error paths that the jobs rest on, grouped by the part that holds them.
''' </summary>
Public Class ServicesGridRules

    <Fact>
    Public Sub VehicleFilterTakesPrecedenceOverServiceTypeFilter()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()

            ' LoadServices is private, so it is called through reflection with vehicle 1 and
            ' service type 2. Truck's services are 1, 3 and 4, and also applying type 2 would
            ' leave only 3. The result {1, 4, 3} therefore shows that the type is ignored when a
            ' vehicle is given.
            GetType(MainForm).GetMethod("LoadServices", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, New Object() {1, 2})

            Assert.Equal({1, 4, 3}, GridIds(main))
        End Using
    End Sub

    <Fact>
    Public Sub EditAndDeleteAreDisabledWhileTheGridIsEmpty()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()

            ' Key 3 is Bike, which has no services, so the grid is empty and both buttons must
            ' turn off.
            main.VehicleTreeView.SelectedNode = main.VehicleTreeView.Nodes("3")
            Assert.Equal(0, main.ServiceDataGridView.RowCount)
            Assert.False(main.EditServiceToolStripButton.Enabled)
            Assert.False(main.DeleteServiceToolStripButton.Enabled)

            ' Returning to All Vehicles fills the grid again, which must turn both buttons back
            ' on.
            main.VehicleTreeView.SelectedNode = main.VehicleTreeView.Nodes("0")
            Assert.True(main.EditServiceToolStripButton.Enabled)
            Assert.True(main.DeleteServiceToolStripButton.Enabled)
        End Using
    End Sub

End Class

''' <summary>
''' These are the rules of ServiceEditForm for a blank mileage and for a cancelled dialog.
''' </summary>
Public Class ServiceDialogRules

    <Fact>
    Public Sub BlankMileageIsStoredAsZero()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            WhenShown(Of ServiceEditForm)(
                Sub(dialog)
                    ' Spaces alone in the mileage must be taken as zero, not refused. The other
                    ' fields keep the values the dialog chose when it opened.
                    dialog.MileageTextBox.Text = "   "
                    dialog.OK_Button.PerformClick()
                End Sub)

            main.AddServiceToolStripButton.PerformClick()

            ' ServiceID 6 is the row this add created after the five seeded services.
            Assert.Equal(0, AccessQuery.ExecuteScalar("SELECT Mileage FROM Service WHERE ServiceID = 6"))
        End Using
    End Sub

    <Fact>
    Public Sub CancelChangesNothing()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            WhenShown(Of ServiceEditForm)(
                Sub(dialog)
                    dialog.MileageTextBox.Text = "100"
                    ' Cancel after typing a value must neither insert a row nor change the grid.
                    dialog.Cancel_Button.PerformClick()
                End Sub)

            main.AddServiceToolStripButton.PerformClick()

            Assert.Equal(5, CInt(AccessQuery.ExecuteScalar("SELECT COUNT(*) FROM Service")))
            Assert.Equal(5, main.ServiceDataGridView.RowCount)
        End Using
    End Sub

End Class

''' <summary>
''' These are the rules of the lookup dialogs for vehicles and service types, and of the edit
''' dialogs opened from them.
''' </summary>
Public Class LookupRules

    ''' <summary>
    ''' Opens the lookup from its menu item, selects the node that holds id and clicks button.
    ''' </summary>
    Private Shared Sub OnNode(ByVal main As MainForm, ByVal menuItem As ToolStripMenuItem, ByVal id As String, ByVal button As Func(Of LookupForm, Button))
        ' This is registered before the menu click, which blocks while the lookup is modal. The
        ' final OK click closes the lookup so that the menu click can return.
        WhenShown(Of LookupForm)(
            Sub(lookup)
                ' Nodes are keyed by the id as text, so id chooses the row that the button acts
                ' on.
                lookup.LookupTreeView.SelectedNode = lookup.LookupTreeView.Nodes(id)
                button(lookup).PerformClick()
                lookup.OK_Button.PerformClick()
            End Sub)
        menuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub ALookupDialogAndTheEditDialogOpenedFromItAreDisposedOnceClosed()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            Dim lookupForm As LookupForm = Nothing, editForm As LookupEditForm = Nothing
            ' The edit dialog's handler is set up first, because OnNode's Add click opens that
            ' dialog while the lookup is still showing.
            WhenShown(Of LookupEditForm)(
                Sub(dialog)
                    editForm = dialog
                    dialog.Cancel_Button.PerformClick()
                End Sub)
            OnNode(main, main.ServiceTypesToolStripMenuItem, "1",
                Function(lookup)
                    lookupForm = lookup
                    Return lookup.AddButton
                End Function)

            ' Both forms have closed by now, and a form shown modally is not disposed by closing.
            ' These checks therefore require the code that opened each form to dispose it.
            Assert.True(lookupForm.IsDisposed)
            Assert.True(editForm.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub EditLoadsTheSelectedRowAndUpdatesIt()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            Dim vehicleShown As Object() = Nothing, typeShown As String = Nothing
            WhenShown(Of VehicleEditForm)(
                Sub(dialog)
                    ' These are captured as loaded for vehicle 2, Car. The picker holds the
                    ' purchase date, and the price comes back as the text 18000.
                    vehicleShown = {dialog.VehicleNameTextBox.Text, dialog.MakeTextBox.Text, dialog.ModelTextBox.Text, dialog.ModelYearTextBox.Text, dialog.VINTextBox.Text, dialog.LicenseTextBox.Text, dialog.PurchaseDateTimePicker.Value, dialog.PurchasePriceTextBox.Text}
                    dialog.VehicleNameTextBox.Text = "Joe's Car"
                    dialog.OK_Button.PerformClick()
                End Sub)
            ' Node 2 is Car in the vehicle lookup; in the service-type lookup below, node 2 is
            ' Tires.
            OnNode(main, main.ViewVehiclesToolStripMenuItem, "2", Function(lookup) lookup.EditButton)
            WhenShown(Of LookupEditForm)(
                Sub(dialog)
                    typeShown = dialog.LookupTextBox.Text
                    dialog.LookupTextBox.Text = "Tyres"
                    dialog.OK_Button.PerformClick()
                End Sub)
            OnNode(main, main.ServiceTypesToolStripMenuItem, "2", Function(lookup) lookup.EditButton)

            Assert.Equal({"Car", "Honda", "Civic", "2019", "VIN2", "LIC2", #3/15/2019#, "18000"}, vehicleShown)
            Assert.Equal("Joe's Car", AccessQuery.ExecuteScalar("SELECT VehicleName FROM Vehicle WHERE VehicleID = 2"))
            Assert.Equal("Tires", typeShown)
            Assert.Equal("Tyres", AccessQuery.ExecuteScalar("SELECT ServiceType FROM ServiceType WHERE ServiceTypeID = 2"))
        End Using
    End Sub

    <Fact>
    Public Sub RemovingAVehicleRemovesItsServicesButRemovingAServiceTypeOnlyTheType()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()

            ' This answers the confirmation that the Remove click raises.
            WhenMessage(DialogResult.Yes)
            ' Node 1 is Truck. Removing it must also remove services 1, 3 and 4, which leaves
            ' Car's 5 and 2 in the grid.
            OnNode(main, main.ViewVehiclesToolStripMenuItem, "1", Function(lookup) lookup.RemoveButton)
            Assert.Equal(0, CInt(AccessQuery.ExecuteScalar("SELECT COUNT(*) FROM Vehicle WHERE VehicleID = 1")))
            Assert.Equal({5, 2}, GridIds(main))

            WhenMessage(DialogResult.Yes)
            ' Node 2 is Tires, which both remaining services use. They must stay, so the grid
            ' still shows 5 and 2.
            OnNode(main, main.ServiceTypesToolStripMenuItem, "2", Function(lookup) lookup.RemoveButton)
            Assert.Equal(0, CInt(AccessQuery.ExecuteScalar("SELECT COUNT(*) FROM ServiceType WHERE ServiceTypeID = 2")))
            Assert.Equal({5, 2}, GridIds(main))
        End Using
    End Sub

    <Fact>
    Public Sub EmptyVehicleNameAndBlankServiceTypeAreRefusedAndTheDialogStaysOpen()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            Dim vehicleMessage As Func(Of String) = Nothing, typeMessage As Func(Of String) = Nothing, vehicleStayed, typeStayed As Boolean
            WhenShown(Of VehicleEditForm)(
                Sub(dialog)
                    vehicleMessage = WhenMessage(DialogResult.OK)
                    ' The vehicle name is left empty, so OK must show a message and keep the
                    ' dialog open. Cancel then closes it without adding anything.
                    dialog.OK_Button.PerformClick()
                    vehicleStayed = dialog.Visible
                    dialog.Cancel_Button.PerformClick()
                End Sub)
            OnNode(main, main.ViewVehiclesToolStripMenuItem, "1", Function(lookup) lookup.AddButton)
            WhenShown(Of LookupEditForm)(
                Sub(dialog)
                    ' A value of spaces alone counts as blank for a lookup value too.
                    dialog.LookupTextBox.Text = "   "
                    typeMessage = WhenMessage(DialogResult.OK)
                    dialog.OK_Button.PerformClick()
                    typeStayed = dialog.Visible
                    dialog.Cancel_Button.PerformClick()
                End Sub)
            OnNode(main, main.ServiceTypesToolStripMenuItem, "1", Function(lookup) lookup.AddButton)

            Assert.Equal("You must enter a vehicle name.", vehicleMessage())
            Assert.True(vehicleStayed)
            ' The counts still match the seed: three vehicles here and two service types below.
            Assert.Equal(3, CInt(AccessQuery.ExecuteScalar("SELECT COUNT(*) FROM Vehicle")))
            Assert.Equal("You must enter a value.", typeMessage())
            Assert.True(typeStayed)
            Assert.Equal(2, CInt(AccessQuery.ExecuteScalar("SELECT COUNT(*) FROM ServiceType")))
        End Using
    End Sub

End Class

''' <summary>
''' These are the rules that AppManager.Main applies at startup to the stored version.
''' </summary>
Public Class StartRules

    <Fact>
    Public Sub MainSetsAnotherVersionTo1_0AndReportsAFailedUpdate()
        ' A Version row other than 1.0 must be set to 1.0 while MainForm still opens.
        NewDatabase(Seed & "UPDATE Version SET Version = '0.9';")
        Assert.True(RunMain())
        Assert.Equal("1.0", AccessQuery.ExecuteScalar("SELECT Version FROM Version"))

        ' The trigger makes every update of Version fail, so Main must report the failure in a
        ' message box and still go on to show MainForm.
        NewDatabase(Seed & "UPDATE Version SET Version = '0.9'; CREATE TRIGGER ReadOnly BEFORE UPDATE ON Version BEGIN SELECT RAISE(ABORT, 'read-only'); END;")
        ' This is registered before RunMain, because Main does not return while the message box is
        ' open.
        Dim message As Func(Of String) = WhenMessage(DialogResult.OK)
        Assert.True(RunMain())
        Assert.Equal("There was a problem updating Vehicle Maintenance.", message())
    End Sub

End Class
