''' <summary>
''' Toolbar command "Groove Feature" that shows a new frmGroove inside a "Groove" tab of the project
''' manager. cmdPMTab supplies the behaviour: the command runs only in turning mode, and an existing
''' tab with the "Groove" caption is reactivated instead of duplicated. Groove.ico is read from the
''' assembly's embedded resources as the tab icon, and the pane is widened to 300 when narrower.
''' </summary>
Class cmdGroove
    Inherits cmdPMTab

    Friend Sub New(ByVal userID As Integer)
        MyBase.New(userID)
    End Sub

    Protected Friend Overrides ReadOnly Property iconLarge() As String
        Get
            Return "GrooveLG.bmp"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property iconSmall() As String
        Get
            Return "GrooveSM.bmp"
        End Get
    End Property

    Protected Friend Overrides Function InstantiateForm() As System.Windows.Forms.Form
        Return New frmGroove
    End Function

    Protected Friend Overrides ReadOnly Property name() As String
        Get
            Return "Groove Feature"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property pmWidth() As Integer
        Get
            Return 300
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property tabCaption() As String
        Get
            Return "Groove"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property tabIcon() As String
        Get
            Return "Groove.ico"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property toolTip() As String
        Get
            Return "Creates a Groove Feature"
        End Get
    End Property
End Class
