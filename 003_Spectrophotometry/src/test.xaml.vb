''' <summary>
''' Declares a class named Test with no members of its own.
''' </summary>
Public Class Test

End Class
