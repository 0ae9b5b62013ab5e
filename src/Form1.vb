''' <summary>
''' Declares an empty class with no fields, methods or logic of its own.
''' </summary>
Public Class Form1

End Class
