''' <summary>
''' Declares a class with no members, so it holds no data and has no behavior.
''' </summary>
Public Class CDatabase
End Class
