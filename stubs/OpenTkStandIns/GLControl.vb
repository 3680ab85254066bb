' Replaces OpenTK.GLControl (package OpenTK.GLControl, not served here): a UserControl that owns an
' OpenGL context on its own window, made when its handle is created.
Imports System.Reflection
Imports System.Windows.Forms
Imports OpenTK.Graphics
Imports OpenTK.Platform

Namespace OpenTK
    Public Class GLControl
        Inherits UserControl

        Private contexto As IGraphicsContext
        Private ventana As IWindowInfo

        Public Sub New()
            ' OpenGL paints the whole window, so Windows Forms must not erase or buffer it.
            SetStyle(ControlStyles.Opaque Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
            DoubleBuffered = False
        End Sub

        Public Property VSync As Boolean
            Get
                Return contexto IsNot Nothing AndAlso contexto.SwapInterval <> 0
            End Get
            Set(ByVal value As Boolean)
                If contexto IsNot Nothing Then contexto.SwapInterval = If(value, 1, 0)
            End Set
        End Property

        Public Sub MakeCurrent()
            contexto.MakeCurrent(ventana)
        End Sub

        Public Sub SwapBuffers()
            contexto.SwapBuffers()
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            Dim x11 As Type = Type.GetType("System.Windows.Forms.XplatUIX11, System.Windows.Forms")
            If x11 Is Nothing Then
                ventana = Utilities.CreateWindowsWindowInfo(Handle)
            Else
                ' Mono gives every control its own X11 window; the display, screen and root window are
                ' private fields of its X11 driver.
                Dim campo = Function(nombre As String) x11.GetField(nombre, BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
                ventana = Utilities.CreateX11WindowInfo(campo("DisplayHandle"), campo("ScreenNo"), Handle, campo("RootWindow"), IntPtr.Zero)
            End If
            contexto = New GraphicsContext(GraphicsMode.Default, ventana)
            contexto.MakeCurrent(ventana)
            CType(contexto, IGraphicsContextInternal).LoadAll()
            MyBase.OnHandleCreated(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            ' Each control has its own context: the paint goes to this one.
            If contexto IsNot Nothing Then MakeCurrent()
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnHandleDestroyed(ByVal e As EventArgs)
            If contexto IsNot Nothing Then
                contexto.Dispose()
                contexto = Nothing
            End If
            MyBase.OnHandleDestroyed(e)
        End Sub
    End Class
End Namespace
