Imports EspritHost

''' <summary>
''' The rules every panel follows in the project manager, and the checks of its fields.
''' </summary>
Public Class PanelRulesTests

    ''' <summary>
    ''' Each test runs inside WithHost, which hands the lambda the host application and its window,
    ''' and checks the outcome through the project manager's tabs, its width and the collected
    ''' Messages.
    ''' </summary>
    <Fact>
    Public Sub APanelOpensOneTabPerCaptionAndClosingItRestoresThePane()
        WithHost(Sub(app, window)
                     Dim pm = app.ProjectManager
                     ' Opening a panel and closing it at once must remove its tab and put the pane
                     ' width back to 250.
                     OpenPanel(app, "Face Feature").Close()
                     Assert.Empty(pm.PMTabs.Cast(Of HostPMTab))
                     Assert.Equal(250, pm.Width)
                     ' While a panel is open, the pane is widened to 300.
                     Dim face = OpenPanel(app, "Face Feature")
                     Assert.Equal(300, pm.Width)
                     OpenPanel(app, "Cut Off Feature")
                     ' Asking again for a caption that is already open returns the same panel
                     ' object rather than adding a second tab.
                     Assert.Same(face, OpenPanel(app, "Face Feature"))
                     ' Captions drop the " Feature" suffix and keep the order in which panels were
                     ' first opened, so Face stays ahead of Cut Off even though it was asked for
                     ' again last.
                     Assert.Equal({"Face", "Cut Off"}, pm.PMTabs.Cast(Of HostPMTab).Select(Function(t) t.Caption).ToArray)
                 End Sub)
    End Sub

    <Fact>
    Public Sub OutsideTurningModeNoPanelOpensAndLeavingTurningClosesIt()
        WithHost(Sub(app, window)
                     Dim pm = app.ProjectManager
                     ' Groove is opened first so that the switch to milling has a panel to close.
                     OpenPanel(app, "Groove Feature")
                     ' Leaving turning mode must close the open panel and return the pane to 250.
                     app.Document.MachiningMode = EspritConstants.espMachiningMode.espMillingMode
                     Assert.Empty(pm.PMTabs.Cast(Of HostPMTab))
                     Assert.Equal(250, pm.Width)
                     ' In milling mode a request for another panel is refused, and no tab is
                     ' added.
                     OpenPanel(app, "Thread Feature")
                     Assert.Empty(pm.PMTabs.Cast(Of HostPMTab))
                     ' Over the mode switch and the refused opening, exactly two messages are
                     ' expected, each naming the missing lathe setup.
                     Assert.Equal(2, Messages.Count)
                     Assert.All(Messages, Sub(m) Assert.Contains("Lathe machine setup was not found", m))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ClosingTheDocumentClosesThePanel()
        WithHost(Sub(app, window)
                     OpenPanel(app, "Polygon Feature")
                     ' Closing the document, with no call on the panel itself, must still empty
                     ' the tab list.
                     app.CloseDocument()
                     Assert.Empty(app.ProjectManager.PMTabs.Cast(Of HostPMTab))
                 End Sub)
    End Sub

    <Fact>
    Public Sub AFieldBelowItsMinimumShowsItsErrorAndNothingIsBuilt()
        WithHost(Sub(app, window)
                     Dim panel = OpenPanel(app, "Centerline Drill Feature")
                     ' A diameter of 0 is below its minimum and an empty depth is also refused,
                     ' while a bottom angle of 118 is accepted.
                     Type(panel, "edtDiameter", "0")
                     Type(panel, "edtDepth", "")
                     Type(panel, "edtBotAgle", "118")
                     Click(panel, "btnAccept")
                     Assert.NotEqual("", ErrorOf(panel, "edtDiameter"))
                     Assert.NotEqual("", ErrorOf(panel, "edtDepth"))
                     Assert.Equal("", ErrorOf(panel, "edtBotAgle"))
                     ' A refused Accept must add no feature to the document.
                     Assert.Empty(app.Document.FeaturePtops.Cast(Of Object))
                     ' Typing a valid diameter clears its error at once, without another Accept,
                     ' so errors follow edits as well as the button.
                     Type(panel, "edtDiameter", "6")
                     Assert.Equal("", ErrorOf(panel, "edtDiameter"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub PolygonSidesMustBeMoreThanOne()
        WithHost(Sub(app, window)
                     Dim panel = OpenPanel(app, "Polygon Feature")
                     ' With one side the Accept is refused, and the refusal must leave no chain
                     ' behind.
                     Type(panel, "edtNumSides", "1")
                     Click(panel, "btnAccept")
                     Assert.NotEqual("", ErrorOf(panel, "edtNumSides"))
                     Assert.Empty(Chains())
                 End Sub)
    End Sub

    <Fact>
    Public Sub AFieldHiddenWithAnErrorNoLongerBlocksTheFeature()
        WithHost(Sub(app, window)
                     Dim face = OpenPanel(app, "Face Feature")
                     ' Choosing type 1 and then going back to 0 leaves 50 in edtTopCBDim while
                     ' that field is hidden, and Accept must still build the face.
                     Choose(face, "edtTopCBType", 1)
                     Type(face, "edtTopCBDim", "50")
                     Choose(face, "edtTopCBType", 0)
                     Type(face, "edtTopDiam", "20")
                     Click(face, "btnAccept")
                     Dim polygon = OpenPanel(app, "Polygon Feature")
                     ' The polygon repeats the same pattern: depth -1 is typed under feature type
                     ' 0, then type 1 hides that field before valid sides and a diameter are
                     ' given.
                     Choose(polygon, "edtFeatureType", 0)
                     Type(polygon, "edtDepth", "-1")
                     Choose(polygon, "edtFeatureType", 1)
                     Type(polygon, "edtNumSides", "6")
                     Type(polygon, "edtDiam", "20")
                     Click(polygon, "btnAccept")
                     ' Both features must have been built, which shows as a Turn Face chain and a
                     ' chain whose name starts with Mill Polygon.
                     Assert.Contains(Chains(), Function(c) c.Name = "Turn Face")
                     Assert.Contains(Chains(), Function(c) c.Name.StartsWith("Mill Polygon"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub AnIdGrooveKeepsItsTypedDiametersForTheNextOpening()
        WithHost(Sub(app, window)
                     Dim panel = OpenPanel(app, "Groove Feature")
                     ' Location 1 selects the ID groove this test is about, and the two diameters
                     ' are typed but never accepted.
                     Choose(panel, "edtGrooveLocation", 1)
                     Type(panel, "edtTopDiam1", "21")
                     Type(panel, "edtBottomDiam", "27")
                     ' Closing without Accept must still keep the typed values, which the reopened
                     ' panel shows as strings in each editor's EditValue.
                     panel.Close()
                     panel = OpenPanel(app, "Groove Feature")
                     Assert.Equal("21", CStr(CType(panel.Controls.Find("edtTopDiam1", True).Single, DevExpress.XtraEditors.BaseEdit).EditValue))
                     Assert.Equal("27", CStr(CType(panel.Controls.Find("edtBottomDiam", True).Single, DevExpress.XtraEditors.BaseEdit).EditValue))
                 End Sub)
    End Sub

    <Fact>
    Public Sub TheThreadChooserOpensWhenItsTablesAreMissingOrLackTheSavedOne()
        WithHost(Sub(app, window)
                     Dim panel = OpenPanel(app, "Thread Feature")
                     ' A Windows Forms timer ticks on the UI thread, so every 50 ms it can find
                     ' the chooser by its form name and press btnImport while the click that
                     ' opened it is still running.
                     Using timer As New System.Windows.Forms.Timer With {.Interval = 50}
                         AddHandler timer.Tick, Sub()
                                                    Dim chooser = System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).FirstOrDefault(Function(f) f.Name = "frmThreadSelect")
                                                    If chooser IsNot Nothing Then Click(chooser, "btnImport")
                                                End Sub
                         timer.Start()
                         ' This is a random path under the temp folder that is never created, so
                         ' loading the tables fails with one message.
                         app.Configuration.ThreadTablesDirectory = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)
                         Click(panel, "btnThreadSelect")
                         Assert.Contains("Unable to load threading database", Assert.Single(Messages))
                         ' The new folder's only table holds a thread with an empty ID, so it
                         ' lacks the saved thread, and this opening must add no further message.
                         app.Configuration.ThreadTablesDirectory = ThreadDatabaseTests.WriteBlankTable()
                         Click(panel, "btnThreadSelect")
                     End Using
                     ' After the timer is disposed, there must still be only the one load message.
                     Assert.Single(Messages)
                 End Sub)
    End Sub

    <Fact>
    Public Sub SegmentWithoutASelectedChainAsksForOne()
        WithHost(Sub(app, window)
                     ' Unlike the feature panels, Segment needs a selected chain first, so
                     ' OpenPanel returns Nothing and a single prompt is shown.
                     Assert.Null(OpenPanel(app, "Segment"))
                     Assert.Contains("Please select a feature chain and try again", Assert.Single(Messages))
                 End Sub)
    End Sub

End Class
