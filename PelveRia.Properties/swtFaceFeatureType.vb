#Region "Face Feature"

''' <summary>
''' Type of a Face Feature.
''' </summary>
Public Enum swtFaceFeatureType
    ''' <summary>
    ''' Zero matches neither member, so an unset value names no feature.
    ''' </summary>
    Face = 1
    CutOff = -1
    swtFaceFTFace = Face
    swtFaceFTCutoff = CutOff
End Enum

#End Region
