#Region "Polygon"

''' <summary>
''' Inside is 0, so an unset value reads as inside.
''' </summary>
Public Enum swtPolygonDriveDiam
    inside
    outside
End Enum

Public Enum swtPolygonType
    Contour
    Oscillate
    Standard
End Enum
#End Region
