Imports System.IO
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

''' <summary>
''' One run of the program in a test: a fresh trial record and folder, frmMenu started as the
''' StartupObject starts it (its welcome screen answered), and every dialog answered by Dialogs.
''' </summary>
Public Class Session
    Implements IDisposable

    ''' <summary>
    ''' One folder for the whole run, emptied after each test: Mono's file dialog opens in the folder
    ''' that it showed last, and refuses every name when that folder is gone.
    ''' </summary>
    Private Shared ReadOnly RunFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Public ReadOnly Folder As String = RunFolder
    Public ReadOnly Dialogs As New Dialogs()
    Public Menu As frmMenu

    ''' <summary>
    ''' Application.Exit (File > Exit, Close on the welcome screen) posts its quit message to the
    ''' thread that first used Windows Forms. That is this one, which runs no message loop, so no
    ''' dialog of a later test ends early.
    ''' </summary>
    Shared Sub New()
        Dim first As New Threading.Thread(Sub() Call New Control().CreateControl())
        first.Start()
        first.Join()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Directory.Delete(RunFolder, True)
    End Sub

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Folder, "profile"))
    End Sub

    ''' <summary>
    ''' Starts the program; welcome gets the welcome screen (Continue Trial when Nothing). Returns
    ''' the work screen that frmMenu opened, if any.
    ''' </summary>
    Public Function Start(Optional ByVal welcome As Action(Of Welcome2008) = Nothing) As Form1
        Dim answer As Action(Of Welcome2008) = If(welcome, New Action(Of Welcome2008)(Sub(w) w.btnContinueTrial.PerformClick()))
        Dialogs.Answer(Sub(f) answer(DirectCast(f, Welcome2008)))
        Menu = New frmMenu()
        Menu.Show()
        Return Menu.MdiChildren.OfType(Of Form1)().SingleOrDefault()
    End Function

    ''' <summary>
    ''' Runs the program as its StartupObject does, until it ends: for a welcome screen that ends
    ''' it. Returns the number of work screens that frmMenu opened in Load.
    ''' </summary>
    Public Function Run(ByVal welcome As Action(Of Welcome2008)) As Integer
        Dialogs.Answer(Sub(f) welcome(DirectCast(f, Welcome2008)))
        Menu = New frmMenu()
        Dim opened As Integer = -1
        AddHandler Menu.Load, Sub() opened = Menu.MdiChildren.Length
        Application.Run(Menu)
        Return opened
    End Function

    ''' <summary>
    ''' Writes a PDF whose page i is 100 + first + i points wide, so each output page tells which
    ''' page it came from.
    ''' </summary>
    Public Function MakePdf(ByVal name As String, ByVal pages As Integer, Optional ByVal first As Integer = 0) As String
        Dim file As String = Path.Combine(Folder, name)
        Using document As New PdfDocument()
            For i As Integer = 1 To pages
                document.AddPage().Width = 100 + first + i
            Next
            document.Save(file)
        End Using
        Return file
    End Function

    ''' <summary>
    ''' The page numbers that a PDF written from MakePdf's files holds, in order.
    ''' </summary>
    Public Shared Function Pages(ByVal file As String) As Integer()
        Using document As PdfDocument = PdfReader.Open(file, PdfDocumentOpenMode.Import)
            Return document.Pages.Cast(Of PdfPage)().Select(Function(p) CInt(p.Width.Point) - 100).ToArray()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Dialogs.Dispose()
        If Menu IsNot Nothing Then Menu.Dispose()
        ' A test that failed may leave the please-wait box open.
        If pdf.pleaseWaitThread IsNot Nothing Then
            pdf.pleaseWaitThread.Abort()
            pdf.pleaseWaitThread.Join()
        End If
        For Each list As Array In New Array() {pdf.filename, pdf.totalPages, pdf.pageFrom, pdf.pageTo, pdf.splitFileNames, pdf.splitFilePath}
            Array.Clear(list, 0, list.Length)
        Next
        pdf.showPreview = True
        For Each entry As String In Directory.GetFileSystemEntries(Folder)
            If Directory.Exists(entry) Then Directory.Delete(entry, True) Else File.Delete(entry)
        Next
    End Sub
End Class
