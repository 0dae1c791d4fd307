<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as a user does: picks a fractal, moves a slider, clicks a button, and reads what
''' the preview and the CorelDRAW document then hold.
''' </summary>
Module Driver
    Function Open() As Form1
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    Sub Pick(ByVal f As Form1, ByVal index As Integer)
        f.ListBox1.SelectedIndex = index
        f.picCanvas.Update()
    End Sub

    ''' <summary>A user's move reaches the Scroll handler through TrackBar.OnScroll.</summary>
    Sub Slide(ByVal f As Form1, ByVal bar As TrackBar, ByVal value As Integer)
        bar.Value = value
        GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, {EventArgs.Empty})
        f.picCanvas.Update()
    End Sub

    ''' <summary>The dark pixels of the preview.</summary>
    Function Ink(ByVal f As Form1) As Integer
        Dim bm As Bitmap = f.picCanvas.Image
        Dim n As Integer
        For x As Integer = 0 To bm.Width - 1
            For y As Integer = 0 To bm.Height - 1
                If bm.GetPixel(x, y).GetBrightness() < 0.5 Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>Clicks the button and returns the shapes that the click added to the document.</summary>
    Function Draw(ByVal button As Button) As List(Of Shape)
        Dim shapes As List(Of Shape) = cdrApp.ActiveLayer.Shapes
        Dim before As Integer = shapes.Count
        button.PerformClick()
        Return shapes.Skip(before).ToList()
    End Function

    ''' <summary>The progress window ("Realization") is not on screen.</summary>
    Function ProgressHidden() As Boolean
        Return Not System.Windows.Forms.Application.OpenForms.Cast(Of Form)().Any(Function(w) w.Text = "Realization" AndAlso w.Visible)
    End Function
End Module
