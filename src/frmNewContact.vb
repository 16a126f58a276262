Public Class frmNewContact
    ''' <summary>
    ''' The number is kept as its digits (TextMaskFormat), so an empty box gives an empty string.
    ''' </summary>
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        Try
            'Add the contact to the list, which frmMain lists in cboContacts
            frmMain.AddNewContact(txtName.Text.Trim, txtCell.Text)
            txtName.Clear()
            txtCell.Clear()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
