Imports System.Drawing
Module Extensions
    <System.Runtime.CompilerServices.Extension()> _
    Friend Function ToRGB(ByVal Color As Color) As Integer
        ' VB's RGB packs red lowest, R + G*256 + B*65536, dropping alpha.
        Return RGB(Color.R, Color.G, Color.B)
    End Function
End Module
