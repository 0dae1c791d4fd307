Public Class PanelTests
    ''' <summary>
    ''' Choosing a fractal shows its panel alone, whichever was chosen before it (Fern, then
    ''' Sierpinski curve, once left the Fern panel on top).
    ''' </summary>
    <Fact>
    Sub EachChoiceShowsOnlyItsOwnPanel()
        Dim panels As String() = {"GroupBox1", "GroupBox4", "GroupBox2", "GroupBox3", "GroupBox5", "GroupBox8", "GroupBox7", "GroupBox9", "GroupBox6", "GroupBox10", "GroupBox12"}
        Using f As Form1 = Open()
            For before As Integer = 0 To 10
                For chosen As Integer = 0 To 10
                    f.ListBox1.SelectedIndex = before
                    f.ListBox1.SelectedIndex = chosen
                    Assert.Equal({panels(before), panels(chosen)}, {panels(before), f.Controls.OfType(Of GroupBox)().Single(Function(g) g.Visible).Name})
                Next
            Next
        End Using
    End Sub
End Class
