''' <summary>
''' Collects the settings for a polygon feature, keeps them in My.Settings through data bindings,
''' and passes them to Connect.SwissApp.TurnGeometry.PolygonFeature when the user accepts. Each
''' editor has a _Validate routine that reads the editor into a private field and sets or clears an
''' error on DxErrorProvider1. CreateFeature runs all of them and stops while any error remains.
''' Some validators also change the layout: two sides shows the distance item, and a Contour type
''' shows the depth item, with the dependent field rechecked. Tab and Shift+Tab are handled by hand,
''' walking the layout's controls in TabIndex order and wrapping around at either end.
''' </summary>
Friend Class frmPolygon

#Region "Private Declarations"
    Private ReadOnly Property _eDoc() As Esprit.Document
        Get
            Return Connect.EApp.Document
        End Get
    End Property
    ''' <summary>
    ''' Holds whether Shift was down at the last KeyDown or KeyUp, because KeyPressHandler only
    ''' receives a character and cannot tell Tab from Shift+Tab on its own.
    ''' </summary>
    Private _keyShift As Boolean

#Region "Private Fields"

    Private _numSides As Integer
    ''' <summary>
    ''' Used only for two-sided features. It must be greater than zero and smaller than _diam.
    ''' </summary>
    Private _distance As Double
    ''' <summary>
    ''' Entered as a diameter but sent to PolygonFeature halved, so 50 goes out as 25.
    ''' </summary>
    Private _diam As Double
    Private _driveDiam As Properties.swtPolygonDriveDiam
    Private _baseAngle As Double
    Private _featureType As Properties.swtPolygonType
    Private _depth As Double
    Private _zOffset As Double
    Private _spinTurret As Properties.swtSpindleTurretPosition

#End Region

#End Region

#Region "Private Sub Procedures"

    ''' <summary>
    ''' The bindings load the saved values into the editors and write edits back to My.Settings, so
    ''' the form reopens with the last values. The validators then fill the private fields and set
    ''' each item's visibility from the loaded values.
    ''' </summary>
    Private Sub bindControlValues()

        Me.edtNumSides.DataBindings.Add(New Binding("EditValue", My.Settings, "frmPolygon_edtNumSides"))
        Me.edtDistance.DataBindings.Add(New Binding("EditValue", My.Settings, "frmPolygon_edtDistance"))
        Me.edtDiam.DataBindings.Add(New Binding("EditValue", My.Settings, "frmPolygon_edtDiam"))
        Me.edtDriveDiam.DataBindings.Add(New Binding("SelectedIndex", My.Settings, "frmPolygon_edtDriveDiam"))
        Me.edtBaseAngle.DataBindings.Add(New Binding("EditValue", My.Settings, "frmPolygon_edtBaseAngle"))
        Me.edtFeatureType.DataBindings.Add(New Binding("SelectedIndex", My.Settings, "frmPolygon_edtFeatureType"))
        Me.edtDepth.DataBindings.Add(New Binding("EditValue", My.Settings, "frmPolygon_edtDepth"))
        Me.edtZeroOffset.DataBindings.Add(New Binding("EditValue", My.Settings, "frmPolygon_edtZeroOffset"))
        Me.edtSpinTurret.DataBindings.Add(New Binding("SelectedIndex", My.Settings, "frmPolygon_edtSpinTurret"))

        ' The number of sides goes first because it decides whether the distance item is visible,
        ' and edtDistance_Validate checks that visibility. The drive diameter is not listed here
        ' because edtNumSides_Validate already calls its validator.
        edtNumSides_Validate()
        edtDistance_Validate()
        edtDiam_Validate()
        edtBaseAngle_Validate()
        ' The feature type is read before the depth, so that edtDepth_Validate sees the loaded
        ' type rather than the default.
        edtFeatureType_Validate()
        edtDepth_Validate()
        edtZeroOffset_Validate()
        edtSpinTurret_Validate()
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
    ''' Re-reads every editor rather than trusting the fields, since a value typed just before Enter
    ''' may not have raised Validating yet. The form stays open after a successful call, so several
    ''' features can be made in a row.
    ''' </summary>
    Private Sub CreateFeature()
        Validate_Fields()
        If DxErrorProvider1.HasErrors Then Exit Sub

        Try
            Connect.SwissApp.TurnGeometry.PolygonFeature(_numSides, _distance, _diam / 2, _driveDiam, _baseAngle, _featureType, _depth, _zOffset, _spinTurret)
        Catch ex As Exception
            ' Errors from the geometry call are shown to the user instead of being passed on,
            ' which leaves the form usable.
            DevExpress.XtraEditors.XtraMessageBox.Show("There was an error creating the polygon feature" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub KeyPressHandler(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        ' Tab arrives here as a character, so the Shift state saved by the key events decides the
        ' direction.
        If CStr(e.KeyChar) = vbTab And Not _keyShift Then
            FocusNextControl(DirectCast(sender, Control).TabIndex)
        ElseIf CStr(e.KeyChar) = vbTab And _keyShift Then
            FocusPrevControl(DirectCast(sender, Control).TabIndex)
        End If

    End Sub
    ''' <summary>
    ''' Escape closes the form and Enter acts like the Accept button. Both are caught on KeyUp,
    ''' which assumes the form receives child key events, for example through KeyPreview.
    ''' </summary>
    Private Sub frmPolygon_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        _keyShift = e.Shift

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            CreateFeature()
        End If

    End Sub
    Private Sub frmPolygon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        _keyShift = e.Shift

    End Sub
    Private Function FocusNextControl(ByVal currentTabIndex As Integer) As Control
        'visit each control on the form
        Dim cs As Integer = currentTabIndex

        ' When the number of sides was 2 but the editor now holds something else, the distance
        ' item is about to be hidden, so the search starts one place later and skips it. For
        ' example, with 2 sides and the editor changed to 6, tabbing out of the item just before
        ' the distance lands on the control after it.
        If cs = (edtDistance.TabIndex - 1) And _numSides = 2 _
            And _numSides <> edtNumSides.EditValue Then cs += 1

        ' Finds the visible control with the nearest higher TabIndex. Either the control or its
        ' parent must be a tab stop, and the layout's internal focus container is excluded.
        Dim match = (From control As Control In Me.LayoutControl1.Controls.Cast(Of Control)() _
                    Where control.TabIndex > cs _
                    And (control.TabStop Or control.Parent.TabStop) _
                    And control.Visible _
                    And control.GetType.ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" _
                    Order By control.TabIndex).Take(1)

        If match.Count = 1 Then
            match.First.Focus()
            match.First.TrySelectAll
            Return match.First
        End If

        ' Nothing lies further on, so focus wraps to the lowest-indexed visible tab stop. Here
        ' only the control's own TabStop counts.
        Dim matchWithGroupBox = (From firstControl As Control In Me.LayoutControl1.Controls.Cast(Of Control)() _
            Where firstControl.TabStop _
            And firstControl.Visible _
            And firstControl.GetType.ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" _
            Order By firstControl.TabIndex).Take(1)

        If matchWithGroupBox.Count = 1 Then
            matchWithGroupBox.First.Focus()
            matchWithGroupBox.First.TrySelectAll
            Return matchWithGroupBox.First
        End If

        'if we get to this point, we don't want to do anything - just let
        'default processing happen
        Return Nothing

    End Function
    Private Function FocusPrevControl(ByVal currentTabIndex As Integer) As Control
        'visit each control on the form
        Dim cs As Integer = currentTabIndex

        ' The mirror of FocusNextControl: it takes the highest TabIndex below the current one.
        Dim match = (From prevControl As Control In Me.LayoutControl1.Controls.Cast(Of Control)() _
                Where prevControl.TabIndex < cs _
                And (prevControl.TabStop Or prevControl.Parent.TabStop) _
                And prevControl.Visible _
                And prevControl.GetType.ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" _
                Order By prevControl.TabIndex Descending).Take(1)

        If match.Count = 1 Then
            match.First.Focus()
            match.First.TrySelectAll
            Return match.First
        End If

        ' Wraps backwards to the highest-indexed visible control when the first control has been
        ' reached.
        Dim matchWithGroupBox = (From lastControl As Control In Me.LayoutControl1.Controls.Cast(Of Control)() _
            Where (lastControl.TabStop Or lastControl.Parent.TabStop) _
            And lastControl.Visible _
            And lastControl.GetType.ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" _
            Order By lastControl.TabIndex Descending).Take(1)

        If matchWithGroupBox.Count = 1 Then
            matchWithGroupBox.First.Focus()
            matchWithGroupBox.First.TrySelectAll
            Return matchWithGroupBox.First
        End If

        'if we get to this point, we don't want to do anything - just let
        'default processing happen
        Return Nothing

    End Function
    Private Sub frmPolygon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            For Each c As Control In LayoutControl1.Controls
                ' Only controls that take part in tab order get the custom Tab handling.
                If c.TabStop Or c.Parent.TabStop Then AddHandler c.KeyPress, AddressOf Me.KeyPressHandler
            Next
            bindControlValues()
        Catch ex As Exception
            ' Any failure while wiring or binding is wrapped and rethrown, so the form does not
            ' open half set up.
            Throw New Exception("There was an error loading the Face Feature Form", ex)
        End Try
    End Sub
    Private Sub Validate_Fields()
        edtNumSides_Validate()
        edtDistance_Validate()
        edtDiam_Validate()
        edtDriveDiam_Validate()
        edtBaseAngle_Validate()
        edtDepth_Validate()
        edtFeatureType_Validate()
        edtZeroOffset_Validate()
        edtSpinTurret_Validate()
    End Sub
    ''' <summary>
    ''' Passes 1 as the minimum for the number of sides. Only when that rule passes are the distance
    ''' item's visibility and the drive diameter updated.
    ''' </summary>
    Private Sub edtNumSides_Validate()

        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtNumSides, 1, _numSides) Then
            If _numSides = 2 _
                    AndAlso Me.lciDistance.Visibility <> DevExpress.XtraLayout.Utils.LayoutVisibility.Always Then
                Me.lciDistance.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Me.edtDistance.Focus()
                ' Switching to two sides moves the drive diameter to index 1, and the validator
                ' below rechecks it, because Inside is rejected for two sides.
                Me.edtDriveDiam.SelectedIndex = 1
            ElseIf _numSides <> 2 AndAlso Me.lciDistance.Visibility <> DevExpress.XtraLayout.Utils.LayoutVisibility.Never Then
                Me.lciDistance.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If
            edtDriveDiam_Validate()
        End If

    End Sub
    Private Sub edtDistance_Validate()

        ' A hidden distance gets its error cleared, so a stale value cannot block HasErrors.
        ' Diameter 20 with distance 20 fails the check below, while distance 19.5 passes.
        If lciDistance.Visible Then
            If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtDistance, 0, _distance) Then
                If _distance >= _diam Then
                    DxErrorProvider1.SetError(edtDistance, "The distance must be smaller than the diameter")
                End If
            End If
        Else
            DxErrorProvider1.SetError(edtDistance, "")
        End If
    End Sub
    Private Sub edtDiam_Validate()

        Call Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtDiam, 0, _diam)
        ' The distance limit depends on the diameter, so a new diameter rechecks the distance too.
        edtDistance_Validate()
    End Sub
    Private Sub edtDriveDiam_Validate()
        Try

            ' A value that cannot convert to the enum ends in the Catch block and is shown as
            ' "Invalid Value" on the editor.
            _driveDiam = CType(edtDriveDiam.EditValue, Properties.swtPolygonDriveDiam)
            If _numSides = 2 AndAlso _driveDiam = Properties.swtPolygonDriveDiam.Inside Then
                Me.DxErrorProvider1.SetError(Me.edtDriveDiam, "Inside drive diameter is not valid for 2 sided features")
            Else

                Me.DxErrorProvider1.SetError(Me.edtDriveDiam, "")
            End If
        Catch ex As Exception
            Me.DxErrorProvider1.SetError(Me.edtDriveDiam, "Invalid Value")
        End Try
    End Sub
    Private Sub edtBaseAngle_Validate()

        Validate_GreaterThanEqualToMinRule(Me.DxErrorProvider1, Me.edtBaseAngle, 0, _baseAngle)
    End Sub
    Private Sub edtFeatureType_Validate()
        Try
            _featureType = CType(edtFeatureType.EditValue, Properties.swtPolygonType)
            Me.DxErrorProvider1.SetError(Me.edtFeatureType, "")
            ' Showing the depth only when the type becomes Contour makes the depth rule apply
            ' again. A type other than Contour hides the depth, and edtDepth_Validate clears its
            ' error.
            If _featureType = Properties.swtPolygonType.Contour AndAlso lciDepth.Visibility <> DevExpress.XtraLayout.Utils.LayoutVisibility.Always Then
                lciDepth.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                edtDepth_Validate()
            ElseIf _featureType <> Properties.swtPolygonType.Contour AndAlso lciDepth.Visibility <> DevExpress.XtraLayout.Utils.LayoutVisibility.Never Then
                lciDepth.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            End If
        Catch ex As Exception
            Me.DxErrorProvider1.SetError(Me.edtFeatureType, "Invalid Value")
        End Try
    End Sub
    Private Sub edtDepth_Validate()

        ' The depth is shown only for Contour features; a hidden depth carries no error.
        If _featureType <> Properties.swtPolygonType.Contour Then
            DxErrorProvider1.SetError(edtDepth, "")
        Else
            ' Zero depth is allowed here, unlike the distance and diameter, which must exceed
            ' zero.
            Validate_GreaterThanEqualToMinRule(Me.DxErrorProvider1, Me.edtDepth, 0, _depth)
        End If
    End Sub
    Private Sub edtZeroOffset_Validate()
        Validate_GreaterThanEqualToMinRule(Me.DxErrorProvider1, Me.edtZeroOffset, 0, _zOffset)
    End Sub
    Private Sub edtSpinTurret_Validate()
        Try
            _spinTurret = CType(edtSpinTurret.EditValue, Properties.swtSpindleTurretPosition)
            Me.DxErrorProvider1.SetError(Me.edtSpinTurret, "")
        Catch ex As Exception
            Me.DxErrorProvider1.SetError(Me.edtSpinTurret, "Invalid Value")
        End Try
    End Sub
    ''' <summary>
    ''' Text editors check themselves on Validating, when focus leaves them. The combo boxes below
    ''' check themselves on SelectedIndexChanged, so their effects on visibility show up at once.
    ''' </summary>
    Private Sub edtNumSides_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtNumSides.Validating

        edtNumSides_Validate()
    End Sub
    Private Sub edtDistance_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtDistance.Validating

        edtDistance_Validate()
    End Sub
    Private Sub edtDiam_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtDiam.Validating

        edtDiam_Validate()
    End Sub
    Private Sub edtDriveDiam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtDriveDiam.SelectedIndexChanged

        edtDriveDiam_Validate()
    End Sub
    Private Sub edtBaseAngle_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtBaseAngle.Validating

        edtBaseAngle_Validate()
    End Sub
    Private Sub edtFeatureType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtFeatureType.SelectedIndexChanged

        edtFeatureType_Validate()
    End Sub
    Private Sub edtDepth_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtDepth.Validating

        edtDepth_Validate()
    End Sub
    Private Sub edtZeroOffset_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtZeroOffset.Validating

        edtZeroOffset_Validate()
    End Sub
    Private Sub edtSpinTurret_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtSpinTurret.SelectedIndexChanged

        edtSpinTurret_Validate()
    End Sub

#End Region

End Class
