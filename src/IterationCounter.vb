''' <summary>
''' Empty class that declares no fields, methods or other members.
''' </summary>
Public Class IterationCounter

End Class
