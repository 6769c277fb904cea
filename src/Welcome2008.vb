' Runs the startup licensing dialog and leaves its verdict in the shared pdf.endProduct flag. On
' load it asks the license key management object whether the product is activated and closes at
' once if so. Otherwise, for a registered trial, it runs three clock-rollback checks and a
' remaining-days check, disabling the trial button if any fails. The trial button either registers
' the configured trial key on first run or rereads the stored expiry, while the activation buttons
' open an online code page and then validate a pasted key. The Closing handler turns the flags
' BActivate and istrial into the final pdf.endProduct value.
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.ComponentModel
Imports System.IO

Public Class Welcome2008

    ''' <summary>
    ''' Set True only after a successful activation, at load or by manual key; the Closing handler
    ''' tests it first, so an activated product leaves pdf.endProduct False.
    ''' </summary>
    Private BActivate As Boolean = False
    Private productWebsite As String = System.Configuration.ConfigurationSettings.AppSettings.Item("productwebsite")
    ''' <summary>
    ''' The config string is converted implicitly to Integer, so a missing or non-numeric productId
    ''' setting fails while the form is being constructed.
    ''' </summary>
    Private productId As Integer = System.Configuration.ConfigurationSettings.AppSettings.Item("productId")
    Private sproductname As String = System.Configuration.ConfigurationSettings.AppSettings.Item("productname")
    Private DownloadURL As String = System.Configuration.ConfigurationSettings.AppSettings.Item("DownLoadURL")
    Private imagename As String = System.Configuration.ConfigurationSettings.AppSettings.Item("imagename")

    Private copyright As String = System.Configuration.ConfigurationSettings.AppSettings.Item("copyright")
    Private user As String = System.Configuration.ConfigurationSettings.AppSettings.Item("User")
    Private newEXEName As String
    ''' <summary>
    ''' Read by the Closing handler to cancel or allow the close; it starts True and is set True
    ''' again before each programmatic Close.
    ''' </summary>
    Private OKToClose As Boolean = True
    Private sClose As Boolean = False
    Private i As Integer
    Private exc As Exception

    Private remotewebservice As New LicenseDNAWebService.Service1
    Private objLicenseDNADLL As New LicenseDNA.LicenseKeyManagement

    ''' <summary>
    ''' Set only by the trial button; if neither this nor BActivate is set, closing the form sets
    ''' pdf.endProduct True.
    ''' </summary>
    Private istrial As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Win32 call whose return value is the connected state; the Description flags it fills in are
    ''' ignored by IsConnectedToInternet.
    ''' </summary>
    <DllImport("wininet.dll")> _
    Private Shared Function InternetGetConnectedState(ByRef Description As Integer, ByVal ReservedValue As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Folder of the entry executable; the help image, terms file, product logo and error log are
    ''' all resolved against it.
    ''' </summary>
    Private Function ApplicationPath() As String
        Return Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly.Location)
    End Function

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim strhelppath As String = ApplicationPath() & "\"
        System.Diagnostics.Process.Start(strhelppath & "OrderNumber.JPG")

    End Sub

    ''' <summary>
    ''' Runs on its own thread so the modal wait dialog stays responsive while the licensing calls
    ''' block the UI thread.
    ''' </summary>
    Private Sub BackgroundProcess()
        Dim f As pleasewait = New pleasewait()
        f.ShowDialog()
    End Sub
    Private Sub btnContinueTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinueTrial.Click
        pdf.pleaseWaitThread = New Thread(AddressOf BackgroundProcess)
        pdf.pleaseWaitThread.Start()
        Try
            istrial = True
            pdf.endProduct = False
            ' Load writes lblexp only when a trial key is already registered, so an empty label is
            ' taken to mean a first run that must register the trial.
            If lblexp.Text = "" Or lblexp.Text = "" Then
                ' The trial key is stored encrypted in the config file and decrypted by the
                ' license object before its fields are parsed.
                Dim skeystring As String = System.Configuration.ConfigurationSettings.AppSettings.Item("TrialKey")
                Dim sKeydecoded As String = objLicenseDNADLL.Decrypt(skeystring)
                DecodeTrialKeyAndRegisterIntoMachine(sKeydecoded)
            Else
                ReadTrialParametersFromSystem(productId)
            End If
            ' Records this use's date for the product, after the trial is set up or confirmed.
            objLicenseDNADLL.WriteLastAccessDate(productId, Date.Now)
            OKToClose = True
            ' Close runs the Closing handler, which sees istrial True and leaves pdf.endProduct
            ' False; the wait thread is aborted only afterwards.
            Me.Close()
            pdf.pleaseWaitThread.Abort()
        Catch ex As Exception
            WriteFile(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the same log as LicenseDNAform.WriteFile, beside the exe, and tells the user.
    ''' </summary>
    Public Function WriteFile(ByVal ex As Exception) As Boolean
        ' WriteAllLines replaces the file, so each error overwrites the previous log for this
        ' product.
        File.WriteAllLines(Path.Combine(ApplicationPath(), "log" & productId.ToString & ".txt"), New String() {Date.Now.ToString, "Message" & ex.Message, "Source" & ex.Source, "Track" & ex.StackTrace})
        MsgBox("An Error was occured, Log file has been written, please contact the Product Manufacturer for more help and close the application", MsgBoxStyle.Critical, "Error")
        Return False
    End Function

    Public Shared Function IsConnectedToInternet() As Boolean
        Dim Description As Integer
        Return InternetGetConnectedState(Description, 0)
    End Function
    ''' <summary>
    ''' Reads the last three pipe-separated fields as days, day and month. For example, "a|P|30|5|7"
    ''' gives expDays 30, Sday 5, Smonth 7, and "P" is the product value passed to the license
    ''' object.
    ''' </summary>
    Private Function DecodeTrialKeyAndRegisterIntoMachine(ByVal sKeyDecoded As String)
        Dim expDays As Integer
        Dim Sday As Integer
        Dim Smonth As Integer
        Dim sNewDateExpiry As Date
        Dim aArray As Collections.ArrayList = New Collections.ArrayList
        Dim sArray As String()
        Dim i As Integer
        Try
            ' Split returns one array, which is added as a single element, so the loop below runs
            ' exactly once, over that array.
            aArray.Add(sKeyDecoded.Split("|"))
            Dim skey As System.Collections.IEnumerator
            skey = aArray.GetEnumerator

            While skey.MoveNext
                sArray = skey.Current
                i = sArray.Length()
                expDays = sArray(i - 3)
                Sday = sArray(i - 2)
                Smonth = sArray(i - 1)
                lblexp.Text = "Free Trial Period Expires In: " + expDays.ToString() + " days"
                Try
                    ' Any failure to register the key is ignored so that the expiry date is still
                    ' stored.
                    objLicenseDNADLL.RegisterTrialKeyInUserMachine(sKeyDecoded, sArray(1))
                Catch exc As Exception
                End Try
                ' One extra day is added, so with 30 trial days the stored expiry is now plus 31
                ' days.
                sNewDateExpiry = DateTime.Now.AddDays(expDays + 1)
                objLicenseDNADLL.StoreExpirationDateForTrialVersion(sNewDateExpiry, sArray(1))
            End While
        Catch exc As Exception
            WriteFile(exc)
        End Try
    End Function

    Private Function ReadTrialParametersFromSystem(ByVal iproductId As Integer) As String
        Return ReadExpiryDate(iproductId)
    End Function

    Private Sub btnbuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbuy.Click
        System.Diagnostics.Process.Start(productWebsite)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim strhelppath As String = ApplicationPath() & "\"
        System.Diagnostics.Process.Start(strhelppath + "terms.rtf")
    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        If Not IsConnectedToInternet() Then
            MsgBox("This Requires Internet connection", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "No Connection")
            Exit Sub
        End If
        Try
            If txtOrderNumber.Text = "" Or txtOrderNumber.Text = "" Then
                MsgBox("Please provide Order number that we have provided you in email at time of purchase, if you are not the person who purchased it, then contact your company or relevant person", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Order Number is Required")
            Else
                ' Combines the product id with the trimmed order number into an encrypted id that
                ' the online page uses to issue an activation code; the user then pastes that code
                ' into the manual activation box.
                Dim sGeneratedEncryptedIDNumber As String = objLicenseDNADLL.GenerateEncryptedIDNumber(productId, Trim(txtOrderNumber.Text))
                Dim sFullURLGenerated As String = "http://www.licensedna.com/Ver2008/Publisher/Support/GetActivationCode.aspx?enc=" & sGeneratedEncryptedIDNumber
                System.Diagnostics.Process.Start(sFullURLGenerated)
            End If
        Catch ex As Exception
            WriteFile(ex)

        End Try
    End Sub

    Private Sub btnactivatemanual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnactivatemanual.Click
        If txtLicenseKey.Text = "" Or txtLicenseKey.Text = "" Then
            MsgBox("Please provide Activation key that we have provided you online", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Valiation Required")
            Exit Sub
        Else
            Dim Smessage As String
            ' The returned string is matched against the known results MISMATCH_PRODUCT,
            ' INVALID_CODE and PASS. Any other text is shown as is, with an ERROR title when it
            ' starts with "Error".
            Smessage = objLicenseDNADLL.checkIfMachineCodeMatches(txtLicenseKey.Text, productId)
            Select Case Smessage
                Case "MISMATCH_PRODUCT"
                    MsgBox("We can not activate this product, this product code is not valid for this product", MsgBoxStyle.Critical, "Product and Product code mismatched")
                Case "INVALID_CODE"
                    MsgBox("We can not activate this product, Code is not valid", MsgBoxStyle.Critical, "Invalid Product Code")
                Case "PASS"
                    MsgBox("Product ACTIVATED", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "PASS")
                    ' Only a PASS result stores the key as the unlimited version, and BActivate is
                    ' set before Close so the Closing handler treats the product as activated.
                    objLicenseDNADLL.RegisterUnlimitedVersion(txtLicenseKey.Text, productId.ToString)
                    OKToClose = True
                    BActivate = True
                    Me.Close()
                Case Else
                    If Smessage.StartsWith("Error") Then
                        MsgBox(Smessage, MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "ERROR")
                    Else
                        MsgBox(Smessage)
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Compares the last access time of the system-directory file "winlad&lt;id&gt;.sys" with the
    ''' current time. A time in the future means the clock was set back, so the result is True. If
    ''' the file is absent, FileInfo reports an early default time and the result is False.
    ''' </summary>
    Public Function TocompareCreationDate(ByVal iProductId As String) As Boolean
        Try
            Dim winladfilename As String = "winlad" & iProductId & ".sys"
            Dim strFilePath As String
            strFilePath = Environment.SystemDirectory & "\" & winladfilename
            Dim d As New System.IO.FileInfo(strFilePath)
            Dim dt As Date = d.LastAccessTime
            If dt > Date.Now Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            WriteFile(ex)
        End Try
    End Function

    Private Sub Welcome2008_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim strimagepath As String = ApplicationPath() & Path.DirectorySeparatorChar
            ' The logo file name comes from the imagename setting; a missing file throws and is
            ' swallowed by the empty Catch below, leaving the rest of the labels unset.
            ProductLogo.Image = Image.FromFile(strimagepath + imagename)
            lblProductname.Text = sproductname
            lblcopyright.Text = copyright
            Dim sValue As String
            ' An activated product closes immediately, so the user never sees the dialog.
            If objLicenseDNADLL.CheckIfProductIsInActivatedMode(productId.ToString) Then
                BActivate = True
                OKToClose = True
                Me.Close()
            Else
                ' When no trial key is registered, nothing is checked and lblexp is left
                ' untouched, which the trial button later reads as a first run.
                If objLicenseDNADLL.CheckIfTrialKeyWasRegistered(productId.ToString) Then
                    ' Three independent rollback checks (file time, stored dates, last-use date)
                    ' all lead to the same lockout: the message is shown, the trial button is
                    ' disabled, the close button is revealed, and the rest of the load is skipped.
                    If TocompareCreationDate(productId) Then
                        lblexp.Text = "Clock was moved back, Access to Trial version denied"
                        btnContinueTrial.Enabled = False
                        btnclose.Visible = True
                        Exit Sub
                    End If
                    If objLicenseDNADLL.IsDateReversed(productId) Then
                        lblexp.Text = "Clock was moved back, Access to Trial version denied"
                        btnContinueTrial.Enabled = False
                        btnclose.Visible = True
                        Exit Sub
                    End If
                    If objLicenseDNADLL.WasClockedMovedBackSinceLastUse(productId, DateTime.Now) Then
                        lblexp.Text = "Clock was moved back, Access to Trial version denied"
                        btnContinueTrial.Enabled = False
                        btnclose.Visible = True
                        Exit Sub
                    End If
                    ' ReadExpiryDate returns either the day count or the literal "Product
                    ' Expired", and the comparison depends on that exact text.
                    sValue = ReadExpiryDate(productId)
                    If sValue = "Product Expired" Then
                        lblexp.Text = "Product Expired"
                        btnContinueTrial.Enabled = False
                        btnclose.Visible = True
                        Exit Sub
                    Else
                        lblexp.Text = "Trial Expires In: " + sValue.Substring(0) + " days"
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Function ReadExpiryDate(ByVal iproductId As Integer) As String
        Try
            ' Whole days to the stored expiry; for example, 10.5 days ahead gives 10, and 0.9 days
            ' gives 0, which counts as expired.
            Dim sDays As Integer = CDate(objLicenseDNADLL.ReturnExpiryDate(iproductId.ToString)).Subtract(DateTime.Now).Days.ToString
            If sDays = 0 Or sDays < 0 Then
                Return "Product Expired"
            Else
                Return sDays.ToString
            End If
        Catch exc As Exception
            WriteFile(exc)
        End Try
    End Function

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
        ' Runs after Close has already called the Closing handler, so this forces pdf.endProduct
        ' True whatever that handler set.
        pdf.endProduct = True
    End Sub

    ''' <summary>
    ''' Allows or cancels the close from OKToClose, then sets pdf.endProduct in priority order:
    ''' activation leaves it False, an accepted trial leaves it False, and anything else sets it
    ''' True.
    ''' </summary>
    Private Sub Welcome2008_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not OKToClose Then
            e.Cancel = True
        Else
            e.Cancel = False
        End If
        If BActivate Then
            pdf.endProduct = False
            Exit Sub
        End If
        If istrial Then
            pdf.endProduct = False
        Else
            pdf.endProduct = True
        End If
    End Sub

    Private Sub Welcome2008_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

    End Sub
End Class
