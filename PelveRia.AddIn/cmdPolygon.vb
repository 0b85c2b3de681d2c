''' <summary>
''' Toolbar command "Polygon Feature" that shows a new frmPolygon inside a "Polygon" tab of the
''' project manager. cmdPMTab supplies the behaviour: the command runs only in turning mode, and an
''' existing tab with the "Polygon" caption is reactivated instead of duplicated. Polygon.ico is
''' read from the assembly's embedded resources as the tab icon, and the pane is widened to 300 when
''' narrower.
''' </summary>
Class cmdPolygon
    Inherits cmdPMTab

    Friend Sub New(ByVal userID As Integer)
        MyBase.New(userID)
    End Sub


    Protected Friend Overrides ReadOnly Property iconLarge() As String
        Get
            Return "PolygonLG.bmp"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property iconSmall() As String
        Get
            Return "PolygonSM.bmp"
        End Get
    End Property

    Protected Friend Overrides Function InstantiateForm() As System.Windows.Forms.Form
        Return New frmPolygon
    End Function

    Protected Friend Overrides ReadOnly Property name() As String
        Get
            Return "Polygon Feature"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property pmWidth() As Integer
        Get
            Return 300
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property tabCaption() As String
        Get
            Return "Polygon"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property tabIcon() As String
        Get
            Return "Polygon.ico"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property toolTip() As String
        Get
            Return "Creates a Polygon Feature"
        End Get
    End Property
End Class
