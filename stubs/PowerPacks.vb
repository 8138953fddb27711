' Stand-in for Microsoft.VisualBasic.PowerPacks (Visual Basic Power Packs), which is not available here.
' Only the members the form designers use: a ShapeContainer that draws its lines and rectangles on its parent.
Imports System.Drawing.Drawing2D

Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Enum BackStyle
        Transparent = 0
        Opaque = 1
    End Enum

    Public MustInherit Class Shape
        Inherits System.ComponentModel.Component
        Private _visible As Boolean = True
        Friend Holder As ShapeContainer
        Public Property Name As String
        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property BorderWidth As Integer = 1
        Public Property BorderStyle As DashStyle = DashStyle.Solid

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Holder IsNot Nothing Then Holder.Redraw()
            End Set
        End Property

        Protected Function MakePen() As Pen
            Return New Pen(BorderColor, BorderWidth) With {.DashStyle = BorderStyle}
        End Function

        Friend MustOverride Sub Draw(g As Graphics)
        Friend MustOverride Sub Scale(f As SizeF)
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(g As Graphics)
            Using p = MakePen()
                g.DrawLine(p, X1, Y1, X2, Y2)
            End Using
        End Sub

        Friend Overrides Sub Scale(f As SizeF)
            X1 = CInt(X1 * f.Width) : X2 = CInt(X2 * f.Width) : Y1 = CInt(Y1 * f.Height) : Y2 = CInt(Y2 * f.Height)
        End Sub
    End Class

    Public Class RectangleShape
        Inherits Shape
        Public Property Location As Point
        Public Property Size As Size
        Public Property BackColor As Color = SystemColors.Control
        Public Property BackStyle As BackStyle = BackStyle.Transparent
        ''' <summary>
        ''' Kept but never drawn in this stub, which has no fill or gradient style; in Power Packs
        ''' the gradient shows only once FillGradientStyle is set, so a form that leaves that unset
        ''' draws the same.
        ''' </summary>
        Public Property FillGradientColor As Color

        Friend Overrides Sub Draw(g As Graphics)
            Dim r As New Rectangle(Location, Size)
            If BackStyle = BackStyle.Opaque Then
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            Using p = MakePen()
                g.DrawRectangle(p, r)
            End Using
        End Sub

        Friend Overrides Sub Scale(f As SizeF)
            Location = New Point(CInt(Location.X * f.Width), CInt(Location.Y * f.Height))
            Size = New Size(CInt(Size.Width * f.Width), CInt(Size.Height * f.Height))
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)
        Private ReadOnly _owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each s In shapes
                s.Holder = _owner
                Add(s)
            Next
            _owner.Redraw()
        End Sub
    End Class

    ''' <summary>
    ''' A hidden control (no window of its own, so it covers none of its siblings) that draws the shapes it holds
    ''' on its parent's surface, behind all the parent's controls, whenever they were added.
    ''' </summary>
    Public Class ShapeContainer
        Inherits Control
        Private _parent As Control
        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            Visible = False
        End Sub

        Friend Sub Redraw()
            If _parent IsNot Nothing Then _parent.Invalidate(Bounds)
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If _parent IsNot Nothing Then RemoveHandler _parent.Paint, AddressOf DrawShapes
            _parent = Parent
            If _parent IsNot Nothing Then AddHandler _parent.Paint, AddressOf DrawShapes
        End Sub

        ' The shapes follow the form's scaling to its font, as the controls around them do.
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            For Each s In Shapes
                s.Scale(factor)
            Next
        End Sub

        Private Sub DrawShapes(sender As Object, e As PaintEventArgs)
            Dim state = e.Graphics.Save()
            e.Graphics.TranslateTransform(Left, Top)
            e.Graphics.IntersectClip(New Rectangle(Point.Empty, Size))
            For Each s In Shapes
                If s.Visible Then s.Draw(e.Graphics)
            Next
            e.Graphics.Restore(state)
        End Sub
    End Class
End Namespace
