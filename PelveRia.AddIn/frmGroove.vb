' Dialog that collects the dimensions of a groove for one of three locations (Face_ODFace,
' ID_Groove, OD_Groove), checks them against each other and passes them to
' Connect.SwissApp.TurnGeometry to build the feature. On load it attaches Tab handling and
' restores the last inputs from My.Settings with editor-triggered validation suppressed, then runs
' one full validation pass. On close it writes the inputs back. Each editor has a _Validate
' routine that checks the editor into a backing field, marks errors on DxErrorProvider1 and, when
' asked, re-checks the fields that depend on it, one level deep. The groove location decides which
' layout group is shown, which backing fields the shared diameter editors feed and which rules
' apply, and CreateFeature builds nothing while any error is set.
Imports DevExpress.XtraEditors

Imports DevExpress.XtraEditors.Controls
Imports PelveRia.Properties
Imports DevExpress.XtraEditors.DXErrorProvider
''' <summary>
''' Inputs live twice, as editor values and as Double fields behind them. The fields change only
''' when a validation routine hands them to Validate_GreaterThanMinRule or its equal-to variant, or
''' when a disabled second value mirrors the first. So CreateFeature and saveDefaultValues see
''' values as of the last validation, which is why both depend on Validate_Fields having run.
''' </summary>
Friend Class frmGroove

#Region " Variables "
#Region " User Input Variables "


    ''' <summary>
    ''' _initializing is True only while setDefaultValues loads the editors; most Validating and
    ''' SelectedIndexChanged handlers check it so loading does not start cascades on half-loaded
    ''' values. _keyShift records whether Shift was down at the last KeyDown or KeyUp on the form,
    ''' and KeyPressHandler reads it to choose the Tab direction.
    ''' </summary>
    Private _initializing As Boolean, _keyShift As Boolean
    ''' <summary>
    ''' Values as entered in the editors, so these are diameters rather than radii; CreateFeature
    ''' halves them when it builds the feature. _zOffset may be 0 or more, the others must be
    ''' greater than 0.
    ''' </summary>
    Private _grooveWidth As Double, _topDiam1 As Double, _topDiam2 As Double, _bottomDiam As Double, _zOffset As Double
    Private _position As swtSpindleTurretPosition
    ''' <summary>
    ''' _topCBDim_old keeps the last nonzero top corner break dimension while the type is None, so
    ''' it can be written back into the editor when a real type is chosen again; the bottom pair
    ''' below works the same way.
    ''' </summary>
    Private _topCBType As swtCornerBreakType, _topCBDim As Double, _topCBDim_old As Double
    Private _botCBType As swtCornerBreakType, _botCBDim As Double, _botCBDim_old As Double
#End Region
#Region " Computed Variables "
#Region " General "


#End Region
#Region " ID/OD "
    ''' <summary>
    ''' Backing store for _grooveLocation, read directly by GrooveLocationChanged so the setter can
    ''' call it.
    ''' </summary>
    Private _grooveLocationValue As swtGrooveLocation = Nothing
    Private Property _grooveLocation() As swtGrooveLocation
        Get
            Return _grooveLocationValue
        End Get
        Set(ByVal value As swtGrooveLocation)
            ' The equality check also stops recursion: GrooveLocationChanged runs Validate_Fields,
            ' which reaches edtGrooveLocation_Validate and assigns this property again with the
            ' same value.
            If _grooveLocationValue = value Then Exit Property
            _grooveLocationValue = value
            GrooveLocationChanged()
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Smallest depth the groove offers, the limit the corner break checks work against. Face: the
    ''' lower wall. ID: half of top diameter minus the larger bottom diameter. OD: half of the
    ''' smaller top diameter minus the bottom diameter. Example: OD with top diameters 20 and 18 and
    ''' bottom 12 gives (18 - 12) / 2 = 3; ID with top 30 and bottoms 24 and 26 gives (30 - 26) / 2
    ''' = 2. Any other location falls through and yields 0.
    ''' </summary>
    Private ReadOnly Property _minGrooveDepth() As Double
        Get
            Select Case _grooveLocation
                Case swtGrooveLocation.Face_ODFace
                    Return Math.Min(_Face_Wall1, _Face_Wall2)
                Case swtGrooveLocation.ID_Groove
                    Dim maxIDBottom As Double = Math.Max(_ID_bottomDiam1, _ID_bottomDiam2)
                    Return (_ID_topDiam - maxIDBottom) / 2
                Case swtGrooveLocation.OD_Groove
                    Dim minTopDiam As Double = Math.Min(_topDiam1, _topDiam2)
                    Return (minTopDiam - _bottomDiam) / 2
            End Select
        End Get
    End Property
#Region " ID/OD "
    ''' <summary>
    ''' Filled from the shared diameter editors while the location is ID_Groove: edtTopDiam1 and
    ''' edtTopDiam2 feed the two bottom diameters and edtBottomDiam feeds the top diameter, matching
    ''' the captions GrooveLocationChanged sets.
    ''' </summary>
    Dim _ID_bottomDiam1 As Double, _ID_bottomDiam2 As Double, _ID_topDiam As Double
#End Region
#Region " Face/OD "
    ''' <summary>
    ''' Face groove inputs; CreateFeature halves the diameters to radii, and the two walls give the
    ''' depth used by _minGrooveDepth.
    ''' </summary>
    Dim _Face_InnerDiam As Double, _Face_OuterDiam As Double, _Face_Wall1 As Double, _Face_Wall2 As Double
    ''' <summary>
    ''' Radial width of a face groove, half the diameter difference; inner 10 and outer 16 give 3.
    ''' The face bottom corner break may be at most half of this.
    ''' </summary>
    Private ReadOnly Property _face_GrooveWidth() As Double
        Get
            Return (_Face_OuterDiam - _Face_InnerDiam) / 2
        End Get
    End Property
#End Region
#End Region
#End Region
#Region " Constructors / Destructors "
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region
#Region " Form Functions "
    ''' <summary>
    ''' Loads the last used inputs into the editors. Editor-level validation is suppressed while the
    ''' values go in, because each field's checks read other fields that may not be loaded yet; the
    ''' single Validate_Fields pass afterwards fills the backing fields and shows errors. An
    ''' exception is swallowed, leaving the editors after the failing one at their designer values.
    ''' </summary>
    Private Sub setDefaultValues()
        Try
            _initializing = True
            Me.edtWidth.EditValue = My.Settings.frmGroove_edtGrooveWidth
            Me.edtTopDiam1.EditValue = My.Settings.frmGroove_edtTopDiam1
            Me.edtEnableTopDiam2.Checked = My.Settings.frmGroove_edtEnableTopDiam2
            Me.edtTopDiam2.EditValue = My.Settings.frmGroove_edtTopDiam2
            Me.edtBottomDiam.EditValue = My.Settings.frmGroove_edtBottomDiam
            Me.edtInnerDiam.EditValue = My.Settings.frmGroove_edtInnerDiam
            Me.edtOuterDiam.EditValue = My.Settings.frmGroove_edtOuterDiam
            Me.edtWall1.EditValue = My.Settings.frmGroove_edtWall1
            Me.edtWall2.EditValue = My.Settings.frmGroove_edtWall2
            ' Setting the index raises edtGrooveLocation_SelectedIndexChanged, which does not
            ' check _initializing, so when the loaded index differs from the current one,
            ' _grooveLocation and the layout already switch here.
            Me.edtGrooveLocation.SelectedIndex = My.Settings.frmGroove_edtGrooveLocation
            Me.edtZOffset.EditValue = My.Settings.frmGroove_edtZeroOffset
            Me.edtSpinTurret.SelectedIndex = My.Settings.frmGroove_edtSpinTurret
            Me.edtTopCBType.SelectedIndex = My.Settings.frmGroove_edtTopCBType
            Me.edtTopCBDim.EditValue = My.Settings.frmGroove_edtTopCBDim
            Me.edtBotCBType.SelectedIndex = My.Settings.frmGroove_edtBotCBType
            Me.edtBotCBDim.EditValue = My.Settings.frmGroove_edtBotCBDim

            _initializing = False
            Validate_Fields()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub saveDefaultValues()

        ' The numeric fields here are stored from their backing fields rather than the editor
        ' text; the shared diameter editors from the ID fields while the location is ID. The face
        ' fields below store the raw editor text.
        My.Settings.frmGroove_edtGrooveWidth = _grooveWidth.ToString
        ' Writing each ID value to the setting of the editor it came from means setDefaultValues
        ' puts it back into the same editor on the next load.
        My.Settings.frmGroove_edtTopDiam1 = If(_grooveLocation = swtGrooveLocation.ID_Groove, _ID_bottomDiam1, _topDiam1).ToString
        My.Settings.frmGroove_edtEnableTopDiam2 = Me.edtEnableTopDiam2.Checked.ToString
        My.Settings.frmGroove_edtTopDiam2 = If(_grooveLocation = swtGrooveLocation.ID_Groove, _ID_bottomDiam2, _topDiam2).ToString
        My.Settings.frmGroove_edtBottomDiam = If(_grooveLocation = swtGrooveLocation.ID_Groove, _ID_topDiam, _bottomDiam).ToString
        My.Settings.frmGroove_edtInnerDiam = Me.edtInnerDiam.EditValue
        My.Settings.frmGroove_edtOuterDiam = Me.edtOuterDiam.EditValue
        My.Settings.frmGroove_edtWall1 = Me.edtWall1.EditValue
        My.Settings.frmGroove_edtWall2 = Me.edtWall2.EditValue
        My.Settings.frmGroove_edtGrooveLocation = Me.edtGrooveLocation.SelectedIndex
        My.Settings.frmGroove_edtZeroOffset = _zOffset.ToString
        My.Settings.frmGroove_edtSpinTurret = Me.edtSpinTurret.SelectedIndex
        My.Settings.frmGroove_edtTopCBType = Me.edtTopCBType.SelectedIndex
        My.Settings.frmGroove_edtTopCBDim = _topCBDim.ToString
        My.Settings.frmGroove_edtBotCBType = Me.edtBotCBType.SelectedIndex
        My.Settings.frmGroove_edtBotCBDim = _botCBDim.ToString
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
    ''' <summary>
    ''' A full validation runs first so the backing fields match the editors; then nothing is built
    ''' while any editor carries an error. The face call has no groove width and takes inner and
    ''' outer radii plus both walls, while the ID and OD calls take the width and three radii. The
    ''' form stays open after a successful build, and errors from the geometry call are shown in a
    ''' message box instead of propagating.
    ''' </summary>
    Private Sub CreateFeature()
        'create the geometry (simulation / nc codes)
        Validate_Fields()
        If DxErrorProvider1.HasErrors Then Exit Sub
        Try
            Select Case _grooveLocation
                Case swtGrooveLocation.Face_ODFace
                    ' Diameters are divided by 2 so the geometry call receives radii; inner 10 and
                    ' outer 16 are passed as 5 and 8.
                    Connect.SwissApp.TurnGeometry.GrooveFaceFeature(_Face_InnerDiam / 2, _Face_OuterDiam / 2, _Face_Wall1, _Face_Wall2, _zOffset, _position, _topCBType, _topCBDim, _botCBType, _botCBDim)
                Case swtGrooveLocation.ID_Groove
                    Connect.SwissApp.TurnGeometry.GrooveIDFeature(_grooveWidth, _ID_bottomDiam1 / 2, _ID_bottomDiam2 / 2, _ID_topDiam / 2, _zOffset, _position, _topCBType, _topCBDim, _botCBType, _botCBDim)
                Case swtGrooveLocation.OD_Groove
                    Connect.SwissApp.TurnGeometry.GrooveODFeature(_grooveWidth, _topDiam1 / 2, _topDiam2 / 2, _bottomDiam / 2, _zOffset, _position, _topCBType, _topCBDim, _botCBType, _botCBDim)
            End Select
        Catch ex As Exception
            XtraMessageBox.Show("There was an error creating the groove feature" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Attached in frmGroove_Load to editors that can take focus. Tab moves focus within
    ''' LayoutControl1 by TabIndex, backwards when _keyShift says Shift is held; other keys pass
    ''' through, and the event is never marked handled.
    ''' </summary>
    Private Sub KeyPressHandler(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = vbTab And Not _keyShift Then
            ' ----------------------------------------------------------
            'Next 
            FocusNextControl(CType(sender, Control).TabIndex)
        ElseIf e.KeyChar = vbTab And _keyShift Then
            ' ----------------------------------------------------------
            'Prev 
            FocusPrevControl(CType(sender, Control).TabIndex)
        End If
    End Sub
    ''' <summary>
    ''' Saving on every close, whether through Cancel, Escape or the title bar, makes the current
    ''' inputs the defaults for the next opening.
    ''' </summary>
    Private Sub frmGroove_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        saveDefaultValues()
    End Sub
    ''' <summary>
    ''' Escape and Enter act on KeyUp, so each fires once when the key is released. Enter builds a
    ''' feature without closing the form.
    ''' </summary>
    Private Sub frmGroove_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        _keyShift = e.Shift
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            CreateFeature()

        End If
    End Sub
    Private Sub frmGroove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        _keyShift = e.Shift
    End Sub
    ''' <summary>
    ''' Finds the visible control with the next higher TabIndex that is a tab stop itself or sits in
    ''' a tab-stop parent, skipping the layout control's focus placeholder, and focuses it. Past the
    ''' last one it wraps to the lowest TabIndex whose own TabStop is set. Example: with TabIndex
    ''' values 3, 7 and 9, leaving 5 goes to 7 and leaving 9 wraps to 3. Returns the control
    ''' focused, or Nothing when none qualifies.
    ''' </summary>
    Private Function FocusNextControl(ByVal currentTabIndex As Integer) As Control

        Dim NextControls = From control As Control In Me.LayoutControl1.Controls
                         Where control.TabIndex > currentTabIndex And (control.TabStop Or control.Parent.TabStop) And control.Visible = True And (control.GetType.ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer")
                         Order By control.TabIndex
                         Select control Take 1


        ' Take 1 limits the result to zero or one control; Count and each First evaluate the query
        ' again, since LINQ queries run when used.
        If NextControls.Count = 1 Then
            NextControls.First.Focus()
            NextControls.First.TrySelectAll()
            Return NextControls.First
        Else
            'If No Control is found in the same Level as ME. Search the ContainerControl
            Dim FirstControls = From firstControl As Control In Me.LayoutControl1.Controls
                             Where firstControl.TabStop = True And firstControl.Visible = True And firstControl.GetType.ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer"
                             Order By firstControl.TabIndex
                             Select firstControl Take 1
            If FirstControls.Count = 1 Then
                FirstControls.First.Focus()
                FirstControls.First.TrySelectAll()
                Return FirstControls.First
            Else
                Return Nothing
            End If
        End If

    End Function
    ''' <summary>
    ''' Mirror of FocusNextControl: takes the highest TabIndex below the current one and, from the
    ''' lowest, wraps to the highest qualifying control. Unlike the forward wrap, this wrap also
    ''' accepts controls whose parent is the tab stop.
    ''' </summary>
    Private Function FocusPrevControl(ByVal currentTabIndex As Integer) As Control

        Dim PrevControls = From prevControl As Control In Me.LayoutControl1.Controls
                         Where prevControl.TabIndex < currentTabIndex And (prevControl.TabStop Or prevControl.Parent.TabStop) And prevControl.Visible = True And (prevControl.GetType.ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer")
                         Order By prevControl.TabIndex Descending
                         Select prevControl Take 1


        If PrevControls.Count = 1 Then
            PrevControls.First.Focus()
            PrevControls.First.TrySelectAll()
            Return PrevControls.First
        Else
            'If No Control is found in the same Level as ME. Search the ContainerControl
            Dim LastControls = From lastControl As Control In Me.LayoutControl1.Controls
                             Where (lastControl.TabStop Or lastControl.Parent.TabStop) And lastControl.Visible = True And (lastControl.GetType.ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer")
                             Order By lastControl.TabIndex Descending
                             Select lastControl Take 1

            If LastControls.Count = 1 Then
                LastControls.First.Focus()
                LastControls.First.TrySelectAll()
                Return LastControls.First
            Else
                Return Nothing
            End If
        End If

    End Function
    ''' <summary>
    ''' GrooveLocationChanged is called explicitly after loading because the property setter calls
    ''' it only on a change, and a loaded location equal to the one already stored would otherwise
    ''' leave the layout and captions unset.
    ''' </summary>
    Private Sub frmGroove_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'wire up tab events
        For Each control As Control In Me.LayoutControl1.Controls
            If control.TabStop = True Or control.Parent.TabStop = True Then
                AddHandler control.KeyPress, AddressOf KeyPressHandler
            End If
        Next
        setDefaultValues()
        GrooveLocationChanged()
    End Sub

    ''' <summary>
    ''' Shows the group of editors for the chosen location and recaptions the shared diameter
    ''' editors, since ID grooves reuse them for two bottom diameters and one top diameter. The
    ''' second diameter's caption sits on its enable checkbox, so the editor's own text is hidden.
    ''' Layout is suspended so the group swaps apply in one pass, then everything is revalidated
    ''' because the rules and the backing fields depend on the location.
    ''' </summary>
    Private Sub GrooveLocationChanged()
        LayoutControl1.SuspendLayout()
        Select Case _grooveLocationValue
            Case swtGrooveLocation.Face_ODFace
                Me.lcgGeometry.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.lcgFaceGroove.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            Case swtGrooveLocation.ID_Groove
                Me.lcgGeometry.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Me.lcgFaceGroove.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.lciTopDiam1.Text = "Bottom Diam 1"
                Me.lciEnableTopDiam2.Text = "Bottom Diam 2"
                Me.lciTopDiam2.TextVisible = False
                Me.lciBottomDiam.Text = "Top Diam"
                Me.lciBottomDiam.TextVisible = True
            Case swtGrooveLocation.OD_Groove
                Me.lcgGeometry.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Me.lcgFaceGroove.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                Me.lciTopDiam1.Text = "Top Diam 1"
                Me.lciEnableTopDiam2.Text = "Top Diam 2"
                Me.lciTopDiam2.TextVisible = False
                Me.lciBottomDiam.Text = "Bottom Diam"
                Me.lciBottomDiam.TextVisible = True
        End Select
        LayoutControl1.ResumeLayout()
        Validate_Fields()
    End Sub
    ''' <summary>
    ''' Unchecking only hides the editor; the next validation of the second diameter copies the
    ''' first into it and clears its error. Checking shows it and validates it at once, together
    ''' with its dependants.
    ''' </summary>
    Private Sub edtEnableTopDiam2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtEnableTopDiam2.CheckedChanged
        If edtEnableTopDiam2.Checked Then
            Me.lciTopDiam2.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            edtTopDiam2_Validate()
        Else
            Me.lciTopDiam2.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the second face wall, which copies wall 1 while disabled.
    ''' </summary>
    Private Sub edtEnableWall2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtEnableWall2.CheckedChanged
        If edtEnableWall2.Checked Then
            Me.lciWall2.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            edtWall2_Validate()
        Else
            Me.lciWall2.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        End If
    End Sub
#End Region
#Region " Validation "


    ''' <summary>
    ''' Full pass used on load, on a location change and before building. It clears every error,
    ''' checks either the ID/OD diameter editors or the face editors, then the fields all locations
    ''' share. Each call passes False so no field re-triggers its dependants. The first branch uses
    ''' the stored location; if the editor now holds another one, the assignment inside
    ''' edtGrooveLocation_Validate starts a nested full pass for the new location before this one
    ''' finishes.
    ''' </summary>
    Private Sub Validate_Fields()

        Me.DxErrorProvider1.ClearErrors()

        If _grooveLocation = swtGrooveLocation.ID_Groove Or _grooveLocation = swtGrooveLocation.OD_Groove Then
            edtGrooveWidth_Validate(False)
            edtTopDiam1_Validate(False)
            edtTopDiam2_Validate(False)
            edtBottomDiam_Validate(False)
        Else
            edtInnerDiam_Validate(False)
            edtOuterDiam_Validate(False)
            edtWall1_Validate(False)
            edtWall2_Validate(False)
        End If


        edtGrooveLocation_Validate(False)
        edtZOffset_Validate(False)
        edtSpinTurret_Validate(False)
        ' The top corner break is checked before the bottom one, so top checks that subtract
        ' _botCBDim use the bottom value from the previous validation.
        edtTopCBType_Validate(False)
        edtTopCBDim_Validate(False)
        edtBotCBType_Validate(False)
        edtBotCBDim_Validate(False)


    End Sub
    ''' <summary>
    ''' The width must be greater than 0. A changed width can make the bottom corner break too wide,
    ''' so that is re-checked.
    ''' </summary>
    Private Sub edtGrooveWidth_Validate(Optional ByVal validateDependants As Boolean = True)
        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtWidth, 0, _grooveWidth) Then
            If validateDependants = True Then
                edtBotCBDim_Validate(False)
            End If
        End If
    End Sub
    Private Sub edtTopDiam1_Validate(Optional ByVal validateDependants As Boolean = True)
        Select Case _grooveLocation
            Case swtGrooveLocation.Face_ODFace

            Case swtGrooveLocation.ID_Groove
                edtTopDiam1_Validate_ID(validateDependants)
            Case swtGrooveLocation.OD_Groove
                edtTopDiam1_Validate_OD(validateDependants)
        End Select
    End Sub
    ''' <summary>
    ''' Validates edtTopDiam1 as the first ID bottom diameter. When the second diameter is disabled
    ''' it mirrors this one, so _minGrooveDepth and the top-diameter check work on a single value.
    ''' Dependants are the top diameter and both corner breaks, all of which depend on the depth.
    ''' </summary>
    Public Sub edtTopDiam1_Validate_ID(ByVal validateDependants As Boolean)
        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtTopDiam1, 0, _ID_bottomDiam1) Then
            If Me.edtEnableTopDiam2.Checked = False Then _ID_bottomDiam2 = _ID_bottomDiam1

            If validateDependants = True Then
                edtBottomDiam_Validate(False)
                edtTopCBDim_Validate(False)
                edtBotCBDim_Validate(False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' OD counterpart: the value is the first top diameter, mirrored into the second when that
    ''' editor is disabled.
    ''' </summary>
    Private Sub edtTopDiam1_Validate_OD(ByVal validateDependants As Boolean)
        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtTopDiam1, 0, _topDiam1) Then
            If Me.edtEnableTopDiam2.Checked = False Then _topDiam2 = _topDiam1
            If validateDependants = True Then
                edtBottomDiam_Validate(False)
                edtTopCBDim_Validate(False)
                edtBotCBDim_Validate(False)
            End If
        End If
    End Sub
    Private Sub edtTopDiam2_Validate(Optional ByVal validateDependants As Boolean = True)
        Select Case _grooveLocation
            Case swtGrooveLocation.Face_ODFace

            Case swtGrooveLocation.ID_Groove
                edtTopDiam2_Validate_ID(validateDependants)
            Case swtGrooveLocation.OD_Groove
                edtTopDiam2_Validate_OD(validateDependants)
        End Select
    End Sub
    ''' <summary>
    ''' A disabled second diameter copies the first, clears any stale error from the hidden editor
    ''' so it cannot block CreateFeature, and skips its own check.
    ''' </summary>
    Private Sub edtTopDiam2_Validate_ID(ByVal validateDependants As Boolean)
        If Me.edtEnableTopDiam2.Checked = False Then
            _ID_bottomDiam2 = _ID_bottomDiam1
            Me.DxErrorProvider1.SetError(Me.edtTopDiam2, "")
            Exit Sub
        End If

        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtTopDiam2, 0, _ID_bottomDiam2) Then
            If validateDependants = True Then
                edtBottomDiam_Validate(False)
                edtTopCBDim_Validate(False)
                edtBotCBDim_Validate(False)

            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the ID variant, for the second OD top diameter.
    ''' </summary>
    Private Sub edtTopDiam2_Validate_OD(ByVal validateDependants As Boolean)
        If Me.edtEnableTopDiam2.Checked = False Then
            _topDiam2 = _topDiam1
            Me.DxErrorProvider1.SetError(Me.edtTopDiam2, "")
            Exit Sub
        End If

        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtTopDiam2, 0, _topDiam2) Then
            If validateDependants = True Then
                edtBottomDiam_Validate(False)
                edtTopCBDim_Validate(False)
                edtBotCBDim_Validate(False)

            End If
        End If
    End Sub
    Private Sub edtBottomDiam_Validate(Optional ByVal validateDependants As Boolean = True)
        Select Case _grooveLocation
            Case swtGrooveLocation.Face_ODFace

            Case swtGrooveLocation.ID_Groove
                edtBottomDiam_Validate_ID(validateDependants)
            Case swtGrooveLocation.OD_Groove
                edtBottomDiam_Validate_OD(validateDependants)
        End Select
    End Sub
    ''' <summary>
    ''' The ID top diameter must exceed the larger bottom diameter, otherwise the depth from
    ''' _minGrooveDepth would be zero or negative. Example: bottoms 24 and 26 with top 25 fail
    ''' because 26 &gt;= 25; top 30 passes and gives depth 2.
    ''' </summary>
    Private Sub edtBottomDiam_Validate_ID(ByVal validateDependants As Boolean)
        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtBottomDiam, 0, _ID_topDiam) Then
            If Math.Max(_ID_bottomDiam1, _ID_bottomDiam2) >= _ID_topDiam Then
                Me.DxErrorProvider1.SetError(Me.edtBottomDiam, "The top diameter must be less than both bottom diameters")
            Else
                Me.DxErrorProvider1.SetError(Me.edtBottomDiam, "")
                If validateDependants = True Then
                    edtTopDiam1_Validate(False)
                    edtTopDiam2_Validate(False)
                    edtTopCBDim_Validate(False)
                    edtBotCBDim_Validate(False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The OD bottom diameter must be below the smaller top diameter. Example: tops 20 and 18 with
    ''' bottom 18 fail since 18 &lt;= 18; bottom 12 passes with depth 3. Dependants are re-checked
    ''' only when the relation holds.
    ''' </summary>
    Private Sub edtBottomDiam_Validate_OD(ByVal validateDependants As Boolean)
        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtBottomDiam, 0, _bottomDiam) Then
            If Math.Min(_topDiam1, _topDiam2) <= _bottomDiam Then
                Me.DxErrorProvider1.SetError(Me.edtBottomDiam, "The bottom diameter must be less than both top diameters")
            Else
                Me.DxErrorProvider1.SetError(Me.edtBottomDiam, "")
                If validateDependants = True Then
                    edtTopDiam1_Validate(False)
                    edtTopDiam2_Validate(False)
                    edtTopCBDim_Validate(False)
                    edtBotCBDim_Validate(False)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the selected location into _grooveLocation, which through the property setter may
    ''' swap the layout and run a full validation. A value that cannot convert to swtGrooveLocation
    ''' lands in the catch and flags the editor. For ID and OD, a user change then re-checks width
    ''' and diameters; the face branch adds nothing here.
    ''' </summary>
    Public Sub edtGrooveLocation_Validate(Optional ByVal validateDependants As Boolean = True)
        Try
            _grooveLocation = Me.edtGrooveLocation.EditValue
            Me.DxErrorProvider1.SetError(Me.edtGrooveLocation, "")
            Select Case _grooveLocation
                Case swtGrooveLocation.Face_ODFace

                Case swtGrooveLocation.ID_Groove
                    edtGrooveLocation_Validate_ID(validateDependants)
                Case swtGrooveLocation.OD_Groove
                    edtGrooveLocation_Validate_OD(validateDependants)
            End Select
        Catch ex As Exception
            Me.DxErrorProvider1.SetError(Me.edtGrooveLocation, "Invalid Value")
        End Try
    End Sub
    ''' <summary>
    ''' Dependants are called with their default True, so this reaches two levels: each diameter
    ''' also re-checks its own dependants.
    ''' </summary>
    Private Sub edtGrooveLocation_Validate_ID(ByVal validateDependants As Boolean)

        If validateDependants = True Then
            edtGrooveWidth_Validate()
            edtTopDiam1_Validate()
            edtTopDiam2_Validate()
            edtBottomDiam_Validate()
        End If
    End Sub
    ''' <summary>
    ''' Same as the ID case; the shared editors feed the OD fields because _grooveLocation already
    ''' holds OD_Groove.
    ''' </summary>
    Private Sub edtGrooveLocation_Validate_OD(ByVal validateDependants As Boolean)
        If validateDependants = True Then
            edtGrooveWidth_Validate()
            edtTopDiam1_Validate()
            edtTopDiam2_Validate()
            edtBottomDiam_Validate()
        End If
    End Sub
    ''' <summary>
    ''' The offset may be 0 but not negative; no other check reads it, so there are no dependants.
    ''' </summary>
    Private Sub edtZOffset_Validate(Optional ByVal validateDependants As Boolean = True)
        Validate_GreaterThanEqualToMinRule(Me.DxErrorProvider1, Me.edtZOffset, 0, _zOffset)
    End Sub
    ''' <summary>
    ''' Converts the selected item to the swtSpindleTurretPosition passed by CreateFeature; a value
    ''' that will not convert is flagged.
    ''' </summary>
    Private Sub edtSpinTurret_Validate(Optional ByVal validateDependants As Boolean = True)
        Try
            _position = Me.edtSpinTurret.EditValue
            Me.DxErrorProvider1.SetError(Me.edtSpinTurret, "")
        Catch ex As Exception
            Me.DxErrorProvider1.SetError(Me.edtSpinTurret, "Invalid Value")
        End Try



    End Sub
    ''' <summary>
    ''' Hides the dimension editor for None and shows it otherwise. With dependants on, switching to
    ''' None stashes a nonzero dimension in _topCBDim_old and zeroes the field; switching back
    ''' writes the stash into the editor, and the location branch re-checks the dimension, which
    ''' reads it back. Example: dim 0.5, type set to None: old 0.5, dim 0, editor shows 0; type set
    ''' back: editor 0.5, re-checked to 0.5. A Validate_Fields pass neither stashes nor restores.
    ''' </summary>
    Private Sub edtTopCBType_Validate(Optional ByVal validateDependants As Boolean = True)
        'turn on/off top cb dim
        Try
            _topCBType = Me.edtTopCBType.EditValue
            If _topCBType = swtCornerBreakType.None Then
                Me.LayoutControlItem9.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                If validateDependants = True And _topCBDim <> 0 Then
                    _topCBDim_old = _topCBDim
                    _topCBDim = 0

                End If

            Else
                Me.LayoutControlItem9.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                If validateDependants = True And _topCBDim_old <> 0 Then
                    Me.edtTopCBDim.EditValue = _topCBDim_old

                End If
            End If
            Select Case _grooveLocation
                Case swtGrooveLocation.Face_ODFace
                    edtTopCBType_Validate_Face(validateDependants)
                Case swtGrooveLocation.ID_Groove
                    edtTopCBType_Validate_ID(validateDependants)
                Case swtGrooveLocation.OD_Groove
                    edtTopCBType_Validate_OD(validateDependants)
            End Select


            Me.DxErrorProvider1.SetError(Me.edtTopCBType, "")
        Catch ex As Exception
            Me.DxErrorProvider1.SetError(Me.edtTopCBType, "Invalid Value")
        End Try

    End Sub
    ''' <summary>
    ''' Face: the walls bound the depth that both corner breaks share, so all face inputs and both
    ''' dimensions are re-checked.
    ''' </summary>
    Private Sub edtTopCBType_Validate_Face(ByVal validateDependants As Boolean)
        If validateDependants = True Then
            edtInnerDiam_Validate(False)
            edtOuterDiam_Validate(False)
            edtWall1_Validate(False)
            edtWall2_Validate(False)
            edtTopCBDim_Validate(False)
            edtBotCBDim_Validate(False)
        End If
    End Sub
    ''' <summary>
    ''' ID: the diameters set the depth, so they are re-checked before the two corner break
    ''' dimensions.
    ''' </summary>
    Private Sub edtTopCBType_Validate_ID(ByVal validateDependants As Boolean)
        If validateDependants = True Then
            edtTopDiam1_Validate(False)
            edtTopDiam2_Validate(False)
            edtBottomDiam_Validate(False)
            edtTopCBDim_Validate(False)
            edtBotCBDim_Validate(False)
        End If
    End Sub
    ''' <summary>
    ''' OD: same order as the ID case, with the diameters feeding the OD fields.
    ''' </summary>
    Private Sub edtTopCBType_Validate_OD(ByVal validateDependants As Boolean)
        If validateDependants = True Then
            edtTopDiam1_Validate(False)
            edtTopDiam2_Validate(False)
            edtBottomDiam_Validate(False)
            edtTopCBDim_Validate(False)
            edtBotCBDim_Validate(False)
        End If
    End Sub
    ''' <summary>
    ''' With no top corner break the editor is forced to 0 and its error cleared, and no size rule
    ''' applies. The field is not read from the editor here; only edtTopCBType_Validate zeroes it.
    ''' </summary>
    Private Sub edtTopCBDim_Validate(Optional ByVal validateDependants As Boolean = True)
        If _topCBType = swtCornerBreakType.None Then
            Me.DxErrorProvider1.SetError(Me.edtTopCBDim, "")
            Me.edtTopCBDim.EditValue = "0"
            Exit Sub
        End If
        Select Case _grooveLocation
            Case swtGrooveLocation.Face_ODFace
                edtTopCBDim_Validate_Face(validateDependants)
            Case swtGrooveLocation.ID_Groove
                edtTopCBDim_Validate_ID(validateDependants)
            Case swtGrooveLocation.OD_Groove
                edtTopCBDim_Validate_OD(validateDependants)
        End Select
    End Sub
    ''' <summary>
    ''' Face: the top break must fit in what the lower wall leaves after the bottom break. Example:
    ''' walls 2 and 1.5 with a bottom break of 0.5 leave 1.5 - 0.5 = 1, so 1.2 fails with a message
    ''' naming 1 and 0.8 passes. A space of 0 or less gets its own message, since no value would
    ''' fit.
    ''' </summary>
    Private Sub edtTopCBDim_Validate_Face(ByVal validateDependants As Boolean)

        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtTopCBDim, 0, _topCBDim) Then
            Dim space As Double = _minGrooveDepth - _botCBDim
            If space <= 0 Then
                Me.DxErrorProvider1.SetError(Me.edtTopCBDim, "The top corner break will not fit in the available space." & vbCrLf & "Reduce the bottom corner break or increase a wall value.")
            ElseIf _topCBDim > space Then
                Me.DxErrorProvider1.SetError(Me.edtTopCBDim, "The top corner break will not fit in the available space." & vbCrLf & "Reduce the value below " & space.ToString)
            Else
                Me.DxErrorProvider1.SetError(Me.edtTopCBDim, "")
                If validateDependants = True Then
                    edtWall1_Validate(False)
                    edtWall2_Validate(False)
                    edtInnerDiam_Validate(False)
                    edtOuterDiam_Validate(False)
                    edtBotCBDim_Validate(False)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' ID: the top break may be at most half the groove width and no deeper than _minGrooveDepth;
    ''' unlike the face and OD checks, the bottom break is not subtracted. Example: width 3 allows
    ''' up to 1.5, so 1.6 fails (3.2 &gt; 3); with depth 2, 1.5 passes.
    ''' </summary>
    Private Sub edtTopCBDim_Validate_ID(ByVal validateDependants As Boolean)
        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtTopCBDim, 0, _topCBDim) Then
            If _topCBDim * 2 > _grooveWidth Then
                Me.DxErrorProvider1.SetError(Me.edtTopCBDim, "The top corner break must be less than or equal to half the groove width: " & (_grooveWidth / 2).ToString)
            ElseIf _minGrooveDepth - _topCBDim < 0 Then
                Me.DxErrorProvider1.SetError(Me.edtTopCBDim, "The top corner break will not fit in the available space." & vbCrLf & "Reduce the top corner break or increase the top diameter.")
            Else
                Me.DxErrorProvider1.SetError(Me.edtTopCBDim, "")
                If validateDependants = True Then
                    edtGrooveWidth_Validate(False)
                    edtTopDiam1_Validate(False)
                    edtTopDiam2_Validate(False)
                    edtBottomDiam_Validate(False)
                    edtTopCBDim_Validate(False)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' OD: same fit rule as the face check, with the depth coming from the diameters. Example:
    ''' depth 3 and a bottom break of 1 leave 2, so a top break of 2 passes and 2.1 fails.
    ''' </summary>
    Private Sub edtTopCBDim_Validate_OD(ByVal validateDependants As Boolean)
        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtTopCBDim, 0, _topCBDim) Then
            Dim space As Double = _minGrooveDepth - _botCBDim
            If space <= 0 Then
                Me.DxErrorProvider1.SetError(Me.edtTopCBDim, "The top corner break will not fit in the available space." & vbCrLf & "Reduce the bottom corner break or decrease the bottom diameter.")
            ElseIf _topCBDim > space Then
                Me.DxErrorProvider1.SetError(Me.edtTopCBDim, "The top corner break will not fit in the available space." & vbCrLf & "Reduce the value below " & space.ToString)
            Else
                Me.DxErrorProvider1.SetError(Me.edtTopCBDim, "")
                If validateDependants = True Then
                    edtTopDiam1_Validate(False)
                    edtTopDiam2_Validate(False)
                    edtBottomDiam_Validate(False)
                    edtBotCBDim_Validate(False)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Bottom counterpart of edtTopCBType_Validate, using _botCBDim_old and LayoutControlItem11 the
    ''' same way; see the trace there.
    ''' </summary>
    Private Sub edtBotCBType_Validate(Optional ByVal validateDependants As Boolean = True)
        Try
            _botCBType = Me.edtBotCBType.EditValue
            If _botCBType = swtCornerBreakType.None Then
                Me.LayoutControlItem11.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                If validateDependants = True And _botCBDim <> 0 Then
                    _botCBDim_old = _botCBDim
                    _botCBDim = 0

                End If

            Else
                Me.LayoutControlItem11.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                If validateDependants = True And _botCBDim_old <> 0 Then
                    Me.edtBotCBDim.EditValue = _botCBDim_old

                End If
            End If

            Select Case _grooveLocation
                Case swtGrooveLocation.Face_ODFace
                    edtBotCBType_Validate_Face(validateDependants)
                Case swtGrooveLocation.ID_Groove
                    edtBotCBType_Validate_ID(validateDependants)
                Case swtGrooveLocation.OD_Groove
                    edtBotCBType_Validate_OD(validateDependants)
            End Select

            Me.DxErrorProvider1.SetError(Me.edtBotCBType, "")
        Catch ex As Exception
            Me.DxErrorProvider1.SetError(Me.edtBotCBType, "Invalid Value")
        End Try

    End Sub
    ''' <summary>
    ''' Face: all face inputs and both dimensions are re-checked, as for the top type.
    ''' </summary>
    Private Sub edtBotCBType_Validate_Face(ByVal validateDependants As Boolean)
        If validateDependants = True Then
            edtInnerDiam_Validate(False)
            edtOuterDiam_Validate(False)
            edtWall1_Validate(False)
            edtWall2_Validate(False)
            edtTopCBDim_Validate(False)
            edtBotCBDim_Validate(False)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the top type, ID and OD also re-check the groove width, since the bottom break is
    ''' limited by half of it.
    ''' </summary>
    Private Sub edtBotCBType_Validate_ID(ByVal validateDependants As Boolean)
        If validateDependants = True Then
            edtBotCBDim_Validate(False)
            edtGrooveWidth_Validate(False)
            edtTopDiam1_Validate(False)
            edtTopDiam2_Validate(False)
            edtBottomDiam_Validate(False)
            edtTopCBDim_Validate(False)

        End If
    End Sub
    Private Sub edtBotCBType_Validate_OD(ByVal validateDependants As Boolean)
        If validateDependants = True Then
            edtBotCBDim_Validate(False)
            edtGrooveWidth_Validate(False)
            edtTopDiam1_Validate(False)
            edtTopDiam2_Validate(False)
            edtBottomDiam_Validate(False)
            edtTopCBDim_Validate(False)

        End If
    End Sub
    ''' <summary>
    ''' A None type forces the editor to 0 and clears its error, as for the top break.
    ''' </summary>
    Private Sub edtBotCBDim_Validate(Optional ByVal validateDependants As Boolean = True)
        If _botCBType = swtCornerBreakType.None Then
            Me.DxErrorProvider1.SetError(Me.edtBotCBDim, "")
            Me.edtBotCBDim.EditValue = "0"
            Exit Sub
        End If
        Select Case _grooveLocation
            Case swtGrooveLocation.Face_ODFace
                edtBotCBDim_Validate_Face(validateDependants)
            Case swtGrooveLocation.ID_Groove
                ' ID grooves go through the same width-and-depth check as OD grooves.
                edtBotCBDim_Validate_OD(validateDependants)
            Case swtGrooveLocation.OD_Groove
                edtBotCBDim_Validate_OD(validateDependants)
        End Select



    End Sub
    ''' <summary>
    ''' Face: the bottom break may be at most half the radial groove width and no deeper than the
    ''' lower wall. Example: inner 10 and outer 16 give width 3, so 1.6 fails (3.2 &gt; 3) and the
    ''' message shows 1.5; with walls 2 and 1.5, 1.5 passes the depth check.
    ''' </summary>
    Private Sub edtBotCBDim_Validate_Face(ByVal validateDependants As Boolean)

        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtBotCBDim, 0, _botCBDim) Then
            If _botCBDim * 2 > _face_GrooveWidth Then
                Me.DxErrorProvider1.SetError(Me.edtBotCBDim, "The bottom corner break must be less than or equal to half the distance between the inner and outer diameters: " & (_face_GrooveWidth / 2).ToString)
            ElseIf _minGrooveDepth - _botCBDim < 0 Then
                Me.DxErrorProvider1.SetError(Me.edtBotCBDim, "The bottom corner break will not fit in the available space." & vbCrLf & "Reduce the top corner break or increase a wall value.")
            Else
                Me.DxErrorProvider1.SetError(Me.edtBotCBDim, "")
                If validateDependants = True Then
                    edtOuterDiam_Validate(False)
                    edtInnerDiam_Validate(False)
                    edtWall1_Validate(False)
                    edtWall2_Validate(False)
                    edtTopCBDim_Validate(False)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Requires the bottom break to fit in the depth left after subtracting itself, so it may be at
    ''' most half of _minGrooveDepth. Example: depth 2 allows 1; 1.2 leaves space 0.8 and fails.
    ''' </summary>
    Private Sub edtBotCBDim_Validate_ID(ByVal validateDependants As Boolean)

        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtBotCBDim, 0, _botCBDim) Then
            Dim space As Double = _minGrooveDepth - _botCBDim
            If space <= 0 Then
                Me.DxErrorProvider1.SetError(Me.edtBotCBDim, "The top corner break will not fit in the available space." & vbCrLf & "Reduce the bottom corner break or increase the top diameter.")
            ElseIf _botCBDim > space Then
                Me.DxErrorProvider1.SetError(Me.edtBotCBDim, "The top corner break will not fit in the available space." & vbCrLf & "Reduce the value below " & space.ToString)
            Else
                Me.DxErrorProvider1.SetError(Me.edtBotCBDim, "")
                If validateDependants = True Then
                    edtTopDiam1_Validate(False)
                    edtTopDiam2_Validate(False)
                    edtBottomDiam_Validate(False)
                    edtBotCBDim_Validate(False)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The bottom break may be at most half the groove width and no deeper than _minGrooveDepth.
    ''' Example: width 3 and depth 2 accept 1, reject 1.6 on width; width 5 and depth 1 reject 1.2
    ''' on depth.
    ''' </summary>
    Private Sub edtBotCBDim_Validate_OD(ByVal validateDependants As Boolean)
        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtBotCBDim, 0, _botCBDim) Then
            If _botCBDim * 2 > _grooveWidth Then
                Me.DxErrorProvider1.SetError(Me.edtBotCBDim, "The bottom corner break must be less than or equal to half the groove width: " & (_grooveWidth / 2).ToString)
            ElseIf _minGrooveDepth - _botCBDim < 0 Then
                Me.DxErrorProvider1.SetError(Me.edtBotCBDim, "The bottom corner break will not fit in the available space." & vbCrLf & "Reduce the top corner break or decrease the bottom diameter.")
            Else
                Me.DxErrorProvider1.SetError(Me.edtBotCBDim, "")
                If validateDependants = True Then
                    edtGrooveWidth_Validate(False)
                    edtTopDiam1_Validate(False)
                    edtTopDiam2_Validate(False)
                    edtBottomDiam_Validate(False)
                    edtTopCBDim_Validate(False)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' An inner diameter of 0 is accepted; the outer diameter and both corner breaks depend on it
    ''' through the radial width.
    ''' </summary>
    Private Sub edtInnerDiam_Validate(Optional ByVal validateDependants As Boolean = True)

        If Validate_GreaterThanEqualToMinRule(Me.DxErrorProvider1, Me.edtInnerDiam, 0, _Face_InnerDiam) Then
            If validateDependants = True Then
                edtOuterDiam_Validate(False)
                edtTopCBDim_Validate(False)
                edtBotCBDim_Validate(False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The outer diameter must exceed the inner one so the radial width is positive. Example: inner
    ''' 10 and outer 10 fail; outer 16 passes with width 3.
    ''' </summary>
    Private Sub edtOuterDiam_Validate(Optional ByVal validateDependants As Boolean = True)
        If Validate_GreaterThanEqualToMinRule(Me.DxErrorProvider1, Me.edtOuterDiam, 0, _Face_OuterDiam) Then
            If _Face_OuterDiam <= _Face_InnerDiam Then
                Me.DxErrorProvider1.SetError(Me.edtOuterDiam, "The outer diameter must be larger than the inner diameter")
            Else
                Me.DxErrorProvider1.SetError(Me.edtOuterDiam, "")
                If validateDependants = True Then
                    edtInnerDiam_Validate(False)
                    edtTopCBDim_Validate(False)
                    edtBotCBDim_Validate(False)
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Wall 1 must be greater than 0. Wall 2 is re-checked first so that, when disabled, it copies
    ''' the new wall 1 before the corner breaks read _minGrooveDepth.
    ''' </summary>
    Private Sub edtWall1_Validate(Optional ByVal validateDependants As Boolean = True)
        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtWall1, 0, _Face_Wall1) Then
            If validateDependants = True Then
                edtWall2_Validate(False)
                edtTopCBDim_Validate(False)
                edtBotCBDim_Validate(False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Disabled: copies wall 1 and clears the hidden editor's error so it cannot block
    ''' CreateFeature.
    ''' </summary>
    Private Sub edtWall2_Validate(Optional ByVal validateDependants As Boolean = True)

        If Me.edtEnableWall2.Checked = False Then
            _Face_Wall2 = _Face_Wall1
            Me.DxErrorProvider1.SetError(Me.edtWall2, "")
            Exit Sub
        End If

        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtWall2, 0, _Face_Wall2) Then
            If validateDependants = True Then
                edtTopCBDim_Validate(False)
                edtBotCBDim_Validate(False)
            End If
        End If
    End Sub
#Region " Validating functions (Event Handlers) "
    ''' <summary>
    ''' Validating runs when focus leaves the editor. e.Cancel is never set, so focus always moves
    ''' on and errors only block CreateFeature. Each handler skips work while setDefaultValues is
    ''' loading.
    ''' </summary>
    Private Sub edtGrooveWidth_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtWidth.Validating
        If _initializing Then Exit Sub
        edtGrooveWidth_Validate()
    End Sub
    Private Sub edtTopDiam1_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtTopDiam1.Validating
        If _initializing Then Exit Sub
        edtTopDiam1_Validate()
    End Sub
    Private Sub edtTopDiam2_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtTopDiam2.Validating
        If _initializing Then Exit Sub
        edtTopDiam2_Validate()
    End Sub
    Private Sub edtBottomDiam_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtBottomDiam.Validating
        If _initializing Then Exit Sub
        edtBottomDiam_Validate()
    End Sub
    ''' <summary>
    ''' Unlike the others, this handler runs even while _initializing is set, and it fires on a
    ''' selection change rather than on leaving the editor.
    ''' </summary>
    Private Sub edtGrooveLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtGrooveLocation.SelectedIndexChanged
        edtGrooveLocation_Validate()
    End Sub
    Private Sub edtZOffset_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtZOffset.Validating
        If _initializing Then Exit Sub
        edtZOffset_Validate()
    End Sub
    Private Sub edtSpinTurret_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtSpinTurret.SelectedIndexChanged
        If _initializing Then Exit Sub
        edtSpinTurret_Validate()
    End Sub
    Private Sub edtTopCBType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtTopCBType.SelectedIndexChanged
        If _initializing Then Exit Sub
        edtTopCBType_Validate()
    End Sub
    Private Sub edtTopCBDim_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtTopCBDim.Validating
        If _initializing Then Exit Sub
        edtTopCBDim_Validate()
    End Sub
    Private Sub edtBotCBType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtBotCBType.SelectedIndexChanged
        If _initializing Then Exit Sub
        edtBotCBType_Validate()
    End Sub
    Private Sub edtBotCBDim_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtBotCBDim.Validating
        If _initializing Then Exit Sub
        edtBotCBDim_Validate()
    End Sub
    Private Sub edtInnerDiam_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtInnerDiam.Validating
        If _initializing Then Exit Sub
        edtInnerDiam_Validate()
    End Sub
    Private Sub edtOuterDiam_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtOuterDiam.Validating
        If _initializing Then Exit Sub
        edtOuterDiam_Validate()
    End Sub
    Private Sub edtWall1_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtWall1.Validating
        If _initializing Then Exit Sub
        edtWall1_Validate()
    End Sub
    Private Sub edtWall2_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtWall2.Validating
        If _initializing Then Exit Sub
        edtWall2_Validate()
    End Sub
#End Region
#End Region
End Class 'frmGroove
