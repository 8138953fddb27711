' Stand-in for Microsoft.VisualBasic.PowerPacks (Visual Basic Power Packs), which is not available here.
' Only the members the form designers use: a ShapeContainer control that draws its lines and rectangles.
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
                If Holder IsNot Nothing Then Holder.Invalidate()
            End Set
        End Property

        Protected Function MakePen() As Pen
            Return New Pen(BorderColor, BorderWidth) With {.DashStyle = BorderStyle}
        End Function

        Friend MustOverride Sub Draw(g As Graphics)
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
    End Class

    Public Class RectangleShape
        Inherits Shape
        Public Property Location As Point
        Public Property Size As Size
        Public Property BackColor As Color = SystemColors.Control
        Public Property BackStyle As BackStyle = BackStyle.Transparent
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
            _owner.Invalidate()
        End Sub
    End Class

    ''' <summary>A transparent control kept behind its siblings that draws the shapes it holds.</summary>
    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent IsNot Nothing Then SendToBack()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s In Shapes
                If s.Visible Then s.Draw(e.Graphics)
            Next
        End Sub
    End Class
End Namespace
