''' <summary>
''' The "Please wait" box that Continue Trial and Split show on a worker thread,
''' pdf.pleaseWaitThread, while they work; they end that thread with Abort.
''' </summary>
Public Class pleasewait

    ''' <summary>
    ''' Runs the box as its thread's own window, not as a modal dialog: under Mono a modal loop
    ''' disables the forms of every thread and enables them again only when it ends normally,
    ''' which an abort does not. The abort unwinds Application.Run and the box is disposed. An abort
    ''' waits while a Finally runs, so the box is made and shown whole before one can land.
    ''' </summary>
    Public Shadows Sub ShowDialog()
        Try
            Try
            Finally
                Show()
            End Try
            Application.Run(Me)
        Finally
            Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' An abort that lands while the box handles a message would reach Mono's handler of
    ''' unhandled window exceptions, which ends the whole program; it ends the box's loop instead.
    ''' The box has no child controls, so no other window can take the abort.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Try
            MyBase.WndProc(m)
        Catch ex As Threading.ThreadAbortException
            Threading.Thread.ResetAbort()
            Application.ExitThread()
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        TextRenderer.DrawText(e.Graphics, "Please wait...", Font, ClientRectangle, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub
End Class
