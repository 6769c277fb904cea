' Stand-in for LicenseDNA.LicenseKeyManagement, the third-party licensing library that can't be
' had here: only the members that PDFSplitMerge calls. It keeps the trial record for real (under
' the user's profile, one folder per product id) and, standing for the licence server, refuses
' every activation: the product only ever runs as the trial.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace LicenseDNA

    Public Class LicenseKeyManagement
        Private Shared ReadOnly CipherKey As Byte() = Encoding.ASCII.GetBytes("LicenseDNA-standin-key24")
        Private Shared ReadOnly CipherIV As Byte() = Encoding.ASCII.GetBytes("trialiv8")

        ''' <summary>
        ''' TripleDES of the text's UTF-8 bytes, as Base64.
        ''' </summary>
        Public Function Encrypt(ByVal text As String) As String
            Using cipher As New TripleDESCryptoServiceProvider()
                Dim plain As Byte() = Encoding.UTF8.GetBytes(text)
                Return Convert.ToBase64String(cipher.CreateEncryptor(CipherKey, CipherIV).TransformFinalBlock(plain, 0, plain.Length))
            End Using
        End Function

        Public Function Decrypt(ByVal text As String) As String
            Using cipher As New TripleDESCryptoServiceProvider()
                Dim secret As Byte() = Convert.FromBase64String(text)
                Return Encoding.UTF8.GetString(cipher.CreateDecryptor(CipherKey, CipherIV).TransformFinalBlock(secret, 0, secret.Length))
            End Using
        End Function

#Region "Trial record"
        Private Function RecordFile(ByVal productId As String, ByVal fact As String) As String
            Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "LicenseDNA", productId)
            Directory.CreateDirectory(folder)
            Return Path.Combine(folder, fact)
        End Function

        Private Sub WriteDate(ByVal productId As String, ByVal fact As String, ByVal value As Date)
            File.WriteAllText(RecordFile(productId, fact), Encrypt(value.Ticks.ToString()))
        End Sub

        ''' <summary>
        ''' The stored date, or Nothing (Date.MinValue) when that fact was never written.
        ''' </summary>
        Private Function ReadDate(ByVal productId As String, ByVal fact As String) As Date
            Dim record As String = RecordFile(productId, fact)
            If Not File.Exists(record) Then Return Nothing
            Return New Date(CLng(Decrypt(File.ReadAllText(record))))
        End Function

        Public Sub RegisterTrialKeyInUserMachine(ByVal trialKey As String, ByVal productId As String)
            File.WriteAllText(RecordFile(productId, "key"), Encrypt(trialKey))
            WriteDate(productId, "registered", Date.Now)
        End Sub

        Public Function CheckIfTrialKeyWasRegistered(ByVal productId As String) As Boolean
            Return File.Exists(RecordFile(productId, "key"))
        End Function

        Public Sub StoreExpirationDateForTrialVersion(ByVal expiry As Date, ByVal productId As String)
            WriteDate(productId, "expiry", expiry)
        End Sub

        Public Function ReturnExpiryDate(ByVal productId As String) As Date
            Return ReadDate(productId, "expiry")
        End Function

        Public Sub WriteLastAccessDate(ByVal productId As String, ByVal accessed As Date)
            WriteDate(productId, "lastaccess", accessed)
        End Sub

        ''' <summary>
        ''' True when now is earlier than the last access written.
        ''' </summary>
        Public Function WasClockedMovedBackSinceLastUse(ByVal productId As String, ByVal now As Date) As Boolean
            Return now < ReadDate(productId, "lastaccess")
        End Function

        ''' <summary>
        ''' True when the clock is now earlier than the trial's registration.
        ''' </summary>
        Public Function IsDateReversed(ByVal productId As String) As Boolean
            Return Date.Now < ReadDate(productId, "registered")
        End Function
#End Region

#Region "Activation: the licence server's part, which refuses every key"
        Public Function checkIfMachineCodeMatches(ByVal activationKey As String, ByVal productId As String) As String
            Return "INVALID_CODE"
        End Function

        Public Function CheckIfProductIsInActivatedMode(ByVal productId As String) As Boolean
            Return False
        End Function

        Public Sub RegisterUnlimitedVersion(ByVal activationKey As String, ByVal productId As String)
        End Sub

        Public Function GenerateEncryptedIDNumber(ByVal productId As String, ByVal orderNumber As String) As String
            Return Encrypt(productId & "|" & orderNumber & "|" & GetVolumeSerial())
        End Function
#End Region

#Region "Machine information: what Environment tells in a line, else empty"
        Public Function GetComputerName() As String
            Return Environment.MachineName
        End Function

        Public Function GetCurrentUserLoggedInToSystem() As String
            Return Environment.UserName
        End Function

        Public Function GetOSVersionName() As String
            Return Environment.OSVersion.Platform.ToString()
        End Function

        Public Function GetCompleteNameAndVersionOfOS() As String
            Return Environment.OSVersion.VersionString
        End Function

        Public Function GetVolumeSerial() As String
            Return String.Empty
        End Function

        Public Function GetOSSerialNumber() As String
            Return String.Empty
        End Function

        Public Function GetManufacturerName() As String
            Return String.Empty
        End Function

        Public Function GetModel() As String
            Return String.Empty
        End Function

        Public Function GetMemoryInKiloBytes() As String
            Return String.Empty
        End Function

        Public Function GetCPUClockSpeed() As String
            Return String.Empty
        End Function
#End Region
    End Class

End Namespace
