''' <summary>
''' Toolbar command "Segment" that checks the current selection before handing off to cmdPMTab,
''' which then opens a "Segment" tab hosting a new frmSegment. The check looks only at the first
''' item of the document's group. An empty group, or a first item whose TypeName isn't
''' "FeatureChain", throws an exception. The catch turns that, or any other failure during the check
''' such as having no open document, into one exclamation prompt and returns. Only a passing check
''' reaches the base turning-mode check, tab reuse, the AutoSegment.ico tab icon and the 300 width.
''' </summary>
Class cmdSegmentation
    Inherits cmdPMTab

    Friend Sub New(ByVal userID As Integer)
        MyBase.New(userID)
    End Sub

    Protected Friend Overrides ReadOnly Property iconLarge() As String
        Get
            Return "AutoSegment_LG.bmp"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property iconSmall() As String
        Get
            Return "AutoSegment_SM.bmp"
        End Get
    End Property

    Friend Overrides Sub ExecuteCommand()
        'check that a valid selection was made
        Try
            If Connect.EApp.Document.Group.Count = 0 OrElse Connect.EApp.Document.Group.Item(1).TypeName <> "FeatureChain" Then
                Throw New Exception("Invalid Selection")
            End If
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Please select a feature chain and try again", "PelveRia", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End Try

        MyBase.ExecuteCommand()
    End Sub

    Protected Friend Overrides Function InstantiateForm() As System.Windows.Forms.Form
        Return New frmSegment
    End Function

    Protected Friend Overrides ReadOnly Property name() As String
        Get
            Return "Segment"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property pmWidth() As Integer
        Get
            Return 300
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property tabCaption() As String
        Get
            Return "Segment"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property tabIcon() As String
        Get
            Return "AutoSegment.ico"
        End Get
    End Property

    Protected Friend Overrides ReadOnly Property toolTip() As String
        Get
            Return "Segments a feature chain"
        End Get
    End Property
End Class
