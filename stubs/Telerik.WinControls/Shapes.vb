' Stand-in for Telerik UI for WinForms (not served by any registry): element shapes.
' A shape gives the outline of an element; with ApplyShapeToControl a control's window takes it.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace Telerik.WinControls

    ''' <summary>Base of every shape: makes the outline path for a rectangle.</summary>
    Public MustInherit Class ElementShape
        Inherits Component

        Protected Sub New()
        End Sub

        Protected Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public MustOverride Function CreatePath(bounds As Rectangle) As GraphicsPath

        Public Function CreatePath(bounds As RectangleF) As GraphicsPath
            Return CreatePath(Rectangle.Round(bounds))
        End Function
    End Class

    ''' <summary>A rectangle with rounded corners; each corner can be left square.</summary>
    Public Class RoundRectShape
        Inherits ElementShape

        Public Sub New()
            Me.New(5)
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New(container)
            Radius = 5
        End Sub

        Public Sub New(radius As Integer)
            Me.Radius = radius
        End Sub

        Public Sub New(radius As Integer, topLeftRounded As Boolean, bottomLeftRounded As Boolean, topRightRounded As Boolean, bottomRightRounded As Boolean)
            Me.Radius = radius
            Me.TopLeftRounded = topLeftRounded
            Me.BottomLeftRounded = bottomLeftRounded
            Me.TopRightRounded = topRightRounded
            Me.BottomRightRounded = bottomRightRounded
        End Sub

        Public Property Radius As Integer
        Public Property TopLeftRounded As Boolean = True
        Public Property TopRightRounded As Boolean = True
        Public Property BottomLeftRounded As Boolean = True
        Public Property BottomRightRounded As Boolean = True

        Public Overrides Function CreatePath(bounds As Rectangle) As GraphicsPath
            Dim path As New GraphicsPath()
            Dim d = Math.Max(0, Math.Min(Radius * 2, Math.Min(bounds.Width, bounds.Height)))
            If d = 0 Then
                path.AddRectangle(bounds)
                Return path
            End If
            Dim r = bounds
            If TopLeftRounded Then
                path.AddArc(r.X, r.Y, d, d, 180, 90)
            Else
                path.AddLine(r.X, r.Y, r.X, r.Y)
            End If
            If TopRightRounded Then
                path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            Else
                path.AddLine(r.Right, r.Y, r.Right, r.Y)
            End If
            If BottomRightRounded Then
                path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            Else
                path.AddLine(r.Right, r.Bottom, r.Right, r.Bottom)
            End If
            If BottomLeftRounded Then
                path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            Else
                path.AddLine(r.X, r.Bottom, r.X, r.Bottom)
            End If
            path.CloseFigure()
            Return path
        End Function
    End Class

    ''' <summary>An ellipse inside the bounds.</summary>
    Public Class EllipseShape
        Inherits ElementShape

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Overrides Function CreatePath(bounds As Rectangle) As GraphicsPath
            Dim path As New GraphicsPath()
            path.AddEllipse(bounds)
            Return path
        End Function
    End Class

End Namespace
