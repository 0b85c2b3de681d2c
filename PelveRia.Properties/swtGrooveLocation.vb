' Enumerates three groove locations, each also reachable under a second name.
#Region "Groove"

Public Enum swtGrooveLocation
    OD
    ID
    Face
    OD_Groove = OD
    ID_Groove = ID
    Face_ODFace = Face
End Enum

#End Region
