' Contacts.xml lies under MyDocuments, which is HOME under Mono: tests/run points HOME at a fresh folder.
Public Class ContactsTests
    ''' <summary>
    ''' The path Contacts.xml is saved to. The constructor deletes it so that every test starts with
    ''' no saved file.
    ''' </summary>
    Private ReadOnly SaveLocation As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "X-Desktop", "Data", "Contacts.xml")

    Public Sub New()
        File.Delete(SaveLocation)
    End Sub

    <Fact>
    Public Sub SaveThenLoadGivesContactsBack()
        Dim contacts As New ContactCollection()
        contacts.Add(New Contact With {.Name = "Ann", .CellNumber = "5551234567"})
        contacts.Add(New Contact With {.Name = "Bob", .CellNumber = "5559876543"})
        contacts.Save()

        Dim loaded As New ContactCollection()
        Assert.True(loaded.Load())
        Assert.Equal({"Ann", "Bob"}, loaded.Select(Function(c) c.Name))
        Assert.Equal({"5551234567", "5559876543"}, loaded.Select(Function(c) c.CellNumber))
    End Sub

    <Fact>
    Public Sub SaveOfEmptyCollectionRemovesOldContactsAndLoadWithoutFileIsFalse()
        ' Load returns False when there is no file.
        Assert.False(New ContactCollection().Load())

        Dim contacts As New ContactCollection()
        contacts.Add(New Contact With {.Name = "Ann", .CellNumber = "5551234567"})
        contacts.Save()
        contacts.Clear()
        ' Saving the emptied collection must not leave Ann on disk: a later Load gives False and
        ' an empty collection.
        contacts.Save()

        Dim loaded As New ContactCollection()
        Assert.False(loaded.Load())
        Assert.Empty(loaded)
    End Sub
End Class
