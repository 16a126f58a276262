Imports GarreZo.SMS.Desktop.Services

''' <summary>
''' Shared state for activation. InitActivation should run first so Registration holds the cached or
''' fetched data that CheckProUnlocked and ActivatePro read, and IsProUnlocked is updated by both of
''' those.
''' </summary>
Module Globals
    ''' <summary>
    ''' File name joined to AppStorage; it holds the registration XML in encrypted form, as the
    ''' service returned it or as WriteRegistration re-encrypts it.
    ''' </summary>
    Private Const Profile As String = "ProfileInfo.dat"
    Public WithEvents Contacts As New ContactCollection
    Public Property ActivationService As New GarreZo.SMS.Desktop.Services.Activation.SoftwareRegistrationSoapClient
    ''' <summary>
    ''' The trailing backslash lets plain concatenation with Profile form the file path.
    ''' </summary>
    Public Property AppStorage As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\X-Desktop\Data\"
    Public Property Registration As New Registration
    ''' <summary>
    ''' The same key must decrypt both the service replies and the local file, and it encrypts what
    ''' WriteRegistration saves.
    ''' </summary>
    Public SecurityKey As String = "YOUR_SECURITY_KEY"

    ''' <summary>
    ''' Set on every failure path of InitActivation and never cleared in this module.
    ''' </summary>
    Public Property IsActivationError As Boolean

    ''' <summary>
    ''' On first load it registers with the service and caches the reply. Later it reads the cached
    ''' file, or fetches by the saved trial key if the file is gone. Any exception sets
    ''' IsActivationError instead of propagating.
    ''' </summary>
    Public Sub InitActivation()
        Try
            If My.Settings.IsFirstLoad Then
                ActivationService.Open()
                Dim ProfileData As String = ActivationService.RegisterProductWithoutEmail("X-Desktop.SMS", "YOUR_SOFTWARE_KEY")
                If ProfileData <> String.Empty Then
                    If Not My.Computer.FileSystem.DirectoryExists(AppStorage) Then
                        My.Computer.FileSystem.CreateDirectory(AppStorage)
                    End If
                    ' The reply is saved before decrypting, so a decrypt or parse failure still
                    ' leaves IsFirstLoad True and the next launch registers again, overwriting
                    ' this file.
                    My.Computer.FileSystem.WriteAllText(AppStorage & Profile, ProfileData, False)

                    Dim plainData As String = AESEncryption.Decrypt(ProfileData, SecurityKey)
                    Registration = Serialization.XMLToObject(Of Registration)(plainData)
                    ' The trial key is persisted so the refetch branch can recover the profile if
                    ' the cache file is deleted.
                    My.Settings.TrialKey = Registration.TrialKey.ToString()
                    My.Settings.IsFirstLoad = False
                    My.Settings.Save()
                Else
                    IsActivationError = True
                End If
            Else
                If My.Computer.FileSystem.FileExists(AppStorage & Profile) Then
                    ' The cached file is used as-is, with no call to the service.
                    Dim localData As String = My.Computer.FileSystem.ReadAllText(AppStorage & Profile)
                    Dim localPlainData As String = AESEncryption.Decrypt(localData, SecurityKey)
                    Registration = Serialization.XMLToObject(Of Registration)(localPlainData)
                Else
                    Dim remoteDataEncrypted As String = ActivationService.GetRegistrationByTrialKey(My.Settings.TrialKey, "X-Desktop.SMS")
                    ' Both an empty reply and the literal "Error" are treated as failure.
                    If remoteDataEncrypted <> String.Empty AndAlso remoteDataEncrypted <> "Error" Then
                        Dim plainDataOutput As String = AESEncryption.Decrypt(remoteDataEncrypted, SecurityKey)
                        Registration = Serialization.XMLToObject(Of Registration)(plainDataOutput)
                        If Not My.Computer.FileSystem.DirectoryExists(AppStorage) Then
                            My.Computer.FileSystem.CreateDirectory(AppStorage)
                        End If
                        ' The still-encrypted text is stored, matching the format the first-load
                        ' path writes.
                        My.Computer.FileSystem.WriteAllText(AppStorage & Profile, remoteDataEncrypted, False)
                    Else
                        IsActivationError = True
                    End If
                End If
            End If
        Catch ex As Exception
            IsActivationError = True
        End Try
    End Sub

    Public Property IsProUnlocked As Boolean

    ''' <summary>
    ''' Queries the service on every call. A missing Registration, a negative reply or any
    ''' exception, such as a network failure, yields False, and the result is mirrored into
    ''' IsProUnlocked.
    ''' </summary>
    Public Function CheckProUnlocked() As Boolean
        Try
            If Not Registration Is Nothing Then
                Dim isactivated As Boolean = CBool(ActivationService.IsActivated(Registration.TrialKey.ToString(), "X-Desktop.SMS"))
                If isactivated Then
                    IsProUnlocked = True
                    Return True
                Else
                    IsProUnlocked = False
                    Return False
                End If
            Else
                IsProUnlocked = False
                Return False
            End If
        Catch ex As Exception
            IsProUnlocked = False
            Return False
        End Try
    End Function

    Public Function ActivatePro(ByVal activationkey As Guid) As String
        Try
            ' The key must equal the one in the loaded Registration and its trial key must match
            ' the saved setting. A malformed setting makes Guid.Parse throw, which lands in the
            ' catch below.
            If Registration.ActivationKey = activationkey AndAlso Registration.TrialKey = Guid.Parse(My.Settings.TrialKey) Then
                Dim result As String = ActivationService.ActivateSoftware(Registration.TrialKey.ToString(), activationkey.ToString(), "X-Desktop.SMS")
                ' Only "Activated" changes state; every other reply just returns a message.
                Select Case result
                    Case "Activated"
                        Registration.IsActivated = True
                        IsProUnlocked = True
                        ' The updated IsActivated flag is re-encrypted and saved before the UI is
                        ' refreshed, so a restart reads the activated profile from the cache file.
                        WriteRegistration(True)
                        ShowProTabs()
                        Return "X-Desktop SMS PRO Is Now Activated. Please close this window."
                    Case "Invalid"
                        Return "Inavlid Activation Key."
                    Case "Duplicate"
                        Return "This key combination has already been used."
                    Case "Error"
                        Return "There was an error with your activation."
                    Case Else
                        Return "There was an error with your activation."
                End Select
            Else
                Return "Invalid Activation Key. Please Try Again Later."
            End If
        Catch ex As Exception
            Return "There was an error with your activation. Error ACT1911"
        End Try
    End Function

    ''' <summary>
    ''' Kept apart from ActivatePro, which then still runs where frmMain cannot be loaded (Mono has no WPF).
    ''' </summary>
    Private Sub ShowProTabs()
        frmMain.CheckActivation(False)
    End Sub

    ''' <summary>
    ''' Does nothing unless override is True; when it is, the whole file is replaced with the
    ''' current Registration, serialized and encrypted.
    ''' </summary>
    Private Sub WriteRegistration(ByVal [override] As Boolean)
        If [override] Then
            Dim xml As String = Serialization.ObjectToXML(Registration)
            Dim encryptedData As String = AESEncryption.Encrypt(xml, SecurityKey)
            My.Computer.FileSystem.WriteAllText(AppStorage & Profile, encryptedData, False)
        End If
    End Sub
End Module
