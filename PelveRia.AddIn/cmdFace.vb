''' <summary>
''' Toolbar command "Face Feature" that hosts frmFace in a "Face" project manager tab with
''' FeatureType set to the face type. It shares the form with cmdCutOff, which passes the cutoff
''' type instead. Through cmdPMTab, it needs a turning-mode document, reuses an existing "Face" tab
''' rather than adding a second one, loads Face.ico from embedded resources, and widens the pane to
''' at least 300.
''' </summary>
Class cmdFace
    Inherits cmdPMTab

    Friend Sub New(ByVal userID As Integer)
        MyBase.New(userID)
    End Sub

    Protected Friend Overrides ReadOnly Property iconLarge() As String
        Get
            Return "FaceLG.bmp"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property iconSmall() As String
        Get
            Return "FaceSM.bmp"
        End Get
    End Property

    Protected Friend Overrides Function InstantiateForm() As System.Windows.Forms.Form
        Return New frmFace With {.FeatureType = Properties.swtFaceFeatureType.swtFaceFTFace}
    End Function

    Protected Friend Overrides ReadOnly Property name() As String
        Get
            Return "Face Feature"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property pmWidth() As Integer
        Get
            Return 300
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property tabCaption() As String
        Get
            Return "Face"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property tabIcon() As String
        Get
            Return "Face.ico"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property toolTip() As String
        Get
            Return "Creates a Facing Feature"
        End Get
    End Property
End Class
