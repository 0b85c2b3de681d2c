''' <summary>
''' Holds one Esprit operation, set once by the constructor and exposed read-only through the
''' Operation property.
''' </summary>
Public Class OperationCollision

    Public ReadOnly Property Operation As Esprit.Operation
        Get
            Return _operation
        End Get
    End Property
    Private _operation As Esprit.Operation

    Friend Sub New(ByVal operation As Esprit.Operation, ByVal intersects As List(Of Double))
        _operation = operation
    End Sub

End Class
