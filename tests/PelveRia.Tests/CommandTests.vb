Imports EspritHost

''' <summary>
''' Each toolbar command run as the host runs it: the button opens the panel, values are typed into
''' its fields, Accept builds the feature, and the document is read.
''' </summary>
Public Class CommandTests

    ''' <summary>
    ''' Single makes the test fail when the document holds no chain of that name or more than one.
    ''' </summary>
    Private Shared Function Feature(ByVal name As String) As Esprit.FeatureChain
        Return Chains().Single(Function(c) c.Name = name)
    End Function

    <Fact>
    Public Sub FaceEvaluatesTypedExpressionsAndBuildsTheFace()
        WithHost(Sub(app, window)
                     Dim panel = OpenPanel(app, "Face Feature")
                     ' The expected path fits only a diameter of 7, that is 2*3.5 with the comma
                     ' read as the decimal point, giving radius 3.5. Zero offset 5 puts the face
                     ' at X 5.
                     Type(panel, "edtTopDiam", "2*3,5")
                     Type(panel, "edtBotDiam", "0")
                     Type(panel, "edtZeroOffset", "5")
                     Choose(panel, "edtTopCBType", 1)
                     Type(panel, "edtTopCBDim", "0.5")
                     Click(panel, "btnAccept")
                     ' The 0.5 chamfer runs from (5.5, 3.5) at the top radius to (5, 3), and the
                     ' face then goes down to the axis because the bottom diameter is 0.
                     Assert.Equal("5.5,3.5>5,3 5,3>5,0", Path(Feature("Turn Face")))
                     Assert.Empty(Messages)
                 End Sub)
    End Sub

    <Fact>
    Public Sub CutOffStartsAtTheStockLength()
        WithHost(Sub(app, window)
                     Dim panel = OpenPanel(app, "Cut Off Feature")
                     ' The panel opens with its zero offset already set to the document's part
                     ' stock length, and both are compared as text.
                     Assert.Equal(CStr(app.Document.LatheMachineSetup.PartStockLength), CStr(CType(panel.Controls.Find("edtZeroOffset", True)(0), DevExpress.XtraEditors.BaseEdit).EditValue))
                     Type(panel, "edtTopDiam", "20")
                     Choose(panel, "edtTopCBType", 1)
                     Type(panel, "edtTopCBDim", "1")
                     Click(panel, "btnAccept")
                     Dim stock = app.Document.LatheMachineSetup.PartStockLength
                     ' Diameter 20 gives radius 10, and the cut-off chamfer of 1 starts on the
                     ' stock side. With a stock length of 50 the path would be 49,10>50,9
                     ' 50,9>50,0.
                     Assert.Equal(String.Format(Globalization.CultureInfo.InvariantCulture, "{0},10>{1},9 {1},9>{1},0", stock - 1, stock), Path(Feature("Turn Cut Off")))
                 End Sub)
    End Sub

    ''' <summary>
    ''' Location indexes 0, 1 and 2 pick the OD, ID and Face grooves, as the expected names show,
    ''' and only the start of each chain is checked.
    ''' </summary>
    <Theory>
    <InlineData(0, "Turn OD Groove", "4.5,10>5,9.5")>
    <InlineData(1, "Turn ID Groove", "4.5,10>5,10.5")>
    <InlineData(2, "Turn Face Groove", "5,9.5>5.5,10")>
    Public Sub GrooveBuildsTheGrooveOfTheChosenLocation(ByVal location As Integer, ByVal name As String, ByVal firstElement As String)
        WithHost(Sub(app, window)
                     Dim panel = OpenPanel(app, "Groove Feature")
                     Choose(panel, "edtGrooveLocation", location)
                     Type(panel, "edtWidth", "3")
                     Type(panel, "edtTopDiam1", "20")
                     ' An ID groove cuts outwards from the bore, so its bottom diameter 26 is
                     ' larger than the top 20, while the OD and Face grooves use 14.
                     Type(panel, "edtBottomDiam", If(location = 1, "26", "14"))
                     Type(panel, "edtInnerDiam", "20")
                     Type(panel, "edtOuterDiam", "28")
                     Type(panel, "edtWall1", "2")
                     Type(panel, "edtZOffset", "5")
                     Choose(panel, "edtTopCBType", 1)
                     Type(panel, "edtTopCBDim", "0.5")
                     Choose(panel, "edtBotCBType", 1)
                     Type(panel, "edtBotCBDim", "0.5")
                     Click(panel, "btnAccept")
                     ' With radius 10 and offset 5, the OD chamfer goes from (4.5, 10) down to (5,
                     ' 9.5) and the ID one up to (5, 10.5). The face groove starts at (5, 9.5) and
                     ' rises to radius 10.
                     Assert.StartsWith(firstElement, Path(Feature(name)))
                     Assert.Empty(Messages)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Contour builds the hexagon as one chain, while Oscillate and Standard build one chain per
    ''' side, six here.
    ''' </summary>
    <Theory>
    <InlineData(0, 1)>
    <InlineData(1, 6)>
    <InlineData(2, 6)>
    Public Sub PolygonBuildsContourOscillateOrStandardSides(ByVal polygonType As Integer, ByVal chainCount As Integer)
        WithHost(Sub(app, window)
                     Dim panel = OpenPanel(app, "Polygon Feature")
                     Choose(panel, "edtFeatureType", polygonType)
                     Choose(panel, "edtDriveDiam", 1)
                     Type(panel, "edtNumSides", "6")
                     Type(panel, "edtDiam", "20")
                     Type(panel, "edtDistance", "17")
                     Type(panel, "edtBaseAngle", "0")
                     Type(panel, "edtDepth", "2")
                     Type(panel, "edtZeroOffset", "5")
                     Click(panel, "btnAccept")
                     Assert.Equal(chainCount, Chains().Count)
                     Assert.All(Chains(), Sub(c) Assert.StartsWith("Mill Polygon", c.Name))
                     Assert.Empty(Messages)
                 End Sub)
    End Sub

    <Fact>
    Public Sub ThreadTakesTheRowChosenFromTheThreadTables()
        WithHost(Sub(app, window)
                     Dim panel = OpenPanel(app, "Thread Feature")
                     Dim chooser As System.Windows.Forms.Form = Nothing
                     ' The timer polls the open forms every 50 ms for the thread chooser, picks
                     ' the M10x1.5 row and presses Import. It is started before the click, and
                     ' chooser is set at the assert only if a tick found the form before the click
                     ' returned.
                     Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                     AddHandler timer.Tick, Sub()
                                                chooser = System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).FirstOrDefault(Function(f) f.Name = "frmThreadSelect")
                                                If chooser Is Nothing Then Return
                                                timer.Stop()
                                                Dim grid = chooser.Controls.Find("GridControl1", True).Single.Controls.OfType(Of System.Windows.Forms.DataGridView).Single
                                                ' Rows are matched by the ThreadInfo in their Tag,
                                                ' not by cell text, and Single fails when the table
                                                ' has no such row or several.
                                                grid.CurrentCell = grid.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single(Function(r) CType(r.Tag, ThreadDB.ThreadInfo).Designation = "M10x1.5").Cells(0)
                                                Click(chooser, "btnImport")
                                            End Sub
                     timer.Start()
                     Click(panel, "btnThreadSelect")
                     Assert.NotNull(chooser)
                     Type(panel, "edtLength", "12")
                     Type(panel, "edtZOffset", "2")
                     Choose(panel, "edtThreadLocation", 0)
                     Click(panel, "btnAccept")
                     Dim thread = Feature("Turn Thread (M10x1.5)")
                     ' Offset 2 plus length 12 makes the thread run from X 2 to X 14, at radius 5,
                     ' half of the M10 diameter, for location 0.
                     Assert.Equal("2,5>14,5", Path(thread))
                     ' The lead 1.5 comes from the chosen table row and is stored in the feature's
                     ' Thread property folder.
                     Assert.Equal(1.5, CDbl(Prop(thread, "Lead", "Thread")))
                 End Sub)
    End Sub

    <Fact>
    Public Sub CenterlineDrillPutsADrillPointOnTheAxis()
        WithHost(Sub(app, window)
                     Dim panel = OpenPanel(app, "Centerline Drill Feature")
                     Type(panel, "edtDiameter", "6")
                     Type(panel, "edtDepth", "10")
                     Type(panel, "edtBotAgle", "118")
                     Type(panel, "edtZeroOffset", "5")
                     Click(panel, "btnAccept")
                     ' The drill is a point feature, not a chain, so it is read from FeaturePtops.
                     ' Its point sits at the zero offset X 5 on the axis, at Y 0.
                     Dim drill = Assert.Single(app.Document.FeaturePtops.Cast(Of Esprit.FeaturePtop))
                     Assert.Equal(6.0, drill.Diameter)
                     Assert.Equal("5,0", Pt(CType(drill.Item(1), Esprit.Point)))
                 End Sub)
    End Sub

    <Fact>
    Public Sub SegmentSplitsTheSelectedChainAndListsCollisions()
        WithHost(Sub(app, window)
                     Dim doc = app.Document
                     ' frmSegment takes the first item of the selection when it loads, so the
                     ' chain is built and selected before the panel opens.
                     Dim bar = doc.FeatureChains.Add(doc.GetPoint(0, 5, 0))
                     bar.Add(doc.GetSegment(doc.GetPoint(0, 5, 0), doc.GetPoint(10, 5, 0)))
                     bar.Name = "Bar"
                     doc.Select(bar)
                     Dim panel = OpenPanel(app, "Segment")
                     ' Add accepts only a distance above 0. A distance of 4 splits the 10-long
                     ' chain into 0 to 4 and 4 to 10, and the new chains' names end in _Bar.
                     Type(panel, "edtDistance", "4")
                     Click(panel, "btnAdd")
                     Click(panel, "btnAccept")
                     Assert.Equal({"0,5>4,5", "4,5>10,5"}, Chains().Where(Function(c) c.Name.EndsWith("_Bar")).Select(Function(c) Path(c)).ToArray)
                     ' Both operations are added after the split and use the same chain, so the
                     ' collision check must report them as a pair in the output window.
                     doc.AddOperation(bar, "Op 1")
                     doc.AddOperation(bar, "Op 2")
                     Click(panel, "btnCollisions")
                     Assert.Contains("Op 1 and Op 2 Collide", app.OutputWindow.AllText)
                 End Sub)
    End Sub

End Class
