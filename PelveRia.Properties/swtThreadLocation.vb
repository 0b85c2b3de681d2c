' Thread location is OD (0) or ID (1), defaulting to OD.
#Region "Thread"


Public Enum swtThreadLocation
    OD
    ID
End Enum

#End Region
