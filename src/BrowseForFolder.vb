''' <summary>
''' Folder picker of the destination Browse and Add Folder, shown through FolderBrowserDialog,
''' which returns only file system folders whatever the Style.
''' </summary>
Public Class BrowseForFolder
    Public Enum Locations
        MyComputer = Environment.SpecialFolder.MyComputer
    End Enum

    <Flags()> Public Enum Styles
        RestrictToFilesystem = 1
    End Enum

    Public Description As String
    Public StartPath As Locations
    Public Style As Styles
    ''' <summary>
    ''' The folder chosen.
    ''' </summary>
    Public Path As String

    Public Function ShowDialog() As DialogResult
        Using dialog As New FolderBrowserDialog()
            dialog.Description = Description
            dialog.RootFolder = CType(StartPath, Environment.SpecialFolder)
            ShowDialog = dialog.ShowDialog()
            Path = dialog.SelectedPath
        End Using
    End Function
End Class
