''' <summary>
''' Registers the command under its user ID and closes its panel when the document closes.
''' </summary>
Partial Friend MustInherit Class cmdPMTab

    Friend Sub New(ByVal userID As Integer)
        Me.UserID = userID
        AddHandler Connect.EApp.AfterDocumentClose, AddressOf eApp_AfterDocumentClose
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not disposedValue Then
            RemoveHandler Connect.EApp.AfterDocumentClose, AddressOf eApp_AfterDocumentClose
            If form IsNot Nothing Then form.Close()
        End If
        disposedValue = True
        MyBase.Dispose(disposing)
    End Sub

End Class
