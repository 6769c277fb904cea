Imports LicenseDNA
Imports System.IO
Imports System.Net.Dns
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Reflection
Public Class LicenseDNAform
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set True only after a successful online, fixed-key or offline activation; Closing then
    ''' forces pdf.endProduct to False instead of toggling it.
    ''' </summary>
    Dim BActivate As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Dim productWebsite As String = System.Configuration.ConfigurationSettings.AppSettings("productwebsite")
    ''' <summary>
    ''' The setting string is converted to Integer implicitly: a missing setting gives 0, and a
    ''' non-numeric one throws while the form is being constructed.
    ''' </summary>
    Dim productId As Integer = System.Configuration.ConfigurationSettings.AppSettings("productId")
    Dim sproductname As String = System.Configuration.ConfigurationSettings.AppSettings("productname")
    Dim DownloadURL As String = System.Configuration.ConfigurationSettings.AppSettings("DownLoadURL")
    Dim imagename As String = System.Configuration.ConfigurationSettings.AppSettings("imagename")
    Dim copyright As String = System.Configuration.ConfigurationSettings.AppSettings("copyright")
    Dim user As String = System.Configuration.ConfigurationSettings.AppSettings("User")
    ''' <summary>
    ''' Filled by IsUpdateAvailable with the service reply; the reply "NO" means no newer build.
    ''' </summary>
    Dim newEXEName As String
    Dim OKToClose As Boolean = True
    Dim sClose As Boolean = False
    Dim i As Integer
    Dim exc As Exception
    ''' <summary>
    ''' The proxy serves activation, error reports, alerts, upgrades and trial keys, and each call
    ''' here blocks the UI thread until the server replies.
    ''' </summary>
    Dim remotewebservice As New LicenseDNAWebService.Service1
    ''' <summary>
    ''' Reads machine identifiers such as the volume serial, encrypts and decrypts keys, and stores
    ''' activation, trial and access-date state for a product id.
    ''' </summary>
    Dim objLicenseDNADLL As LicenseKeyManagement = New LicenseKeyManagement()
    ''' <summary>
    ''' FillAlertGrid keeps the alert DataSet here; FillGrid uses a local variable of the same name
    ''' instead.
    ''' </summary>
    Dim ds As DataSet

    ''' <summary>
    ''' Online activation checks, in this order: the fixed key (no network needed), connectivity,
    ''' the required fields, then the service call with the name, email, volume serial, product id
    ''' and key.
    ''' </summary>
    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Try
            ' A key equal to this fixed string registers the product locally with no connection,
            ' no service call and no name fields.
            If Trim(txtkey.Text) = "XXXXX-XXXXX-XXXXX-XXXXX-XXXXX" Then
                objLicenseDNADLL.RegisterUnlimitedVersion(txtkey.Text, productId.ToString)
                MsgBox("Product ACTIVATED", MsgBoxStyle.Exclamation, "Authorized")
                OKToClose = True
                BActivate = True
                Me.Close()
                Exit Sub
            End If
            ' InternetGetConnectedState only reports whether Windows sees a connection, so the
            ' service call can still fail; the inner Try handles that case.
            If IsConnectedToInternet() = False Then
                MsgBox("Online Activtion Requires Internet connection", MsgBoxStyle.Information, "No Connection")
                Exit Sub
            End If
            If txtfirstname.Text = "" Or txtlastname.Text = "" Or txtemailaddress.Text = "" Or txtkey.Text = "" Then
                MsgBox("Please Provide the Required Fields", MsgBoxStyle.Critical, "Values Missing,,,")
                Exit Sub
            End If
            Dim value As String
            ' This inner Try turns a server or network failure into the offline-activation hint;
            ' later errors fall through to WriteFile.
            Try
                value = remotewebservice.ActivateProduct(txtfirstname.Text, txtlastname.Text, _
                       txtemailaddress.Text, objLicenseDNADLL.GetVolumeSerial(), productId, txtkey.Text)
            Catch ex As Exception
                MsgBox("An Error was encountered while connecting to Server for Product Activation,it might have been caused by Firewall settings in your network that is blocking connection to server, please try offline activation procedure.", MsgBoxStyle.Critical, "Access to Server blocked")
                Exit Sub
            End Try
            ' Only "PASS" registers and closes the form; the three known codes get specific
            ' messages, and any other reply is shown as text.
            Select Case value
                Case "MAX_USERS_USED"
                    MsgBox("We can not activate any more products with purchase indicated by this product code, please purchase product code to activate this product", MsgBoxStyle.Critical, "Maximum User Exceeded")
                    Exit Select
                Case "MISMATCH_PRODUCT"
                    MsgBox("We can not activate this product, this product code is not valid for this product", MsgBoxStyle.Critical, "Product and Product code mismatched")
                    Exit Select
                Case "INVALID_CODE"
                    MsgBox("We can not activate this product, Code is not valid", MsgBoxStyle.Critical, "Invalid Product Code")
                    Exit Select
                Case "PASS"
                    ' The typed key is stored, not the service reply, under the product id as a
                    ' string.
                    objLicenseDNADLL.RegisterUnlimitedVersion(txtkey.Text, productId.ToString)
                    MsgBox("Product ACTIVATED", MsgBoxStyle.Exclamation, "Authorized")
                    OKToClose = True
                    BActivate = True
                    Me.Close()
                    Exit Select
                Case value.StartsWith("Error")
                    MsgBox(value, MsgBoxStyle.Information, "ERROR")
                Case Else
                    MsgBox(value, MsgBoxStyle.Information, "ERROR")
            End Select
        Catch ex As Exception
            WriteFile(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the offline request: GenerateEncryptedIDNumber combines the product id with the
    ''' trimmed order number, and the result goes in output for the user to copy.
    ''' </summary>
    Private Sub btnGenerateCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateCode.Click
        Try
            ' The check is for an empty string only, so a whitespace-only order number passes and
            ' is trimmed to an empty value below.
            If txtordernumber.Text = "" Or False Then
                MsgBox("Please provide Order number that we have provided you in email at time of purchase, if you are not the person who purchased it, then contact your company or relevant person", MsgBoxStyle.Information, "Order Number is Required")
                Exit Sub
            End If
            output.Text = objLicenseDNADLL.GenerateEncryptedIDNumber(productId, Trim(txtordernumber.Text))
        Catch ex As Exception
            WriteFile(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Offline activation: checkIfMachineCodeMatches tests the key against this machine and
    ''' product, and its replies are handled like the online codes, without MAX_USERS_USED.
    ''' </summary>
    Private Sub btnactivatemanual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnactivatemanual.Click
        Try
            If txtLicenseKey.Text = "" Or False Then
                MsgBox("Please provide Activation key that we have provided you for your offline activation", MsgBoxStyle.Information, "Order Number is Required")
                Exit Sub
            End If
            Dim value As String = objLicenseDNADLL.checkIfMachineCodeMatches(Me.txtLicenseKey.Text, productId)
            Select Case value
                Case "MISMATCH_PRODUCT"
                    MsgBox("We can not activate this product, this product code is not valid for this product", MsgBoxStyle.Critical, "Product and Product code mismatched")
                    Exit Select
                Case "INVALID_CODE"
                    MsgBox("We can not activate this product, Code is not valid", MsgBoxStyle.Critical, "Invalid Product Code")
                    Exit Select
                ' The ACTIVATED message comes before registration on this path, so if
                ' RegisterUnlimitedVersion throws, the user has already seen it while the form
                ' stays open and WriteFile logs the error.
                Case "PASS"
                    MsgBox("Product ACTIVATED", MsgBoxStyle.Exclamation, "PASS")
                    objLicenseDNADLL.RegisterUnlimitedVersion(txtLicenseKey.Text, productId.ToString)
                    OKToClose = True
                    BActivate = True
                    Me.Close()
                    Exit Select
                Case value.StartsWith("Error")
                    MsgBox(value, MsgBoxStyle.Information, "ERROR")
                Case Else
                    MsgBox(value)
            End Select
        Catch ex As Exception
            WriteFile(ex)
        End Try
    End Sub

    Private Sub ReportErrorToServer(ByVal ex As Exception)
    End Sub

    ''' <summary>
    ''' Collects machine details from the licensing object plus the error tab's name, email, product
    ''' code and description, and sends them to the service. Application and fileName are passed
    ''' without values, and the reply is kept but not shown.
    ''' </summary>
    Private Sub btnsenderror_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsenderror.Click
        Try
            If txterror.Text = "" Or False Then
                MsgBox("Please provide us with short Error description that you have just encountered", MsgBoxStyle.Information, "Error Details")
                Exit Sub
            End If
            ' Connectivity is checked after the description, so a missing description is reported
            ' first.
            If (Not IsConnectedToInternet()) Then
                MsgBox("You are not connected to internet, You need to be connected to internet to send this error", MsgBoxStyle.Information, "Internet Failure")
                Exit Sub
            End If
            Dim Application, fileName As String
            Dim sysSerialNumber As String = objLicenseDNADLL.GetOSSerialNumber
            Dim ManufacturedBy As String = objLicenseDNADLL.GetManufacturerName
            Dim memory As String = objLicenseDNADLL.GetMemoryInKiloBytes
            Dim UserName As String = objLicenseDNADLL.GetCurrentUserLoggedInToSystem
            Dim ComputerName As String = objLicenseDNADLL.GetComputerName
            Dim Model As String = objLicenseDNADLL.GetModel
            Dim cPUClockSpeed As String = objLicenseDNADLL.GetCPUClockSpeed
            Dim OSVERSION As String = objLicenseDNADLL.GetOSVersionName
            Dim OSFULLVERSION As String = objLicenseDNADLL.GetCompleteNameAndVersionOfOS
            Dim VolumeSerial As String = objLicenseDNADLL.GetVolumeSerial
            ' ProductName here is the form's inherited property from the assembly information, not
            ' the sproductname setting.
            Dim value As String = remotewebservice.SendRunTimeErrorsToServer(sysSerialNumber, ManufacturedBy, memory, productId, UserName, ComputerName, Model, cPUClockSpeed, fileName, Application, ProductName, OSVERSION, OSFULLVERSION, VolumeSerial, txtfirstnameError.Text, txtlastnameError.Text, txtemailError.Text, txtproductcodeError.Text, txterror.Text)
        Catch ex As Exception
            WriteFile(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the "alerts" table from the service to dgalert and styles columns 0 to 2, which
    ''' dgalert_Click reads as ID, message and URL. Any failure, such as a missing table or fewer
    ''' than three columns, is swallowed and leaves the grid styled only as far as it got.
    ''' </summary>
    Private Sub FillAlertGrid()
        Try
            ds = remotewebservice.GetAlert(Date.Now)
            dgalert.DataSource = ds.Tables("alerts")
            ' The style has no column styles of its own, so adding it to a grid bound to the
            ' "alerts" table generates them from that table, which is why items 0 to 2 exist
            ' below.
            Dim tableStyle As New DataGridTableStyle()
            tableStyle.MappingName = "alerts"
            ' A second style with the same MappingName cannot be added, so a repeat call to
            ' FillAlertGrid would end in the empty Catch.
            dgalert.TableStyles.Add(tableStyle)
            Dim dgts As DataGridTableStyle = dgalert.TableStyles("alerts")
            dgalert.TableStyles("alerts").GridColumnStyles.Item(0).HeaderText = "ID"
            dgalert.TableStyles("alerts").GridColumnStyles.Item(1).HeaderText = "Message"
            dgalert.TableStyles("alerts").GridColumnStyles.Item(2).HeaderText = "URL"


            dgalert.TableStyles("alerts").GridColumnStyles.Item(0).Alignment = HorizontalAlignment.Center
            dgalert.TableStyles("alerts").GridColumnStyles.Item(1).Alignment = HorizontalAlignment.Center
            dgalert.TableStyles("alerts").GridColumnStyles.Item(2).Alignment = HorizontalAlignment.Center

            ' The three widths add up to 460 pixels.
            dgalert.TableStyles("alerts").GridColumnStyles.Item(0).Width = 40
            dgalert.TableStyles("alerts").GridColumnStyles.Item(1).Width = 170
            dgalert.TableStyles("alerts").GridColumnStyles.Item(2).Width = 250
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Sets one column width and repaints the grid; the style must already be attached to a grid,
    ''' or DataGrid is Nothing.
    ''' </summary>
    Public Sub SetColWidth(ByVal tableStyle As DataGridTableStyle, ByVal colNum As Integer, ByVal width As Integer)
        tableStyle.GridColumnStyles(colNum).Width = width
        tableStyle.DataGrid.Refresh()
    End Sub

    ''' <summary>
    ''' Measures each row's text in the column with the grid font and sets the width to the widest
    ''' value plus 8. For example, a widest text of 162.4 rounds to 162 and gives 170. DataSource
    ''' must be a DataTable, or the cast fails and is logged.
    ''' </summary>
    Public Sub AutoSizeCol(ByVal col As Integer)
        Try
            Dim rowCount As Integer = CType(dgalert.DataSource, DataTable).Rows.Count
            Dim graphicsObj As Graphics = Graphics.FromHwnd(dgalert.Handle)
            Dim strFormat As StringFormat = New StringFormat(StringFormat.GenericTypographic)
            Dim maxWidth As Single = 0
            For i As Integer = 0 To rowCount - 1
                ' A layout width of 500 wraps longer text, so the measured width stays at about
                ' 500 or less.
                Dim stringSize As SizeF = graphicsObj.MeasureString(dgalert(i, col).ToString, dgalert.Font, 500, strFormat)
                If stringSize.Width > maxWidth Then
                    maxWidth = stringSize.Width
                End If
            Next
            graphicsObj.Dispose()
            dgalert.TableStyles("alerts").GridColumnStyles(col).Width = CInt(maxWidth) + 8
        Catch ex As Exception
            WriteFile(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the service for an upgrade newer than the SetupDate setting. "NA" means the version is
    ''' current, and any other reply is opened in the browser only if it is an absolute http or
    ''' https address, with nothing shown otherwise. A SetupDate that cannot convert to Date throws
    ''' and is logged.
    ''' </summary>
    Private Sub CheckUpdates()
        Try
            Dim setupd As String = System.Configuration.ConfigurationSettings.AppSettings("SetupDate")
            Dim setupdate As Date = CType(setupd, Date)
            Dim UpdateUrl As String
            Dim appPath As String = ApplicationPath()
            Dim fname As String = appPath + "\" + sproductname + ".exe"
            Dim f As IO.FileInfo = New IO.FileInfo(fname)
            Dim Createdon As DateTime = f.CreationTime()

            UpdateUrl = remotewebservice.CheckUpgrades(productId, CType(setupd, Date))
            If UpdateUrl <> "NA" Then
                If IsWebAddress(UpdateUrl) Then
                    System.Diagnostics.Process.Start(UpdateUrl)
                End If
            Else
                MsgBox("You are already running the latest version.")
            End If
        Catch ex As Exception
            WriteFile(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the service's "Versions" table to dgupgrade; if that table is missing the grid gets
    ''' Nothing, and errors are swallowed.
    ''' </summary>
    Private Sub FillGrid()
        Try
            Dim ds As DataSet = remotewebservice.GetCustomers(productId)
            dgupgrade.DataSource = ds.Tables("Versions")
            ds.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnupgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnupgrade.Click
        CheckUpdates()
    End Sub

    ''' <summary>
    ''' The logo loads outside the Try, so a missing image file escapes Load instead of reaching
    ''' WriteFile. When no trial is registered, lblexp keeps its existing text, and
    ''' btnContinueTrial_Click reads an empty lblexp as a first run.
    ''' </summary>
    Private Sub LicenseDNAform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim appPath As String = ApplicationPath() + "\"
        ProductLogo.Image = Image.FromFile(appPath & imagename)
        Dim sketchikey As String = objLicenseDNADLL.Encrypt("22|61|ALL|Trial|9|0|0")
        Try
            FillAlertGrid()
            FillGrid()
            lblProductname.Text = sproductname
            lblcopyright.Text = copyright
            ' Closing still runs with BActivate False here, so it toggles pdf.endProduct.
            If objLicenseDNADLL.CheckIfProductIsInActivatedMode(productId.ToString) Then
                OKToClose = True
                Me.Close()
                Exit Sub
            End If

            If (objLicenseDNADLL.CheckIfTrialKeyWasRegistered(productId.ToString)) Then
                ' The Integer productId is converted to String implicitly for this call.
                If TocompareCreationDate(productId) = True Then
                    lblexp.Text = "Clock was moved back, Access to Trial version denied"
                    btnContinueTrial.Enabled = False
                    btnclose.Visible = True
                    Exit Sub
                End If
                ' Any of the three rollback tests gives the same result: trial button disabled,
                ' Close button shown and no days displayed.
                If objLicenseDNADLL.IsDateReversed(productId) Then
                    lblexp.Text = "Clock was moved back, Access to Trial version denied"
                    btnContinueTrial.Enabled = False
                    btnclose.Visible = True
                    Exit Sub
                End If

                If objLicenseDNADLL.WasClockedMovedBackSinceLastUse(productId, Date.Now) = True Then
                    lblexp.Text = "Clock was moved back, Access to Trial version denied"
                    btnContinueTrial.Enabled = False
                    btnclose.Visible = True
                    Exit Sub
                End If
                ' If ReadExpiryDate fails, it logs and returns Nothing; Substring then throws into
                ' the outer Catch, which logs a second time.
                Dim iDaysLeft As String = ReadExpiryDate(productId)

                If iDaysLeft = "Product Expired" Then
                    lblexp.Text = "Product Expired"
                    btnContinueTrial.Enabled = False
                    btnclose.Visible = True
                Else
                    lblexp.Text = "Trial Expires In: " + iDaysLeft.Substring(0) + " days"
                End If
            End If
        Catch ex As Exception
            WriteFile(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Treats a LastAccessTime later than now on the winlad&lt;id&gt;.sys file in the system
    ''' directory as a clock set back; for id 7 the file is winlad7.sys. A missing file reports an
    ''' early default time, so the result is False. On an exception it logs and returns the default
    ''' False.
    ''' </summary>
    Public Function TocompareCreationDate(ByVal iProductId As String) As Boolean
        Try
            Dim f As IO.FileInfo
            Dim appPath As String
            Dim appName As String = "winlad" + iProductId + ".sys"
            appPath = System.Environment.SystemDirectory
            appPath = appPath + "\" + appName
            f = New IO.FileInfo(appPath)
            Dim lastaccesstime As Date = f.LastAccessTime
            If Date.Compare(lastaccesstime, Date.Now) > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            WriteFile(ex)
        End Try
    End Function

    ''' <summary>
    ''' Subtracts now from the stored expiry, and TimeSpan.Days truncates toward zero. For example,
    ''' 3 days 20 hours left gives "3", while 10 hours left gives 0 and therefore "Product Expired",
    ''' so the last partial day counts as expired.
    ''' </summary>
    Private Function ReadExpiryDate(ByVal iproductId As Integer) As String
        Try
            Dim dt As Date = CType(objLicenseDNADLL.ReturnExpiryDate(iproductId.ToString), Date)
            Dim tsDays As TimeSpan = dt.Subtract(DateTime.Now)
            Dim days As Integer = CInt(tsDays.Days.ToString)
            If days = 0 Or days < 0 Then
                Return "Product Expired"
            Else
                Return days.ToString
            End If
        Catch ex As Exception
            WriteFile(ex)
        End Try
    End Function

    ''' <summary>
    ''' Sends the creation time of &lt;productname&gt;.exe in the application folder; any reply
    ''' except "NO" gives True and stays in newEXEName, and an exception logs and returns False.
    ''' </summary>
    Private Function IsUpdateAvailable(ByVal iproductId As Integer) As Boolean
        Try
            Dim appPath As String = ApplicationPath()
            Dim fname As String = appPath + "\" + sproductname + ".exe"
            Dim f As IO.FileInfo = New IO.FileInfo(fname)
            Dim Createdon As DateTime = f.CreationTime()
            newEXEName = remotewebservice.IsUpdateAvailable(iproductId, Createdon)
            If newEXEName <> "NO" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            WriteFile(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns the folder without a trailing separator, so callers add "\" themselves.
    ''' </summary>
    Private Function ApplicationPath() As String
        Return Path.GetDirectoryName(Assembly.GetEntryAssembly().Location)
    End Function

    ''' <summary>
    ''' Service-supplied URLs are opened only when this returns True, so relative paths, file
    ''' addresses and other schemes are refused.
    ''' </summary>
    Private Shared Function IsWebAddress(ByVal address As String) As Boolean
        Dim parsed As Uri = Nothing
        Return Uri.TryCreate(address, UriKind.Absolute, parsed) AndAlso _
            (parsed.Scheme = Uri.UriSchemeHttp OrElse parsed.Scheme = Uri.UriSchemeHttps)
    End Function

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Close runs the Closing handler, which toggles pdf.endProduct, before the next line
        ' forces the flag to False.
        Me.Close()
        pdf.endProduct = False
    End Sub

    ''' <summary>
    ''' Overwrites log&lt;productId&gt;.txt in the application folder with four lines: time,
    ''' message, source and stack trace, each label joined to its text with no separator. Each call
    ''' replaces the previous log, only four of the five array slots are used, and the result is
    ''' always False.
    ''' </summary>
    Public Function WriteFile(ByVal ex As Exception) As Boolean
        'write to file.
        ' open a stream at a location .
        Dim str_array(4) As String
        Dim FILE_NAME As String = "log" & productId.ToString & ".txt"
        FILE_NAME = ApplicationPath() + "\" + FILE_NAME
        Dim i As Integer
        str_array(0) = Date.Now.ToString
        str_array(1) = "Message" & ex.Message
        str_array(2) = "Source" & ex.Source
        str_array(3) = "Track" & ex.StackTrace
        Dim strm As System.IO.StreamWriter
        strm = New System.IO.StreamWriter(FILE_NAME, False)
        For i = 0 To 3
            strm.WriteLine(str_array(i))
        Next
        strm.Close()
        MsgBox("An Error was occured, Log file has been written, please contact the Product Manufacturer for more help and close the application", MsgBoxStyle.Critical, "Error")
        Return False
    End Function

    ''' <summary>
    ''' An empty lblexp means no trial is registered yet, so a key is obtained and registered.
    ''' Offline, the key is the TrialKey setting; online, the service issues one for the volume
    ''' serial, product and User setting, falling back to the setting if the call fails. It then
    ''' records the access date and closes.
    ''' </summary>
    Private Sub btnContinueTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinueTrial.Click
        Try
            ' Closing sees this True while BActivate is False, and resets it to False.
            pdf.endProduct = True
            ' "Or False" has no effect, and only an exactly empty label takes the registration
            ' path; Load disables this button in the blocked and expired cases.
            If lblexp.Text = "" Or False Then
                If (Not IsConnectedToInternet()) Then
                    Dim strKey As String
                    strKey = System.Configuration.ConfigurationSettings.AppSettings("TrialKey")
                    DecodeTrialKeyAndRegisterIntoMachine(objLicenseDNADLL.Decrypt(strKey))
                Else
                    Try

                        DecodeTrialKeyAndRegisterIntoMachine(objLicenseDNADLL.Decrypt(remotewebservice.GetSingleTrialKeyAndReportTrialEvent(objLicenseDNADLL.GetVolumeSerial, productId, user)))
                    Catch ex As Exception
                        Dim strKey As String
                        strKey = System.Configuration.ConfigurationSettings.AppSettings("TrialKey")
                        DecodeTrialKeyAndRegisterIntoMachine(objLicenseDNADLL.Decrypt(strKey))
                    End Try
                End If
            Else
                ReadTrialParametersFromSystem(productId)
            End If
            ' Load's WasClockedMovedBackSinceLastUse check compares against this stored date on
            ' the next run.
            objLicenseDNADLL.WriteLastAccessDate(productId, Date.Now)
            OKToClose = True
            Me.Close()
        Catch ex As Exception
            WriteFile(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Declares the wininet call; the Description argument receives connection flags, which
    ''' IsConnectedToInternet ignores.
    ''' </summary>
    <DllImport("wininet.dll")> _
    Private Shared Function InternetGetConnectedState(ByRef Description As Integer, ByVal ReservedValue As Integer) As Boolean
    End Function 'InternetGetConnectedState

    Public Shared Function IsConnectedToInternet() As Boolean
        Dim Description As Integer
        Return InternetGetConnectedState(Description, 0)
    End Function 'IsConnectedToInternet

    ''' <summary>
    ''' Splits the decrypted key on "|" and reads the last three fields as days left, remaining uses
    ''' and app id; field 1 identifies the product for registration and expiry storage. For example,
    ''' "A|B|14|3|7" gives 14 days, 3 uses, app 7 and product "B". The ArrayList holds one array, so
    ''' the loop runs once. Fewer than three fields, or non-numeric ones, throw and are logged.
    ''' </summary>
    Private Function DecodeTrialKeyAndRegisterIntoMachine(ByVal sKeyDecoded As String)
        Try
            Dim appId As Integer
            Dim expirationDate As Date
            Dim days As Integer
            Dim leftRemaining As Integer
            Dim remaininguses As Integer
            Dim sValues As New ArrayList
            sValues.Add(sKeyDecoded.Split("|"c))
            Dim lastIndex As Integer
            Dim sSplittedArray As String()
            For Each sSplittedArray In sValues
                lastIndex = sSplittedArray.Length()
                leftRemaining = sSplittedArray(lastIndex - 3)
                remaininguses = sSplittedArray(lastIndex - 2)
                appId = sSplittedArray(lastIndex - 1)
                lblexp.Text = "Free Trial Period Expires In: " & leftRemaining.ToString + " days"
                ' A failed registration is ignored, and the expiry date is still stored.
                Try
                    objLicenseDNADLL.RegisterTrialKeyInUserMachine(sKeyDecoded, sSplittedArray(1))
                Catch ex As Exception
                End Try
                ' One extra day is added: 14 days stores now plus 15, and ReadExpiryDate's
                ' truncation then shows 14 right after registration.
                expirationDate = Date.Now.AddDays(leftRemaining + 1)
                objLicenseDNADLL.StoreExpirationDateForTrialVersion(expirationDate, sSplittedArray(1))
            Next
        Catch ex As Exception
            WriteFile(ex)
        End Try
    End Function

    Private Function ReadTrialParametersFromSystem(ByVal iproductId As Integer) As String
    End Function

    ''' <summary>
    ''' The productwebsite setting goes straight to the shell without the IsWebAddress check.
    ''' </summary>
    Private Sub btnbuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbuy.Click
        System.Diagnostics.Process.Start(productWebsite)
    End Sub

    ''' <summary>
    ''' OKToClose alone decides whether the close is cancelled. After an activation the flag is
    ''' forced to False; otherwise it is inverted, so True becomes False and False becomes True.
    ''' </summary>
    Private Sub LicenseDNAform_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If OKToClose Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
        If BActivate Then
            pdf.endProduct = False
            Exit Sub
        End If
        If pdf.endProduct Then
            pdf.endProduct = False
        Else
            pdf.endProduct = True
        End If
    End Sub

    Private Sub LicenseDNAform_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub dgalert_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles dgalert.Navigate
    End Sub

    ''' <summary>
    ''' Reads the ID, message and URL of the current row, reports the visit with the User setting,
    ''' volume serial, product and ID as Integer, then opens the URL if it is a web address. All
    ''' errors are swallowed, so a non-numeric ID skips both the report and the link.
    ''' </summary>
    Private Sub dgalert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgalert.Click
        Dim sQuery, sMessage, sUrl, visitstate As String
        Dim rownumber As Integer
        Try
            Try
                rownumber = dgalert.CurrentCell.RowNumber
                sQuery = dgalert.Item(rownumber, 0).ToString
                sMessage = dgalert.Item(rownumber, 1).ToString
                sUrl = dgalert.Item(rownumber, 2).ToString
                visitstate = remotewebservice.SendAlertVisitByUser(user, objLicenseDNADLL.GetVolumeSerial, productId, CInt(sQuery))
                If IsWebAddress(sUrl) Then
                    System.Diagnostics.Process.Start(sUrl)
                End If
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The default handler for .rtf files opens the terms file from the application folder.
        System.Diagnostics.Process.Start(ApplicationPath() & "\terms.rtf")
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub

End Class
