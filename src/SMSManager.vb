Public Class SMSManager
    Private Sub New()
        'Hide Constructor No Need To Be Initialized
    End Sub

    ''' <summary>
    ''' Sends The SMS As An Email To The SMS Gateway
    ''' </summary>
    ''' <param name="number">The Cell Number, Its Digits Form The Gateway Address</param>
    ''' <param name="fromEmail">The Sender's Email Address</param>
    ''' <param name="message">The Text Of The SMS</param>
    ''' <remarks>Any Failure Throws, So The Caller Can Tell The User</remarks>
    Public Shared Sub Send(ByVal number As String, ByVal fromEmail As String, ByVal message As String)
        Dim digits As String = New String(number.Where(AddressOf Char.IsDigit).ToArray())
        Using mail As New MailMessage(fromEmail, digits & "@" & My.Settings.SmsGatewayDomain, String.Empty, message)
            Using client As New SmtpClient(My.Settings.SmtpServer, My.Settings.SmtpPort)
                client.Send(mail)
            End Using
        End Using
    End Sub
End Class
