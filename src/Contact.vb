''' <summary>
''' Holds one contact's name, cell number and a visibility flag.
''' </summary>
Public Class Contact
    Public Property Name As String
    Public Property CellNumber As String
    Public Property IsVisible As Boolean
End Class
