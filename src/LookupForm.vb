''' <summary>
''' Shows either the service types or the vehicles, chosen by LookupType, which the caller must set
''' before the form loads. Load sets the title and icon, disables Edit and Remove, and fills the
''' tree from the database. Add and Edit open a separate edit form and rebuild the tree only when it
''' returns OK. Remove asks for confirmation, runs one or two DELETE statements, and rebuilds the
''' tree. Every action ends with Edit and Remove disabled until a node is selected again.
''' </summary>
Friend Class LookupForm
    Enum LookupTypeValue
        ServiceType
        Vehicle
    End Enum

    ''' <summary>
    ''' Defaults to ServiceType, the enum's first member, when LookupType is never set.
    ''' </summary>
    Private _lookupType As LookupTypeValue

#Region " Custom Methods "

    Private Sub LoadLookupTreeView()
        Dim sql As String = ""
        Dim reader As OleDb.OleDbDataReader
        Dim node As TreeNode

        If _lookupType = LookupTypeValue.ServiceType Then
            sql = "SELECT ServiceTypeID, ServiceType FROM ServiceType ORDER BY ServiceType"
        ElseIf _lookupType = LookupTypeValue.Vehicle Then
            sql = "SELECT VehicleID, VehicleName FROM Vehicle ORDER BY VehicleName"
        End If

        reader = AccessQuery.ExecuteQuery(sql)

        ' Clearing first lets this method be called again after each change without duplicating
        ' nodes.
        LookupTreeView.Nodes.Clear()
        While reader.Read()
            node = New TreeNode
            With node
                ' Each node keeps the record's ID from column 0 in Name and its display text from
                ' column 1 in Text; the Edit and Remove handlers read the ID back from Name.
                .Name = reader(0)
                .Text = reader(1)
            End With
            LookupTreeView.Nodes.Add(node)
        End While
        reader.Close()
        reader = Nothing
        node = Nothing

    End Sub
#End Region

#Region " Control Events "
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Edit and Remove are enabled only here, so their handlers can rely on SelectedNode being set.
    ''' </summary>
    Private Sub LookupTreeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles LookupTreeView.AfterSelect
        EditButton.Enabled = True
        RemoveButton.Enabled = True
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click

        If _lookupType = LookupTypeValue.ServiceType Then
            Dim editForm As LookupEditForm = New LookupEditForm
            With editForm
                .LookupType = _lookupType
                ' An add passes ID 0, while Edit passes the selected node's ID.
                .RecordID = 0
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    LoadLookupTreeView()
                End If
            End With
            editForm.Dispose()
            editForm = Nothing
        ElseIf _lookupType = LookupTypeValue.Vehicle Then
            Dim vehicleForm As VehicleEditForm = New VehicleEditForm
            With vehicleForm
                .VehicleID = 0
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    LoadLookupTreeView()
                End If
            End With
            vehicleForm.Dispose()
            vehicleForm = Nothing
        End If

        ' The tree may have been rebuilt, which drops the selection, so both buttons go back to
        ' disabled until the user picks a node again.
        EditButton.Enabled = False
        RemoveButton.Enabled = False

    End Sub

    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditButton.Click

        If _lookupType = LookupTypeValue.ServiceType Then
            Dim editForm As LookupEditForm = New LookupEditForm
            With editForm
                .LookupType = _lookupType
                ' Name holds the ID as text, and it is converted implicitly on assignment.
                .RecordID = LookupTreeView.SelectedNode.Name
                .Record = LookupTreeView.SelectedNode.Text
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    LoadLookupTreeView()
                End If
            End With
            editForm.Dispose()
            editForm = Nothing
        ElseIf _lookupType = LookupTypeValue.Vehicle Then
            Dim vehicleForm As VehicleEditForm = New VehicleEditForm
            With vehicleForm
                ' Vehicles are edited by ID alone; no display text is passed, unlike service
                ' types.
                .VehicleID = LookupTreeView.SelectedNode.Name
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    LoadLookupTreeView()
                End If
            End With
            vehicleForm.Dispose()
            vehicleForm = Nothing
        End If

        EditButton.Enabled = False
        RemoveButton.Enabled = False

    End Sub

    Private Sub RemoveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButton.Click
        Dim answer As MsgBoxResult
        Dim sql As String = ""
        Dim sql2 As String = ""

        If _lookupType = LookupTypeValue.ServiceType Then
            answer = MsgBox("Are you sure you want to delete """ & _
                LookupTreeView.SelectedNode.Text & """?", _
                MsgBoxStyle.YesNo, "Delete Service Type")
            ' The ID comes from the node's Name; for example, a node named "3" builds "DELETE FROM
            ' ServiceType WHERE ServiceTypeID = 3".
            sql = "DELETE FROM ServiceType WHERE ServiceTypeID = " & CInt(LookupTreeView.SelectedNode.Name)

        ElseIf _lookupType = LookupTypeValue.Vehicle Then
            answer = MsgBox("Are you sure you want to delete """ & _
                LookupTreeView.SelectedNode.Text & """ and all releated service records?", _
                MsgBoxStyle.YesNo, "Delete Vehicle")
            sql = "DELETE FROM Vehicle WHERE VehicleID = " & CInt(LookupTreeView.SelectedNode.Name)
            ' For a vehicle with ID 7, both statements use 7: the Vehicle row is deleted first,
            ' then the matching Service rows.
            sql2 = "DELETE FROM Service WHERE VehicleID = " & CInt(LookupTreeView.SelectedNode.Name)
        End If

        ' On No, nothing is deleted and the tree is left as it is.
        If answer = MsgBoxResult.Yes Then
            AccessQuery.ExecuteNonQuery(sql)
            ' sql2 is filled only in the Vehicle branch, so service types run a single DELETE.
            If sql2 <> "" Then
                AccessQuery.ExecuteNonQuery(sql2)
            End If
            LoadLookupTreeView()
        End If
        EditButton.Enabled = False
        RemoveButton.Enabled = False

    End Sub

    ''' <summary>
    ''' Runs when the form is first shown, so _lookupType must already hold the caller's choice.
    ''' </summary>
    Private Sub LookupForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If _lookupType = LookupTypeValue.ServiceType Then
            Me.Text = "Service Types"
            Me.Icon = AppGlobal.GetIconFromImage("VehicleMaintenance.table.png")
        ElseIf _lookupType = LookupTypeValue.Vehicle Then
            Me.Text = "Vehicles"
            Me.Icon = AppGlobal.GetIconFromImage("VehicleMaintenance.car.png")
        End If
        EditButton.Enabled = False
        RemoveButton.Enabled = False
        LoadLookupTreeView()
    End Sub

#End Region

#Region " Public Property Routines "

    ''' <summary>
    ''' Write-only; it takes effect only if it is set before ShowDialog, because Load reads it once.
    ''' </summary>
    Public WriteOnly Property LookupType() As LookupTypeValue
        Set(ByVal value As LookupTypeValue)
            _lookupType = value
        End Set
    End Property

#End Region

End Class
