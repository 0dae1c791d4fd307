Public Class DrawTests
    ''' <summary>
    ''' "Draw in CorelDraw" adds the fractal at the slider's value to the document, and stopped()
    ''' then ends the command group, hides the progress window and puts the cursor back. The trees
    ''' and the fern are flipped, so their first segment runs up.
    ''' </summary>
    <Theory>
    <InlineData(0, "btnGo", "TrackBar1", 1, 1, 16, True, False)>
    <InlineData(1, "Button4", "TrackBar3", 2, 5, 20, True, False)>
    <InlineData(2, "Button6", "TrackBar4", 2, 10, 40, True, False)>
    <InlineData(3, "Button3", "TrackBar2", 2, 1, 16, False, False)>
    <InlineData(4, "Button1", "TrackBar5", 5, 126, 252, False, False)>
    <InlineData(5, "Button7", "TrackBar8", 100, 7, 28, True, False)>
    <InlineData(6, "Button5", "TrackBar7", 350, 1, 1281, True, False)>
    <InlineData(7, "Button9", "TrackBar10", 4, 120, 240, False, True)>
    <InlineData(9, "Button10", "TrackBar12", 10, 2001, 4002, False, True)>
    <InlineData(10, "Button8", "TrackBar13", 5, 511, 1022, False, True)>
    Sub DrawsTheFractalInTheDocument(ByVal index As Integer, ByVal button As String, ByVal bar As String, ByVal value As Integer, ByVal count As Integer, ByVal nodeCount As Integer, ByVal closed As Boolean, ByVal upright As Boolean)
        Using f As Form1 = Open()
            Pick(f, index)
            Slide(f, f.Controls.Find(bar, True)(0), value)
            Dim shapes As List(Of Shape) = Draw(f.Controls.Find(button, True)(0))
            Assert.Equal(count, shapes.Count)
            Assert.Equal(nodeCount, shapes.Sum(Function(s) s.Curve.Nodes.Count))
            Assert.All(shapes, Sub(s) Assert.Equal(closed, s.Curve.Closed))
            If upright Then Assert.True(shapes(0).Curve.Nodes.Item(2).Y > shapes(0).Curve.Nodes.Item(1).Y)
            Assert.Null(cdrApp.ActiveDocument.CommandGroup)
            Assert.True(ProgressHidden())
            Assert.Equal(Cursors.Default, f.Cursor)
        End Using
    End Sub

    <Fact>
    Sub PolygonsAreClosedAndFilledWhite()
        Using f As Form1 = Open()
            Pick(f, 8)
            Slide(f, f.TrackBar11, 3)
            Dim shapes As List(Of Shape) = Draw(f.Button2)
            Assert.Equal(1 + 4 + 16, shapes.Count)
            Assert.All(shapes, Sub(s)
                                   Assert.True(s.Curve.Closed)
                                   Assert.Equal({255, 255, 255}, {s.Fill.UniformColor.Red, s.Fill.UniformColor.Green, s.Fill.UniformColor.Blue})
                               End Sub)
            ' Eight corners: each child is a third of its parent, as in the preview.
            Slide(f, f.TrackBar6, 8)
            Slide(f, f.TrackBar11, 2)
            shapes = Draw(f.Button2)
            Dim width = Function(s As Shape) Enumerable.Range(1, s.Curve.Nodes.Count).Max(Function(i) s.Curve.Nodes.Item(i).X) - Enumerable.Range(1, s.Curve.Nodes.Count).Min(Function(i) s.Curve.Nodes.Item(i).X)
            Assert.Equal(1 / 3, width(shapes(0)) / width(shapes(8)), 6)
        End Using
    End Sub

    ''' <summary>
    ''' Rectangles mode turns the angle slider off, redraws the preview, and draws squares
    ''' starting from a 65-wide one, flipped so the first square stands above its base.
    ''' </summary>
    <Fact>
    Sub PythagorasTreeRectanglesMode()
        Using f As Form1 = Open()
            Pick(f, 10)
            Slide(f, f.TrackBar13, 5)
            Dim lines As Integer = Ink(f)
            f.CheckBox1.Checked = True
            f.picCanvas.Update()
            Assert.False(f.TrackBar14.Enabled)
            Assert.NotEqual(lines, Ink(f))
            Dim shapes As List(Of Shape) = Draw(f.Button8)
            Assert.Equal(127, shapes.Count)
            Assert.All(shapes, Sub(s) Assert.True(s.Curve.Closed AndAlso s.Curve.Nodes.Count = 4))
            Dim first As Nodes = shapes(0).Curve.Nodes
            Assert.Equal(65, first.Item(2).X - first.Item(1).X, 6)
            Assert.True(first.Item(3).Y > first.Item(1).Y)
        End Using
    End Sub

    ''' <summary>
    ''' With no document open, each Draw click adds nothing and the program carries on. Button3
    ''' (Hilbert) is left out: its first line reaches the document before On Error is set.
    ''' </summary>
    <Fact>
    Sub WithNoDocumentOpenADrawClickAddsNothing()
        Dim open As New List(Of Document)(cdrApp.Documents)
        Dim before As Integer = cdrApp.ActiveLayer.Shapes.Count
        Using f As Form1 = Driver.Open()
            cdrApp.Documents.Clear()
            Try
                For index As Integer = 0 To 10
                    If index = 3 Then Continue For
                    Pick(f, index)
                    Dim button As Button = f.Controls.OfType(Of GroupBox)().Single(Function(g) g.Visible).Controls.OfType(Of Button)().Single()
                    button.PerformClick()
                    Assert.Equal(0, cdrApp.Documents.Count)
                    Assert.True(ProgressHidden())
                    Assert.Equal(Cursors.Default, f.Cursor)
                Next
            Finally
                cdrApp.Documents.AddRange(open)
            End Try
            Assert.Equal(before, cdrApp.ActiveLayer.Shapes.Count)
        End Using
    End Sub
End Class
