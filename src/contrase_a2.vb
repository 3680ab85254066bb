''' <summary>
''' Runs the same phrase checks as contraseña, but on every text change, and closes this form itself
''' rather than a container; a fourth phrase shows Dialogo_Precios owned by direct and refreshes its
''' controls.
''' </summary>
Public Class contraseña2

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        Dim pass As String = TextBox1.Text
        If pass.Equals("time to cook") Then
            muestraEditor()
        End If

        If pass.Equals("utilitario") Then
            muestraUtilitario()
        End If
        If (pass.Equals("esfera")) Then
            icoesfera.Visible = True
            Me.Close()

        End If
        If (pass.Equals("cost")) Then
            ' The flag's value is saved here and restored after Dialogo_Precios is set up, so it
            ' leaves this branch as it entered.
            Dim previo As Boolean = controles_deshabilitados
            inhabilitarControles()
            Dialogo_Precios.Visible = True
            Dialogo_Precios.Owner = direct
            Dialogo_Precios.actualizarControles()
            controles_deshabilitados = previo
            Me.Close()
        End If

    End Sub


    Private Sub muestraEditor()
        controles_deshabilitados = True
        tefImport.Visible = True
        tefImport.TopMost = True
        controles_deshabilitados = False

        Me.Close()

    End Sub

    Private Sub muestraUtilitario()

        UTILITARIO.Visible = True

        Me.Close()
    End Sub
End Class
