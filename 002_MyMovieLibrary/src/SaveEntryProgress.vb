''' <summary>
''' Keeps the one object given to its constructor in a private field.
''' </summary>
Class SaveEntryProgress : Dim _p1 As Object

    Public Sub New(p1 As Object)
        _p1 = p1


    End Sub
End Class
