''' <summary>
''' Opened by the 3D view's word "tef" and by the password dialogs; the first commit gives it no
''' tool, so it is only the window its name names.
''' </summary>
Public Class tefImport

End Class
