''' <summary>
''' The project and the main window that direct's load hands out, read from anywhere.
''' </summary>
Public Module acceso
    Public project As Projecto
    Public mainForm As direct
End Module
