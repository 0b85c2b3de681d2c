Imports PelveRia.Properties

''' <summary>
''' These tests call FeatureGeometry directly on a fresh host document from NewLibrary, with no
''' add-in or panel, and read the chains back by index in the order they were made.
''' </summary>
Public Class FeatureGeometryTests

    <Fact>
    Public Sub FaceWithChamferRunsFromTheBreakDownToTheBottomRadius()
        ' The face takes its values as radii: top 10 and bottom 2 land at Y 10 and Y 2, zero
        ' offset 5 lands at X 5, and the chamfer of 1 runs from X 6 to (5, 9).
        NewLibrary().TurnGeometry.FaceFeature(10, 2, 5, swtSpindleTurretPosition.RightUpper, swtCornerBreakType.Chamfer, 1, swtFaceFeatureType.Face)
        Dim chain = OnlyChain()
        Assert.Equal("6,10>5,9 5,9>5,2", Path(chain))
        Assert.Equal("Turn Face", chain.Name)
        Assert.Equal("Turn Face", chain.Layer.Name)
        Assert.Equal("Turn Face", Prop(chain, "Description"))
        ' NewLibrary sets the main spindle orientation to 2, for which RightUpper names the Main
        ' spindle.
        Assert.Equal("Main", Prop(chain, "Spindle"))
    End Sub

    <Fact>
    Public Sub CutOffChamferAndFilletBreakTowardsTheStock()
        Dim library = NewLibrary()
        library.TurnGeometry.FaceFeature(10, 0, 5, swtSpindleTurretPosition.RightUpper, swtCornerBreakType.Chamfer, 1, swtFaceFeatureType.CutOff)
        ' Both cut-off breaks start at X 4, towards the stock, and the face break starts at X 6.
        ' The fillet has the same endpoints as the chamfer, but its first element is an arc.
        library.TurnGeometry.FaceFeature(10, 0, 5, swtSpindleTurretPosition.RightUpper, swtCornerBreakType.Fillet, 1, swtFaceFeatureType.CutOff)
        library.TurnGeometry.FaceFeature(10, 0, 5, swtSpindleTurretPosition.RightUpper, swtCornerBreakType.Fillet, 1, swtFaceFeatureType.Face)
        Dim chains = Doc.Chains()
        Assert.Equal("4,10>5,9 5,9>5,0", Path(chains(0)))
        Assert.Equal("4,10>5,9 5,9>5,0", Path(chains(1)))
        Assert.Equal("6,10>5,9 5,9>5,0", Path(chains(2)))
        Assert.Equal("Turn Cut Off", chains(0).Name)
        Assert.Equal("Turn Cut Off", Prop(chains(1), "Description"))
        Assert.IsAssignableFrom(Of Esprit.Arc)(chains(1).Item(1))
    End Sub

    <Fact>
    Public Sub OdGrooveGoesDownTheLeftWallAcrossTheBottomAndUpTheRight()
        ' The expected path walks a groove 3 wide between X 5 and X 8, down to radius 7, with all
        ' four corners cut by 0.5.
        NewLibrary().TurnGeometry.GrooveODFeature(3, 10, 10, 7, 5, swtSpindleTurretPosition.RightUpper, swtCornerBreakType.Chamfer, 0.5, swtCornerBreakType.Chamfer, 0.5)
        Dim chain = OnlyChain()
        Assert.Equal("4.5,10>5,9.5 5,9.5>5,7.5 5,7.5>5.5,7 5.5,7>7.5,7 7.5,7>8,7.5 8,7.5>8,9.5 8,9.5>8.5,10", Path(chain))
        Assert.Equal("Turn OD Groove", chain.Name)
        Assert.Equal("Turn Grooving", chain.Layer.Name)
        Assert.Equal("OD", Prop(chain, "Type of Work"))
        Assert.Equal(3.0, Prop(chain, "Depth"))
    End Sub

    <Fact>
    Public Sub IdGrooveStartsAtTheBoreAndFaceGrooveAtItsInnerRadius()
        Dim library = NewLibrary()
        ' The ID groove starts at the bore radius 4, and its first chamfer goes up, away from the
        ' axis, to (5, 4.5).
        library.TurnGeometry.GrooveIDFeature(3, 4, 4, 6, 5, swtSpindleTurretPosition.RightUpper, swtCornerBreakType.Chamfer, 0.5, swtCornerBreakType.Chamfer, 0.5)
        library.TurnGeometry.GrooveFaceFeature(4, 8, 2, 2, 5, swtSpindleTurretPosition.RightUpper, swtCornerBreakType.Chamfer, 0.5, swtCornerBreakType.Chamfer, 0.5)
        Dim idGroove = Doc.Chains()(0), faceGroove = Doc.Chains()(1)
        Assert.StartsWith("4.5,4>5,4.5 ", Path(idGroove))
        Assert.Equal("ID", Prop(idGroove, "Type of Work"))
        ' The face groove lies between radii 4 and 8 and runs from the face at X 5 to a bottom at
        ' X 7, 2 into the part, with each corner cut by 0.5.
        Assert.Equal("5,3.5>5.5,4 5.5,4>6.5,4 6.5,4>7,4.5 7,4.5>7,7.5 7,7.5>6.5,8 6.5,8>5.5,8 5.5,8>5,8.5", Path(faceGroove))
        Assert.Equal("Face", Prop(faceGroove, "Type of Work"))
    End Sub

    <Fact>
    Public Sub ContourPolygonIsOneClosedChainOfFlatsAtTheInradius()
        ' Six sides with 10 as the inradius. The first flat is split at its midpoint (5, 10), so
        ' the chain holds 7 elements: half a flat, five whole flats and the other half.
        NewLibrary().TurnGeometry.PolygonFeature(6, 0, 10, swtPolygonDriveDiam.OutsideDiameter, 0, swtPolygonType.Contour, 2, 5, swtSpindleTurretPosition.RightUpper)
        Dim chain = OnlyChain()
        Assert.Equal(7, chain.Count)
        Assert.Equal("Mill Polygon", chain.Name)
        Assert.Equal(2.0, chain.Depth)
        For i = 2 To 6
            Dim s As Esprit.Segment = chain.Item(i)
            Dim a = s.Extremity(EspritConstants.espExtremityType.espExtremityStart), b = s.Extremity(EspritConstants.espExtremityType.espExtremityEnd)
            ' The flats lie across the axis in the plane X 5, so distance from the axis is
            ' measured in Y and Z. Each flat's midpoint is 10 away, and its length is
            ' 2·10·tan(π/6), about 11.547.
            Assert.Equal(10.0, Math.Sqrt(((a.Y + b.Y) / 2) ^ 2 + ((a.Z + b.Z) / 2) ^ 2), 6)
            Assert.Equal(20 * Math.Tan(Math.PI / 6), Math.Sqrt((a.Y - b.Y) ^ 2 + (a.Z - b.Z) ^ 2), 6)
            Assert.Equal(5.0, a.X, 6)
        Next
        Dim first As Esprit.Segment = chain.Item(1), last As Esprit.Segment = chain.Item(7)
        Assert.Equal("5,10", Pt(first.Extremity(EspritConstants.espExtremityType.espExtremityStart)))
        Assert.Equal("5,10", Pt(last.Extremity(EspritConstants.espExtremityType.espExtremityEnd)))
        ' Z 0 at the end shows that the chain closes on the midpoint where it began.
        Assert.Equal(0.0, last.Extremity(EspritConstants.espExtremityType.espExtremityEnd).Z, 6)
    End Sub

    <Fact>
    Public Sub TwoSidedContourJoinsItsFlatsWithArcs()
        ' Two sides give half a flat, an arc, a flat, an arc and the other half, and the arcs take
        ' the radius 5 passed third.
        NewLibrary().TurnGeometry.PolygonFeature(2, 6, 5, swtPolygonDriveDiam.OutsideDiameter, 0, swtPolygonType.Contour, 2, 0, swtSpindleTurretPosition.RightUpper)
        Dim chain = OnlyChain()
        Assert.Equal(5, chain.Count)
        Assert.IsAssignableFrom(Of Esprit.Arc)(chain.Item(2))
        Assert.IsAssignableFrom(Of Esprit.Arc)(chain.Item(4))
        Assert.Equal(5.0, CType(chain.Item(2), Esprit.Arc).Radius, 6)
    End Sub

    <Fact>
    Public Sub OscillatePolygonMakesOneChainPerSideAndFlipsEverySecond()
        Dim library = NewLibrary()
        library.TurnGeometry.PolygonFeature(4, 0, 10, swtPolygonDriveDiam.OutsideDiameter, 0, swtPolygonType.MillOscillateSingle, 2, 5, swtSpindleTurretPosition.RightUpper)
        Dim sides = Doc.Chains()
        Assert.Equal(4, sides.Count)
        Assert.All(sides, Sub(c) Assert.Equal("Mill Polygon Side", c.Name))
        ' Sides alternate starting unreversed, so with four sides the second and fourth carry
        ' Reverse True, and all four are gathered into one feature set.
        Assert.Equal({False, True, False, True}, sides.Select(Function(c) CBool(Prop(c, "Reverse"))).ToArray)
        Dim featureSet = Assert.Single(PelveRia.Application.EDoc.FeatureSets.Cast(Of Esprit.FeatureSet))
        Assert.Equal("Mill Polygon", featureSet.Name)
    End Sub

    <Fact>
    Public Sub StandardPolygonLeavesEverySideUnreversed()
        ' With inside drive and four sides, 10 reaches the corners instead, so the first flat's
        ' midpoint is 10·cos(π/4), about 7.071, from the axis. Standard reverses no side.
        NewLibrary().TurnGeometry.PolygonFeature(4, 0, 10, swtPolygonDriveDiam.inside, 0, swtPolygonType.MillStandardOscillate, 2, 5, swtSpindleTurretPosition.RightUpper)
        Dim sides = Doc.Chains()
        Assert.Equal(4, sides.Count)
        Assert.All(sides, Sub(c) Assert.False(CBool(Prop(c, "Reverse"))))
        Dim s As Esprit.Segment = sides(0).Item(1)
        Dim a = s.Extremity(EspritConstants.espExtremityType.espExtremityStart), b = s.Extremity(EspritConstants.espExtremityType.espExtremityEnd)
        Assert.Equal(10 * Math.Cos(Math.PI / 4), Math.Sqrt(((a.Y + b.Y) / 2) ^ 2 + ((a.Z + b.Z) / 2) ^ 2), 6)
    End Sub

    <Fact>
    Public Sub ThreadLiesOnTheNominalRadiusOutsideAndTheMinorRadiusInside()
        Dim library = NewLibrary()
        ' The thread takes diameters: the OD thread sits at half of 10, Y 5, and the ID thread at
        ' half of 8.376, Y 4.188. Both run from offset 2 to 2 + 12 = 14.
        library.TurnGeometry.TurnThreadFeature("M10x1.5", 10, 1.5, 10, 8.376, 12, swtThreadLocation.OD, 2, swtSpindleTurretPosition.RightUpper)
        library.TurnGeometry.TurnThreadFeature("M10x1.5", 10, 1.5, 10, 8.376, 12, swtThreadLocation.ID, 2, swtSpindleTurretPosition.RightUpper)
        Dim od = Doc.Chains()(0), id = Doc.Chains()(1)
        Assert.Equal("2,5>14,5", Path(od))
        Assert.Equal("2,4.188>14,4.188", Path(id))
        Assert.Equal("Turn Thread (M10x1.5)", od.Name)
        Assert.Equal(1.5, Prop(od, "Lead", "Thread"))
        Assert.Equal("ID", Prop(id, "Type of Work"))
    End Sub

    <Fact>
    Public Sub DrillAddsTheTipLengthOnlyWhenTheTipIsNotIncluded()
        Dim library = NewLibrary()
        ' Diameter 6 and angle 118 give a tip of 3 / tan(59°), about 1.803, which is added to
        ' depth 10 only when the tip is not included.
        library.TurnGeometry.CenterlineDrill(6, 10, 118, True, 5, swtSpindleTurretPosition.RightUpper, swtCornerBreakType.Chamfer, 8)
        library.TurnGeometry.CenterlineDrill(6, 10, 118, False, 5, swtSpindleTurretPosition.RightUpper, swtCornerBreakType.None, 8)
        Dim drills = PelveRia.Application.EDoc.FeaturePtops.Cast(Of Esprit.FeaturePtop).ToList
        Assert.Equal(10.0, drills(0).Depth, 6)
        Assert.Equal(10 + 3 / Math.Tan(59 * Math.PI / 180), drills(1).Depth, 6)
        Assert.Equal(8.0, drills(0).ChamferDiameter)
        ' The chamfer diameter 8 is kept only with a chamfer break; with None it reads 0 even
        ' though 8 was passed.
        Assert.Equal(0.0, drills(1).ChamferDiameter)
        Assert.Equal("Centerline Drill", drills(0).Name)
        ' BottomAngle is stored in radians, so 118 degrees reads back as about 2.0595.
        Assert.Equal(118 * Math.PI / 180, drills(0).BottomAngle, 6)
    End Sub

    ''' <summary>
    ''' Right_OverSpindle is RightUpper, Back_UnderSpindle LeftUpper, Forward_OverSpindle LeftLower
    ''' and Left_UnderSpindle RightLower. With orientation 2, Right positions start at X 6 on Main
    ''' and Left ones at X 4 on Sub, and Lower ones at Y -10. With orientation 0, the Right
    ''' positions give X -4 on Sub and the Left ones X -6 on Main.
    ''' </summary>
    <Theory>
    <InlineData(2, swtSpindleTurretPosition.RightUpper, "6,10", "Main")>
    <InlineData(2, swtSpindleTurretPosition.Back_UnderSpindle, "4,10", "Sub")>
    <InlineData(2, swtSpindleTurretPosition.Forward_OverSpindle, "4,-10", "Sub")>
    <InlineData(2, swtSpindleTurretPosition.Left_UnderSpindle, "6,-10", "Main")>
    <InlineData(0, swtSpindleTurretPosition.Right_OverSpindle, "-4,10", "Sub")>
    <InlineData(0, swtSpindleTurretPosition.Back_UnderSpindle, "-6,10", "Main")>
    <InlineData(0, swtSpindleTurretPosition.Forward_OverSpindle, "-6,-10", "Main")>
    <InlineData(0, swtSpindleTurretPosition.Left_UnderSpindle, "-4,-10", "Sub")>
    Public Sub SpindleTurretPositionMovesTheFeatureAndNamesItsSpindle(ByVal orientation As Integer, ByVal position As swtSpindleTurretPosition, ByVal start As String, ByVal spindle As String)
        NewLibrary(orientation).TurnGeometry.FaceFeature(10, 0, 5, position, swtCornerBreakType.Chamfer, 1, swtFaceFeatureType.Face)
        Dim chain = OnlyChain()
        ' Only the start of the first element is compared, which is where the break's side and the
        ' sign of Y show.
        Assert.Equal(start, Path(chain).Split(">"c)(0))
        Assert.Equal(spindle, Prop(chain, "Spindle"))
    End Sub

End Class
