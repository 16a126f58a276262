' Against the servers of stubs/mailserver, whose run folder is MAIL_RUN: every message sent lands in its Maildir,
' which the POP3 user sms (password sms) reads; the Other provider points at them.
Public Class MailTests
    ''' <summary>
    ''' The sms user's Maildir. Arriving messages land in its new folder, and read ones may move to
    ''' cur.
    ''' </summary>
    Private ReadOnly Maildir As String = Path.Combine(Environment.GetEnvironmentVariable("MAIL_RUN"), "maildir", "sms")
    Private ReadOnly Settings As GarreZo.SMS.Desktop.My.MySettings = GarreZo.SMS.Desktop.My.MySettings.Default

    ''' <summary>
    ''' Provider Other makes Connect use PopServer and PopPort from settings, without SSL. Each test
    ''' instance gets its own storage folder, ending in a separator as MailManager expects.
    ''' </summary>
    Public Sub New()
        GarreZo.SMS.Desktop.Globals.AppStorage = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Settings.PopProvider = "Other"
        Settings.PopUsername = "sms"
        Settings.PopPassword = "sms"
    End Sub

    Private Shared Function RawMessage(id As String, from As String, sent As String, body As String) As Byte()
        ' Builds a minimal message with CRLF line ends and an empty Subject. The Message-ID is
        ' written in angle brackets, and MimeKit's MessageId gives it back without them.
        Return Text.Encoding.ASCII.GetBytes($"Message-ID: <{id}>{vbCrLf}From: {from}{vbCrLf}To: sms@localhost{vbCrLf}Date: {sent}{vbCrLf}Subject: {vbCrLf}{vbCrLf}{body}{vbCrLf}")
    End Function

    <Fact>
    Public Sub SendPutsMessageForGatewayIntoMaildir()
        ' Send keeps only the digits of the number, so "(555) 123-4567" becomes 5551234567 at the
        ' gateway domain from settings, as the second assert expects.
        SMSManager.Send("(555) 123-4567", "me@example.org", "See you at noon")

        ' Single fails if an earlier message is still in new, so the file is deleted once it has
        ' been loaded.
        Dim stored As String = Directory.GetFiles(Path.Combine(Maildir, "new")).Single()
        Dim message As MimeKit.MimeMessage = MimeKit.MimeMessage.Load(stored)
        File.Delete(stored)
        Assert.Equal("me@example.org", message.From.Mailboxes.Single().Address)
        Assert.Equal("5551234567@sms-gateway.example", message.To.Mailboxes.Single().Address)
        Assert.Equal("See you at noon", message.TextBody.Trim())
    End Sub

    <Fact>
    Public Sub SendFromMalformedAddressThrows()
        ' MailMessage throws a FormatException for a sender that is not an address, and Send does
        ' not catch it.
        Assert.ThrowsAny(Of FormatException)(Sub() SMSManager.Send("(555) 123-4567", "not an address", "Hello"))
    End Sub

    <Fact>
    Public Sub ValidateSettingsLogsInOnlyWithRightPassword()
        Dim manager As New MailManager()
        Assert.True(manager.ValidateSettings("Other", "sms", "sms"))
        Assert.False(manager.ValidateSettings("Other", "sms", "wrong"))
    End Sub

    <Fact>
    Public Sub GetMessagesTakesEveryMessageOffTheServer()
        ' Writing files straight into new puts them in the POP3 mailbox without going through
        ' SMTP.
        File.WriteAllBytes(Path.Combine(Maildir, "new", "1.first.localhost"), RawMessage("first@example.org", "Ann <ann@example.org>", "Mon, 14 Dec 2026 10:00:00 +0000", "Hello"))
        File.WriteAllBytes(Path.Combine(Maildir, "new", "2.second.localhost"), RawMessage("second@example.org", "bob@example.org", "Mon, 14 Dec 2026 11:30:00 +0000", "Bye"))

        Dim manager As New MailManager()
        manager.GetMessages()

        ' Sorted by date because the order of the POP3 indexes need not match the order in which
        ' the files were written.
        Dim shown As List(Of DisplayMessage) = manager.DisplayMessages.OrderBy(Function(m) m.Date).ToList()
        Assert.Equal({"first@example.org", "second@example.org"}, shown.Select(Function(m) CStr(m.MessageID)))
        Assert.Equal({"ann@example.org", "bob@example.org"}, shown.Select(Function(m) m.From))
        Assert.Equal({"Hello", "Bye"}, shown.Select(Function(m) m.Message.Trim()))
        ' DateSent is the Date header converted to local time, so 11:30 +0000 is compared as local
        ' time.
        Assert.Equal(New DateTimeOffset(2026, 12, 14, 11, 30, 0, TimeSpan.Zero).LocalDateTime, shown(1).Date)
        Assert.Equal(2, manager.Messages.Count)
        ' Both folders must be empty. That shows the messages were deleted from the server and not
        ' merely moved to cur as read.
        Assert.Empty(Directory.GetFiles(Path.Combine(Maildir, "new")).Concat(Directory.GetFiles(Path.Combine(Maildir, "cur"))))
    End Sub

    <Fact>
    Public Sub SavedMessagesComeBackAndRemovedOneStaysGone()
        Dim manager As New MailManager()
        ' Adding to Messages directly fills only that list, which is the only list SaveMessages
        ' writes.
        manager.Messages.Add(New GarreZo.Pop3.Framework.Mime.Message(RawMessage("first@example.org", "ann@example.org", "Mon, 14 Dec 2026 10:00:00 +0000", "Hello")))
        manager.Messages.Add(New GarreZo.Pop3.Framework.Mime.Message(RawMessage("second@example.org", "bob@example.org", "Mon, 14 Dec 2026 11:30:00 +0000", "Bye")))
        manager.SaveMessages()

        Dim loaded As New MailManager()
        loaded.LoadMessages()
        Assert.Equal({"first@example.org", "second@example.org"}, loaded.DisplayMessages.Select(Function(m) CStr(m.MessageID)))
        Assert.Equal({"Hello", "Bye"}, loaded.DisplayMessages.Select(Function(m) m.Message.Trim()))

        ' A removal, a save and a fresh load together show that the store file is rewritten
        ' without the removed message.
        loaded.RemoveMessage("first@example.org")
        loaded.SaveMessages()
        Dim reloaded As New MailManager()
        reloaded.LoadMessages()
        Assert.Equal({"second@example.org"}, reloaded.Messages.Select(Function(m) m.Headers.MessageId))
    End Sub
End Class
