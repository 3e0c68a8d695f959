' Stand-in for Microsoft.VisualBasic.PowerPacks (not on this machine): the shapes that
' frm_Main.Designer.vb places, drawn by their container.
Imports System.Drawing.Drawing2D

Namespace Global.Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Unlike the PowerPacks Shape, shapes in this stub raise no mouse events and have no
    ''' BorderWidth.
    ''' </summary>
    Public MustInherit Class Shape
        Private _visible As Boolean = True
        Public Property Name As String
        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property BorderStyle As DashStyle = DashStyle.Solid
        Public Property Parent As ShapeContainer

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Parent IsNot Nothing Then Parent.Redraw()
            End Set
        End Property

        Friend MustOverride Sub Draw(g As Graphics, pen As Pen)
    End Class

    Public Class LineShape : Inherits Shape
        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(g As Graphics, pen As Pen)
            g.DrawLine(pen, X1, Y1, X2, Y2)
        End Sub
    End Class

    ''' <summary>
    ''' The PowerPacks RectangleShape can also be filled (FillColor, FillStyle); this one draws only
    ''' its outline.
    ''' </summary>
    Public Class RectangleShape : Inherits Shape
        Public Property Location As Point
        Public Property Size As Size

        Friend Overrides Sub Draw(g As Graphics, pen As Pen)
            g.DrawRectangle(pen, New Rectangle(Location, Size))
        End Sub
    End Class

    Public Class ShapeCollection : Inherits System.Collections.ObjectModel.Collection(Of Shape)
        Private ReadOnly _owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Sub AddRange(shapes() As Shape)
            For Each s As Shape In shapes
                s.Parent = _owner
                Add(s)
            Next
            _owner.Redraw()
        End Sub
    End Class

    ''' <summary>
    ''' Draws its shapes on its parent's surface, behind the parent's controls, offset by its own
    ''' location; the container itself stays hidden so that it covers nothing.
    ''' </summary>
    Public Class ShapeContainer : Inherits Control
        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            MyBase.Visible = False
        End Sub

        Friend Sub Redraw()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent IsNot Nothing Then AddHandler Parent.Paint, AddressOf Parent_Paint
        End Sub

        Private Sub Parent_Paint(sender As Object, e As PaintEventArgs)
            e.Graphics.TranslateTransform(Left, Top)
            For Each s As Shape In Shapes
                If s.Visible Then
                    ' The pen is always one pixel wide, since this stub's shapes have no
                    ' BorderWidth to set it from.
                    Using pen As New Pen(s.BorderColor) With {.DashStyle = s.BorderStyle}
                        s.Draw(e.Graphics, pen)
                    End Using
                End If
            Next
            e.Graphics.ResetTransform()
        End Sub
    End Class

End Namespace
