''' <summary>
''' The axis lines through the origin of the current document, for rotating about.
''' </summary>
Public Class EspritAxis
    Public Shared ReadOnly Property Axis_X As Esprit.Line
        Get
            Return Application.EDoc.GetLine(Application.EDoc.GetPoint(0, 0, 0), 1, 0, 0)
        End Get
    End Property

    Public Shared ReadOnly Property Axis_Y As Esprit.Line
        Get
            Return Application.EDoc.GetLine(Application.EDoc.GetPoint(0, 0, 0), 0, 1, 0)
        End Get
    End Property
End Class
