' Backs the About dialog. On load it asks the licensing library whether the product named by the
' productId app setting is activated, and labels the license full or trial; OK closes the form and
' Buy opens the product's web page.
Imports System.Windows.Forms.Application
Imports LicenseDNA
Public Class frmabout
    ''' <summary>
    ''' The appSettings value is read as a string and converted to Integer when the form is created.
    ''' </summary>
    Private productId As Integer = System.Configuration.ConfigurationSettings.AppSettings("productId")
    Private objLicenseDNADLL As LicenseKeyManagement = New LicenseKeyManagement
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
    End Sub
    'code for close button click on form.
    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        Me.Close()
    End Sub

    Private Sub frmabout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If (objLicenseDNADLL.CheckIfProductIsInActivatedMode(productId.ToString())) Then
            Me.lblLicenseInfo.Text = "FULL LICENSE"
        Else
            Me.lblLicenseInfo.Text = "TRIAL LICENSE"
        End If
    End Sub

    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        ' Process.Start with a web address opens it in the system's default browser.
        System.Diagnostics.Process.Start("http://www.vendor-site.example")
    End Sub
End Class
