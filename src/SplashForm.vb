''' <summary>
''' Shown as a splash before MainForm, it closes itself when its timer ticks. With AboutForm set
''' before it is shown, it is the About box instead, and stays until the user closes it.
''' </summary>
Friend Class SplashForm

#Region "Class-level Variables"
    Private _aboutForm As Boolean
#End Region

#Region "Properties"
    Public WriteOnly Property AboutForm() As Boolean
        Set(ByVal value As Boolean)
            _aboutForm = value
        End Set
    End Property
#End Region

#Region "Event Handlers"
    Private Sub SplashForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VersionLabel.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor

        If _aboutForm Then
            Me.Text = "About RenreRel Vehicle Maintenance"
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            Me.StartPosition = FormStartPosition.CenterParent
        Else
            SplashTimer.Start()
        End If
    End Sub

    Private Sub SplashTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplashTimer.Tick
        SplashTimer.Stop()
        Me.Close()
    End Sub
#End Region

End Class
