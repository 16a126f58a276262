''' <summary>
''' The Recieve SMS tab's message list, hosted by frmMain in ElementHost1.
''' </summary>
Public Class EmailView
    Public ReadOnly Property SelectedMessage As DisplayMessage
        Get
            Return TryCast(lstMessages.SelectedItem, DisplayMessage)
        End Get
    End Property
End Class
