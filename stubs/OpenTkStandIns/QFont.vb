' Replaces QuickFont.QFont (package QuickFont, not served here): text in the OpenGL views, drawn with
' System.Drawing into a bitmap and put on screen as a texture.
Imports System.Drawing
Imports System.Drawing.Text
Imports OpenTK.Graphics.OpenGL

Namespace QuickFont
    Public Class QFontRenderOptions
        Public Colour As Color = Color.White
    End Class

    Public Class QFont
        Private Shared viewport As Rectangle = Rectangle.Empty
        Private ReadOnly fuente As Font
        Private ReadOnly coleccion As New PrivateFontCollection
        Public Options As New QFontRenderOptions

        Public Sub New(ByVal fontFile As String, ByVal size As Single)
            If IO.File.Exists(fontFile) Then
                coleccion.AddFontFile(fontFile)
                fuente = New Font(coleccion.Families(0), size)
            Else
                ' A font file that does not exist falls back to the generic sans-serif family in
                ' this stub, where QuickFont fails on the missing file.
                fuente = New Font(FontFamily.GenericSansSerif, size)
            End If
        End Sub

        Public Sub New(ByVal font As Font)
            fuente = font
        End Sub

        Public Sub Dispose()
            fuente.Dispose()
            coleccion.Dispose()
        End Sub

        ''' <summary>Size of the text in pixels.</summary>
        Public Function Measure(ByVal text As String) As SizeF
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
                Return g.MeasureString(text, fuente)
            End Using
        End Function

        ''' <summary>Draws the text with its top-left corner at the origin of the current modelview.</summary>
        Public Sub Print(ByVal text As String)
            Dim tam As Size = Size.Ceiling(Measure(text))
            If tam.Width = 0 OrElse tam.Height = 0 Then Return
            Using bmp As New Bitmap(tam.Width, tam.Height, Imaging.PixelFormat.Format32bppArgb)
                Using g As Graphics = Graphics.FromImage(bmp), pincel As New SolidBrush(Options.Colour)
                    g.TextRenderingHint = TextRenderingHint.AntiAliasGridFit
                    g.DrawString(text, fuente, pincel, 0, 0)
                End Using
                Dim datos As Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, tam.Width, tam.Height), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
                ' Each print makes, uploads and deletes a texture for the whole string, unlike
                ' QuickFont, which draws glyphs from textures built once when the font is made.
                Dim textura As Integer = GL.GenTexture()
                GL.PushAttrib(AttribMask.EnableBit Or AttribMask.ColorBufferBit Or AttribMask.CurrentBit Or AttribMask.TextureBit)
                GL.BindTexture(TextureTarget.Texture2D, textura)
                GL.TexImage2D(TextureTarget.Texture2D, 0, PixelInternalFormat.Rgba, tam.Width, tam.Height, 0, PixelFormat.Bgra, PixelType.UnsignedByte, datos.Scan0)
                bmp.UnlockBits(datos)
                GL.TexParameter(TextureTarget.Texture2D, TextureParameterName.TextureMinFilter, TextureMinFilter.Nearest)
                GL.TexParameter(TextureTarget.Texture2D, TextureParameterName.TextureMagFilter, TextureMagFilter.Nearest)
                GL.Enable(EnableCap.Texture2D)
                GL.Enable(EnableCap.Blend)
                GL.BlendFunc(BlendingFactorSrc.SrcAlpha, BlendingFactorDest.OneMinusSrcAlpha)
                GL.Disable(EnableCap.DepthTest)
                GL.Color4(1.0F, 1.0F, 1.0F, 1.0F)
                GL.Begin(PrimitiveType.Quads)
                GL.TexCoord2(0, 0) : GL.Vertex2(0, 0)
                GL.TexCoord2(1, 0) : GL.Vertex2(tam.Width, 0)
                GL.TexCoord2(1, 1) : GL.Vertex2(tam.Width, tam.Height)
                GL.TexCoord2(0, 1) : GL.Vertex2(0, tam.Height)
                GL.End()
                GL.PopAttrib()
                GL.DeleteTexture(textura)
            End Using
        End Sub

        ''' <summary>Sets a pixel-space orthographic projection (origin top-left) for the prints that follow.</summary>
        Public Shared Sub Begin()
            If viewport.IsEmpty Then
                Dim v(3) As Integer
                GL.GetInteger(GetPName.Viewport, v)
                viewport = New Rectangle(v(0), v(1), v(2), v(3))
            End If
            GL.MatrixMode(MatrixMode.Projection)
            GL.PushMatrix()
            GL.LoadIdentity()
            GL.Ortho(0, viewport.Width, viewport.Height, 0, -1, 1)
            GL.MatrixMode(MatrixMode.Modelview)
            GL.PushMatrix()
            GL.LoadIdentity()
        End Sub

        Public Shared Sub [End]()
            GL.MatrixMode(MatrixMode.Projection)
            GL.PopMatrix()
            GL.MatrixMode(MatrixMode.Modelview)
            GL.PopMatrix()
        End Sub

        ''' <summary>Makes the next Begin read the viewport again.</summary>
        Public Shared Sub InvalidateViewport()
            viewport = Rectangle.Empty
        End Sub
    End Class
End Namespace
