' Two enums select a polygon's driving diameter and type; extra members are aliases.
#Region "Polygon"

Public Enum swtPolygonDriveDiam
    inside
    outside
    OutsideDiameter = outside
End Enum

Public Enum swtPolygonType
    Contour
    Oscillate
    Standard
    MillOscillateSingle = Oscillate
    MillStandardOscillate = Standard
End Enum
#End Region
