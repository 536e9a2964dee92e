Class AppManager

    <STAThread()> _
    Public Shared Sub Main()

        ' The version is read outside the Try, so a failing read ends Main before any form is
        ' shown. Any other value is overwritten with "1.0".
        Dim version As String

        'check for latest DB version
        version = AccessQuery.ExecuteScalar("SELECT Version FROM Version").ToString

        Try

            If version <> "1.0" Then
                AccessQuery.ExecuteNonQuery("UPDATE Version SET Version = '1.0'")
            End If


        Catch ex As Exception
            MsgBox("There was a problem updating Vehicle Maintenance.", , "Error")

        End Try


        Windows.Forms.Application.EnableVisualStyles()
        ' The splash form's message loop must end before MainForm's loop starts.
        Windows.Forms.Application.Run(New SplashForm)
        Windows.Forms.Application.Run(New MainForm)

    End Sub

End Class
