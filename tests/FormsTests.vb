Public Class FormsTests
    <Fact>
    Public Sub EditContactsListsContactsInGrid()
        GarreZo.SMS.Desktop.Globals.Contacts.Clear()
        GarreZo.SMS.Desktop.Globals.Contacts.Add(New Contact With {.Name = "Ann", .CellNumber = "5551234567"})
        GarreZo.SMS.Desktop.Globals.Contacts.Add(New Contact With {.Name = "Bob", .CellNumber = "5559876543"})
        Using form As New frmEditContacts()
            form.Show()
            System.Windows.Forms.Application.DoEvents()
            Assert.Equal(2, form.DataGridView1.Rows.Count)
            Assert.Equal("Bob", form.DataGridView1.Rows(1).Cells(0).Value)
            Assert.Equal("5559876543", form.DataGridView1.Rows(1).Cells(1).Value)
        End Using
        GarreZo.SMS.Desktop.Globals.Contacts.Clear()
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        Using form As New frmAbout()
            form.Show()
            System.Windows.Forms.Application.DoEvents()
            Assert.Equal("X-Desktop SMS", form.lblProductName.Text)
            Assert.Equal("Version " & GetType(frmAbout).Assembly.GetName().Version.ToString(), form.lblVersion.Text)
        End Using
    End Sub
End Class
