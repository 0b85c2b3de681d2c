Imports EspritHost

Public Class ThreadDatabaseTests

    <Fact>
    Public Sub ReadsTheTablesFromTheHostsFolderAndFromAGivenPath()
        ' The tables must load the same way whether the database is built from the host
        ' application or from the file path in the host's folder.
        Dim app As New HostApplication()
        Dim fromHost As New ThreadDB.Database(app)
        ' The folder comes from the host configuration, and the path form reads UThreadTables.xml
        ' from it.
        Dim folder = app.Configuration.GetFileDirectory(CType(12, EspritConstants.espFileType))
        Dim fromPath As New ThreadDB.Database(IO.Path.Combine(folder, "UThreadTables.xml"), "")
        For Each db In {fromHost, fromPath}
            Dim metric = db.ThreadTables.Single(Function(t) t.Name = "ISO Metric")
            Dim m10 = metric.Threads.Single(Function(t) t.Designation = "M10x1.5")
            Assert.Equal(1.5, m10.LeadMetric)
            Assert.Equal(10.0, m10.NominalDiameterMetric)
            ' Each loaded thread must carry a non-empty ID.
            Assert.NotEqual(Guid.Empty, m10.ID)
            Assert.Contains(db.ThreadTables, Function(t) t.Name = "Unified Coarse")
        Next
    End Sub

    <Fact>
    Public Sub AMissingFileIsReportedByName()
        ' No UThreadTables.xml is expected directly in the temp folder, so the constructor must
        ' throw with the file name in its message.
        Dim ex = Assert.Throws(Of Exception)(Function() New ThreadDB.Database(IO.Path.Combine(IO.Path.GetTempPath, "UThreadTables.xml"), ""))
        Assert.Contains("Unable to open the file", ex.Message)
        Assert.Contains("UThreadTables.xml", ex.Message)
    End Sub

    ''' <summary>A new folder with a thread table file of one table, "Blank Test", whose one thread has an empty ID and designation.</summary>
    Friend Shared Function WriteBlankTable() As String
        ' The folder gets a fresh random name, so each call writes its own file.
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)).FullName
        ' Blank_x0020_Test is the XML-encoded form of the table name Blank Test, and the empty ID,
        ' the empty designation and the point-decimal lead are what the culture test loads.
        IO.File.WriteAllText(IO.Path.Combine(folder, "UThreadTables.xml"), "<?xml version=""1.0""?><NewDataSet><Blank_x0020_Test><ID /><Designation></Designation><LeadMetric>1.5</LeadMetric></Blank_x0020_Test></NewDataSet>")
        Return folder
    End Function

    <Fact>
    Public Sub EmptyFieldsAndPointDecimalsLoadInAnyCulture()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' German culture uses a comma as its decimal separator, so reading "1.5" under it would
        ' not give 1.5, yet the load must still produce 1.5.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim thread = New ThreadDB.Database(IO.Path.Combine(WriteBlankTable(), "UThreadTables.xml"), "").ThreadTables.Single(Function(t) t.Name = "Blank Test").Threads.Single
            Assert.Equal(1.5, thread.LeadMetric)
            Assert.Equal("", thread.Designation)
        Finally
            ' Restoring the culture in Finally keeps later tests on this thread from running under
            ' de-DE.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

End Class
