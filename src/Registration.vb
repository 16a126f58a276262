''' <summary>
''' The activation profile, kept encrypted in ProfileInfo.dat through Globals.
''' </summary>
Public Class Registration
    Public Property TrialKey As Guid
    Public Property ActivationKey As Guid
    Public Property IsActivated As Boolean
End Class
