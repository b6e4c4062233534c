' Holds the position (X, Y), size (W, H), far edges (X2, Y2) and name of a fake control as plain
' settable values, with Description and Category attributes that label each property in a property
' grid.
Imports System.ComponentModel

Namespace CustomScrollBar
Public Class ControlInfo
    <Description("The left location of the fake control."), Category("Layout")> _
    Public Property X() As Integer = 0
    <Category("Layout"), Description("The top location of the fake control.")> _
    Public Property Y() As Integer = 0
    <Description("The height of the fake control."), Category("Layout")> _
    Public Property H() As Integer = 0
    <Description("The width of the fake control."), Category("Layout")> _
    Public Property W() As Integer = 0
    <Description("The name of the fake control."), Category("Layout")> _
    Public Property Name() As String = ""
    <Description("The left + width of the fake control."), Category("Layout")> _
    Public Property X2() As Integer = 0
    <Category("Layout"), Description("The top + height of the fake control.")> _
    Public Property Y2() As Integer = 0
    <Description("The constructor of the controlinfo class."), Category("Layout")> _
    Public Sub New()

    End Sub
End Class
End Namespace
