''' <summary>
''' Toolbar command "Centerline Drill Feature" that opens a "Centerline Drill" tab in the project
''' manager and hosts a new frmCenterDrill in it. Through cmdPMTab, it runs only on a turning-mode
''' document. It reuses an existing tab with the same caption instead of adding another, loads
''' CenterDrillSM.ico from the assembly's embedded resources for the tab, and widens the pane to at
''' least 300. CenterDrillLG.bmp and CenterDrillSM.bmp supply the toolbar button images.
''' </summary>
Class cmdCenterDrill
    Inherits cmdPMTab

    Friend Sub New(ByVal userID As Integer)
        MyBase.New(userID)
    End Sub


    Protected Friend Overrides ReadOnly Property iconLarge() As String
        Get
            Return "CenterDrillLG.bmp"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property iconSmall() As String
        Get
            Return "CenterDrillSM.bmp"
        End Get
    End Property

    Protected Friend Overrides Function InstantiateForm() As System.Windows.Forms.Form
        Return New frmCenterDrill
    End Function

    Protected Friend Overrides ReadOnly Property name() As String
        Get
            Return "Centerline Drill Feature"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property pmWidth() As Integer
        Get
            Return 300
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property tabCaption() As String
        Get
            Return "Centerline Drill"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property tabIcon() As String
        Get
            Return "CenterDrillSM.ico"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property toolTip() As String
        Get
            Return "Creates a Centerline Drill Feature"
        End Get
    End Property
End Class
