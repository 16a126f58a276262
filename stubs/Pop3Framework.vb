' Stand-in for GarreZo.Pop3.Framework, the maker's POP3 and MIME library, which cannot be had here.
' It holds only the members that MailManager and frmMain call, and hands the POP3 and MIME work on to MailKit and MimeKit.

Namespace GarreZo.Pop3.Framework
    ''' <summary>One session with a POP3 mailbox.</summary>
    Public Class Pop3Client
        Implements IDisposable

        Private ReadOnly client As New MailKit.Net.Pop3.Pop3Client()

        ''' <summary>Connects with SSL from the start, or else with STARTTLS where the server offers it.</summary>
        Public Sub Connect(hostname As String, port As Integer, useSsl As Boolean)
            client.Connect(hostname, port, useSsl)
        End Sub

        Public Sub Authenticate(username As String, password As String)
            client.Authenticate(username, password)
        End Sub

        Public Function GetMessageCount() As Integer
            Return client.Count
        End Function

        ''' <summary>The message at index, counted from 0, as the server holds it.</summary>
        Public Function GetMessage(index As Integer) As Mime.Message
            Using stream As Stream = client.GetStream(index), raw As New MemoryStream()
                stream.CopyTo(raw)
                Return New Mime.Message(raw.ToArray())
            End Using
        End Function

        ''' <summary>Marks the message at index for deletion; Disconnect deletes it.</summary>
        Public Sub DeleteMessage(index As Integer)
            client.DeleteMessage(index)
        End Sub

        Public Sub Disconnect()
            client.Disconnect(True)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            client.Dispose()
        End Sub
    End Class
End Namespace

Namespace GarreZo.Pop3.Framework.Mime
    ''' <summary>A message parsed from its raw bytes, which it keeps.</summary>
    Public Class Message
        Private ReadOnly parsed As MimeKit.MimeMessage

        Public Sub New(rawMessage As Byte())
            Me.RawMessage = rawMessage
            Using stream As New MemoryStream(rawMessage)
                parsed = MimeKit.MimeMessage.Load(stream)
            End Using
            Headers = New Header.MessageHeader(parsed)
        End Sub

        Public ReadOnly Property RawMessage As Byte()
        Public ReadOnly Property Headers As Header.MessageHeader

        ''' <summary>The plain-text body, or Nothing when the message has none.</summary>
        Public Function GetPlainTextBody() As String
            Return parsed.TextBody
        End Function
    End Class
End Namespace

Namespace GarreZo.Pop3.Framework.Mime.Header
    Public Class MessageHeader
        Friend Sub New(parsed As MimeKit.MimeMessage)
            MessageId = parsed.MessageId
            From = parsed.From.Mailboxes.Select(Function(m) m.Address).FirstOrDefault()
            DateSent = parsed.Date.LocalDateTime
        End Sub

        ''' <summary>The Message-ID without its angle brackets.</summary>
        Public ReadOnly Property MessageId As String
        ''' <summary>The sender's address.</summary>
        Public ReadOnly Property From As String
        Public ReadOnly Property DateSent As Date
    End Class
End Namespace
