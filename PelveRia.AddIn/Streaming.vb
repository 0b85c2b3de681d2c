' Turns a readable stream of image data into a System.Drawing Image through Image.FromStream.
Imports EspritConstants
Imports Esprit
Imports System.Drawing
Imports System.IO
Imports VB = Microsoft.VisualBasic


Class Streaming
    Public Shared Function StreamToImage(ByVal stream As IO.Stream) As Image
        Return Image.FromStream(stream)
    End Function
End Class
