Imports System.Windows.Forms
Imports EspritHost

''' <summary>
''' Runs the add-in as the host does: on one thread for every form, with the add-in connected to a
''' stand-in host. Message boxes are answered and their texts kept, so no test waits on one.
''' </summary>
Module AddInHost

    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly uiThread As Threading.Thread = StartThread()
    Private closer As Timer
    ''' <summary>The texts of the message boxes shown, caption and message.</summary>
    Friend ReadOnly Messages As New List(Of String)

    Private Function StartThread() As Threading.Thread
        Dim t As New Threading.Thread(Sub()
                                          For Each a In work.GetConsumingEnumerable
                                              a()
                                          Next
                                      End Sub)
        t.IsBackground = True
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Runs the action on the forms' thread and waits for it; its failure fails the test.</summary>
    Sub OnUI(ByVal action As Action)
        Dim failure As Exception = Nothing
        Using done As New Threading.ManualResetEventSlim
            work.Add(Sub()
                         Try
                             If closer Is Nothing Then
                                 closer = New Timer With {.Interval = 50}
                                 AddHandler closer.Tick, AddressOf CloseMessageBoxes
                                 closer.Start()
                             End If
                             action()
                             System.Windows.Forms.Application.DoEvents()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name.Contains("MessageBox") Then
                Dim text = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(f.Text & ": " & If(text Is Nothing, "", CStr(text.GetValue(f))))
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts the host's main window with a lathe document, which loads the add-in, runs the test
    ''' on it, and closes the window, which unloads the add-in.
    ''' </summary>
    Sub WithHost(ByVal test As Action(Of HostApplication, MainWindow))
        OnUI(Sub()
                 Dim app As New HostApplication()
                 Dim window As New MainWindow(app, GetType(PelveRia.AddIn.Connect).Assembly.Location)
                 Messages.Clear()
                 window.Show()
                 Try
                     Assert.Contains("Add-in loaded", app.OutputWindow.AllText)
                     test(app, window)
                 Finally
                     window.Close()
                     window.Dispose()
                 End Try
             End Sub)
    End Sub

    Function Toolbar(ByVal app As HostApplication) As HostToolBar
        Return app.ToolBars("PelveRia")
    End Function

    ''' <summary>Clicks the toolbar button of the command and gives the panel it opened.</summary>
    Function OpenPanel(ByVal app As HostApplication, ByVal command As String) As Form
        Dim bar = Toolbar(app)
        For i = 1 To bar.Count
            If bar(i).Name = command Then bar(i).Click()
        Next
        Return CType(app.ProjectManager.PMTabs.ActiveTab, HostPMTab)?.Content
    End Function

    ''' <summary>Types the text into the named field of the panel.</summary>
    Sub Type(ByVal panel As Form, ByVal field As String, ByVal text As String)
        Dim edit = CType(panel.Controls.Find(field, True).Single, DevExpress.XtraEditors.BaseEdit)
        edit.EditValue = text
        panel.ValidateChildren()
    End Sub

    Sub Choose(ByVal panel As Form, ByVal field As String, ByVal index As Integer)
        CType(panel.Controls.Find(field, True).Single, DevExpress.XtraEditors.ImageComboBoxEdit).SelectedIndex = index
    End Sub

    Sub Click(ByVal panel As Form, ByVal button As String)
        CType(panel.Controls.Find(button, True).Single, Button).PerformClick()
    End Sub

    Function ErrorOf(ByVal panel As Form, ByVal field As String) As String
        Dim provider = panel.GetType.GetProperty("DxErrorProvider1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return CType(provider.GetValue(panel), DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider).GetError(panel.Controls.Find(field, True).Single)
    End Function

End Module
