' Collects facing or cut-off geometry for a lathe part in a DevExpress dialog and passes it to
' Connect.SwissApp.TurnGeometry.FaceFeature. FeatureType must be set before the form loads,
' because Load uses it to choose editor defaults from the Esprit lathe machine setup, the group
' captions, and which My.Settings entries the corner-break and spindle/turret editors bind to. The
' *_Validate routines run from control events and again all together before creation, recording
' problems on DxErrorProvider1. The private fields that CreateFeature passes on are handed to or
' set by those routines. Tab and Shift+Tab are handled by KeyPress handlers that walk
' LayoutControl1's children by TabIndex, using the shift state tracked in the form's key events.
Imports DevExpress.XtraEditors
Imports PelveRia.Properties
Partial Friend Class frmFace
    Inherits XtraForm

#Region "Member Variables"
    ''' <summary>
    ''' Written on both KeyDown and KeyUp, so that when KeyPress arrives it holds the Shift state of
    ''' the key being pressed.
    ''' </summary>
    Protected Friend _keyShift As Boolean
    Private _topDiam As Double = 0
    Private _botDiam As Double = 0
    Private _zeroOffset As Double = 0
    ''' <summary>
    ''' Starts at Right_Upper and is replaced only when edtSpinTurret_Validate succeeds in
    ''' converting the editor value.
    ''' </summary>
    Private _position As swtSpindleTurretPosition = swtSpindleTurretPosition.Right_Upper
    ''' <summary>
    ''' Starts at None, so the corner-break dimension is treated as zero until the type editor is
    ''' validated.
    ''' </summary>
    Private _topCBType As swtCornerBreakType = swtCornerBreakType.None
    Private _topCBDim As Double
    Private _featureType As swtFaceFeatureType = swtFaceFeatureType.Face
#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Reads Connect.EApp.Document on every access rather than caching it, so defaults always come
    ''' from the document that is active when they are loaded.
    ''' </summary>
    Private ReadOnly Property _eDoc() As Esprit.Document
        Get
            Return Connect.EApp.Document
        End Get
    End Property

    Public Property FeatureType() As swtFaceFeatureType
        Get
            Return _featureType
        End Get
        Set(ByVal value As swtFaceFeatureType)
            ' Assigning the same value returns early; the setter has no other side effect, and
            ' nothing on the form is refreshed until Load runs.
            If _featureType = value Then Exit Property

            _featureType = value
        End Set
    End Property

#End Region

#Region "Constructors"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region "Control Loading and Initialization"

    ''' <summary>
    ''' Fills the diameter and offset editors from the lathe machine setup, validating each one
    ''' right after it is set. Top diameter is validated while _botDiam is still at its initial
    ''' value.
    ''' </summary>
    Protected Friend Sub loadEditorDefaults()

        edtTopDiam.EditValue = _eDoc.LatheMachineSetup.OutsideDiameter.ToString
        edtTopDiam_Validate()
        ' Tube stock takes its bore as the bottom diameter; any other stock type faces down to the
        ' centreline with 0.
        If _eDoc.LatheMachineSetup.StockType = EspritConstants.espLatheStockType.espTubeStock Then
            edtBotDiam.EditValue = _eDoc.LatheMachineSetup.InsideDiameter.ToString
        Else
            edtBotDiam.EditValue = "0"
        End If
        edtBotDiam_Validate()
        ' Cut off places the zero offset at the part stock length, and face places it at 0. Any
        ' other feature type leaves the editor as it is.
        Select Case FeatureType
            Case swtFaceFeatureType.CutOff
                edtZeroOffset.EditValue = _eDoc.LatheMachineSetup.PartStockLength.ToString
            Case swtFaceFeatureType.Face
                edtZeroOffset.EditValue = "0"
        End Select

        edtZeroOffset_Validate()
    End Sub

    Protected Friend Sub loadControlText()
        Select Case _featureType
            Case swtFaceFeatureType.CutOff
                LayoutControlGroup3.Text = "Cut Off Geometry"
                LayoutControlGroup4.Text = "Cut Off Location"
            Case swtFaceFeatureType.Face
                LayoutControlGroup3.Text = "Facing Geometry"
                LayoutControlGroup4.Text = "Facing Location"
        End Select

    End Sub

    ''' <summary>
    ''' Each feature type binds to its own settings keys, so face and cut-off remember separate
    ''' corner-break and turret choices. Adding a second binding to the same property throws, so
    ''' this runs once per form instance.
    ''' </summary>
    Protected Friend Sub bindControlValues()
        Select Case FeatureType
            Case swtFaceFeatureType.CutOff
                edtTopCBType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedIndex", My.Settings, "frmFace_edtTopCBType_CutOff"))
                edtTopCBDim.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", My.Settings, "frmFace_edtTopCBDim_CutOff"))
                edtSpinTurret.DataBindings.Add(New System.Windows.Forms.Binding("SelectedIndex", My.Settings, "frmFace_edtSpinTurret_CutOff"))
            Case swtFaceFeatureType.Face
                edtTopCBType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedIndex", My.Settings, "frmFace_edtTopCBType_Face"))
                edtTopCBDim.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", My.Settings, "frmFace_edtTopCBDim_Face"))
                edtSpinTurret.DataBindings.Add(New System.Windows.Forms.Binding("SelectedIndex", My.Settings, "frmFace_edtSpinTurret_Face"))
        End Select

        ' The dimension is checked after the bindings restore values, so a restored dimension is
        ' cleared when the corner-break type is None.
        edtTopCBDim_Validate()
    End Sub

#End Region

#Region "Feature Creation"

    Protected Friend Sub CreateFeature()
        ' Re-runs every check so that fields the user never left are still validated before the
        ' error provider is consulted.
        validate_Fields()
        If DxErrorProvider1.HasErrors = False Then
            Try
                ' The editors hold diameters but FaceFeature takes radii, so both are halved; for
                ' example, a 50 top and a 20 bottom are passed as 25 and 10.
                Connect.SwissApp.TurnGeometry.FaceFeature(_topDiam / 2, _botDiam / 2, _zeroOffset, _position, _topCBType, _topCBDim, FeatureType)

            Catch ex As Exception

                ' The form stays open after a failure so that the user can correct the values and
                ' try again.
                XtraMessageBox.Show("There was an error creating the feature" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

#End Region

#Region "Form Event Handling"

    Private Sub frmFace_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The order matters: defaults must exist before bindings overwrite the saved editors, and
        ' the bindings are added last.
        Try
            addTabbingSupport()
            loadEditorDefaults()
            loadControlText()
            bindControlValues()

        Catch ex As Exception
            ' Wraps any load failure and keeps the original as the inner exception.
            Throw New Exception("There was an error loading the Face Feature Form", ex)
        End Try

    End Sub

    Protected Friend Overridable Sub addTabbingSupport()
        Dim lControl As Windows.Forms.Control

        ' Only direct children of LayoutControl1 get the handler, provided the control or its
        ' parent is a tab stop. Calling this twice attaches the handler twice.
        For Each lControl In Me.LayoutControl1.Controls
            If lControl.TabStop = True Or lControl.Parent.TabStop = True Then
                AddHandler lControl.KeyPress, AddressOf KeyPressHandler
            End If
        Next
    End Sub

    Protected Friend Sub KeyPressHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = vbTab And Not _keyShift Then
            FocusNextControl(DirectCast(sender, Windows.Forms.Control).TabIndex)
        ElseIf e.KeyChar = vbTab And _keyShift Then
            FocusPrevControl(DirectCast(sender, Windows.Forms.Control).TabIndex)
        End If
    End Sub

    Protected Friend Function FocusNextControl(ByVal currentTabIndex As Integer) As Windows.Forms.Control
        'Get the next control to focus on

        Dim nextControls = From control In Me.LayoutControl1.Controls.Cast(Of Control)() Order By control.TabIndex Where control.TabIndex > currentTabIndex And (control.TabStop = True Or control.Parent.TabStop = True) And control.Visible = True And control.GetType().ToString() <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" Take 1

        If nextControls.Count = 1 Then
            nextControls.First.Focus()
            nextControls.First.TrySelectAll()
            Return nextControls.First
        Else
            'If no next control is found search from the beginning of the sorted list so the tabbing order works correctly
            Dim firstControls = From firstControl In Me.LayoutControl1.Controls.Cast(Of Control)() Order By firstControl.TabIndex Where firstControl.TabStop = True And firstControl.Visible = True And firstControl.GetType().ToString() <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" Take 1

            If firstControls.Count = 1 Then
                firstControls.First.Focus()
                firstControls.First.TrySelectAll()
                Return firstControls.First
            End If
        End If

        Return Nothing
    End Function

    Protected Friend Function FocusPrevControl(ByVal currentTabIndex As Integer) As Windows.Forms.Control
        ' This mirrors FocusNextControl in descending order. With tab indexes 1, 3 and 5 and a
        ' current index of 3, it picks 1; from 1, the fallback below wraps to 5.
        Dim prevControls = From prevControl In Me.LayoutControl1.Controls.Cast(Of Control)() Order By prevControl.TabIndex Descending Where prevControl.TabIndex < currentTabIndex And (prevControl.TabStop = True Or prevControl.Parent.TabStop = True) And prevControl.Visible = True And prevControl.GetType().ToString() <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" Take 1

        If prevControls.Count = 1 Then
            prevControls.First.Focus()
            prevControls.First.TrySelectAll()
            Return prevControls.First
        Else
            'If no next control is found search from the beginning of the sorted list so the tabbing order works correctly
            Dim lastControls = From lastControl In Me.LayoutControl1.Controls.Cast(Of Control)() Order By lastControl.TabIndex Descending Where (lastControl.TabStop = True Or lastControl.Parent.TabStop = True) And lastControl.Visible = True And lastControl.GetType().ToString() <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" Take 1

            If lastControls.Count = 1 Then
                lastControls.First.Focus()
                lastControls.First.TrySelectAll()
                Return lastControls.First
            End If
        End If

        ' Returns Nothing when no candidate control exists at all.
        Return Nothing
    End Function

    Private Sub frmFace_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        _keyShift = e.Shift

        ' Escape closes the form without creating the feature, and Enter runs the same path as the
        ' Accept button.
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Return Then
            CreateFeature()
        End If

    End Sub

    Private Sub frmFace_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        _keyShift = e.Shift
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CloseForm()
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        CreateFeature()
    End Sub

    Private Sub CloseForm()
        Me.Close()
    End Sub

#End Region

#Region "Data Validation"

    Private Sub validate_Fields()
        edtTopDiam_Validate()
        edtBotDiam_Validate()
        edtZeroOffset_Validate()
        edtSpinTurret_Validate()
        ' The corner-break type is validated before its dimension, so that the dimension check
        ' sees the current type.
        edtTopCBType_Validate()
        edtTopCBDim_Validate()
    End Sub

    Private Sub edtTopDiam_Validate()

        ' The second check, which compares against _botDiam, runs only when the value has already
        ' passed the check against zero.
        If Validate_GreaterThanMinRule(DxErrorProvider1, edtTopDiam, 0, _topDiam) Then
            Validate_GreaterThanMinRule(DxErrorProvider1, edtTopDiam, _botDiam, 0)
        End If

    End Sub

    Private Sub edtBotDiam_Validate()
        ' Zero is accepted here because solid stock uses a bottom diameter of 0. Both checks run
        ' whatever the result of the first.
        Validate_GreaterThanEqualToMinRule(DxErrorProvider1, edtBotDiam, 0, _botDiam)
        Validate_LessThanMinRule(DxErrorProvider1, edtBotDiam, _topDiam, 0)
    End Sub

    Private Sub edtZeroOffset_Validate()
        Validate_GreaterThanEqualToMinRule(DxErrorProvider1, edtZeroOffset, 0, _zeroOffset)
    End Sub

    Private Sub edtSpinTurret_Validate()
        Try
            ' Any failure to convert the editor value to the enum is caught and reported as
            ' Invalid Value, and _position keeps its previous value.
            _position = edtSpinTurret.EditValue
            DxErrorProvider1.SetError(edtSpinTurret, "")
        Catch ex As Exception
            DxErrorProvider1.SetError(edtSpinTurret, "Invalid Value")
        End Try

    End Sub

    Private Sub edtTopCBType_Validate()

        Try
            _topCBType = edtTopCBType.EditValue

            ' LayoutControlItem8 is hidden when there is no corner break and shown otherwise.
            If _topCBType = swtCornerBreakType.None Then
                LayoutControlItem8.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            Else
                LayoutControlItem8.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            End If

            DxErrorProvider1.SetError(edtTopCBType, "")
        Catch ex As Exception
            DxErrorProvider1.SetError(edtTopCBType, "Invalid Value")
        End Try

    End Sub

    Private Sub edtTopCBDim_Validate()

        ' With no corner break, the dimension is forced to zero and its error cleared. This
        ' overwrites whatever value the settings binding restored.
        If _topCBType = swtCornerBreakType.None Then
            edtTopCBDim.EditValue = "0"
            _topCBDim = 0
            DxErrorProvider1.SetError(edtTopCBDim, "")

        ElseIf Validate_GreaterThanMinRule(DxErrorProvider1, edtTopCBDim, 0, _topCBDim) Then
            Dim maxcb As Double

            ' The break cannot exceed the radial wall between the two diameters; for example, with
            ' a top of 50 and a bottom of 20, maxcb is 15, so 16 is flagged and 15 clears the
            ' error.
            maxcb = (_topDiam - _botDiam) / 2

            If _topCBDim > maxcb Then
                DxErrorProvider1.SetError(edtTopCBDim, "The top corner break must be less than " & maxcb)
            Else
                DxErrorProvider1.SetError(edtTopCBDim, "")
            End If
        End If

    End Sub

#End Region

#Region "Control Event Handling"

    Private Sub edtTopDiam_Validating(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtTopDiam.Validating
        edtTopDiam_Validate()
    End Sub

    Private Sub edtBotDiam_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtBotDiam.Validating
        edtBotDiam_Validate()
    End Sub

    Private Sub edtZeroOffset_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtZeroOffset.Validating
        edtZeroOffset_Validate()
    End Sub

    ''' <summary>
    ''' The combo-box editors validate as soon as the selection changes, while the text editors
    ''' validate only when focus leaves them.
    ''' </summary>
    Private Sub edtSpinTurret_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtSpinTurret.SelectedIndexChanged
        edtSpinTurret_Validate()
    End Sub

    Private Sub edtTopCBType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtTopCBType.SelectedIndexChanged
        edtTopCBType_Validate()
    End Sub

    Private Sub edtTopCBDim_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtTopCBDim.Validating
        edtTopCBDim_Validate()
    End Sub

#End Region

End Class
