Imports System.Data.OleDb


Module AppGlobal

    ''' <summary>
    ''' The string is built once, when the module first initialises. It points at the database file
    ''' inside dataFolderPath, which already ends in a backslash, so the file name is appended
    ''' directly.
    ''' </summary>
    Public connectionString As String = _
        "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & dataFolderPath() & "VehicleMaintenance.accdb;Persist Security Info=False;User ID=Admin;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"


    Public Function dataFolderPath() As String

        Return Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\RenreRel\Vehicle Maintenance\"

    End Function


    ''' <summary>
    ''' An empty string or Nothing gives 0, and anything else goes through CInt: "12" gives 12, ""
    ''' gives 0, and non-numeric text throws.
    ''' </summary>
    Function ConvertDBZero(ByVal value As String) As Integer

        If Len(value) = 0 Then
            ConvertDBZero = 0
        Else
            ConvertDBZero = CInt(value)
        End If


    End Function

    ''' <summary>
    ''' IconName is a namespace-qualified manifest resource name, such as
    ''' "VehicleMaintenance.table_add.png".
    ''' </summary>
    Function GetIcon(ByVal IconName As String) As Icon

        Return New Icon(Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(IconName))
    End Function

    Function GetIconFromImage(ByVal ImageName As String) As Icon
        Dim bm As New Bitmap(Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(ImageName))
        Return Icon.FromHandle(bm.GetHicon)
    End Function

    Function GetImage(ByVal ImageName As String) As Bitmap
        Return New Bitmap(Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(ImageName))
    End Function


    ''' <summary>
    ''' Process.Start hands the string to the shell, which opens it with the default handler for
    ''' that kind of address.
    ''' </summary>
    Public Sub OpenURL(ByVal url As String)
        System.Diagnostics.Process.Start(url)
    End Sub


End Module
