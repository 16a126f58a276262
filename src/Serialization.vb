Public Class Serialization
    Private Sub New()
        'Hide Constructor No Need To Be Initialized
    End Sub

    ''' <summary>
    ''' Serializes an object to an xml string.
    ''' </summary>
    Public Shared Function ObjectToXML(obj As Object) As String
        Dim serializer As New XmlSerializer(obj.GetType())
        Using writer As New StringWriter()
            serializer.Serialize(writer, obj)
            Return writer.ToString()
        End Using
    End Function

    ''' <summary>
    ''' Deserializes an xml string made by ObjectToXML.
    ''' </summary>
    Public Shared Function XMLToObject(Of T)(xml As String) As T
        Dim serializer As New XmlSerializer(GetType(T))
        Using reader As New StringReader(xml)
            Return CType(serializer.Deserialize(reader), T)
        End Using
    End Function
End Class
