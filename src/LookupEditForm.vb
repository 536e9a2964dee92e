''' <summary>
''' The caller sets LookupType, RecordID and Record before showing this dialog. A RecordID of 0
''' means a new row is inserted, and any other value means the ServiceType row with that
''' ServiceTypeID is renamed.
''' </summary>
Class LookupEditForm

    'Public Enum LookupTypeValue with values as appropriate
    Public Enum LookupTypeValue
        ServiceType
    End Enum

    Private _lookupType As LookupTypeValue
    Private _recordId As Integer
    Private _record As String

    Public WriteOnly Property LookupType() As LookupTypeValue
        Set(ByVal Value As LookupTypeValue)
            _lookupType = Value
        End Set
    End Property

    Public WriteOnly Property RecordID() As Integer
        Set(ByVal Value As Integer)
            _recordId = Value
        End Set
    End Property

    Public WriteOnly Property Record() As String
        Set(ByVal Value As String)
            _record = Value
        End Set
    End Property


    'Must change setting of lookup type in LookupForm to use this form
    Private Sub LookupEditForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Record pre-fills the text box with the current name when a row is being edited.
        LookupTextBox.Text = _record

        If Me._lookupType = LookupTypeValue.ServiceType Then
            If Me._recordId = 0 Then
                Me.Text = "Add Location"
                Me.Icon = AppGlobal.GetIconFromImage("VehicleMaintenance.table_add.png")
            Else
                Me.Text = "Edit Location"
                Me.Icon = AppGlobal.GetIconFromImage("VehicleMaintenance.table_edit.png")
            End If

            LookupLabel.Text = "Service Type:"
        End If

    End Sub

    Private Sub SaveLookup()

        Dim sql As String = ""

        'change the txt name in SetLookupType to use this form
        If Me._lookupType = LookupTypeValue.ServiceType Then

            If Me._recordId = 0 Then
                ' Each apostrophe is doubled so the text stays inside the SQL string literal; for
                ' example, Joe's Oil becomes 'Joe''s Oil'.
                sql = "INSERT INTO ServiceType (ServiceType) VALUES ('" & Replace(LookupTextBox.Text, "'", "''") & "')"
            Else
                sql = "UPDATE ServiceType SET ServiceType = '" & Replace(LookupTextBox.Text, "'", "''") & "' WHERE ServiceTypeID = " & _recordId
            End If

        End If
        AccessQuery.ExecuteNonQuery(sql)

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Text that is only whitespace counts as empty, and the dialog stays open so the user can
        ' correct it. The text is saved untrimmed.
        If Len(Trim(LookupTextBox.Text)) = 0 Then
            MsgBox("You must enter a value.", , "Enter Valid Value")
        Else
            'save the service type
            SaveLookup()
            ' If SaveLookup throws, these lines never run, so the dialog stays open and the
            ' exception propagates to the caller.
            _record = ""
            ' Setting DialogResult to OK tells the ShowDialog caller that a row was saved.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Clearing _record means a later Load on this same instance starts with an empty box
        ' unless Record is set again.
        _record = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

End Class
