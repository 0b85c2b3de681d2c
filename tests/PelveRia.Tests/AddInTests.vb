Imports EspritHost

Public Class AddInTests

    <Fact>
    Public Sub ConnectingAddsSevenButtonsAndCommandsAndDisconnectingRemovesThem()
        WithHost(Sub(app, window)
                     Dim bar = Toolbar(app)
                     ' Host toolbar items are indexed from 1 to Count, and the expected order is
                     ' the order in which CommandManager lists its commands, which get user IDs 1
                     ' to 7.
                     Dim names = Enumerable.Range(1, bar.Count).Select(Function(i) bar(i).Name).ToArray
                     Assert.Equal({"Face Feature", "Cut Off Feature", "Groove Feature", "Polygon Feature", "Thread Feature", "Centerline Drill Feature", "Segment"}, names)
                     Assert.Equal(7, app.AddIn.Commands.Values.Select(Function(c) c.UserId).Distinct.Count)
                     ' The host takes bitmaps as file paths, and ToolBarHelper writes each
                     ' embedded bitmap to the temporary folder, so the path must name an existing
                     ' file.
                     Assert.True(IO.File.Exists(bar(1).SmallBitmap))
                     Assert.Empty(Messages)

                     Dim panel = OpenPanel(app, "Face Feature")
                     Choose(panel, "edtTopCBType", 1)
                     Type(panel, "edtTopCBDim", "0.75")
                     ' Closing the window unloads the add-in, and CommandManager disposes each
                     ' command and clears the toolbar, as the next two asserts check.
                     window.Close()
                     Assert.Empty(app.AddIn.Commands)
                     Assert.Equal(0, bar.Count)
                     ' The newest user.config anywhere under local application data is taken as
                     ' the one just written, and the 0.75 typed above must appear in it.
                     Dim settingsFile = IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", IO.SearchOption.AllDirectories).OrderBy(Function(f) IO.File.GetLastWriteTime(f)).Last
                     Assert.Contains("<value>0.75</value>", IO.File.ReadAllText(settingsFile))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ButtonsFollowTheDocument()
        WithHost(Sub(app, window)
                     Dim bar = Toolbar(app)
                     app.CloseDocument()
                     ' The buttons follow the AfterDocumentClose and AfterDocumentOpen events that
                     ' CommandManager subscribes to in its constructor.
                     Assert.All(Enumerable.Range(1, bar.Count), Sub(i) Assert.False(bar(i).Enabled))
                     app.NewDocument()
                     Assert.All(Enumerable.Range(1, bar.Count), Sub(i) Assert.True(bar(i).Enabled))
                 End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationWritesTheAddInKeyAndUnregistrationDeletesIt()
        PelveRia.AddIn.Connect.RegisterFunction(GetType(PelveRia.AddIn.Connect))
        ' The key is searched for through the whole SOFTWARE tree, so the test does not depend on
        ' the path under which registration writes it.
        Dim key = FindKey(Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE"), "PelveRia.AddIn.Connect")
        Assert.NotNull(key)
        Assert.Equal(1, key.GetValue("LoadBehavior"))
        Assert.StartsWith("PelveRia v", CStr(key.GetValue("FriendlyName")))
        Assert.Equal("Automation Utilities for Swiss Machining", key.GetValue("Description"))
        PelveRia.AddIn.Connect.UnregisterFunction(GetType(PelveRia.AddIn.Connect))
        Assert.Null(FindKey(Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE"), "PelveRia.AddIn.Connect"))
    End Sub

    ''' <summary>
    ''' The search is depth first and case-insensitive, and it returns the first subkey with the
    ''' name. A parent of Nothing, as OpenSubKey gives for a key that is absent, ends that branch.
    ''' </summary>
    Private Function FindKey(ByVal parent As Microsoft.Win32.RegistryKey, ByVal name As String) As Microsoft.Win32.RegistryKey
        If parent Is Nothing Then Return Nothing
        For Each subName In parent.GetSubKeyNames
            Dim found = If(String.Equals(subName, name, StringComparison.OrdinalIgnoreCase), parent.OpenSubKey(subName), FindKey(parent.OpenSubKey(subName), name))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

End Class
