''' <summary>
''' Holds a Long counter and a list of detail records, each pairing an integer ID, a string and a
''' Long tick.
''' </summary>
Public Class CoreData
    Public iAlive As Long
    Public CoreDataDetails As New List(Of CoreDataDetail)

    Public Class CoreDataDetail
        Public incbtnID As Integer
        Public ShootObject As String
        Public ShootTick As Long

    End Class
End Class
