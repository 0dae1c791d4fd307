''' <summary>
''' Checks the form's state right after Open, before any choice, then that picking the first fractal
''' puts dark pixels in the preview.
''' </summary>
Public Class StartTests
    <Fact>
    Sub OpensWithTheElevenFractalsAndTheAboutPanel()
        Using f As Form1 = Open()
            Assert.Equal("Fractal Curves", f.Text)
            Assert.Equal(11, f.ListBox1.Items.Count)
            Assert.Equal("Pythagoras tree", f.ListBox1.Items(10))
            Assert.True(f.GroupBox11.Visible)
            Assert.NotNull(f.PictureBox1.Image)
            Pick(f, 0)
            Assert.True(Ink(f) > 0)
        End Using
    End Sub
End Class
