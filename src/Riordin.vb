''' <summary>
''' Declares Riordin, whose body has no members or logic.
''' </summary>
Public Class Riordin
End Class
