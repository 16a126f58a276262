Imports System.Windows
Imports System.Windows.Controls
Imports GarreZo.Pop3.Framework
Imports GarreZo.Pop3.Framework.Rfc822.Header
Imports GarreZo.Pop3.Framework.Util
Imports GarreZo.Pop3.Framework.Mime
Imports GarreZo.Pop3.Framework.Mime.Header
Imports System.Linq
Imports GarreZo.Controls.NotificationWindow

Public Class frmMain

#Region "Events"
    ''' <summary>
    ''' Contacts are saved before messages, so if Contacts.Save throws, SaveMessages is skipped;
    ''' errors are swallowed so the form still closes.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Contacts.Save() 'Save Contacts
            MailMan.SaveMessages()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If Not IsProUnlocked Then
                Me.popupNotifier1.TitleText = "X-Desktop Tip"
                Me.popupNotifier1.ContentText = ("If you upgrade to PRO for only $4.99 you can send and recieve messages and there are no limitations or Ad's. Almost all of our users prefer the PRO version because they don't even need a cell phone to send and recieve text messages")
                Me.popupNotifier1.ShowGrip = True
                Me.popupNotifier1.ShowCloseButton = True
                Me.popupNotifier1.Popup()
            End If

            txtFromEmail.Text = My.Settings.DefaultEmail
            ' tmLimit fires every 900000 ms (15 minutes) and resets SentCount; CheckActivation
            ' stops it again when PRO is unlocked.
            tmLimit.Enabled = True
            tmLimit.Start()
            txtEmail.Text = My.Settings.PopUsername
            txtPassword.Text = My.Settings.PopPassword
            ' The checkbox means "disable" while the setting means "enabled", so the value is
            ' inverted here; setting CheckState fires the CheckedChanged handler, which writes the
            ' same value back and saves.
            ckDisableNotifications.CheckState = IIf(My.Settings.IsEmailNotificationEnabled, CheckState.Unchecked, CheckState.Checked)
            ckDisableRecieve.CheckState = IIf(My.Settings.IsEmailDisabled, CheckState.Checked, CheckState.Unchecked)

            ' Registered before Contacts.Load, so any contacts Load adds also reach the handler.
            AddHandler Contacts.CollectionChanged, AddressOf Me.Contacts_CollectionChanged

            Contacts.Load() 'Load Contacts
            If Contacts.Count >= 1 Then
                ' Items and the autocomplete source are cleared first so names already listed by
                ' the handler are not listed twice.
                cboContacts.Items.Clear()
                cboContacts.AutoCompleteCustomSource.Clear()
                For Each item As Contact In Contacts
                    cboContacts.AutoCompleteCustomSource.Add(item.Name)
                    cboContacts.Items.Add(item.Name)
                Next
            End If
            ' isLoad is True because the designer already holds both email tabs; they are only
            ' re-added when PRO is unlocked later.
            CheckActivation(True)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checks if PRO has been unlocked
    ''' </summary>
    ''' <remarks></remarks>
    Sub CheckActivation(ByVal isLoad As Boolean)
        If IsProUnlocked Then


            'Set Email Re-Check Rate
            tmInbox.Interval = My.Settings.EmailCheckRate
            tmInbox.Enabled = True
            tmInbox.Start()

            'Disable SMS Limit & Timer
            tmLimit.Enabled = False
            tmLimit.Stop()

            'Active All Tabs
            MailMan.LoadMessages()
            ' Runs one inbox check at once instead of waiting for the first tmInbox tick; unlike
            ' tmInbox_Tick, it does not check IsEmailDisabled.
            bwCheckMessages.RunWorkerAsync()

            If Not isLoad Then
                TabControl1.TabPages.Add(TabPage2)
                TabControl1.TabPages.Add(TabPage3)
            End If

        Else 'Remove Email Tabs

            TabControl1.TabPages.Remove(TabPage2)
            TabControl1.TabPages.Remove(TabPage3)

        End If
    End Sub

#End Region

#Region "Sub & Functions"
    ''' <summary>
    ''' Adds New Contacts
    ''' </summary>
    ''' <param name="name">The Name Of The New Contact</param>
    ''' <param name="number">The Cell Number Of The New Contact</param>
    ''' <returns>Nothing</returns>
    ''' <remarks>Contact Is Added To Contact List</remarks>
    Public Function AddNewContact(ByVal name As String, ByVal number As String)
        ' An empty name or number adds nothing; the function returns Nothing either way.
        If name <> String.Empty AndAlso number <> String.Empty Then
            Contacts.Add(New Contact() With {.Name = name, .CellNumber = number})
            Return Nothing
        Else
        End If
    End Function


#End Region

#Region "Window Functionality"
    ''' <summary>
    ''' Auto-Fills The Cell Number Based Upon The Contact Selected
    ''' </summary>
    ''' <param name="sender">cboContacts</param>
    ''' <param name="e">Event Arguements</param>
    ''' <remarks></remarks>
    Private Sub cboContacts_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboContacts.SelectedValueChanged
        Try
            If cboContacts.Text <> String.Empty Then
                ' Like treats the typed text as a pattern, so *, ?, # and [ act as wildcards. If
                ' nothing matches, FirstOrDefault gives Nothing, the catch swallows the error, and
                ' txtCell is left unchanged.
                txtCell.Text = (From x In Contacts Where x.Name Like cboContacts.Text Select x).FirstOrDefault.CellNumber
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sends The SMS
    ''' </summary>
    ''' <param name="sender">btnSend</param>
    ''' <param name="e">Event Arguements</param>
    ''' <remarks>Error Handling Is In Place To Catch Any Errors</remarks>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Try
            ' The button caption doubles as the send state: it reads "Cancel" only while bwSendSMS
            ' is running.
            If btnSend.Text = "Cancel" Then
                ' A send already under way still goes out: the completion handler reports
                ' cancellation from e.Cancelled.
                Me.IsCancel = True
                bwSendSMS.CancelAsync()
                Return
            End If
            If txtCell.Text <> String.Empty AndAlso txtFromEmail.Text <> String.Empty AndAlso txtMessage.Text <> String.Empty Then
                ' The From address is saved on every attempt with filled fields, before the limit
                ' check.
                My.Settings.DefaultEmail = txtFromEmail.Text.Trim
                My.Settings.Save()
                ' The check comes before the increment, so counts 0 through 25 pass: 26 sends per
                ' 15-minute tmLimit window in the free edition.
                If SentCount <= 25 Or IsProUnlocked Then
                    pbLoading.Visible = True
                    btnSend.Text = "Cancel"
                    bwSendSMS.RunWorkerAsync({txtCell.Text, txtFromEmail.Text.Trim, txtMessage.Text})
                    ' Counted when the send starts, so failed or canceled sends still use up the
                    ' limit.
                    SentCount += 1
                Else
                    MsgBox("You Have Reached Your Limit Please Wait A Few Minutes.", MsgBoxStyle.Information)
                    Return
                End If
            Else
                MsgBox("Please check all fields and try again.", MsgBoxStyle.Information)
                Return
            End If
        Catch ex As Exception
            MsgBox("There was an error while sending your sms. Please try again later.", MsgBoxStyle.Information)
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Adds The New Contact Name To cboContacts & Autocomplete When Notified
    ''' </summary>
    ''' <param name="sender">The Contact Collection</param>
    ''' <param name="e">The Contact Information (Name & Cell)</param>
    ''' <remarks>Gets Called Automatically When New Contact Has Been Added, Functionality Is Based Upon Observable Contact Collection</remarks>
    Private Sub Contacts_CollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        ' A contact deleted in frmEditContacts leaves both lists; it has no NewItems.
        If e.Action = System.Collections.Specialized.NotifyCollectionChangedAction.Remove Then
            Dim OldContact As Contact = e.OldItems(0)
            cboContacts.Items.Remove(OldContact.Name)
            cboContacts.AutoCompleteCustomSource.Remove(OldContact.Name)
            Return
        End If
        Dim NewContact As Contact = e.NewItems(0)
        cboContacts.Items.Add(NewContact.Name)
        cboContacts.AutoCompleteCustomSource.Add(NewContact.Name)
    End Sub
    ''' <summary>
    ''' Clears Cell & Message Contents
    ''' </summary>
    ''' <param name="sender">btnReset</param>
    ''' <param name="e">Event Arguements</param>
    ''' <remarks>Error Handling Is In Place To Catch Any Errors</remarks>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            txtCell.Text = ""
            txtMessage.Text = ""
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Re-enables Sending SMS
    ''' Reset SentCount
    ''' </summary>
    ''' <param name="sender">tmLimit</param>
    ''' <param name="e">Event Arguements</param>
    ''' <remarks>Error Handling Is In Place To Catch Any Errors</remarks>
    Private Sub tmLimit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmLimit.Tick
        Try
            ' Only runs while tmLimit is enabled, which is the free edition only.
            SentCount = 0
            IsOverLimit = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens The New Contact Creation Form
    ''' </summary>
    ''' <param name="sender">NewContactToolStripMenuItem</param>
    ''' <param name="e">Event Arguements</param>
    ''' <remarks>Error Handling Is In Place To Catch Any Errors</remarks>
    Private Sub NewContactToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewContactToolStripMenuItem.Click
        Try
            frmNewContact.Show()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Opens The Edit Contacts Form
    ''' </summary>
    ''' <param name="sender">ContactsToolStripMenuItem</param>
    ''' <param name="e">Event Arguements</param>
    ''' <remarks>Error Handling Is In Place To Catch Any Errors</remarks>
    Private Sub ContactsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactsToolStripMenuItem.Click
        Try
            frmEditContacts.Show()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Closes The App
    ''' </summary>
    ''' <param name="sender">ExitToolStripMenuItem</param>
    ''' <param name="e">Event Arguements</param>
    ''' <remarks></remarks>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens About
    ''' </summary>
    ''' <param name="sender">AboutToolStripMenuItem</param>
    ''' <param name="e">Event Arguements</param>
    ''' <remarks></remarks>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.Show()
    End Sub
#End Region

#Region "Background Worker Sub"
    ''' <summary>
    ''' Processes The SMS In Background
    ''' </summary>
    ''' <param name="sender">bwSendSMS</param>
    ''' <param name="e">Event Arguements</param>
    ''' <remarks>Error Handling Is In Place To Catch Any Errors, Sets a Background Worker Flag on Exception</remarks>
    Private Sub bwSendSMS_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwSendSMS.DoWork
        Try
            If bwSendSMS.CancellationPending Then
                e.Cancel = True
            Else
                ' Cell, From and message, read on the UI thread by btnSend_Click.
                SMSManager.Send(e.Argument(0), e.Argument(1), e.Argument(2))
            End If
        Catch ex As Exception
            ' Exceptions do not reach RunWorkerCompleted; this flag carries the failure there and
            ' is cleared after it is reported.
            IsErrorSending = True
        End Try
    End Sub
    ''' <summary>
    ''' Informs The User Of The SMS Status
    ''' </summary>
    ''' <param name="sender">bwSendSMS</param>
    ''' <param name="e">Event Arguements</param>
    ''' <remarks></remarks>
    Private Sub bwSendSMS_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwSendSMS.RunWorkerCompleted
        If e.Cancelled Then
            MsgBox("Your SMS Has Been Canceled", MsgBoxStyle.Information)
            btnSend.Text = "Send SMS"
            pbLoading.Visible = False
            IsCancel = False
        Else
            If IsErrorSending Then
                MsgBox("There was an error sending your txt. Please try again later.", MsgBoxStyle.Information)
                IsErrorSending = False
            Else
                MsgBox("Your SMS Has Been Sent", MsgBoxStyle.Information)
            End If
            btnSend.Text = "Send SMS"
            pbLoading.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clears Message Contents
    ''' </summary>
    ''' <param name="sender">btnReset</param>
    ''' <param name="e">Event Arguements</param>
    ''' <remarks>Error Handling Is In Place To Catch Any Errors</remarks>
    Private Sub btnReset_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            txtMessage.Text = ""
            MsgBox("Message Field Has Been Reset.", MsgBoxStyle.OkCancel)
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Settings"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' The Finally block re-enables Save even when validation fails; Save otherwise starts
            ' disabled until Test succeeds.
            btnSave.Enabled = False
            If txtEmail.Text <> String.Empty AndAlso txtPassword.Text <> String.Empty Then
                My.Settings.PopUsername = txtEmail.Text.Trim()
                My.Settings.PopPassword = txtPassword.Text.Trim()
                My.Settings.PopProvider = cboProvider.Text
                My.Settings.Save()
                MsgBox("All Email Settings Have Been Saved.", MsgBoxStyle.OkOnly)

            Else
                MsgBox("Please Enter A Valid Email and Password.", MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
        Finally
            btnSave.Enabled = True
        End Try
    End Sub
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        Try
            btnTest.Enabled = False
            ' Any exception from validation is treated the same as an invalid account.
            If MailMan.ValidateSettings(cboProvider.Text, txtEmail.Text.Trim(), txtPassword.Text.Trim()) Then
                btnSave.Enabled = True 'Enable Save
                ' PopTested is saved at once, but inbox checks also need PopUsername, which only
                ' btnSave writes.
                My.Settings.PopTested = True
                My.Settings.Save()
                MsgBox("The email account is valid and please save the settings.", MsgBoxStyle.OkOnly)
            Else
                MsgBox("Please check your email and/or password and try again", MsgBoxStyle.OkOnly) 'Not Valid
            End If
        Catch ex As Exception
            MsgBox("Please check your email and/or password and try again", MsgBoxStyle.OkOnly)
        Finally
            btnTest.Enabled = True
        End Try
    End Sub
#End Region

#Region "Messages"
    Private Sub bwCheckMessages_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwCheckMessages.DoWork
        ' Both a passed test and a saved username are required before the mailbox is read.
        If My.Settings.PopTested AndAlso Not My.Settings.PopUsername = String.Empty Then
            MailMan.GetMessages()
        End If
    End Sub


    Private Sub tmInbox_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmInbox.Tick
        Try
            ' IsBusy guards against starting the worker again while a slow check from an earlier
            ' tick is still running.
            If Not bwCheckMessages.IsBusy AndAlso Not My.Settings.IsEmailDisabled Then
                bwCheckMessages.RunWorkerAsync()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bwCheckMessages_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwCheckMessages.RunWorkerCompleted
        Try
            Dim list As List(Of DisplayMessage) = MailMan.DisplayMessages.ToList()
            ' Only counts are compared. Example: 3 shown and 5 fetched plays the sound. The list
            ' starts empty, so the first fill after start sounds whenever any messages exist.
            If list.Count > Me.EmailView1.lstMessages.Items.Count Then
                If My.Settings.IsEmailNotificationEnabled Then
                    My.Computer.Audio.Play(My.Resources.Speech_On, AudioPlayMode.Background)
                End If
            End If
            'update view
            Me.EmailView1.lstMessages.ItemsSource = (From item In list Order By item.Date Descending)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cboReCheckInterval_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboReCheckInterval.SelectedIndexChanged
        Try
            If Not cboReCheckInterval.Text = String.Empty Then
                ' The combo holds seconds; the timer and setting hold milliseconds, e.g. "50"
                ' becomes 50000. Non-numeric text or a value below 1 throws, and the catch leaves
                ' the timer and setting unchanged.
                Dim interval As Integer = Integer.Parse(cboReCheckInterval.Text) * 1000
                Me.tmInbox.Interval = interval
                My.Settings.EmailCheckRate = interval
                My.Settings.Save()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ckDisableRecieve_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckDisableRecieve.CheckedChanged
        If ckDisableRecieve.CheckState = CheckState.Checked Then
            My.Settings.IsEmailDisabled = True
        Else
            My.Settings.IsEmailDisabled = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Inverted mapping: checked means notifications off.
    ''' </summary>
    Private Sub ckDisableNotifications_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckDisableNotifications.CheckedChanged
        If ckDisableNotifications.CheckState = CheckState.Checked Then
            My.Settings.IsEmailNotificationEnabled = False
        Else
            My.Settings.IsEmailNotificationEnabled = True
        End If
        My.Settings.Save()
    End Sub


    Private Sub tsRemoveEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsRemoveEmail.Click
        Try
            If Me.EmailView1.SelectedMessage IsNot Nothing Then
                ' The display entry is removed before the stored message is matched by the same
                ' MessageId.
                MailMan.DisplayMessages.Remove(Me.EmailView1.SelectedMessage)
                Dim entity As Mime.Message = (From m In MailMan.Messages Where m.Headers.MessageId = Me.EmailView1.SelectedMessage.MessageID Select m).FirstOrDefault
                MailMan.RemoveMessage(entity.Headers.MessageId)
                ' The view is rebound so the removal shows, keeping the newest-first order.
                Me.EmailView1.lstMessages.ItemsSource = (From dis In MailMan.DisplayMessages Order By dis.Date Descending)
            End If
        Catch ex As Exception
            MsgBox("Please make sure you have selected an email to remove.", MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub btnReset_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Try
            txtMessage.Text = "" 'Clear The Text
        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub popupNotifier1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles popupNotifier1.Click
        Try
            Process.Start("http://www.software-vendor.example/Software.aspx")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub popupNotifier1_OnPopup(ByVal sender As Object, ByVal e As EventArgs) Handles popupNotifier1.OnPopup
        Try
            ' The notifier's own EnableSound is False, so this is the only sound for the popup.
            My.Computer.Audio.Play(My.Resources.Windows_Ringin, AudioPlayMode.Background)
        Catch ex As Exception

        End Try
    End Sub

#Region "Properties"
    Public Property IsOverLimit As Boolean
    Private Property SentCount As Integer
    Private IsErrorSending As Boolean
    Private IsCancel As Boolean 'Determind if Cancel was Clicked

#End Region

#Region "Fields"
    Dim MailMan As MailManager = New MailManager()

#End Region

End Class
