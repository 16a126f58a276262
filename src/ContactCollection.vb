''' <summary>
''' Keeps an observable list of contacts that persists to an XML file under the user's Documents
''' folder. The constructor fixes the file path; Save serializes the whole list to it, or deletes
''' the file when the list is empty, and Load appends the file's contacts onto whatever the list
''' already holds.
''' </summary>
Public Class ContactCollection
    Inherits ObjectModel.ObservableCollection(Of Contact)

    Private Property SaveLocation As String

    Public Sub New()
        SaveLocation = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\X-Desktop\Data\Contacts.xml"
    End Sub

    Public Sub Save()
        'Save contacts to xml file

        If Not My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\X-Desktop\Data") Then
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\X-Desktop\Data")
        End If

        ' An empty collection is not written: its old file is deleted, so removed contacts stay gone.
        If Me.Count >= 1 Then
            Dim xml As String = Serialization.ObjectToXML(Me)

            ' A serializer result that is an empty string leaves the existing file untouched.
            If xml <> String.Empty Then
                My.Computer.FileSystem.WriteAllText(SaveLocation, xml, False)
            End If
        ElseIf My.Computer.FileSystem.FileExists(SaveLocation) Then
            My.Computer.FileSystem.DeleteFile(SaveLocation)
        End If

    End Sub

    Public Function Load() As Boolean
        If My.Computer.FileSystem.FileExists(SaveLocation) Then
            Dim contStr As String = My.Computer.FileSystem.ReadAllText(SaveLocation)

            Dim contacts As ContactCollection = Serialization.XMLToObject(Of ContactCollection)(contStr)

            If contacts.Count >= 1 Then

                For Each c As Contact In contacts
                    ' Contacts are appended, not replaced, so calling Load twice duplicates every
                    ' contact.
                    Me.Add(c)
                Next

                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

End Class
