''' <summary>
''' Declares the dNeuKonfiguration class with no members or behavior of its own.
''' </summary>
Public Class dNeuKonfiguration

End Class
