' Stand-in for AxSHDocVw.AxWebBrowser, Internet Explorer's ActiveX web browser control, which
' showed PDFs through Acrobat Reader and can't be had here: the pane shows the address that it
' was last handed.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace AxSHDocVw

    Public Class AxWebBrowser
        Inherits Label
        Implements ISupportInitialize

        Public OcxState As AxHost.State

        Public Sub Navigate(ByVal URL As String)
            Text = URL
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
