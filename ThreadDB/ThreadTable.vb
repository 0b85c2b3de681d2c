''' <summary>
''' Contains a ThreadTable and the Threads making it up
''' </summary>
''' <remarks></remarks>

Public Class ThreadTable

    Private _Name As String
    ''' <summary>
    ''' The list exists from construction, so Threads can be filled at once.
    ''' </summary>
    Private _Threads As New List(Of ThreadInfo)

    ''' <summary>
    ''' The name of the thread table
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    ''' <summary>
    ''' The Actual Threads that make up this particular thread table
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Threads() As List(Of ThreadInfo)
        Get
            Return _Threads
        End Get
        Set(ByVal value As List(Of ThreadInfo))
            ' Replacing the list leaves references to the old list unchanged.
            _Threads = value
        End Set
    End Property

    ''' <summary>
    ''' Crates a ThreadTable
    ''' </summary>
    ''' <param name="name">The table name</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal name As String)
        Me.Name = name
    End Sub

End Class
