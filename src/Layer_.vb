''' <summary>
''' Plain holder for a layer's name, number, on state, principal mark and RGB colour parts, each
''' read and written through a getter and setter pair.
''' </summary>
Public Class Layer_
    Dim nombre As String
    Dim numero As Integer
    ''' <summary>
    ''' New layers start switched on, while esPrincipal and the colour parts start at False and 0.
    ''' </summary>
    Dim estado As Boolean = True
    Dim esPrincipal As Boolean
    Dim colorR, colorG, colorB As Integer
    Sub setNombre(ByVal nombre_ As String)
        nombre = nombre_
    End Sub

    ''' <summary>
    ''' The getters declare no return type, so callers receive Object.
    ''' </summary>
    Function getNombre()
        Return nombre
    End Function

    Sub setOn(ByVal valor As Boolean)
        estado = valor
    End Sub

    Function isOn()
        Return estado
    End Function
    Sub setPrincipal(ByVal valor As Boolean)
        esPrincipal = valor
    End Sub

    Function isPrincipal()
        Return esPrincipal
    End Function

    Sub setNumero(ByVal valor As Integer)
        numero = valor
    End Sub

    Function getNumero()
        Return numero
    End Function

    Sub setColorR(ByVal valor As Integer)
        colorR = valor
    End Sub
    Function getColorR()
        Return colorR
    End Function
    Sub setColorG(ByVal valor As Integer)
        colorG = valor
    End Sub
    Function getColorG()
        Return colorG
    End Function

    Sub setColorB(ByVal valor As Integer)
        colorB = valor
    End Sub
    Function getColorB()
        Return colorB
    End Function

End Class
