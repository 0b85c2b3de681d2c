''' <summary>
''' The axes of a work plane: U, V and W, three components each.
''' </summary>
Public Structure swtPlane
    Public Ux As Double
    Public Uy As Double
    Public Uz As Double
    Public Vx As Double
    Public Vy As Double
    Public Vz As Double
    Public Wx As Double
    Public Wy As Double
    Public Wz As Double
End Structure
