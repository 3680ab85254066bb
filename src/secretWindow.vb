''' <summary>
''' Opened by one of the 3D view's words; the first commit gives it no tool, so it is only the
''' window its name names.
''' </summary>
Public Class secretWindow

End Class
