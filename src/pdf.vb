Imports Microsoft.Win32
Imports System.Threading

''' <summary>
''' State shared by every work screen: the merge list (slot i of each array is item i of the
''' list), the names and paths of the last split's output files, the please-wait thread and the
''' preview switch.
''' </summary>
Public Module pdf
    Public filename(45000) As String
    Public totalPages(45000) As Integer
    Public pageFrom(45000) As Integer
    Public pageTo(45000) As Integer

    Public splitFileNames(45000) As String
    Public splitFilePath(45000) As String

    Public pleaseWaitThread As Thread
    ''' <summary>
    ''' Follows View > Show Preview, which starts ticked.
    ''' </summary>
    Public showPreview As Boolean = True
    ''' <summary>
    ''' Set by the welcome screen when the program must end instead of opening a work screen.
    ''' </summary>
    Public endProduct As Boolean

    ''' <summary>
    ''' Acrobat Reader registers its App Paths key when installed.
    ''' </summary>
    Public Function IsARInstalled() As Boolean
        Return Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\AcroRd32.exe") IsNot Nothing
    End Function
End Module
