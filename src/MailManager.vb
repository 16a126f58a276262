''' <summary>
''' Reads the PRO edition's incoming SMS replies from the user's POP3 mailbox and keeps them in AppStorage.
''' </summary>
Public Class MailManager
    ''' <summary>
    ''' The store's file name is joined straight onto AppStorage in SaveMessages and LoadMessages,
    ''' so AppStorage must end in a directory separator, as the tests build it.
    ''' </summary>
    Private Const MessageStore As String = "Messages.xml"

    ''' <summary>
    ''' AddMessage fills this list and DisplayMessages together, one entry each and in the same
    ''' order; RemoveMessage works on this list only, and this is the list SaveMessages writes.
    ''' </summary>
    Public Property Messages As New List(Of Mime.Message)
    Public Property DisplayMessages As New List(Of DisplayMessage)

    ''' <summary>
    ''' Checks That The Account Can Log In To The Provider's POP3 Server
    ''' </summary>
    Public Function ValidateSettings(ByVal provider As String, ByVal email As String, ByVal password As String) As Boolean
        ' Connect disposes its client and rethrows when the connect or the login fails, so any
        ' failure ends in this Catch and gives False.
        Try
            Using client As Pop3Client = Connect(provider, email, password)
                client.Disconnect()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Downloads Every Message, Then Deletes It From The Server: The Local Store Is The Inbox
    ''' </summary>
    Public Sub GetMessages()
        Using client As Pop3Client = Connect(My.Settings.PopProvider, My.Settings.PopUsername, My.Settings.PopPassword)
            ' The loop can delete as it goes because POP3 only marks a deleted message until the
            ' session quits, so the remaining indexes do not shift.
            For i As Integer = 0 To client.GetMessageCount() - 1
                AddMessage(client.GetMessage(i))
                client.DeleteMessage(i)
            Next
            ' Under POP3 the marked messages are removed when the session ends here; if a download
            ' throws partway, this line is skipped.
            client.Disconnect()
        End Using
    End Sub

    Public Sub SaveMessages()
        If Not My.Computer.FileSystem.DirectoryExists(AppStorage) Then
            My.Computer.FileSystem.CreateDirectory(AppStorage)
        End If
        ' Only the raw bytes are stored; LoadMessages parses each one again through AddMessage,
        ' which also rebuilds DisplayMessages.
        Dim raw As List(Of Byte()) = (From m In Messages Select m.RawMessage).ToList()
        ' Append is False, so the whole store is replaced: an empty Messages list writes an empty
        ' list rather than keeping older messages.
        My.Computer.FileSystem.WriteAllText(AppStorage & MessageStore, Serialization.ObjectToXML(raw), False)
    End Sub

    Public Sub LoadMessages()
        ' When there is no store file, nothing is loaded and both lists stay as they were.
        ' AddMessage never checks the Message-ID, so loading twice adds every message twice.
        If My.Computer.FileSystem.FileExists(AppStorage & MessageStore) Then
            Dim raw As List(Of Byte()) = Serialization.XMLToObject(Of List(Of Byte()))(My.Computer.FileSystem.ReadAllText(AppStorage & MessageStore))
            For Each bytes As Byte() In raw
                AddMessage(New Mime.Message(bytes))
            Next
        End If
    End Sub

    Public Sub RemoveMessage(ByVal messageId As String)
        ' Every message with that ID is removed, and none when nothing matches; the tests pass the
        ' ID without angle brackets.
        Messages.RemoveAll(Function(m) m.Headers.MessageId = messageId)
    End Sub

    Private Sub AddMessage(ByVal message As Mime.Message)
        Messages.Add(message)
        DisplayMessages.Add(New DisplayMessage() With {.From = message.Headers.From, .Date = message.Headers.DateSent,
                                                       .Message = message.GetPlainTextBody(), .MessageID = message.Headers.MessageId})
    End Sub

    ''' <summary>
    ''' Logs In To The POP3 Server Of The Provider Chosen In cboProvider
    ''' </summary>
    Private Function Connect(ByVal provider As String, ByVal email As String, ByVal password As String) As Pop3Client
        Dim client As New Pop3Client()
        Try
            ' Any provider not named here falls to Case Else, including a misspelt one. It then
            ' uses the server and port from settings and connects without SSL.
            Select Case provider
                Case "Hotmail", "MSN"
                    client.Connect("outlook.office365.com", 995, True)
                Case "GMail"
                    client.Connect("pop.gmail.com", 995, True)
                Case "Yahoo"
                    client.Connect("pop.mail.yahoo.com", 995, True)
                Case "Aol"
                    client.Connect("pop.aol.com", 995, True)
                Case Else 'Other
                    client.Connect(My.Settings.PopServer, My.Settings.PopPort, False)
            End Select
            client.Authenticate(email, password)
            Return client
        Catch
            ' The client is disposed before rethrowing, so a failed attempt leaves no open
            ' connection. On success the caller owns the client and disposes it through Using.
            client.Dispose()
            Throw
        End Try
    End Function
End Class
