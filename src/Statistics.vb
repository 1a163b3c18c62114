''' <summary>
''' Plain data holders for exercises and for records of exercises completed or presented, each
''' record pairing an exercise ID with a date kept as text; the two list wrappers find a record's
''' position by ID.
''' </summary>
Public Class multiExercises
    Public Exercises() As Exercise
    Public Sub New()
    End Sub
    Public Sub New(ByVal items() As Exercise)
        Exercises = items
    End Sub
End Class
Public Class Exercise
    Public Full_Desc, Full_ImageName As String
    Public ExID As Integer
    Public Synopsis_ImageName As String
    Public Sub New()
    End Sub
    Public Sub New(ByVal Full_Desc As String, ByVal Full_ImageName As String, ByVal ExID As Integer, ByVal Synopsis_Desc As String, ByVal Synopsis_ImageName As String)
        Me.Full_Desc = Full_Desc
        Me.Full_ImageName = Full_ImageName
        Me.ExID = ExID
        Me.Synopsis_ImageName = Synopsis_ImageName
    End Sub
End Class
Public Class CompleteExercise
    Public CompID As CompExercise()
    Public Sub New()
    End Sub
    Public Sub New(ByVal value As CompExercise())
        CompID = value
    End Sub
    ''' <summary>
    ''' Linear search returning the index of the first record with a matching ExID, or -1; e.g. IDs
    ''' {4, 7} and value 7 give 1. CompID must be set before calling.
    ''' </summary>
    Public Function IDinArray(ByVal value As Integer) As Integer
        For n = 0 To CompID.Length - 1
            If CompID(n).ExID = value Then
                Return n
            End If
        Next
        Return -1
    End Function

End Class

Public Class CompExercise
    Public ExID As Integer
    ''' <summary>
    ''' Date kept as text, so no date parsing or validation happens here.
    ''' </summary>
    Public PresDate As String
    Public Sub New()
    End Sub
    Public Sub New(ByVal ExID As Integer, ByVal PresDate As String)
        Me.ExID = ExID
        Me.PresDate = PresDate
    End Sub
End Class
Public Class PresentedExercises
    Public PresID As PresExercise()
    Public Sub New()
    End Sub
    Public Sub New(ByVal value As PresExercise())
        PresID = value
    End Sub
    ''' <summary>
    ''' Same search over PresID: first matching index, or -1 when no record holds the ID or the
    ''' array is empty.
    ''' </summary>
    Public Function IDinArray(ByVal value As Integer) As Integer
        For n = 0 To PresID.Length - 1
            If PresID(n).ExID = value Then
                Return n
            End If
        Next
        Return -1
    End Function

End Class

Public Class PresExercise
    Public ExID As Integer
    Public PresDate As String
    Public Sub New()
    End Sub
    Public Sub New(ByVal ExID As Integer, ByVal PresDate As String)
        Me.ExID = ExID
        Me.PresDate = PresDate
    End Sub
End Class
