Namespace My

    ''' <summary>
    ''' The values each panel keeps between sessions, saved in the user's settings.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Mono's settings file keeps a setting that still holds its default as an empty value, which
        ''' the next session reads back instead of the default; so every value is written as it is.
        ''' </summary>
        Protected Overrides Sub OnSettingsSaving(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs)
            For Each setting As Global.System.Configuration.SettingsProperty In Properties
                Me(setting.Name) = Me(setting.Name)
            Next
            MyBase.OnSettingsSaving(sender, e)
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmCenterDrill_edtBotAgle() As String
            Get
                Return CType(Me("frmCenterDrill_edtBotAgle"), String)
            End Get
            Set
                Me("frmCenterDrill_edtBotAgle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmCenterDrill_edtDepth() As String
            Get
                Return CType(Me("frmCenterDrill_edtDepth"), String)
            End Get
            Set
                Me("frmCenterDrill_edtDepth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmCenterDrill_edtDiameter() As String
            Get
                Return CType(Me("frmCenterDrill_edtDiameter"), String)
            End Get
            Set
                Me("frmCenterDrill_edtDiameter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmCenterDrill_edtPosition() As Integer
            Get
                Return CType(Me("frmCenterDrill_edtPosition"), Integer)
            End Get
            Set
                Me("frmCenterDrill_edtPosition") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmCenterDrill_edtTipIncluded() As Boolean
            Get
                Return CType(Me("frmCenterDrill_edtTipIncluded"), Boolean)
            End Get
            Set
                Me("frmCenterDrill_edtTipIncluded") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmCenterDrill_edtTopCBDim() As String
            Get
                Return CType(Me("frmCenterDrill_edtTopCBDim"), String)
            End Get
            Set
                Me("frmCenterDrill_edtTopCBDim") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmCenterDrill_edtTopCBType() As Integer
            Get
                Return CType(Me("frmCenterDrill_edtTopCBType"), Integer)
            End Get
            Set
                Me("frmCenterDrill_edtTopCBType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmCenterDrill_edtZeroOffset() As String
            Get
                Return CType(Me("frmCenterDrill_edtZeroOffset"), String)
            End Get
            Set
                Me("frmCenterDrill_edtZeroOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmFace_edtSpinTurret_CutOff() As Integer
            Get
                Return CType(Me("frmFace_edtSpinTurret_CutOff"), Integer)
            End Get
            Set
                Me("frmFace_edtSpinTurret_CutOff") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmFace_edtSpinTurret_Face() As Integer
            Get
                Return CType(Me("frmFace_edtSpinTurret_Face"), Integer)
            End Get
            Set
                Me("frmFace_edtSpinTurret_Face") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmFace_edtTopCBDim_CutOff() As String
            Get
                Return CType(Me("frmFace_edtTopCBDim_CutOff"), String)
            End Get
            Set
                Me("frmFace_edtTopCBDim_CutOff") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmFace_edtTopCBDim_Face() As String
            Get
                Return CType(Me("frmFace_edtTopCBDim_Face"), String)
            End Get
            Set
                Me("frmFace_edtTopCBDim_Face") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmFace_edtTopCBType_CutOff() As Integer
            Get
                Return CType(Me("frmFace_edtTopCBType_CutOff"), Integer)
            End Get
            Set
                Me("frmFace_edtTopCBType_CutOff") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmFace_edtTopCBType_Face() As Integer
            Get
                Return CType(Me("frmFace_edtTopCBType_Face"), Integer)
            End Get
            Set
                Me("frmFace_edtTopCBType_Face") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtBotCBDim() As String
            Get
                Return CType(Me("frmGroove_edtBotCBDim"), String)
            End Get
            Set
                Me("frmGroove_edtBotCBDim") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtBotCBType() As Integer
            Get
                Return CType(Me("frmGroove_edtBotCBType"), Integer)
            End Get
            Set
                Me("frmGroove_edtBotCBType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtBottomDiam() As String
            Get
                Return CType(Me("frmGroove_edtBottomDiam"), String)
            End Get
            Set
                Me("frmGroove_edtBottomDiam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property frmGroove_edtEnableTopDiam2() As Boolean
            Get
                Return CType(Me("frmGroove_edtEnableTopDiam2"), Boolean)
            End Get
            Set
                Me("frmGroove_edtEnableTopDiam2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtGrooveLocation() As Integer
            Get
                Return CType(Me("frmGroove_edtGrooveLocation"), Integer)
            End Get
            Set
                Me("frmGroove_edtGrooveLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtGrooveWidth() As String
            Get
                Return CType(Me("frmGroove_edtGrooveWidth"), String)
            End Get
            Set
                Me("frmGroove_edtGrooveWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtInnerDiam() As String
            Get
                Return CType(Me("frmGroove_edtInnerDiam"), String)
            End Get
            Set
                Me("frmGroove_edtInnerDiam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtOuterDiam() As String
            Get
                Return CType(Me("frmGroove_edtOuterDiam"), String)
            End Get
            Set
                Me("frmGroove_edtOuterDiam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtSpinTurret() As Integer
            Get
                Return CType(Me("frmGroove_edtSpinTurret"), Integer)
            End Get
            Set
                Me("frmGroove_edtSpinTurret") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtTopCBDim() As String
            Get
                Return CType(Me("frmGroove_edtTopCBDim"), String)
            End Get
            Set
                Me("frmGroove_edtTopCBDim") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtTopCBType() As Integer
            Get
                Return CType(Me("frmGroove_edtTopCBType"), Integer)
            End Get
            Set
                Me("frmGroove_edtTopCBType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtTopDiam1() As String
            Get
                Return CType(Me("frmGroove_edtTopDiam1"), String)
            End Get
            Set
                Me("frmGroove_edtTopDiam1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtTopDiam2() As String
            Get
                Return CType(Me("frmGroove_edtTopDiam2"), String)
            End Get
            Set
                Me("frmGroove_edtTopDiam2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtWall1() As String
            Get
                Return CType(Me("frmGroove_edtWall1"), String)
            End Get
            Set
                Me("frmGroove_edtWall1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtWall2() As String
            Get
                Return CType(Me("frmGroove_edtWall2"), String)
            End Get
            Set
                Me("frmGroove_edtWall2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmGroove_edtZeroOffset() As String
            Get
                Return CType(Me("frmGroove_edtZeroOffset"), String)
            End Get
            Set
                Me("frmGroove_edtZeroOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmPolygon_edtBaseAngle() As String
            Get
                Return CType(Me("frmPolygon_edtBaseAngle"), String)
            End Get
            Set
                Me("frmPolygon_edtBaseAngle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmPolygon_edtDepth() As String
            Get
                Return CType(Me("frmPolygon_edtDepth"), String)
            End Get
            Set
                Me("frmPolygon_edtDepth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmPolygon_edtDiam() As String
            Get
                Return CType(Me("frmPolygon_edtDiam"), String)
            End Get
            Set
                Me("frmPolygon_edtDiam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmPolygon_edtDistance() As String
            Get
                Return CType(Me("frmPolygon_edtDistance"), String)
            End Get
            Set
                Me("frmPolygon_edtDistance") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmPolygon_edtDriveDiam() As Integer
            Get
                Return CType(Me("frmPolygon_edtDriveDiam"), Integer)
            End Get
            Set
                Me("frmPolygon_edtDriveDiam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmPolygon_edtFeatureType() As Integer
            Get
                Return CType(Me("frmPolygon_edtFeatureType"), Integer)
            End Get
            Set
                Me("frmPolygon_edtFeatureType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmPolygon_edtNumSides() As String
            Get
                Return CType(Me("frmPolygon_edtNumSides"), String)
            End Get
            Set
                Me("frmPolygon_edtNumSides") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmPolygon_edtSpinTurret() As Integer
            Get
                Return CType(Me("frmPolygon_edtSpinTurret"), Integer)
            End Get
            Set
                Me("frmPolygon_edtSpinTurret") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmPolygon_edtZeroOffset() As String
            Get
                Return CType(Me("frmPolygon_edtZeroOffset"), String)
            End Get
            Set
                Me("frmPolygon_edtZeroOffset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ISO Metric")>  _
        Public Property frmThreadSelect_edtThreadForm() As String
            Get
                Return CType(Me("frmThreadSelect_edtThreadForm"), String)
            End Get
            Set
                Me("frmThreadSelect_edtThreadForm") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property frmThread_edtDesignation() As String
            Get
                Return CType(Me("frmThread_edtDesignation"), String)
            End Get
            Set
                Me("frmThread_edtDesignation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmThread_edtLead() As String
            Get
                Return CType(Me("frmThread_edtLead"), String)
            End Get
            Set
                Me("frmThread_edtLead") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmThread_edtLength() As String
            Get
                Return CType(Me("frmThread_edtLength"), String)
            End Get
            Set
                Me("frmThread_edtLength") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmThread_edtMajorDiam() As String
            Get
                Return CType(Me("frmThread_edtMajorDiam"), String)
            End Get
            Set
                Me("frmThread_edtMajorDiam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmThread_edtMinorDiam() As String
            Get
                Return CType(Me("frmThread_edtMinorDiam"), String)
            End Get
            Set
                Me("frmThread_edtMinorDiam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmThread_edtNomDiam() As String
            Get
                Return CType(Me("frmThread_edtNomDiam"), String)
            End Get
            Set
                Me("frmThread_edtNomDiam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmThread_edtPosition() As Integer
            Get
                Return CType(Me("frmThread_edtPosition"), Integer)
            End Get
            Set
                Me("frmThread_edtPosition") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmThread_edtThreadLocation() As Integer
            Get
                Return CType(Me("frmThread_edtThreadLocation"), Integer)
            End Get
            Set
                Me("frmThread_edtThreadLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property frmThread_edtZOffset() As String
            Get
                Return CType(Me("frmThread_edtZOffset"), String)
            End Get
            Set
                Me("frmThread_edtZOffset") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.PelveRia.AddIn.My.MySettings
            Get
                Return Global.PelveRia.AddIn.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
