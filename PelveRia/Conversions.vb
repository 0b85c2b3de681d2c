''' <summary>
''' Multiplying an angle in degrees by ToRadians gives radians, e.g. 180 becomes pi.
''' </summary>
Friend Class Conversions
    Friend Const ToRadians As Double = Math.PI / 180.0
End Class
