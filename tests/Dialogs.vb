Imports System.Reflection

''' <summary>
''' Answers the program's message boxes and dialogs during a test, as a user would: a Windows Forms
''' timer on the test's thread looks at the newest open modal form on every tick. A message box is
''' closed and its text kept; any other dialog gets the next answer that the test queued. An answer
''' runs outside the tick (Mono's timer does not tick again until its handler returns), so that a
''' message box it brings up is answered too.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private answering As Boolean
    Private WithEvents timer As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub Answer(ByVal ParamArray answer() As Action(Of Form))
        For Each one As Action(Of Form) In answer
            answers.Enqueue(one)
        Next
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing Then Return
        Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text IsNot Nothing Then
            Messages.Add(CStr(text.GetValue(dialog)))
            dialog.Close()
        ElseIf Not answering AndAlso answers.Count > 0 Then
            Dim answer As Action(Of Form) = answers.Dequeue()
            answering = True
            dialog.BeginInvoke(New MethodInvoker(Sub()
                                                     answer(dialog)
                                                     answering = False
                                                 End Sub))
        End If
    End Sub

    ''' <summary>
    ''' Types a name into a file dialog and presses its Open or Save button.
    ''' </summary>
    Public Shared Function FileName(ByVal name As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox)().Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = name
                   dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Opens a folder dialog's tree node by node down to path, selects it and presses OK.
    ''' </summary>
    Public Shared Function Folder(ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim tree As TreeView = dialog.Controls.OfType(Of TreeView)().Single()
                   Dim node As TreeNode = tree.Nodes(0)
                   Do Until RealPath(node) = path
                       node.Expand()
                       node = node.Nodes.Cast(Of TreeNode)().First(Function(n) RealPath(n) <> "" AndAlso (path & "/").StartsWith(RealPath(n).TrimEnd("/"c) & "/"))
                   Loop
                   tree.SelectedNode = node
                   dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = "OK").PerformClick()
               End Sub
    End Function

    Private Shared Function RealPath(ByVal node As TreeNode) As String
        Return CStr(node.GetType().GetProperty("RealPath").GetValue(node, Nothing))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
