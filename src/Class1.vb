''' <summary>
''' Public class with no members and no behaviour.
''' </summary>
Public Class Class1

End Class
