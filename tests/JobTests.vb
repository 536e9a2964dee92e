' Each test drives one job of the program from end to end. It first builds a fresh seeded database
' with NewDatabase, then opens MainForm or runs AppManager.Main and uses the same buttons, menu
' items and tree nodes a user would. Dialogs are modal, so each test registers its WhenShown or
' WhenMessage answers before the click that opens them. Those answers run from timers inside the
' dialog's own message loop, and the click returns only after they close the dialog. Results are
' read back from the grid, the trees and direct AccessQuery queries, which take the seed's ids to
' follow its insertion order.
Imports System.Reflection

''' <summary>
''' One test for each job of the program, driven through the form or entry point that a user
''' starts it from.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub StartShowsTheSplashThenMainFormFilledFromTheDatabase()
        NewDatabase(Seed)
        Dim splashShown As Boolean, title As String = Nothing, vehicles As String() = Nothing, types As String() = Nothing, rows As Integer
        ' This is registered before RunMain because Main blocks in its message loops. The handler
        ' only records that a splash became visible and leaves the splash to close itself.
        WhenShown(Of SplashForm)(Sub(splash) splashShown = True)
        ' RunMain closes MainForm right after this inspection, so every value is copied out here
        ' instead of being read from the form afterwards.
        RunMain(
            Sub(main)
                title = main.Text
                vehicles = NodeTexts(main.VehicleTreeView)
                types = NodeTexts(main.ServiceTypeTreeView)
                rows = main.ServiceDataGridView.RowCount
            End Sub)

        Assert.True(splashShown)
        Assert.Equal("RenreRel Vehicle Maintenance 1.0", title)
        ' The trees list names alphabetically after their All node, not in the seed's insertion
        ' order of Truck, Car, Bike.
        Assert.Equal({"All Vehicles", "Bike", "Car", "Truck"}, vehicles)
        Assert.Equal({"All Service Types", "Oil Change", "Tires"}, types)
        Assert.Equal(5, rows)
    End Sub

    <Fact>
    Public Sub GridListsEveryServiceByDateThenVehicleThenType()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()

            ' The order is worked out like this: 1 stands alone on 2025-12-20. On 2026-01-10,
            ' Car's 5 comes before Truck's 4 and 3, and Truck's Oil Change (4) comes before its
            ' Tires (3). Last is 2, on 2026-02-03.
            Assert.Equal({1, 5, 4, 3, 2}, GridIds(main))
            Dim first As DataGridViewRow = main.ServiceDataGridView.Rows(0)
            Assert.Equal(#12/20/2025#, first.Cells("ServiceDate").Value)
            Assert.Equal("50000", first.Cells("Mileage").Value)
            Assert.Equal("Oil Change", first.Cells("ServiceType").Value)
            Assert.Equal("Truck", first.Cells("VehicleName").Value)
            Assert.True(main.EditServiceToolStripButton.Enabled)
            Assert.True(main.DeleteServiceToolStripButton.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingAVehicleListsOnlyItsServices()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()

            ' Nodes are looked up by key, which is the vehicle id as text. Key 2 is Car, whose
            ' services 5 (2026-01-10) and 2 (2026-02-03) come back in date order.
            main.VehicleTreeView.SelectedNode = main.VehicleTreeView.Nodes("2")
            Assert.Equal({5, 2}, GridIds(main))

            ' Key 0 is the All Vehicles node, which removes the filter again.
            main.VehicleTreeView.SelectedNode = main.VehicleTreeView.Nodes("0")
            Assert.Equal(5, main.ServiceDataGridView.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingAServiceTypeListsOnlyItsServices()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()

            ' The tab is switched first, as a user would do, before choosing node 1. That node is
            ' Oil Change, which services 1 and 4 use.
            main.MainTabControl.SelectedTab = main.ServiceTypesTabPage
            main.ServiceTypeTreeView.SelectedNode = main.ServiceTypeTreeView.Nodes("1")
            Assert.Equal({1, 4}, GridIds(main))

            main.ServiceTypeTreeView.SelectedNode = main.ServiceTypeTreeView.Nodes("0")
            Assert.Equal(5, main.ServiceDataGridView.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub AddServiceInsertsTheRowAndReloads()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            Dim refused As Func(Of String) = Nothing, stayed As Boolean
            ' Everything in this handler runs inside the dialog's modal loop, after the
            ' AddServiceToolStripButton click below opens it.
            WhenShown(Of ServiceEditForm)(
                Sub(dialog)
                    dialog.VehicleNameComboBox.SelectedValue = 3
                    dialog.ServiceDateTimePicker.Value = #3/1/2026 9:30:00 AM#
                    ' The unit suffix makes the mileage non-numeric, so the first OK must be
                    ' refused with a message and must leave the dialog open.
                    dialog.MileageTextBox.Text = "12 km"
                    ' This is registered before the click, because PerformClick does not return
                    ' until the message box it raises has been answered.
                    refused = WhenMessage(DialogResult.OK)
                    dialog.OK_Button.PerformClick()
                    stayed = dialog.Visible
                    ' A group separator and a fraction are both accepted; the assertion below
                    ' expects 12,345.6 to be stored as 12346.
                    dialog.MileageTextBox.Text = "12,345.6"
                    dialog.ServiceTypeComboBox.SelectedValue = 2
                    dialog.NotesTextBox.Text = "new chain"
                    dialog.OK_Button.PerformClick()
                End Sub)

            main.AddServiceToolStripButton.PerformClick()

            Assert.Equal("You must enter a number for the mileage.", refused())
            Assert.True(stayed)
            Assert.Equal({1, 5, 4, 3, 2, 6}, GridIds(main))
            Dim added As DataTable = AccessQuery.ExecuteDataTable("SELECT * FROM Service WHERE ServiceID = 6")
            ' Skip(1) drops the new ServiceID. The stored date keeps its 9:30 time, and ServiceID
            ' 6 sorts last in the grid because it has the latest date.
            Assert.Equal({3, #3/1/2026 9:30:00 AM#, 12346, 2, "new chain"}, added.Rows(0).ItemArray.Skip(1).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub EditServiceShowsTheRowAndUpdatesIt()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            ' Given the grid order {1, 5, 4, 3, 2}, row 4 holds ServiceID 2, which is Car's Tires
            ' service of 2026-02-03.
            main.ServiceDataGridView.CurrentCell = main.ServiceDataGridView.Rows(4).Cells("ServiceDate")
            Dim shown As Object() = Nothing
            WhenShown(Of ServiceEditForm)(
                Sub(dialog)
                    ' These values are captured before any change, so they show what the dialog
                    ' loaded for the current row; the date is cut to its day for the comparison.
                    shown = {dialog.VehicleNameComboBox.Text, dialog.ServiceDateTimePicker.Value.Date, dialog.MileageTextBox.Text, dialog.ServiceTypeComboBox.Text, dialog.NotesTextBox.Text}
                    dialog.MileageTextBox.Text = "12500"
                    dialog.ServiceTypeComboBox.SelectedValue = 1
                    ' The apostrophe in the notes must reach the database unchanged.
                    dialog.NotesTextBox.Text = "Joe's tyres"
                    dialog.OK_Button.PerformClick()
                End Sub)

            main.EditServiceToolStripButton.PerformClick()

            Assert.Equal({"Car", #2/3/2026#, "12000", "Tires", "second"}, shown)
            Dim edited As DataTable = AccessQuery.ExecuteDataTable("SELECT Mileage, ServiceTypeID, Notes FROM Service WHERE ServiceID = 2")
            Assert.Equal({12500, 1, "Joe's tyres"}, edited.Rows(0).ItemArray)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteServiceAsksThenDeletesOnYesAndKeepsOnNo()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            ' Row 1 holds ServiceID 5.
            main.ServiceDataGridView.CurrentCell = main.ServiceDataGridView.Rows(1).Cells("ServiceDate")

            ' The first answer is No, which must leave all five rows in the table.
            Dim question As Func(Of String) = WhenMessage(DialogResult.No)
            main.DeleteServiceToolStripButton.PerformClick()
            Assert.Equal("Are you sure you want to delete this service record?", question())
            Assert.Equal(5, CInt(AccessQuery.ExecuteScalar("SELECT COUNT(*) FROM Service")))

            ' The current cell is set again before the second delete; row 1 still holds ServiceID
            ' 5 because nothing was removed.
            main.ServiceDataGridView.CurrentCell = main.ServiceDataGridView.Rows(1).Cells("ServiceDate")
            ' The returned text is not needed this time. Yes confirms the delete, and the grid
            ' loses service 5.
            WhenMessage(DialogResult.Yes)
            main.DeleteServiceToolStripButton.PerformClick()
            Assert.Equal({1, 4, 3, 2}, GridIds(main))
            Assert.Equal(4, CInt(AccessQuery.ExecuteScalar("SELECT COUNT(*) FROM Service")))
        End Using
    End Sub

    <Fact>
    Public Sub ViewVehiclesAddsAVehicle()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            Dim listed As String() = Nothing, refused As Func(Of String) = Nothing, stayed As Boolean
            ' AddButton opens the vehicle dialog modally, so the VehicleEditForm handler below
            ' runs inside this click. The list read next therefore already holds the new vehicle.
            WhenShown(Of LookupForm)(
                Sub(lookup)
                    lookup.AddButton.PerformClick()
                    listed = NodeTexts(lookup.LookupTreeView)
                    lookup.OK_Button.PerformClick()
                End Sub)
            WhenShown(Of VehicleEditForm)(
                Sub(dialog)
                    dialog.VehicleNameTextBox.Text = "Joe's Van"
                    dialog.MakeTextBox.Text = "Ford"
                    dialog.ModelTextBox.Text = "Transit"
                    dialog.ModelYearTextBox.Text = "2020"
                    dialog.VINTextBox.Text = "VIN4"
                    dialog.LicenseTextBox.Text = "LIC4"
                    dialog.PurchaseDateTimePicker.Value = #4/2/2020#
                    ' A suffix such as k makes the price non-numeric, so it must be refused while
                    ' the dialog stays open.
                    dialog.PurchasePriceTextBox.Text = "30k"
                    refused = WhenMessage(DialogResult.OK)
                    dialog.OK_Button.PerformClick()
                    stayed = dialog.Visible
                    dialog.PurchasePriceTextBox.Text = "30000"
                    dialog.OK_Button.PerformClick()
                End Sub)

            main.ViewVehiclesToolStripMenuItem.PerformClick()

            Assert.Equal("You must enter a number for the purchase price.", refused())
            Assert.True(stayed)
            ' The new name sorts into place between Car and Truck, first in the lookup list and
            ' then, once the lookup closes, in MainForm's tree.
            Assert.Equal({"Bike", "Car", "Joe's Van", "Truck"}, listed)
            Assert.Equal({"All Vehicles", "Bike", "Car", "Joe's Van", "Truck"}, NodeTexts(main.VehicleTreeView))
            Dim added As DataTable = AccessQuery.ExecuteDataTable("SELECT * FROM Vehicle WHERE VehicleID = 4")
            ' ModelYear comes back as the text 2020 while PurchasePrice comes back as a number.
            ' VehicleID 4 follows the three seeded vehicles.
            Assert.Equal({"Joe's Van", "Ford", "Transit", "2020", "VIN4", "LIC4", #4/2/2020#, 30000}, added.Rows(0).ItemArray.Skip(1).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ServiceTypesAddsATypeAsTyped()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            Dim openHandles As Integer = -1
            WhenShown(Of LookupForm)(
                Sub(lookup)
                    lookup.AddButton.PerformClick()
                    ' The handles are counted while the lookup is still open, after the add and
                    ' its reload. Zero means no connection is left holding the database file.
                    openHandles = OpenDatabaseHandles()
                    lookup.OK_Button.PerformClick()
                End Sub)
            WhenShown(Of LookupEditForm)(
                Sub(dialog)
                    dialog.LookupTextBox.Text = "Joe's Oil"
                    dialog.OK_Button.PerformClick()
                End Sub)

            main.ServiceTypesToolStripMenuItem.PerformClick()

            Assert.Equal({"All Service Types", "Joe's Oil", "Oil Change", "Tires"}, NodeTexts(main.ServiceTypeTreeView))
            Assert.Equal("Joe's Oil", AccessQuery.ExecuteScalar("SELECT ServiceType FROM ServiceType WHERE ServiceTypeID = 3"))
            Assert.Equal(0, openHandles)
        End Using
    End Sub

    <Fact>
    Public Sub ServiceDialogListReloadsAfterItsLookup()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            Dim types As String() = Nothing
            ' Three handlers, each matched by form type, let the nested dialogs answer themselves.
            ' The service dialog opens the lookup, the lookup opens the edit dialog, and each one
            ' returns before its caller takes its next step.
            WhenShown(Of ServiceEditForm)(
                Sub(dialog)
                    dialog.ServiceTypeButton.PerformClick()
                    ' This is read after the lookup has closed, so the combo must already list the
                    ' new type, in name order.
                    types = dialog.ServiceTypeComboBox.Items.Cast(Of DataRowView).Select(Function(row) CStr(row("ServiceType"))).ToArray()
                    dialog.Cancel_Button.PerformClick()
                End Sub)
            WhenShown(Of LookupForm)(
                Sub(lookup)
                    lookup.AddButton.PerformClick()
                    lookup.OK_Button.PerformClick()
                End Sub)
            WhenShown(Of LookupEditForm)(
                Sub(dialog)
                    dialog.LookupTextBox.Text = "Brakes"
                    dialog.OK_Button.PerformClick()
                End Sub)

            main.AddServiceToolStripButton.PerformClick()

            Assert.Equal({"Brakes", "Oil Change", "Tires"}, types)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheSplashAsAnAboutBoxThatStays()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            Dim stillOpen As Boolean
            WhenShown(Of SplashForm)(
                Sub(about)
                    ' A form Timer ticks on this thread, and the about box's modal loop keeps that
                    ' running. After three seconds it records whether the box is still open, then
                    ' closes it so that the menu click can return.
                    Dim later As New Timer With {.Interval = 3000}
                    AddHandler later.Tick,
                        Sub()
                            later.Stop()
                            stillOpen = about.Visible
                            about.Close()
                        End Sub
                    later.Start()
                End Sub)

            main.AboutToolStripMenuItem.PerformClick()

            ' A true stillOpen means the box did not close itself the way the splash does on its
            ' own timer.
            Assert.True(stillOpen)
        End Using
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        NewDatabase(Seed)
        ' The watchdog closes all forms after 20 seconds, so a program that ignored Exit fails the
        ' test instead of hanging it.
        Using main As New MainForm, watchdog As Timer = CloseAllAfter(20)
            WhenShown(Of MainForm)(Sub(shown) shown.ExitToolStripMenuItem.PerformClick())

            ' main has not been shown before this point. Run shows it, and the Exit click must end
            ' this loop.
            Application.Run(main)

            ' A null Tag means the watchdog never fired, so the loop ended through Exit alone.
            Assert.Null(watchdog.Tag)
        End Using
    End Sub

    <Fact>
    Public Sub ClickingATabPageReloadsItsTree()
        NewDatabase(Seed)
        Using main As New MainForm
            main.Show()
            ' These rows are added behind the form's back, so the trees only show them if the tab
            ' clicks reload the trees.
            AccessQuery.ExecuteNonQuery("INSERT INTO Vehicle (VehicleName) VALUES ('Van')")
            AccessQuery.ExecuteNonQuery("INSERT INTO ServiceType (ServiceType) VALUES ('Brakes')")
            ' OnClick is protected on Control, and TabPage offers no public way to raise Click, so
            ' it is invoked through reflection.
            Dim click As MethodInfo = GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)

            click.Invoke(main.VehicleTabPage, {EventArgs.Empty})
            click.Invoke(main.ServiceTypesTabPage, {EventArgs.Empty})

            Assert.Equal({"All Vehicles", "Bike", "Car", "Truck", "Van"}, NodeTexts(main.VehicleTreeView))
            Assert.Equal({"All Service Types", "Brakes", "Oil Change", "Tires"}, NodeTexts(main.ServiceTypeTreeView))
        End Using
    End Sub

End Class
