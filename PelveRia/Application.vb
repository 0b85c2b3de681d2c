''' <summary>
''' The library's entry: it keeps the host application that the add-in hands over, and the
''' builders that act on that application's current document.
''' </summary>
Public Class Application
    Implements IDisposable

    Private Shared _eApp As Esprit.Application
    Private _turnGeometry As FeatureGeometry
    Private _segmentation As Segmentation

    Public Sub New(ByVal eApp As Esprit.Application)
        _eApp = eApp
        _turnGeometry = New FeatureGeometry(Me)
        _segmentation = New Segmentation(Me)
    End Sub

    Public Shared ReadOnly Property EApp As Esprit.Application
        Get
            Return _eApp
        End Get
    End Property

    ''' <summary>
    ''' The application's current document, read anew on each call.
    ''' </summary>
    Public Shared ReadOnly Property EDoc As Esprit.Document
        Get
            Return _eApp.Document
        End Get
    End Property

    Public ReadOnly Property TurnGeometry As FeatureGeometry
        Get
            Return _turnGeometry
        End Get
    End Property

    Public ReadOnly Property Segmentation As Segmentation
        Get
            Return _segmentation
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        If _turnGeometry IsNot Nothing Then _turnGeometry.Dispose()
        _turnGeometry = Nothing
        _segmentation = Nothing
        _eApp = Nothing
    End Sub
End Class
