''' <summary>
''' Builds the add-in's toolbar and its seven commands, and follows the host's documents so that
''' the buttons work only while one is open.
''' </summary>
Partial Class CommandManager

    Friend Sub New()
        _toolBarName = "PelveRia"
        commandList = New List(Of AddInCommand) From {
            New cmdFace(1), New cmdCutOff(2), New cmdGroove(3), New cmdPolygon(4),
            New cmdThread(5), New cmdCenterDrill(6), New cmdSegmentation(7)}
        InitializeToolBar()
        InitializeCommands()
        AddHandler Connect.EApp.AfterDocumentOpen, AddressOf _eApp_AfterDocumentOpen
        AddHandler Connect.EApp.AfterDocumentClose, AddressOf _eApp_AfterDocumentClose
    End Sub

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not disposedValue Then
            RemoveHandler Connect.EApp.AfterDocumentOpen, AddressOf _eApp_AfterDocumentOpen
            RemoveHandler Connect.EApp.AfterDocumentClose, AddressOf _eApp_AfterDocumentClose
            For Each command As AddInCommand In commandList
                command.Dispose()
            Next
            ClearToolBar()
        End If
        disposedValue = True
    End Sub

End Class
