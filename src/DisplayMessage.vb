''' <summary>
''' Holds a message's sender, date, text and an untyped identifier.
''' </summary>
Public Class DisplayMessage
    Public Property From As String
    Public Property [Date] As Date

    Public Property Message As String
    Public Property MessageID As Object
End Class
