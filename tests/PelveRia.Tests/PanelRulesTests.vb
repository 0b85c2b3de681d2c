Imports EspritHost

''' <summary>
''' The rules every panel follows in the project manager, and the checks of its fields.
''' </summary>
Public Class PanelRulesTests

    <Fact>
    Public Sub APanelOpensOneTabPerCaptionAndClosingItRestoresThePane()
        WithHost(Sub(app, window)
                     Dim pm = app.ProjectManager
                     OpenPanel(app, "Face Feature").Close()
                     Assert.Empty(pm.PMTabs.Cast(Of HostPMTab))
                     Assert.Equal(250, pm.Width)
                     Dim face = OpenPanel(app, "Face Feature")
                     Assert.Equal(300, pm.Width)
                     OpenPanel(app, "Cut Off Feature")
                     Assert.Same(face, OpenPanel(app, "Face Feature"))
                     Assert.Equal({"Face", "Cut Off"}, pm.PMTabs.Cast(Of HostPMTab).Select(Function(t) t.Caption).ToArray)
                 End Sub)
    End Sub

    <Fact>
    Public Sub OutsideTurningModeNoPanelOpensAndLeavingTurningClosesIt()
        WithHost(Sub(app, window)
                     Dim pm = app.ProjectManager
                     OpenPanel(app, "Groove Feature")
                     app.Document.MachiningMode = EspritConstants.espMachiningMode.espMillingMode
                     Assert.Empty(pm.PMTabs.Cast(Of HostPMTab))
                     Assert.Equal(250, pm.Width)
                     OpenPanel(app, "Thread Feature")
                     Assert.Empty(pm.PMTabs.Cast(Of HostPMTab))
                     Assert.Equal(2, Messages.Count)
                     Assert.All(Messages, Sub(m) Assert.Contains("Lathe machine setup was not found", m))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ClosingTheDocumentClosesThePanel()
        WithHost(Sub(app, window)
                     OpenPanel(app, "Polygon Feature")
                     app.CloseDocument()
                     Assert.Empty(app.ProjectManager.PMTabs.Cast(Of HostPMTab))
                 End Sub)
    End Sub

    <Fact>
    Public Sub AFieldBelowItsMinimumShowsItsErrorAndNothingIsBuilt()
        WithHost(Sub(app, window)
                     Dim panel = OpenPanel(app, "Centerline Drill Feature")
                     Type(panel, "edtDiameter", "0")
                     Type(panel, "edtDepth", "")
                     Type(panel, "edtBotAgle", "118")
                     Click(panel, "btnAccept")
                     Assert.NotEqual("", ErrorOf(panel, "edtDiameter"))
                     Assert.NotEqual("", ErrorOf(panel, "edtDepth"))
                     Assert.Equal("", ErrorOf(panel, "edtBotAgle"))
                     Assert.Empty(app.Document.FeaturePtops.Cast(Of Object))
                     Type(panel, "edtDiameter", "6")
                     Assert.Equal("", ErrorOf(panel, "edtDiameter"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub PolygonSidesMustBeMoreThanOne()
        WithHost(Sub(app, window)
                     Dim panel = OpenPanel(app, "Polygon Feature")
                     Type(panel, "edtNumSides", "1")
                     Click(panel, "btnAccept")
                     Assert.NotEqual("", ErrorOf(panel, "edtNumSides"))
                     Assert.Empty(Chains())
                 End Sub)
    End Sub

    <Fact>
    Public Sub SegmentWithoutASelectedChainAsksForOne()
        WithHost(Sub(app, window)
                     Assert.Null(OpenPanel(app, "Segment"))
                     Assert.Contains("Please select a feature chain and try again", Assert.Single(Messages))
                 End Sub)
    End Sub

End Class
