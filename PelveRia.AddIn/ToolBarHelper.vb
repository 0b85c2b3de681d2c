''' <summary>
''' Adds a command's button to a host toolbar. The host takes bitmaps as files, so the embedded
''' bitmaps are written out to the temporary folder first.
''' </summary>
Friend Class ToolBarHelper

    Friend Sub AddToolbarButton(ByVal toolBar As Esprit.ToolBar, ByVal name As String, ByVal commandId As Integer,
                                ByVal smallIcon As String, ByVal largeIcon As String)
        Dim control As Esprit.ToolBarControl = toolBar.Add(EspritConstants.espToolBarControl.espToolBarControlButton, name, commandId)
        control.SetBitmap(ExtractResource(smallIcon), ExtractResource(largeIcon))
    End Sub

    Private Function ExtractResource(ByVal fileName As String) As String
        Dim asm = System.Reflection.Assembly.GetExecutingAssembly
        Dim resourceName = asm.GetName.Name & "." & fileName
        Dim path = System.IO.Path.Combine(System.IO.Path.GetTempPath, resourceName)
        Using stream = asm.GetManifestResourceStream(resourceName), file = System.IO.File.Create(path)
            stream.CopyTo(file)
        End Using
        Return path
    End Function

End Class
