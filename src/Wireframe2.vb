' Declares an empty class with no members.
Option Strict Off
Imports System.Math
Public Class Wireframe2

End Class
