''' <summary>
''' Checks the text box after every key release and, when its entire text exactly matches one of
''' three fixed phrases, makes tefImport, UTILITARIO or icoesfera visible and then closes the form
''' held in contenedor, which must be set beforehand.
''' </summary>
Public Class contraseña


    Public contenedor As Form

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        Dim pass As String = TextBox1.Text

        ' String.Equals is ordinal and case-sensitive, so trailing spaces or capitals never match.
        If pass.Equals("time to cook") Then
            muestraEditor()
        End If
        If pass.Equals("utilitario") Then
            muestraUtilitario()
        End If
        If (pass.Equals("esfera")) Then
            icoesfera.Visible = True
            contenedor.Close()

        End If

    End Sub

    Private Sub muestraEditor()
        controles_deshabilitados = True
        tefImport.Visible = True
        tefImport.TopMost = True
        controles_deshabilitados = False

        contenedor.Close()

    End Sub

    Private Sub muestraUtilitario()

        UTILITARIO.Visible = True

        contenedor.Close()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
