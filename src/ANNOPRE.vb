''' <summary>
''' An empty class that declares no fields, methods or event handlers.
''' </summary>
Public Class ANNOPRE
End Class
