' Stand-in for CorelDRAW, which can't be had here: the application, its documents, layers and
' windows, with only the members that Form1 calls. It starts with one open blank document.
Public Enum cdrUnit
    cdrMillimeter
End Enum

Public Enum cdrReferencePoint
    cdrBottomLeft
End Enum

Public Class Application
    ''' <summary>
    ''' Optimization and EventsEnabled are plain flags in this stub and change nothing, unlike
    ''' CorelDRAW, where they suspend screen redraw and event firing.
    ''' </summary>
    Public Property Optimization As Boolean
    Public Property EventsEnabled As Boolean = True
    Public ReadOnly Property Documents As New Documents
    Public ReadOnly Property Windows As New Windows

    Public Sub New()
        Documents.Add(New Document)
    End Sub

    Public ReadOnly Property Application As Application
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property ActiveDocument As Document
        Get
            If Documents.Count = 0 Then Return Nothing
            Return Documents(Documents.Count - 1)
        End Get
    End Property

    Public ReadOnly Property ActiveLayer As Layer
        Get
            Return ActiveDocument?.ActiveLayer
        End Get
    End Property

    Public ReadOnly Property ActiveShape As Shape
        Get
            Return ActiveLayer?.Shapes.LastOrDefault()
        End Get
    End Property

    Public ReadOnly Property ActiveWindow As Window
        Get
            If ActiveDocument Is Nothing Then Return Nothing
            Return New Window(ActiveDocument)
        End Get
    End Property

    ''' <summary>
    ''' The document argument is ignored in this stub, which returns a new empty curve.
    ''' </summary>
    Public Function CreateCurve(ByVal document As Document) As Curve
        Return New Curve
    End Function

    Public Function CreateRGBColor(ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer) As Color
        Return New Color With {.Red = red, .Green = green, .Blue = blue}
    End Function

    ''' <summary>
    ''' Empty in this stub, unlike CorelDRAW, which redraws the application's windows.
    ''' </summary>
    Public Sub Refresh()
    End Sub
End Class

Public Class Documents
    Inherits List(Of Document)
End Class

Public Class Document
    Public Property Unit As cdrUnit
    Public Property ReferencePoint As cdrReferencePoint
    Public ReadOnly Property ActiveLayer As New Layer
    ''' <summary>The name of the open command group, Nothing when none is open.</summary>
    Public Property CommandGroup As String

    Public Sub BeginCommandGroup(ByVal name As String)
        CommandGroup = name
    End Sub

    Public Sub EndCommandGroup()
        CommandGroup = Nothing
    End Sub
End Class

Public Class Layer
    Public ReadOnly Property Shapes As New List(Of Shape)

    Public Function CreateCurve(ByVal curve As Curve) As Shape
        Dim sh As New Shape With {.Curve = curve}
        Shapes.Add(sh)
        Return sh
    End Function

    Public Function CreateLineSegment(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As Shape
        Dim cv As New Curve
        cv.CreateSubPath(x1, y1).AppendLineSegment(x2, y2)
        Return CreateCurve(cv)
    End Function

    ''' <summary>
    ''' Builds a closed four-node curve in this stub, where CorelDRAW creates a rectangle shape.
    ''' </summary>
    Public Function CreateRectangle(ByVal left As Double, ByVal top As Double, ByVal right As Double, ByVal bottom As Double) As Shape
        Dim cv As New Curve
        Dim sp As SubPath = cv.CreateSubPath(left, top)
        sp.AppendLineSegment(right, top)
        sp.AppendLineSegment(right, bottom)
        sp.AppendLineSegment(left, bottom)
        cv.Closed = True
        Return CreateCurve(cv)
    End Function

    Public Function CreateRectangle2(ByVal x As Double, ByVal y As Double, ByVal width As Double, ByVal height As Double) As Shape
        Return CreateRectangle(x, y + height, x + width, y)
    End Function
End Class

Public Class Window
    Private ReadOnly doc As Document

    Public Sub New(ByVal document As Document)
        doc = document
    End Sub

    ''' <summary>Tells on standard output what the document now holds.</summary>
    Public Sub Refresh()
        Dim shapes As List(Of Shape) = doc.ActiveLayer.Shapes
        Console.WriteLine("CorelDRAW stand-in: the document holds {0} shapes, {1} nodes", shapes.Count, shapes.Sum(Function(s) s.Curve.Nodes.Count))
    End Sub
End Class

Public Class Windows
    Public Sub Refresh()
    End Sub
End Class
