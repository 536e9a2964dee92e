Imports System.Data.OleDb
Imports System.Globalization

''' <summary>
''' Callers set ServiceID before showing the form; Load reads it once to choose add or edit mode.
''' </summary>
Friend Class ServiceEditForm

#Region "Class-level Variables"
    ''' <summary>
    ''' Zero means a new record; any other value is the ServiceID of the row that is loaded and
    ''' later updated.
    ''' </summary>
    Private _serviceId As Integer
#End Region

#Region "Properties"
    Public WriteOnly Property ServiceID() As Integer
        Set(value As Integer)
            _serviceId = value
        End Set
    End Property
#End Region

#Region "Event Handlers"
    Private Sub ServiceEditForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Add mode fills both lists and passes no ID, so the selection is set to 0. Edit mode
        ' fills them inside LoadService using the stored IDs.
        If _serviceId = 0 Then
            Me.Text = "Add Service"
            Me.Icon = GetIconFromImage("VehicleMaintenance.table_add.png")
            LoadCombo(VehicleNameComboBox)
            LoadCombo(ServiceTypeComboBox)
        Else
            Me.Text = "Edit Service"
            Me.Icon = GetIconFromImage("VehicleMaintenance.table_edit.png")
            LoadService()
        End If
    End Sub
#End Region

#Region "Methods"
    Private Sub LoadService()
        ' If no row matches, the loop body never runs, so neither list is filled and every field
        ' keeps its default.
        Dim serviceReader As OleDbDataReader = AccessQuery.ExecuteQuery("SELECT * FROM qServices WHERE ServiceID = " & _serviceId)
        While serviceReader.Read
            ' One call binds the list and selects the stored VehicleID, so the list is loaded
            ' before the saved choice is shown.
            LoadCombo(VehicleNameComboBox, CInt(serviceReader("VehicleID")))
            ServiceDateTimePicker.Value = CDate(serviceReader("ServiceDate"))
            MileageTextBox.Text = CStr(serviceReader("Mileage"))
            LoadCombo(ServiceTypeComboBox, CInt(serviceReader("ServiceTypeID")))
            NotesTextBox.Text = CStr(serviceReader("Notes"))
        End While
        serviceReader.Close()
        serviceReader = Nothing
    End Sub

    Private Sub SaveItem()
        Dim sqlStatement As String = ""
        If _serviceId = 0 Then
            ' Quotes in the notes are doubled, so O'Brien is written as 'O''Brien'. The ID and
            ' mileage values go through ConvertDBZero and are inserted without quotes. The date is
            ' quoted after VB string concatenation turns it into text.
            sqlStatement = "INSERT INTO Service (VehicleID, ServiceDate, Mileage, ServiceTypeID, Notes) VALUES (" &
                            ConvertDBZero(CStr(VehicleNameComboBox.SelectedValue)) & ", '" &
                            ServiceDateTimePicker.Value & "', " &
                            ConvertDBZero(MileageText()) & ", " &
                            ConvertDBZero(CStr(ServiceTypeComboBox.SelectedValue)) & ", '" &
                            NotesTextBox.Text.Replace("'", "''") & "')"
            Console.Write(sqlStatement)
        Else
            ' Every column of the row with this ServiceID is rewritten from the current control
            ' values, including fields the user left unchanged.
            sqlStatement = "UPDATE Service Set " &
                            "VehicleID = " & ConvertDBZero(CStr(VehicleNameComboBox.SelectedValue)) & ", " &
                            "ServiceDate = '" & ServiceDateTimePicker.Value & "', " &
                            "Mileage = " & ConvertDBZero(MileageText()) & ", " &
                            "ServiceTypeID = " & ConvertDBZero(CStr(ServiceTypeComboBox.SelectedValue)) & ", " &
                            "Notes = '" & NotesTextBox.Text.Replace("'", "''") & "' " &
                            "WHERE ServiceID = " & _serviceId
        End If
        Try
            AccessQuery.ExecuteNonQuery(sqlStatement)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Normalises the typed mileage, so "12,345.6" parses to 12345.6 and is returned as "12345.6"
    ''' with no group separator in the SQL. Blank or whitespace text is returned as "", which
    ''' ConvertDBZero turns into 0.
    ''' </summary>
    Private Function MileageText() As String
        Dim text As String = MileageTextBox.Text
        If String.IsNullOrWhiteSpace(text) Then Return ""
        Return Decimal.Parse(text, NumberStyles.Number, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The query is chosen by the control's Name. Column 0, the ID, becomes the value and column 1
    ''' becomes the displayed text.
    ''' </summary>
    Private Sub LoadCombo(combo As ComboBox, Optional selectedValue As Integer = 0)
        Dim sqlStatement As String = ""
        If combo.Name = "VehicleNameComboBox" Then
            sqlStatement = "SELECT VehicleID, VehicleName FROM Vehicle ORDER BY VehicleName"
        ElseIf combo.Name = "ServiceTypeComboBox" Then
            sqlStatement = "SELECT ServiceTypeID, ServiceType FROM ServiceType ORDER BY ServiceType"
        End If
        Dim dt As DataTable = AccessQuery.ExecuteDataTable(sqlStatement)
        With combo
            .DataSource = dt
            .ValueMember = dt.Columns(0).ColumnName
            .DisplayMember = dt.Columns(1).ColumnName
            .SelectedValue = selectedValue
        End With
        dt = Nothing
    End Sub
#End Region

#Region "Click Event Handlers"
    Private Sub ServiceTypeButton_Click(sender As Object, e As EventArgs) Handles ServiceTypeButton.Click
        Dim lookupForm As New LookupForm
        With lookupForm
            .LookupType = LookupForm.LookupTypeValue.ServiceType
            .ShowDialog()
        End With
        ' The list reloads however the lookup dialog closed, so added or renamed types appear.
        ' The current selection is passed back, so the chosen type stays selected.
        LoadCombo(ServiceTypeComboBox, CInt(ServiceTypeComboBox.SelectedValue))
        lookupForm.Dispose()
        lookupForm = Nothing
    End Sub

    Private Sub VehicleButton_Click(sender As Object, e As EventArgs) Handles VehicleButton.Click
        Dim lookupForm As New LookupForm
        With lookupForm
            .LookupType = LookupForm.LookupTypeValue.Vehicle
            .ShowDialog()
        End With
        ' As with service types, the vehicle list reloads and keeps its selection.
        LoadCombo(VehicleNameComboBox, CInt(VehicleNameComboBox.SelectedValue))
        lookupForm.Dispose()
        lookupForm = Nothing
    End Sub

    ''' <summary>
    ''' SaveItem runs before DialogResult is set, so if it throws, the lines after it never run and
    ''' OK is not returned. A mileage that is not a number is refused and the dialog stays open.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Try
            SaveItem()
        Catch ex As FormatException
            MsgBox("You must enter a number for the mileage.", , "Error")
            MileageTextBox.Focus()
            Exit Sub
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

End Class
