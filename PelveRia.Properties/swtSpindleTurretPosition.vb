''' <summary>
''' Four turret positions valued 1 to 4; the remaining names are aliases sharing those values.
''' </summary>
Public Enum swtSpindleTurretPosition
    RightUpper = 1
    LeftUpper = 2
    LeftLower = 3
    RightLower = 4
    Right_Upper = RightUpper
    Right_OverSpindle = RightUpper
    Back_UnderSpindle = LeftUpper
    Forward_OverSpindle = LeftLower
    Left_UnderSpindle = RightLower
End Enum
