''' <summary>
''' Empty class declaration with no fields, methods or events of its own.
''' </summary>
Public Class processbar

End Class
