''' <summary>
''' Declares a public class that holds no fields, methods or other members.
''' </summary>
Public Class AnnoQue
End Class
