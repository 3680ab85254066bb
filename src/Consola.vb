''' <summary>
''' Log window: muestra makes the form visible and adds each message on a new line; limpiar empties
''' it.
''' </summary>
Public Class Consola
    Public Sub limpiar()
        TextBox1.Text = ""
    End Sub
    Public Sub muestra(ByVal s As String)
        If Not Me.Visible Then
            Me.Visible = True
        End If
        TextBox1.Text = TextBox1.Text + vbNewLine + s
        If Not Me.Visible Then
            Me.Visible = True
        End If
    End Sub
End Class
