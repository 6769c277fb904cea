Option Strict Off
Option Explicit On

Public Class Welcome2008_2

    Dim productWebsite As String = System.Configuration.ConfigurationSettings.AppSettings("productwebsite")
    ''' <summary>
    ''' Option Strict Off lets the setting's text convert to Integer here, so non-numeric text
    ''' throws when the form is constructed.
    ''' </summary>
    Dim productId As Integer = System.Configuration.ConfigurationSettings.AppSettings("productId")
    Dim sproductname As String = System.Configuration.ConfigurationSettings.AppSettings("productname")
    Dim DownloadURL As String = System.Configuration.ConfigurationSettings.AppSettings("DownLoadURL")
    Dim imagename As String = System.Configuration.ConfigurationSettings.AppSettings("imagename")
    Dim copyright As String = System.Configuration.ConfigurationSettings.AppSettings("copyright")
    Dim user As String = System.Configuration.ConfigurationSettings.AppSettings("User")

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Welcome2008_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The trailing backslash means imagename is read as a file name inside the program's
        ' folder.
        Dim strTempFile As String = Me.ApplicationPath() & "\"

        ProductLogo.Image = Image.FromFile(strTempFile & imagename)

        lblProductname.Text = sproductname
        lblcopyright.Text = copyright
    End Sub
    ''' <summary>
    ''' Uses the entry executable's folder rather than the current working directory, so the image
    ''' is found wherever the program is started from.
    ''' </summary>
    Private Function ApplicationPath() As String
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly.Location())
    End Function

End Class
