Public Class PanelTests
    <Fact>
    Sub SierpinskiCurveAfterFernShowsItsOwnPanel()
        Using f As Form1 = Open()
            Pick(f, 9)
            Pick(f, 0)
            Assert.True(f.GroupBox1.Visible)
            Assert.False(f.GroupBox10.Visible)
        End Using
    End Sub
End Class
