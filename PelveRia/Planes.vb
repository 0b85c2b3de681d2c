''' <summary>
''' The work planes that the features are drawn in.
''' </summary>
Public Class Planes
    ''' <summary>
    ''' U along X, V along Y and W along Z.
    ''' </summary>
    Public Shared ReadOnly Property Plane_XYZ As swtPlane
        Get
            Return New swtPlane With {.Ux = 1, .Vy = 1, .Wz = 1}
        End Get
    End Property
End Class
