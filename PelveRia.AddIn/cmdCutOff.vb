''' <summary>
''' Toolbar command "Cut Off Feature" that hosts frmFace in a "Cut Off" project manager tab, set to
''' the cutoff feature type. cmdFace uses the same form with the face type, so the two commands
''' differ only by FeatureType and their names and resources. cmdPMTab runs it only on a
''' turning-mode document, reuses an existing "Cut Off" tab, loads CutOff.ico for the tab, and
''' widens the pane to 300 if it is narrower.
''' </summary>
Class cmdCutOff
    Inherits cmdPMTab

    Friend Sub New(ByVal userID As Integer)
        MyBase.New(userID)
    End Sub

    Protected Friend Overrides ReadOnly Property iconLarge() As String
        Get
            Return "CutOffLG.bmp"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property iconSmall() As String
        Get
            Return "CutOffSM.bmp"
        End Get
    End Property

    Protected Friend Overrides Function InstantiateForm() As System.Windows.Forms.Form
        Return New frmFace With {.FeatureType = Properties.swtFaceFeatureType.swtFaceFTCutoff}
    End Function

    Protected Friend Overrides ReadOnly Property name() As String
        Get
            Return "Cut Off Feature"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property pmWidth() As Integer
        Get
            Return 300
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property tabCaption() As String
        Get
            Return "Cut Off"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property tabIcon() As String
        Get
            Return "CutOff.ico"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property toolTip() As String
        Get
            Return "Creates a Cut Off Feature"
        End Get
    End Property
End Class
