''' <summary>
''' Holds a mutable 3D point of Double coordinates, with setters, copy helpers and a text form.
''' </summary>
<Serializable()> _
Public Class punto3d
    Public x, y, z As Double
    Public Sub setXYZ(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        Me.x = x
        Me.y = y
        Me.z = z
    End Sub
    Public Sub setX(ByVal valor As Double)
        x = valor
    End Sub
    Public Function toStrings()
        ' Formats each coordinate with CStr, so x 1.5, y 0, z -2 gives (1.5 , 0 , -2), and the
        ' decimal separator follows the current culture.
        Return "(" + CStr(x) + " , " + CStr(y) + " , " + CStr(z) + ")"
    End Function
    Public Sub setY(ByVal valor As Double)
        y = valor
    End Sub
    Public Sub setZ(ByVal valor As Double)
        z = valor
    End Sub
    Public Sub autoCopia(ByVal pp As punto3d)
        x = pp.x
        y = pp.y
        z = pp.z
    End Sub

    Public Sub setPoint3d(ByVal p_ As punto3d)
        Dim p1 As New punto3d
        p1.x = p_.x : p1.y = p_.y : p1.z = p_.z
        Me.x = p1.x : Me.y = p1.y : Me.z = p1.z
    End Sub
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The parameters have no type, so each argument is converted to Double when it is assigned to
    ''' its field.
    ''' </summary>
    Public Sub New(ByVal x_, ByVal y_, ByVal z_)
        Me.x = x_ : Me.y = y_ : Me.z = z_
    End Sub
End Class
