Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors

''' <summary>
''' COM-visible so the host can create this class through COM; the registration functions below run
''' when the assembly is registered.
''' </summary>
<ComVisible(True)> _
Public Class Connect
    Implements Extensibility.IDTExtensibility2

    Private Shared _eApp As Esprit.Application
    Private Shared _swissApp As Application
    Private _commandManager As CommandManager
    Friend Shared Property EApp() As Esprit.Application
        Get
            Return _eApp
        End Get
        Set(ByVal value As Esprit.Application)
            _eApp = value
        End Set
    End Property
    Friend Shared Property SwissApp() As Application
        Get
            Return _swissApp
        End Get
        Set(ByVal value As Application)
            _swissApp = value
        End Set
    End Property
#Region "COM Registration Function(s)"
    <ComRegisterFunction()> _
    Public Shared Sub RegisterFunction(ByVal t As Type)
        ' This runs during COM registration. Writing under LocalMachine needs administrator
        ' rights, or CreateSubKey throws.
        Dim addInKey As RegistryKey = _
            Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\D.P.Technology\ESPRIT\AddIns\PelveRia.AddIn.Connect")
        With addInKey
            .SetValue("LoadBehavior", 1)
            ' The name shows the assembly version, so the value is updated each time a new build
            ' is registered.
            .SetValue("FriendlyName", "PelveRia v" & My.Application.Info.Version.ToString)
            .SetValue("Description", "Automation Utilities for Swiss Machining")
            .Close()
        End With
        addInKey = Nothing
    End Sub
    <ComUnregisterFunction()> _
    Public Shared Sub UnregisterFunction(ByVal t As Type)
        ' DeleteSubKey throws if the key does not exist, so unregistering twice fails.
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKey("SOFTWARE\D.P.Technology\ESPRIT\AddIns\PelveRia.AddIn.Connect")
    End Sub
#End Region

#Region "IDTExtensibility2 Implementation"

    ''' <summary>
    ''' When an AddIn is loaded or disconnected in ESPRIT, this function is called and is used to
    ''' initialize. When an AddIn is loaded we will setup the user interface, assign any handlers
    ''' to ESPRIT events and load our translation library.
    ''' </summary>
    ''' <param name="CallingApplication">The object that represents the current ESPRIT and
    ''' containes all members/properties to access and intereact with it.</param>
    ''' <param name="ConnectMode">When an AddIn is starting it indicates how, for example on
    ''' when ESPRIT starts, etc.</param>
    ''' <param name="AddInInst">This object represents the AddIn itself an represents
    ''' the current instance of the AddIn that runs.</param>
    Public Sub OnConnection(ByVal CallingApplication As Object, ByVal ConnectMode As Extensibility.ext_ConnectMode, ByVal AddInInst As Object, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnConnection
        Try
            My.Settings.Reload()
            ' Form skins must be enabled before any form is created, or the forms keep the default
            ' look.
            DevExpress.Skins.SkinManager.EnableFormSkins()
            Dim defaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel = New DevExpress.LookAndFeel.DefaultLookAndFeel()
            ' This DefaultLookAndFeel sets the skin for every DevExpress control in the add-in.
            defaultLookAndFeel1.LookAndFeel.SkinName = "Caramel"

            ' This only sets the culture for resource lookups. Number parsing and formatting still
            ' follow the thread culture.
            My.Resources.Resources.Culture = ESPRITResouceUtility.GetCultureFromEspLanguage(CType(CallingApplication.Configuration.Language, EspritConstants.espLanguage))
            ' _eApp must be set before Application is built from it. If any step fails, the later
            ' fields stay Nothing.
            _eApp = CType(CallingApplication, Esprit.Application)
            _swissApp = New Application(_eApp)
            _commandManager = New CommandManager
        Catch ex As Exception

            ' The exception's message is shown. The host keeps running with the add-in partly
            ' set up.
            XtraMessageBox.Show("PelveRia has failed to load" & vbCrLf & ex.Message, "AddIn Connection Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Called when the AddIn is closed or unloaded. If it is cleaning up, disconnecting events,
    ''' saving settings, etc.
    ''' </summary>
    ''' <param name="RemoveMode">Reason why the AddIn is disconnected.</param>
    Public Sub OnDisconnection(ByVal RemoveMode As Extensibility.ext_DisconnectMode, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnDisconnection
        ' Settings are saved even when OnConnection failed, so the Nothing checks below are
        ' needed.
        My.Settings.Save()
        If _swissApp IsNot Nothing Then
            _swissApp.Dispose()
            _swissApp = Nothing
        End If
        If _commandManager IsNot Nothing Then
            _commandManager.Dispose()
            _commandManager = Nothing
        End If
        If _eApp IsNot Nothing Then
            _eApp = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Required by IDTExtensibility2. There is nothing to do here.
    ''' </summary>
    Public Sub OnAddInsUpdate(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnAddInsUpdate

    End Sub

    Public Sub OnBeginShutdown(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnBeginShutdown

    End Sub

    Public Sub OnStartupComplete(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnStartupComplete

    End Sub

#End Region
End Class
