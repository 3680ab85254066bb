Imports OpenTK
Imports OpenTK.Graphics.OpenGL

''' <summary>
''' Conversions between window pixels and OpenGL world coordinates through the current modelview,
''' projection and viewport, so a GL context must be current.
''' </summary>
Public Class Util

    ''' <summary>
    ''' The point is in mouse pixels, rows counted from the top. depth 0 gives the point on the near
    ''' plane and 1 the one on the far plane.
    ''' </summary>
    Public Shared Function ScreenToWorld(ByVal point As Vector2, ByVal depth As Double) As Vector3d
        Dim viewport(3) As Integer
        GL.GetInteger(GetPName.Viewport, viewport)
        Dim ndc As New Vector4d(2 * (point.X - viewport(0)) / viewport(2) - 1,
                                2 * (viewport(3) - point.Y - viewport(1)) / viewport(3) - 1,
                                2 * depth - 1, 1)
        Dim mundo As Vector4d = Vector4d.Transform(ndc, Matrix4d.Invert(matrizActual()))
        Return New Vector3d(mundo.X / mundo.W, mundo.Y / mundo.W, mundo.Z / mundo.W)
    End Function

    ''' <summary>
    ''' Gives window pixels with rows counted from the bottom, as OpenGL counts them.
    ''' </summary>
    Public Shared Function WorldToScreen(ByVal p As Vector3) As Vector2
        Dim viewport(3) As Integer
        GL.GetInteger(GetPName.Viewport, viewport)
        Dim clip As Vector4d = Vector4d.Transform(New Vector4d(p.X, p.Y, p.Z, 1), matrizActual())
        Return New Vector2(CSng(viewport(0) + (clip.X / clip.W + 1) / 2 * viewport(2)),
                           CSng(viewport(1) + (clip.Y / clip.W + 1) / 2 * viewport(3)))
    End Function

    ''' <summary>
    ''' Modelview times projection, in OpenTK's row-vector order.
    ''' </summary>
    Private Shared Function matrizActual() As Matrix4d
        Dim mv(15), pr(15) As Double
        GL.GetDouble(GetPName.ModelviewMatrix, mv)
        GL.GetDouble(GetPName.ProjectionMatrix, pr)
        Return aMatriz(mv) * aMatriz(pr)
    End Function

    Private Shared Function aMatriz(ByVal m() As Double) As Matrix4d
        Return New Matrix4d(m(0), m(1), m(2), m(3), m(4), m(5), m(6), m(7),
                            m(8), m(9), m(10), m(11), m(12), m(13), m(14), m(15))
    End Function

End Class
