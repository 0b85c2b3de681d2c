Partial Friend MustInherit Class cmdPMTab
    Inherits AddInCommand

#Region "Declarations"

    Private _pmTab As Esprit.PMTab
    Private _oldWidth As Integer
    Private WithEvents _edoc As Esprit.Document
    Private _icon As Icon
    Protected Friend WithEvents form As System.Windows.Forms.Form

    Private disposedValue As Boolean = False        ' To detect redundant calls


    Protected Friend MustOverride ReadOnly Property tabCaption() As String
    Protected Friend MustOverride ReadOnly Property tabIcon() As String
    Protected Friend MustOverride ReadOnly Property pmWidth() As Integer
    Protected Friend MustOverride Function InstantiateForm() As System.Windows.Forms.Form
#End Region

    ''' <summary>
    ''' Opens this command's panel as a project manager tab, or reactivates it if it is already
    ''' open. Nothing happens when no document is open.
    ''' </summary>
    Friend Overrides Sub ExecuteCommand()

        Try
            ' Assigning _edoc moves the mode-change subscription to the current document.
            If Not Connect.EApp.Document Is Nothing Then
                'set the document being used to the document of the add-in
                _edoc = Connect.EApp.Document

                'check that the mode is lathe mode. If not display message explaining.
                If _edoc.MachiningMode <> EspritConstants.espMachiningMode.espTurningMode Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Lathe machine setup was not found" & vbNewLine & "This program is designed for lathe setups only")
                    _edoc = Nothing
                    Return
                End If

                'display the project management window
                _eApp.ProjectManager.Visible = True

                'see if the tab has already been created, if so display that tab
                Dim tabquery = From pmTab As Esprit.PMTab In _eApp.ProjectManager.PMTabs
                               Where pmTab.Caption = tabCaption

                ' One tab per caption; a second run activates the existing tab instead of
                ' creating another form.
                If tabquery.Count = 0 Then
                    ' Saved so that closing the form can restore the pane width.
                    _oldWidth = _eApp.ProjectManager.Width

                    'set the icon you want to display
                    _icon = New Icon(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & tabIcon))

                    'instantiate and initialize the form
                    form = InstantiateForm()

                    'setup the tab
                    _pmTab = _eApp.ProjectManager.PMTabs.Add(form.Handle.ToInt32, tabCaption, _icon.Handle)

                    'show the tab
                    form.Show()

                    'set the window parent that the form is a sub-control of the pane
                    Win32.SetParent(form.Handle.ToInt32, _eApp.ProjectManager.PMTabs.HWND)

                    'turn the visibility on
                    _eApp.ProjectManager.PMTabs.ActiveTab = _pmTab
                Else
                    'set the visibility to on
                    _eApp.ProjectManager.PMTabs.ActiveTab = tabquery.First
                End If

                'update the size to make it display right
                With _eApp.ProjectManager
                    ' For example, a 250 pane with pmWidth 300 becomes 300, while a 400 pane
                    ' is left at 400.
                    If .Width < pmWidth Then .Move(.Left, .Top, pmWidth, .Height)
                End With
            End If
        Catch ex As Exception
            ' Any failure in opening the panel is reported here and is not rethrown.
            DevExpress.XtraEditors.XtraMessageBox.Show(String.Format("There was an error executing the {0} command", name), "PelveRia Command Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub eApp_AfterDocumentClose()
        _edoc = Nothing
        If Not form Is Nothing Then form.Close()
    End Sub

    ''' <summary>
    ''' Closing the form raises FormClosed, which removes the tab, restores the pane width and ends
    ''' this subscription until the command runs again.
    ''' </summary>
    Private Sub _edoc_OnMachineModeChange(ByVal MachineMode As EspritConstants.espMachiningMode) Handles _edoc.OnMachineModeChange
        'check that the mode is lathe mode. If not display message explaining.
        If _edoc.MachiningMode <> EspritConstants.espMachiningMode.espTurningMode Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Lathe machine setup was not found" & vbNewLine & "This program is designed for lathe setups only")

            'close the form
            If Not form Is Nothing Then form.Close()
        End If
    End Sub

    Private Sub _form_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles form.FormClosed
        ' The tab is removed by its window handle, so it relies on _pmTab set when the tab was
        ' created.
        _eApp.ProjectManager.PMTabs.Remove(_pmTab.HWND)
        _icon.Dispose()
        _edoc = Nothing

        'reset the size of the pm window
        With _eApp.ProjectManager
            ' Restores the width saved when the tab was created.
            .Move(.Left, .Top, _oldWidth, .Height)
        End With
    End Sub
End Class
