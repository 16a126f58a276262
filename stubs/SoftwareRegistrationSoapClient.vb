' Stand-in for the maker's licence server (a SOAP service that cannot be had here).
' It refuses everything: no profile is handed out and no key is ever activated, so the PRO check stays closed.
Namespace GarreZo.SMS.Desktop.Services.Activation
    Public Class SoftwareRegistrationSoapClient
        Public Sub Open()
        End Sub

        ''' <summary>Registers a new trial; the encrypted profile, or String.Empty when refused.</summary>
        Public Function RegisterProductWithoutEmail(product As String, softwareKey As String) As String
            Return String.Empty
        End Function

        ''' <summary>The encrypted profile of a trial key, or "Error".</summary>
        Public Function GetRegistrationByTrialKey(trialKey As String, product As String) As String
            Return "Error"
        End Function

        Public Function IsActivated(trialKey As String, product As String) As Boolean
            Return False
        End Function

        ''' <summary>"Activated", "Invalid", "Duplicate" or "Error".</summary>
        Public Function ActivateSoftware(trialKey As String, activationKey As String, product As String) As String
            Return "Invalid"
        End Function
    End Class
End Namespace
