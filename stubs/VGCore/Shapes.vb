' Stand-in for CorelDRAW, which can't be had here: shapes, curves and their nodes, fills and
' shape ranges, with only the members that Form1 calls.
Public Enum cdrFlipAxes
    cdrFlipVertical
End Enum

Public Class Shape
    Public Property Curve As Curve
    Public ReadOnly Property Fill As New Fill
End Class

Public Class Fill
    Public Property UniformColor As Color

    Public Sub ApplyUniformFill(ByVal color As Color)
        UniformColor = color
    End Sub
End Class

Public Class Color
    Public Property Red As Integer
    Public Property Green As Integer
    Public Property Blue As Integer
End Class

Public Class Curve
    Public ReadOnly Property Nodes As New Nodes
    Public Property Closed As Boolean

    Public Function CreateSubPath(ByVal x As Double, ByVal y As Double) As SubPath
        Nodes.List.Add(New Node(Nodes, x, y))
        Return New SubPath(Nodes)
    End Function
End Class

Public Class SubPath
    Private ReadOnly nodes As Nodes

    Public Sub New(ByVal curveNodes As Nodes)
        nodes = curveNodes
    End Sub

    Public Sub AppendLineSegment(ByVal x As Double, ByVal y As Double, Optional ByVal atBeginning As Boolean = False)
        nodes.List.Insert(If(atBeginning, 0, nodes.List.Count), New Node(nodes, x, y))
    End Sub
End Class

Public Class Nodes
    Friend ReadOnly List As New List(Of Node)

    Public ReadOnly Property Count As Integer
        Get
            Return List.Count
        End Get
    End Property

    ''' <summary>Counts from 1.</summary>
    Public Function Item(ByVal index As Integer) As Node
        Return List(index - 1)
    End Function
End Class

Public Class Node
    Private ReadOnly owner As Nodes
    Public Property X As Double
    Public Property Y As Double

    Public Sub New(ByVal nodes As Nodes, ByVal x As Double, ByVal y As Double)
        owner = nodes
        Me.X = x
        Me.Y = y
    End Sub

    Public Sub Delete()
        owner.List.Remove(Me)
    End Sub
End Class

Public Class ShapeRange
    Inherits List(Of Shape)

    ''' <summary>Mirrors the nodes about the horizontal centre line of the range's bounding box.</summary>
    Public Sub Flip(ByVal axes As cdrFlipAxes)
        ' The axes argument is ignored in this stub, so every call flips vertically, while
        ' CorelDRAW flips along whichever axes are passed.
        Dim all As List(Of Node) = Me.SelectMany(Function(s) s.Curve.Nodes.List).ToList()
        Dim sum As Double = all.Min(Function(n) n.Y) + all.Max(Function(n) n.Y)
        For Each n As Node In all
            n.Y = sum - n.Y
        Next
    End Sub
End Class
