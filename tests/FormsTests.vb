''' <summary>
''' Drives the contact editor and the About form on screen. The tests check that the grid mirrors
''' Globals.Contacts, that deleting a row removes the contact, that a failed save shows a dialog,
''' and that About shows the assembly's name and version. The contact tests share the global contact
''' list and clear it when they finish.
''' </summary>
Public Class FormsTests
    <Fact>
    Public Sub EditContactsListsContactsInGridAndDeletesThem()
        GarreZo.SMS.Desktop.Globals.Contacts.Clear()
        GarreZo.SMS.Desktop.Globals.Contacts.Add(New Contact With {.Name = "Ann", .CellNumber = "5551234567"})
        GarreZo.SMS.Desktop.Globals.Contacts.Add(New Contact With {.Name = "Bob", .CellNumber = "5559876543"})
        Using form As New frmEditContacts()
            form.Show()
            ' DoEvents lets the form's Load and the grid's binding run before the rows are read.
            System.Windows.Forms.Application.DoEvents()
            Assert.Equal(2, form.DataGridView1.Rows.Count)
            Assert.Equal("Bob", form.DataGridView1.Rows(1).Cells(0).Value)
            Assert.Equal("5559876543", form.DataGridView1.Rows(1).Cells(1).Value)

            ' The Delete key on the selected first row.
            form.DataGridView1.Rows(0).Selected = True
            ' ProcessDeleteKey is a non-public DataGridView method, called through reflection to
            ' act as the Delete key without keyboard input. The assert that follows checks that
            ' the deletion reached Globals.Contacts and not just the grid.
            GetType(System.Windows.Forms.DataGridView).GetMethod("ProcessDeleteKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.DataGridView1, {System.Windows.Forms.Keys.Delete})
            Assert.Equal({"Bob"}, GarreZo.SMS.Desktop.Globals.Contacts.Select(Function(c) c.Name))
        End Using
        GarreZo.SMS.Desktop.Globals.Contacts.Clear()
    End Sub

    <Fact>
    Public Sub EditContactsTellsWhenSaveFails()
        ' A folder where Contacts.xml should be makes the save throw.
        Dim saveLocation As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "X-Desktop", "Data", "Contacts.xml")
        File.Delete(saveLocation)
        ' A directory at the file's path makes writing the file fail, which is how the test forces
        ' the save error.
        Directory.CreateDirectory(saveLocation)
        GarreZo.SMS.Desktop.Globals.Contacts.Add(New Contact With {.Name = "Ann", .CellNumber = "5551234567"})
        Dim shown As New List(Of String)
        Try
            ' PerformClick does not return until the modal message box closes. A WinForms timer
            ' keeps ticking inside that modal loop, so this timer can close the box.
            Using form As New frmEditContacts(), closer As New System.Windows.Forms.Timer With {.Interval = 200}
                ' Closes the message box, whose modal loop keeps this timer running.
                AddHandler closer.Tick, Sub()
                                            ' Every open form except the editor counts as a
                                            ' dialog. ToList copies the forms first because
                                            ' closing them changes OpenForms while it is being
                                            ' enumerated.
                                            For Each dialog As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f IsNot form).ToList()
                                                shown.Add(dialog.Text)
                                                dialog.Close()
                                            Next
                                        End Sub
                form.Show()
                closer.Start()
                form.btnSave.PerformClick()
                Assert.NotEmpty(shown)
            End Using
        Finally
            ' Removes the blocking folder so that later tests can write Contacts.xml again.
            Directory.Delete(saveLocation)
            GarreZo.SMS.Desktop.Globals.Contacts.Clear()
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        Using form As New frmAbout()
            form.Show()
            System.Windows.Forms.Application.DoEvents()
            Assert.Equal("X-Desktop SMS", form.lblProductName.Text)
            ' The expected version is read from the same assembly, so this assert holds for any
            ' version number.
            Assert.Equal("Version " & GetType(frmAbout).Assembly.GetName().Version.ToString(), form.lblVersion.Text)
        End Using
    End Sub
End Class
