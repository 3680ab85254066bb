''' <summary>
''' Empty class with no members, so it offers nothing for other code to use.
''' </summary>
Public Class Class1

End Class
