''' <summary>
''' Lets the user edit the shared Globals.Contacts collection in a grid bound on load, saves that
''' same collection on Save and closes on Close.
''' </summary>
Public Class frmEditContacts
    Private Sub frmEditContacts_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Any exception while binding is discarded, so the form still opens.
        Try
            'Bind the contacts to the grid
            Me.ContactsBindingSource.DataSource = Globals.Contacts
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            'Save the contacts
            Globals.Contacts.Save()
            MsgBox("All Changes Have Been Saved.", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Every save failure shows this same message, and the exception's detail is not
            ' displayed.
            MsgBox("There was an error while saving your contacts. Please try again later.", MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
