Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Gives each test a database file of its own, made from src/VehicleMaintenance.sql, and answers
''' the dialogs that the program opens while a test drives it.
''' </summary>
Module TestHelpers

    ''' <summary>
    ''' Three vehicles, Bike without services, two service types and five services: across months
    ''' and years, and three on one date for two vehicles and both types.
    ''' </summary>
    Public Const Seed As String =
        "INSERT INTO Vehicle (VehicleName, Make, Model, ModelYear, VIN, LicenseNumber, PurchaseDate, PurchasePrice) VALUES ('Truck', 'Ford', 'F-150', '2015', 'VIN1', 'LIC1', '2015-06-01 00:00:00', 20000);" &
        "INSERT INTO Vehicle (VehicleName, Make, Model, ModelYear, VIN, LicenseNumber, PurchaseDate, PurchasePrice) VALUES ('Car', 'Honda', 'Civic', '2019', 'VIN2', 'LIC2', '2019-03-15 00:00:00', 18000);" &
        "INSERT INTO Vehicle (VehicleName, Make, Model, ModelYear, VIN, LicenseNumber, PurchaseDate, PurchasePrice) VALUES ('Bike', 'Trek', 'FX', '2021', 'VIN3', 'LIC3', '2021-05-01 00:00:00', 900);" &
        "INSERT INTO ServiceType (ServiceType) VALUES ('Oil Change');" &
        "INSERT INTO ServiceType (ServiceType) VALUES ('Tires');" &
        "INSERT INTO Service (VehicleID, ServiceDate, Mileage, ServiceTypeID, Notes) VALUES (1, '2025-12-20 00:00:00', 50000, 1, 'first');" &
        "INSERT INTO Service (VehicleID, ServiceDate, Mileage, ServiceTypeID, Notes) VALUES (2, '2026-02-03 00:00:00', 12000, 2, 'second');" &
        "INSERT INTO Service (VehicleID, ServiceDate, Mileage, ServiceTypeID, Notes) VALUES (1, '2026-01-10 00:00:00', 51000, 2, 'third');" &
        "INSERT INTO Service (VehicleID, ServiceDate, Mileage, ServiceTypeID, Notes) VALUES (1, '2026-01-10 00:00:00', 51000, 1, 'fourth');" &
        "INSERT INTO Service (VehicleID, ServiceDate, Mileage, ServiceTypeID, Notes) VALUES (2, '2026-01-10 00:00:00', 11000, 2, 'fifth');"

    Private file As String

    ''' <summary>
    ''' Points AppGlobal.connectionString at a new database holding the schema, then the seed.
    ''' </summary>
    Sub NewDatabase(Optional ByVal seed As String = "")
        Dim folder As String = Path.Combine(Path.GetTempPath(), "VehicleMaintenanceTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        file = Path.Combine(folder, "VehicleMaintenance.accdb")
        Dim script As String = IO.File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VehicleMaintenance.sql")) & vbLf & seed
        Using sqlite As Process = Process.Start(New ProcessStartInfo("sqlite3", """" & file & """") With {.UseShellExecute = False, .RedirectStandardInput = True})
            sqlite.StandardInput.Write(script)
            sqlite.StandardInput.Close()
            sqlite.WaitForExit()
        End Using
        AppGlobal.connectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & file & ";Persist Security Info=False;"
    End Sub

    ''' <summary>
    ''' How many handles this process holds open on the test's database file, as /proc lists them.
    ''' </summary>
    Function OpenDatabaseHandles() As Integer
        Dim find As New ProcessStartInfo("find", "/proc/" & Process.GetCurrentProcess().Id & "/fd -lname """ & file & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using finder As Process = Process.Start(find)
            Return finder.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length
        End Using
    End Function

    ''' <summary>
    ''' Once this thread's message loop shows a form that match accepts, runs answer on it, once.
    ''' </summary>
    Private Sub WhenOpen(ByVal match As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each form As Form In Application.OpenForms
                    If match(form) AndAlso form.Visible Then
                        timer.Stop()
                        timer.Dispose()
                        answer(form)
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    Sub WhenShown(Of T As Form)(ByVal answer As Action(Of T))
        WhenOpen(Function(form) TypeOf form Is T, Sub(form) answer(DirectCast(form, T)))
    End Sub

    ''' <summary>
    ''' Answers the next message box with the button given, and returns its text as it was shown.
    ''' </summary>
    Function WhenMessage(ByVal button As DialogResult) As Func(Of String)
        Dim shown As String = Nothing
        WhenOpen(Function(form) form.GetType().Name = "MessageBoxForm",
            Sub(form)
                shown = CStr(form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form))
                form.DialogResult = button
            End Sub)
        Return Function() shown
    End Function

    ''' <summary>
    ''' A timer that closes every open form once the seconds have passed, so that a message loop
    ''' that does not end by itself fails its test instead of hanging it. Its Tag is True once it fired.
    ''' </summary>
    Function CloseAllAfter(ByVal seconds As Integer) As Timer
        Dim timer As New Timer With {.Interval = seconds * 1000}
        AddHandler timer.Tick,
            Sub()
                timer.Stop()
                timer.Tag = True
                For Each form As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    form.Close()
                Next
            End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>
    ''' Runs AppManager.Main, hands MainForm to inspect once it shows, then closes it. Fails when a
    ''' message loop does not end by itself; returns whether MainForm showed.
    ''' </summary>
    Function RunMain(Optional ByVal inspect As Action(Of MainForm) = Nothing) As Boolean
        Dim shown As Boolean
        WhenShown(Of MainForm)(
            Sub(main)
                shown = True
                inspect?.Invoke(main)
                main.Close()
            End Sub)
        Using watchdog As Timer = CloseAllAfter(20)
            AppManager.Main()
            Assert.Null(watchdog.Tag)
        End Using
        Return shown
    End Function

    ''' <summary>
    ''' The ServiceID of each row of the grid, top to bottom.
    ''' </summary>
    Function GridIds(ByVal main As MainForm) As Integer()
        Return main.ServiceDataGridView.Rows.Cast(Of DataGridViewRow).Select(Function(row) CInt(row.Cells("ServiceID").Value)).ToArray()
    End Function

    Function NodeTexts(ByVal tree As TreeView) As String()
        Return tree.Nodes.Cast(Of TreeNode).Select(Function(node) node.Text).ToArray()
    End Function

End Module
