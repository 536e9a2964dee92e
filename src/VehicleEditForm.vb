Imports System.Data.OleDb

Friend Class VehicleEditForm

#Region "Form Variables"
    ''' <summary>
    ''' Zero means add mode. Any other value is the VehicleID of the row to load and then update.
    ''' </summary>
    Private _vehicleId As Integer
#End Region
    ''' <summary>
    ''' The Load handler reads this to choose add or edit, so it must be set before the form is
    ''' shown.
    ''' </summary>
    Public WriteOnly Property VehicleID() As Integer
        Set(ByVal Value As Integer)
            _vehicleId = Value
        End Set
    End Property

#Region "Form Events"
    Private Sub VehicleEditForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If _vehicleId = 0 Then
            Me.Text = "Add Vehicle"
            Me.Icon = AppGlobal.GetIconFromImage("VehicleMaintenance.table_add.png")

        Else
            Me.Text = "Edit Vehicle"
            Me.Icon = AppGlobal.GetIconFromImage("VehicleMaintenance.table_edit.png")

            ' Only edit mode reads the database. In add mode the controls keep their designer
            ' defaults.
            LoadVehicle()
        End If
    End Sub
#End Region

#Region "Form Methods"
    Private Sub LoadVehicle()
        ' The id is an Integer, so it is appended without quotes.
        Dim vehicleReader As OleDbDataReader = AccessQuery.ExecuteQuery("SELECT * FROM Vehicle WHERE VehicleID = " & _vehicleId)

        ' If no row matches, the loop body never runs and the fields stay blank.
        While vehicleReader.Read
            VehicleNameTextBox.Text = vehicleReader("VehicleName")
            MakeTextBox.Text = vehicleReader("Make")
            ModelTextBox.Text = vehicleReader("Model")
            ModelYearTextBox.Text = vehicleReader("ModelYear")
            VINTextBox.Text = vehicleReader("VIN")
            LicenseTextBox.Text = vehicleReader("LicenseNumber")
            PurchaseDateTimePicker.Value = vehicleReader("PurchaseDate")
            PurchasePriceTextBox.Text = vehicleReader("PurchasePrice")
        End While
        vehicleReader.Close()
        vehicleReader = Nothing
    End Sub

    ''' <summary>
    ''' Chooses INSERT or UPDATE by the same _vehicleId test the Load handler uses.
    ''' </summary>
    Private Sub SaveItem()
        Dim strSQL As String = ""
        If _vehicleId = 0 Then
            ' Single quotes in the text are doubled, so O'Brien is written as 'O''Brien' inside
            ' the literal. ModelYear is sent as quoted text, while the price is appended unquoted
            ' after AppGlobal.ConvertDBZero.
            strSQL = "INSERT INTO Vehicle (VehicleName, Make, Model, ModelYear, VIN, LicenseNumber, PurchaseDate, PurchasePrice) VALUES ('" & _
                Replace(VehicleNameTextBox.Text, "'", "''") & "', '" & _
                Replace(MakeTextBox.Text, "'", "''") & "', '" & _
                Replace(ModelTextBox.Text, "'", "''") & "', '" & _
                Replace(ModelYearTextBox.Text, "'", "''") & "', '" & _
                Replace(VINTextBox.Text, "'", "''") & "', '" & _
                Replace(LicenseTextBox.Text, "'", "''") & "', '" & _
                PurchaseDateTimePicker.Value & "', " & _
                AppGlobal.ConvertDBZero(PurchasePriceTextBox.Text) & ")"
        Else
            ' Uses the same escaping as the insert. The WHERE clause limits the update to the row
            ' that was loaded.
            strSQL = "UPDATE Vehicle Set VehicleName = '" & Replace(VehicleNameTextBox.Text, "'", "''") & "', Make = '" & _
                Replace(MakeTextBox.Text, "'", "''") & "', Model = '" & _
                Replace(ModelTextBox.Text, "'", "''") & "', ModelYear = '" & _
                Replace(ModelYearTextBox.Text, "'", "''") & "', VIN = '" & _
                Replace(VINTextBox.Text, "'", "''") & "', LicenseNumber = '" & _
                Replace(LicenseTextBox.Text, "'", "''") & "', PurchaseDate = '" & _
                PurchaseDateTimePicker.Value & "', PurchasePrice = " & _
                AppGlobal.ConvertDBZero(PurchasePriceTextBox.Text) & _
                " WHERE VehicleID = " & _vehicleId
        End If

        ' The rethrow passes any failure up to OK_Button_Click, which does not catch it. A failed
        ' save therefore never sets DialogResult or closes the form.
        Try
            AccessQuery.ExecuteNonQuery(strSQL)
        Catch ex As Exception
            Throw
        End Try

    End Sub
#End Region

#Region "Form Button Events"
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' An empty box gives 0, but a name made only of spaces passes this check.
        If Len(VehicleNameTextBox.Text) = 0 Then
            MsgBox("You must enter a vehicle name.", , "Error")
            VehicleNameTextBox.Focus()
            Exit Sub
        End If
        ' A purchase price that is not a number is refused, and the dialog stays open.
        Try
            SaveItem()
        Catch ex As InvalidCastException
            MsgBox("You must enter a number for the purchase price.", , "Error")
            PurchasePriceTextBox.Focus()
            Exit Sub
        End Try
        ' This runs only after SaveItem returns, so the caller sees OK only when the statement ran
        ' without an exception.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' The designer already gives this button DialogResult Cancel. This line sets the same
        ' result and closes the form.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

End Class
