Imports PelveRia.Properties

Public Class PropertiesTests

    <Fact>
    Public Sub UnsetValuesNameNoFeatureAndNoPosition()
        Assert.False([Enum].IsDefined(GetType(swtFaceFeatureType), 0))
        Assert.False([Enum].IsDefined(GetType(swtSpindleTurretPosition), 0))
        Assert.Equal(swtCornerBreakType.None, CType(0, swtCornerBreakType))
    End Sub

End Class
