''' <summary>
''' The CorelDRAW application that every handler of Form1 draws in.
''' </summary>
Module CorelDraw
    Public cdrApp As New Corel.Interop.VGCore.Application
End Module
