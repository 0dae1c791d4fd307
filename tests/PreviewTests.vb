''' <summary>
''' Each row picks a fractal by list index and reads the named label. It then compares Ink's
''' dark-pixel count before and after Slide to tell that the preview was redrawn.
''' </summary>
Public Class PreviewTests
    ''' <summary>
    ''' Choosing a fractal copies the slider into its label and draws the preview; moving the
    ''' slider updates the label and redraws the preview.
    ''' </summary>
    <Theory>
    <InlineData(0, "TrackBar1", "Label3", "4", 2, "2")>
    <InlineData(1, "TrackBar3", "Label8", "4", 2, "2")>
    <InlineData(2, "TrackBar4", "Label11", "4", 2, "2")>
    <InlineData(3, "TrackBar2", "Label5", "4", 2, "2")>
    <InlineData(4, "TrackBar5", "Label4", "4", 3, "8")>
    <InlineData(5, "TrackBar8", "Label15", "1", 50, "50")>
    <InlineData(5, "TrackBar9", "Label18", "9", 30, "30")>
    <InlineData(6, "TrackBar7", "Label13", "0.35", 100, "0.1")>
    <InlineData(7, "TrackBar10", "Label19", "4", 4, "16")>
    <InlineData(8, "TrackBar6", "Label7", "4", 5, "5")>
    <InlineData(8, "TrackBar11", "Label21", "2", 3, "3")>
    <InlineData(9, "TrackBar12", "Label23", "1", 6, "0.6")>
    <InlineData(10, "TrackBar13", "Label29", "3", 4, "5")>
    <InlineData(10, "TrackBar14", "Label31", "45", 20, "20")>
    Sub PreviewFollowsTheSlider(ByVal index As Integer, ByVal bar As String, ByVal label As String, ByVal picked As String, ByVal value As Integer, ByVal moved As String)
        Using f As Form1 = Open()
            Pick(f, index)
            ' Find with True also searches nested containers, so a label inside a fractal's group
            ' box is found, and index 0 takes the first match.
            Dim shown As Control = f.Controls.Find(label, True)(0)
            Assert.Equal(picked, shown.Text)
            Dim before As Integer = Ink(f)
            ' A positive dark-pixel count shows that picking alone drew something.
            Assert.True(before > 0)
            Slide(f, f.Controls.Find(bar, True)(0), value)
            ' The expected text is the form the label shows, not always the raw slider value:
            ' TrackBar5 at 3 reads "8" and TrackBar12 at 6 reads "0.6".
            Assert.Equal(moved, shown.Text)
            Assert.NotEqual(before, Ink(f))
        End Using
    End Sub
End Class
