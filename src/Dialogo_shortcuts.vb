' Declares the shortcuts dialog class, which adds no members here.
Imports System.Windows.Forms

Public Class Dialogo_shortcuts

End Class
