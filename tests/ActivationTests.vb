' The start's activation against the licence server's stand-in, which refuses everything.
Public Class ActivationTests
    ''' <summary>
    ''' Every test shares the application's default settings object, so a value such as IsFirstLoad
    ''' or TrialKey stays set from one test to the next, and each test sets the values it depends
    ''' on.
    ''' </summary>
    Private ReadOnly Settings As GarreZo.SMS.Desktop.My.MySettings = GarreZo.SMS.Desktop.My.MySettings.Default
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets a fresh temporary folder. It
    ''' ends in a separator because file names such as ProfileInfo.dat are appended to it directly.
    ''' </summary>
    Private ReadOnly Storage As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar

    ''' <summary>
    ''' Resets the shared Globals state that an earlier test may have changed.
    ''' </summary>
    Public Sub New()
        GarreZo.SMS.Desktop.Globals.AppStorage = Storage
        GarreZo.SMS.Desktop.Globals.IsActivationError = False
        GarreZo.SMS.Desktop.Globals.Registration = New Registration()
    End Sub

    <Fact>
    Public Sub FirstRunRefusedByServerLeavesTrialUnregistered()
        Settings.IsFirstLoad = True
        ' The server stub answers registration with String.Empty. InitActivation must therefore
        ' flag an error, leave IsFirstLoad True and write no profile file.
        GarreZo.SMS.Desktop.Globals.InitActivation()
        Assert.True(GarreZo.SMS.Desktop.Globals.IsActivationError)
        Assert.True(Settings.IsFirstLoad)
        Assert.False(GarreZo.SMS.Desktop.Globals.CheckProUnlocked())
        Assert.False(File.Exists(Storage & "ProfileInfo.dat"))
    End Sub

    <Fact>
    Public Sub LaterRunReadsEncryptedLocalProfile()
        Settings.IsFirstLoad = False
        Dim saved As New Registration With {.TrialKey = Guid.NewGuid(), .ActivationKey = Guid.NewGuid()}
        Directory.CreateDirectory(Storage)
        ' Writes the profile as the application stores it: the Registration serialized to XML,
        ' then encrypted with Globals.SecurityKey.
        File.WriteAllText(Storage & "ProfileInfo.dat", AESEncryption.Encrypt(Serialization.ObjectToXML(saved), GarreZo.SMS.Desktop.Globals.SecurityKey))

        GarreZo.SMS.Desktop.Globals.InitActivation()

        Assert.False(GarreZo.SMS.Desktop.Globals.IsActivationError)
        Assert.Equal(saved.TrialKey, GarreZo.SMS.Desktop.Globals.Registration.TrialKey)
        Assert.Equal(saved.ActivationKey, GarreZo.SMS.Desktop.Globals.Registration.ActivationKey)
        ' Reading the profile does not unlock PRO here, because the stub's IsActivated returns
        ' False.
        Assert.False(GarreZo.SMS.Desktop.Globals.CheckProUnlocked())
    End Sub

    <Fact>
    Public Sub LaterRunWithoutProfileIsRefusedByServer()
        Settings.IsFirstLoad = False
        Settings.TrialKey = Guid.NewGuid().ToString()
        GarreZo.SMS.Desktop.Globals.InitActivation()
        Assert.True(GarreZo.SMS.Desktop.Globals.IsActivationError)
        Assert.False(File.Exists(Storage & "ProfileInfo.dat"))
    End Sub

    <Fact>
    Public Sub ActivateProRefusals()
        Dim trial As Guid = Guid.NewGuid()
        Dim key As Guid = Guid.NewGuid()
        GarreZo.SMS.Desktop.Globals.Registration = New Registration With {.TrialKey = trial, .ActivationKey = key}
        Settings.TrialKey = trial.ToString()

        ' A key other than the profile's ActivationKey gets one message. The profile's own key,
        ' which the stub then answers with "Invalid", gets a different one.
        Assert.Equal("Invalid Activation Key. Please Try Again Later.", GarreZo.SMS.Desktop.Globals.ActivatePro(Guid.NewGuid()))
        Assert.Equal("Inavlid Activation Key.", GarreZo.SMS.Desktop.Globals.ActivatePro(key))
        Settings.TrialKey = "not a key"
        ' When the TrialKey setting is not a GUID, activation gives the ACT1911 error message
        ' instead.
        Assert.Equal("There was an error with your activation. Error ACT1911", GarreZo.SMS.Desktop.Globals.ActivatePro(key))
        Assert.False(GarreZo.SMS.Desktop.Globals.IsProUnlocked)
    End Sub
End Class
