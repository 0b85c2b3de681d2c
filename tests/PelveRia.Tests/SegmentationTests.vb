Imports PelveRia.Properties
Imports EspritHost

Public Class SegmentationTests

    ''' <summary>
    ''' Adds to the document a chain with the given name that starts at (x0, y, 0) and holds one
    ''' straight segment to (x1, y, 0), so its X range runs from x0 to x1.
    ''' </summary>
    Private Function Chain(ByVal name As String, ByVal x0 As Double, ByVal x1 As Double, ByVal y As Double) As Esprit.FeatureChain
        Dim doc = PelveRia.Application.EDoc
        Dim c = doc.FeatureChains.Add(doc.GetPoint(x0, y, 0))
        c.Add(doc.GetSegment(doc.GetPoint(x0, y, 0), doc.GetPoint(x1, y, 0)))
        c.Name = name
        Return c
    End Function

    <Fact>
    Public Sub SegmentFeatureSplitsTheChainIntoNumberedChainsAtTheDistances()
        Dim library = NewLibrary()
        Dim feature = Chain("Bar", 0, 10, 5)
        ' Cut distances 3 and 7 on the bar from X 0 to 10 give the pieces 0–3, 3–7 and 7–10,
        ' numbered 1_, 2_ and 3_ in front of the source name.
        library.Segmentation.SegmentFeature(feature, New List(Of PelveRia.SegmentData) From {New PelveRia.SegmentData(3), New PelveRia.SegmentData(7)})
        ' The EndsWith "_Bar" filter keeps the pieces and drops the source chain, which is named
        ' plain Bar.
        Dim parts = Doc.Chains().Where(Function(c) c.Name.EndsWith("_Bar")).ToList
        Assert.Equal({"1_Bar", "2_Bar", "3_Bar"}, parts.Select(Function(c) c.Name).ToArray)
        Assert.Equal({"0,5>3,5", "3,5>7,5", "7,5>10,5"}, parts.Select(Function(c) Path(c)).ToArray)
    End Sub

    <Fact>
    Public Sub AFailedSegmentationClosesItsUndoStep()
        Dim library = NewLibrary()
        Dim doc = CType(PelveRia.Application.EDoc, HostDocument)
        ' A chain with only a start point and no segment gives nothing to cut at distance 3, so
        ' segmentation must throw.
        Dim empty = doc.FeatureChains.Add(doc.GetPoint(0, 5, 0))
        Assert.ThrowsAny(Of Exception)(Sub() library.Segmentation.SegmentFeature(empty, New List(Of PelveRia.SegmentData) From {New PelveRia.SegmentData(3)}))
        ' An undo depth back at 0 shows that the undo step opened for the segmentation was closed
        ' even though the segmentation failed.
        Assert.Equal(0, doc.UndoDepth)
    End Sub

    <Fact>
    Public Sub CollidingOperationsAreNamedAndTheirZoneIsDrawn()
        Dim library = NewLibrary()
        Dim doc = CType(PelveRia.Application.EDoc, HostDocument)
        ' A (0–10) and B (5–15) overlap, C (20–25) lies inside D (19–26), and B ends at 15 before
        ' C starts at 20.
        doc.AddOperation(Chain("A", 0, 10, 5), "Groove A")
        doc.AddOperation(Chain("B", 5, 15, 5), "Groove B")
        doc.AddOperation(Chain("C", 20, 25, 5), "Groove C")
        doc.AddOperation(Chain("D", 19, 26, 5), "Groove D")
        Dim segmentsBefore = doc.Segments.Cast(Of Object).Count
        library.Segmentation.GetCollidingOperations()
        Dim output = CType(PelveRia.Application.EApp, HostApplication).OutputWindow.AllText
        Assert.Contains("Groove A and Groove B Collide", output)
        ' This text would appear inside "Groove B and Groove C Collide", so the check confirms
        ' that B and C, which end at 15 and start at 20, are not paired.
        Assert.DoesNotContain("Groove C Collide", output)
        Assert.Contains("Groove C MinX:20 MaxX:25", output)
        Assert.Contains("Groove C and Groove D Collide", output)
        ' The two colliding pairs together add eight segments to the document for their drawn
        ' zones.
        Assert.Equal(segmentsBefore + 8, doc.Segments.Cast(Of Object).Count)
    End Sub

    <Fact>
    Public Sub AnOperationThroughCornersOfNoSizeKeepsItsRange()
        Dim library = NewLibrary()
        ' Both corner breaks are NoCornerBreak with size 0, and the groove must still report X
        ' from 10 to 14.
        library.TurnGeometry.GrooveODFeature(4, 10, 10, 6, 10, swtSpindleTurretPosition.RightUpper, swtCornerBreakType.NoCornerBreak, 0, swtCornerBreakType.NoCornerBreak, 0)
        CType(PelveRia.Application.EDoc, HostDocument).AddOperation(OnlyChain(), "Groove")
        library.Segmentation.GetCollidingOperations()
        Assert.Contains("Groove MinX:10 MaxX:14", CType(PelveRia.Application.EApp, HostApplication).OutputWindow.AllText)
    End Sub

End Class
