Imports EspritHost

''' <summary>
''' Reads what the library left in the host's document.
''' </summary>
Module Doc

    ''' <summary>A host with a new lathe document and the library connected to it.</summary>
    Function NewLibrary(Optional ByVal mainSpindleOrientation As Integer = 2) As PelveRia.Application
        Dim app As New HostApplication()
        app.Document.LatheMachineSetup.Spindles.Cast(Of HostSpindle).First.Orientation = mainSpindleOrientation
        Return New PelveRia.Application(app)
    End Function

    Function Chains() As List(Of Esprit.FeatureChain)
        Return PelveRia.Application.EDoc.FeatureChains.Cast(Of Esprit.FeatureChain).ToList
    End Function

    Function OnlyChain() As Esprit.FeatureChain
        Return Assert.Single(Chains())
    End Function

    ''' <summary>The chain's elements as start and end points, rounded to 4 places: "x,y>x,y".</summary>
    Function Path(ByVal chain As Esprit.FeatureChain) As String
        Dim parts As New List(Of String)
        For i = 1 To chain.Count
            Dim go As Object = chain.Item(i)
            parts.Add(Pt(go.Extremity(EspritConstants.espExtremityType.espExtremityStart)) & ">" & Pt(go.Extremity(EspritConstants.espExtremityType.espExtremityEnd)))
        Next
        Return String.Join(" ", parts)
    End Function

    Function Pt(ByVal p As Esprit.Point) As String
        Return String.Format(Globalization.CultureInfo.InvariantCulture, "{0},{1}", Math.Round(p.X, 4) + 0.0, Math.Round(p.Y, 4) + 0.0)
    End Function

    ''' <summary>The value of a feature's custom property in the given folder.</summary>
    Function Prop(ByVal feature As Esprit.IFeature, ByVal name As String, Optional ByVal folder As String = "CAD Feature") As Object
        For Each f As EspritProperties.CustomProperty In feature.CustomProperties
            If f.Name = folder Then
                For Each p As EspritProperties.CustomProperty In CType(f, EspritProperties.CustomProperties)
                    If p.Name = name Then Return p.Value
                Next
            End If
        Next
        Return Nothing
    End Function

End Module
