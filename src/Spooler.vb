''' <summary>
''' Empty class with no members, so instances carry no state or behaviour.
''' </summary>
Public Class Spooler

End Class
