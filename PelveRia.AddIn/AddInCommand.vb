' Base class for each toolbar command of the add-in. InitializeCommand takes a toolbar, gets the
' add-in object and its cookie from Connect.EApp, registers a command under UserID and the
' subclass name, then adds a button through ToolBarHelper. The add-in's OnCommand event is handled
' here and passed to the subclass's ExecuteCommand only when both the cookie and the user ID
' match. UserID has to be set before InitializeCommand, because CreateCommand registers with
' whatever value it holds then. Dispose deletes the registered command.
Imports EspritCommands

Friend MustInherit Class AddInCommand
    Implements IDisposable

#Region "Declarations"

    Friend m_ToolBarHelper As ToolBarHelper
    Private mToolBar As Esprit.ToolBar

    Private WithEvents m_AddIn As EspritCommands.AddIn
    Private m_Cookie As Integer
    Private _initialized As Boolean = False
    Private m_CommandID As Integer
    Private m_UserID As Integer

    Private disposedValue As Boolean = False        ' To detect redundant calls


    'these must be overridden by the implementing objects
    Protected Friend MustOverride ReadOnly Property name() As String
    Protected Friend MustOverride ReadOnly Property toolTip() As String
    Protected Friend MustOverride ReadOnly Property iconSmall() As String
    Protected Friend MustOverride ReadOnly Property iconLarge() As String
    Friend MustOverride Sub ExecuteCommand()
#End Region

#Region "Command Definition"

    Friend ReadOnly Property Initialized() As Boolean
        Get
            Return _initialized
        End Get
    End Property


    Friend Sub InitializeCommand(ByRef ToolBar As Esprit.ToolBar)
        ' A missing toolbar returns at once, so Initialized stays False and no command or button
        ' is created.
        If ToolBar Is Nothing Then Return

        mToolBar = ToolBar

        m_ToolBarHelper = New ToolBarHelper
        m_AddIn = Connect.EApp.AddIn
        m_Cookie = m_AddIn.GetCookie()

        CreateCommand()
        CreateToolbarButton()
        _initialized = True

    End Sub

    Private Sub CreateCommand()
        CommandID = m_AddIn.AddCommand(m_Cookie, UserID, name)
    End Sub

    Private Sub CreateToolbarButton()
        'create a toolbar button
        Dim largeIcon As String
        ' An empty large icon name falls back to the small icon, so the button gets the same image
        ' at both sizes.
        If iconLarge = "" Then
            largeIcon = iconSmall
        Else
            largeIcon = iconLarge
        End If
        m_ToolBarHelper.AddToolbarButton(mToolBar, name, CommandID, iconSmall, largeIcon)
    End Sub

    Friend ReadOnly Property _eApp() As Esprit.Application
        Get
            Return Connect.EApp
        End Get
    End Property

    Friend Property CommandID() As Integer
        Get
            Return m_CommandID
        End Get
        Set(ByVal Value As Integer)
            m_CommandID = Value
        End Set
    End Property

    Friend Property UserID() As Integer
        Get
            Return m_UserID
        End Get
        Set(ByVal Value As Integer)
            m_UserID = Value
        End Set
    End Property

    Private Sub m_AddIn_OnCommand(ByVal Cookie As Integer, ByVal commandUserId As Integer) Handles m_AddIn.OnCommand
        ' Every command object subscribes to the same add-in event, so both the cookie and the
        ' user ID must match for this instance to run.
        If (Cookie = m_Cookie) And (UserID = commandUserId) Then
            ExecuteCommand()
        End If
    End Sub

#End Region 'Command Definition

#Region "IDisposable Support"
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            ' DeleteCommand runs before the references are cleared, because it needs m_AddIn and
            ' the registered CommandID.
            m_AddIn.DeleteCommand(CommandID)
            If Not m_ToolBarHelper Is Nothing Then m_ToolBarHelper = Nothing
            If Not m_AddIn Is Nothing Then m_AddIn = Nothing
            If Not mToolBar Is Nothing Then mToolBar = Nothing
        End If

        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic To correctly implement the disposable pattern.
    Friend Sub Dispose() Implements IDisposable.Dispose
        ' Do Not change this code.  Put cleanup code In Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region 'IDisposable Support
End Class
