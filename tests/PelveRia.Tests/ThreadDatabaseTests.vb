Imports EspritHost

Public Class ThreadDatabaseTests

    <Fact>
    Public Sub ReadsTheTablesFromTheHostsFolderAndFromAGivenPath()
        Dim app As New HostApplication()
        Dim fromHost As New ThreadDB.Database(app)
        Dim folder = app.Configuration.GetFileDirectory(CType(12, EspritConstants.espFileType))
        Dim fromPath As New ThreadDB.Database(IO.Path.Combine(folder, "UThreadTables.xml"), "")
        For Each db In {fromHost, fromPath}
            Dim metric = db.ThreadTables.Single(Function(t) t.Name = "ISO Metric")
            Dim m10 = metric.Threads.Single(Function(t) t.Designation = "M10x1.5")
            Assert.Equal(1.5, m10.LeadMetric)
            Assert.Equal(10.0, m10.NominalDiameterMetric)
            Assert.NotEqual(Guid.Empty, m10.ID)
            Assert.Contains(db.ThreadTables, Function(t) t.Name = "Unified Coarse")
        Next
    End Sub

    <Fact>
    Public Sub AMissingFileIsReportedByName()
        Dim ex = Assert.Throws(Of Exception)(Function() New ThreadDB.Database(IO.Path.Combine(IO.Path.GetTempPath, "UThreadTables.xml"), ""))
        Assert.Contains("Unable to open the file", ex.Message)
        Assert.Contains("UThreadTables.xml", ex.Message)
    End Sub

End Class
