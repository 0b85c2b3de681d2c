Imports EspritConstants
Imports Esprit
Imports System.Drawing

Partial Class CommandManager
    Implements IDisposable

#Region "Declarations"

    Private _toolBar As ToolBar
    Private _toolBarName As String
    Private commandList As List(Of AddInCommand)

    Private disposedValue As Boolean

#End Region

#Region "Methods and Functions"

    ''' <summary>
    ''' Commands already initialized are skipped, so calling this again adds no duplicate
    ''' commands or buttons.
    ''' </summary>
    Private Sub InitializeCommands()
        For Each command As AddInCommand In commandList
            If Not command.Initialized Then command.InitializeCommand(_toolBar)
        Next
    End Sub

    Private Sub InitializeToolBar()
        Try
            'loop through each toolbar and check to see if the PelveRia bar exists
            For Each tBar As ToolBar In Connect.EApp.ToolBars
                ' If no toolbar has this name, _toolBar stays Nothing and a new one is added
                ' below.
                If tBar.Name = _toolBarName Then
                    _toolBar = Connect.EApp.ToolBars(_toolBarName)
                End If
            Next

            'since the toolbar was not found, it needs created
            If _toolBar Is Nothing Then
                _toolBar = Connect.EApp.ToolBars.Add(_toolBarName)
                _toolBar.Dock(EspritConstants.espToolBarPosition.espToolBarPosEastAny)
            End If
        Catch ex As Exception
            ' Any API failure while finding or adding the toolbar surfaces as this single
            ' error.
            Throw New Exception("Unable to create the PelveRia toolbar", ex)
        End Try

        'display the toolbar
        _toolBar.Visible = Connect.EApp.Visible
    End Sub

    Private Sub ClearToolBar()
        ' Runs from last to first because removing an item shifts the indexes of those after
        ' it.
        For i As Integer = _toolBar.Count To 1 Step -1
            Try
                _toolBar.Remove(i)
            Catch ex As Exception
                'if an error occurs, just carry on. It may have been an unsupported toolbar control
                'or the control may have already been deleted
            End Try
        Next
    End Sub

    Private Sub _eApp_AfterDocumentClose()
        ' Buttons stay disabled while no document is open.
        EnableToolbar(False)
    End Sub

    Private Sub _eApp_AfterDocumentOpen(ByVal FileName As String)
        EnableToolbar(True)
    End Sub

    Private Sub EnableToolbar(ByVal enable As Boolean)
        ' Toolbar items are indexed from 1 to Count.
        For i As Integer = 1 To _toolBar.Count
            _toolBar.Item(i).Enabled = enable
        Next
    End Sub

#End Region

#Region "IDisposable Support"

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
