Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Friend Class frmThread
    Dim _keyShift As Boolean

    'Local properties
    Dim _designation As String

    Dim _nomDiam As Double

    Dim _lead As Double

    Dim _majorDiam As Double

    Dim _minorDiam As Double

    Dim _length As Double

    ''' <summary>
    ''' This is set from the combo EditValue through CInt, not from the bound SelectedIndex.
    ''' </summary>
    Dim _threadLocation As Properties.swtThreadLocation

    Dim _zOffset As Double

    Dim _position As Properties.swtSpindleTurretPosition

    'Button eventhandlers
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'On the cancel button click, execute the custom CloseForm Procedure
        CloseForm()
    End Sub
    Private Sub btnAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        'On the accept button click, create the feature
        CreateFeature()
    End Sub

    ''' <summary>
    ''' Closes the form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CloseForm()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Executes the command to create a thread feature
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateFeature()
        ' The feature reads the local fields, which are only filled during validation, so this
        ' must run before HasErrors is checked and before the call below.
        Validate_Fields()

        If Not DxErrorProvider1.HasErrors Then
            Try
                'Create the thread feature
                Connect.SwissApp.TurnGeometry.TurnThreadFeature(_designation, _nomDiam, _lead, _majorDiam, _minorDiam, _length, _threadLocation, _zOffset, _position)
            Catch ex As Exception
                'There was an error creating the feature
                XtraMessageBox.Show("There was an error creating the polygon feature" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Handles binding the control properties to local properties
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend Sub bindControlValues()
        ' Call this once per form instance, because adding a second binding to the same property
        ' of a control throws. The numeric settings hold strings, as the CStr writes in
        ' importThreadInfo show.
        edtDesignation.DataBindings.Add(New Binding("EditValue", My.Settings, "frmThread_edtDesignation"))

        edtNomDiam.DataBindings.Add(New Binding("EditValue", My.Settings, "frmThread_edtNomDiam"))

        edtLead.DataBindings.Add(New Binding("EditValue", My.Settings, "frmThread_edtLead"))

        edtMajorDiam.DataBindings.Add(New Binding("EditValue", My.Settings, "frmThread_edtMajorDiam"))

        edtMinorDiam.DataBindings.Add(New Binding("EditValue", My.Settings, "frmThread_edtMinorDiam"))

        edtLength.DataBindings.Add(New Binding("EditValue", My.Settings, "frmThread_edtLength"))

        edtThreadLocation.DataBindings.Add(New Binding("SelectedIndex", My.Settings, "frmThread_edtThreadLocation"))

        edtZOffset.DataBindings.Add(New Binding("EditValue", My.Settings, "frmThread_edtZOffset"))

        ' The setting stores the list position (0 to 3), not the item value. Right Lower sits at
        ' index 1 but carries value 4, so the two numbers must not be mixed up.
        edtSpinTurret.DataBindings.Add(New Binding("SelectedIndex", My.Settings, "frmThread_edtPosition"))

        'Call Validate Fields
        Validate_Fields()
    End Sub

    ''' <summary>
    ''' Handles when the pressing of the tab key and sets the focus to the next/last control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub KeyPressHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = vbTab And Not _keyShift Then
            FocusNextControl(DirectCast(sender, Control).TabIndex)
        ElseIf e.KeyChar = vbTab And _keyShift Then
            FocusPrevControl(DirectCast(sender, Control).TabIndex)
        End If

    End Sub
    ''' <summary>
    ''' KeyPreview is set on the form, so these key events arrive before the focused editor handles
    ''' them. Shift is recorded here because KeyPress carries no modifier state.
    ''' </summary>
    Private Sub frmThread_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        _keyShift = e.Shift

        'Handle Escape key
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If

        'Handle Return Key
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Return) Then
            'The enter key was pressed
            CreateFeature()
            ' CreateFeature does not close the form, so Enter can be pressed again to create
            ' another feature with the same values.
            Exit Sub
        End If
    End Sub
    Private Sub frmThread_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        _keyShift = e.Shift
    End Sub

    ''' <summary>
    ''' Focuses the next control with a tabindex greater then the current control
    ''' </summary>
    ''' <param name="currentTabIndex"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FocusNextControl(ByVal currentTabIndex As Integer) As Control
        ' FakeFocusContainer is a layout helper rather than an editor, so it is left out of the
        ' tab order. A control also counts when its parent takes tab stops.
        Dim orderedControls As IEnumerable(Of Control)

        'Try to get the next control
        orderedControls = (From ctrl As Control In LayoutControl1.Controls.Cast(Of Object) _
                                  Where ctrl.TabIndex > currentTabIndex And (ctrl.TabStop Or ctrl.Parent.TabStop) And ctrl.Visible And ctrl.GetType.ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" _
                                    Order By ctrl.TabIndex).Take(1)

        ' Take(1) yields at most one control, so a count of 1 means a later control exists.
        ' Otherwise focus wraps to the lowest tab index.
        If orderedControls.Count = 1 Then
            'Success we found a control!
            orderedControls.First.Focus()

            'Added test for combo Box and Master View to get the cursor in the box after a tab
            orderedControls.First.TrySelectAll()

            Return orderedControls.First
        Else

            'Wrap around to the first control
            orderedControls = (From firstControl As Control In LayoutControl1.Controls.Cast(Of Object) _
                                  Where firstControl.TabStop And firstControl.Visible And firstControl.GetType.ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" _
                                    Order By firstControl.TabIndex).Take(1)

            If orderedControls.Count = 1 Then
                'Success we found a control!
                orderedControls.First.Focus()

                'Added test for combo Box and Master View to get the cursor in the box after a tab
                orderedControls.First.TrySelectAll()

                Return orderedControls.First
            Else
                ' Nothing is returned when no visible tab stop exists, and focus stays where it
                ' was.
                Return Nothing
            End If
        End If
    End Function
    ''' <summary>
    ''' This mirrors FocusNextControl, searching toward lower tab indexes and wrapping to the
    ''' highest one.
    ''' </summary>
    Private Function FocusPrevControl(ByVal currentTabIndex As Integer) As Control
        Dim orderedControls As IEnumerable(Of Control)

        orderedControls = (From prevControl As Control In LayoutControl1.Controls.Cast(Of Object) _
                                Where prevControl.TabIndex < currentTabIndex And (prevControl.TabStop Or prevControl.Parent.TabStop) And prevControl.Visible And prevControl.GetType.ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" _
                                Order By prevControl.TabIndex Descending).Take(1)

        If orderedControls.Count = 1 Then
            'Success!
            orderedControls.First.Focus()

            'Added test for combo Box and Master View to get the cursor in the box after a tab
            orderedControls.First.TrySelectAll()

            Return orderedControls.First
        Else

            'Wrap around to the last control
            orderedControls = (From lastControl As Control In LayoutControl1.Controls.Cast(Of Object) _
                                  Where (lastControl.TabStop Or lastControl.Parent.TabStop) And lastControl.Visible And lastControl.GetType.ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" _
                                    Order By lastControl.TabIndex Descending).Take(1)

            If orderedControls.Count = 1 Then
                'Success we found a control!
                orderedControls.First.Focus()

                'Added test for combo Box and Master View to get the cursor in the box after a tab
                orderedControls.First.TrySelectAll()

                Return orderedControls.First
            Else
                Return Nothing
            End If
        End If
    End Function

    ''' <summary>
    ''' Handles selecting the value from the database
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnThreadSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThreadSelect.Click
        'Show the threadDB form
        Using selectDBForm As New frmThreadSelect
            'Check if the user selected a value from threadDB
            If selectDBForm.ShowDialog = Windows.Forms.DialogResult.OK AndAlso selectDBForm.Thread IsNot Nothing Then
                ' A cancelled selection, or an import with no row, leaves every field unchanged.
                ' Only the designation, diameters and lead are imported, while length, location,
                ' offset and spindle/turret keep their values.
                importThreadInfo(selectDBForm.Thread)

            End If
        End Using

    End Sub
    Private Sub importThreadInfo(ByVal thread As ThreadDB.ThreadInfo)
        'Set the form textboxes to the values based on which type of unit the user is using
        With thread
            'Set the common values
            edtDesignation.EditValue = .Designation

            'set the local values based on what type of unit
            Select Case Connect.EApp.Document.SystemUnit
                ' Only inch and metric documents set the diameters and lead. In any other unit
                ' system they keep their earlier values while the designation still changes.
                Case EspritConstants.espUnitType.espINCH
                    edtNomDiam.EditValue = .NominalDiameterInch
                    edtLead.EditValue = .LeadInch
                    edtMajorDiam.EditValue = .ETMajorDiameterInch
                    edtMinorDiam.EditValue = .ETMinorDiameterInch
                Case EspritConstants.espUnitType.espMETRIC
                    edtNomDiam.EditValue = .NominalDiameterMetric
                    edtLead.EditValue = .LeadMetric
                    edtMajorDiam.EditValue = .ETMajorDiameterMetric
                    edtMinorDiam.EditValue = .ETMinorDiameterMetric
            End Select
        End With

        'Validate configuration
        Validate_Fields()

        ' Settings are written from the local fields, not the editors, so Validate_Fields above
        ' must run first to parse the imported values. CStr formats them with the current culture.
        My.Settings.frmThread_edtDesignation = _designation
        My.Settings.frmThread_edtNomDiam = CStr(_nomDiam)
        My.Settings.frmThread_edtLead = CStr(_lead)
        My.Settings.frmThread_edtMajorDiam = CStr(_majorDiam)
        My.Settings.frmThread_edtMinorDiam = CStr(_minorDiam)
    End Sub

    ''' <summary>
    ''' Handles the load event of the form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmThread_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            For Each o As Control In LayoutControl1.Controls
                ' Only controls placed directly in the layout control get the Tab handler. The
                ' direction it moves depends on _keyShift, which the form key events keep current.
                If o.TabStop Or o.Parent.TabStop Then
                    AddHandler o.KeyPress, AddressOf KeyPressHandler
                End If
            Next

            'Bind controls
            bindControlValues()

        Catch ex As Exception
            Throw New Exception("There was an error loading the Face Feature Form", ex)
        End Try


    End Sub

    ''' <summary>
    ''' Control value validation to be used as an error provider
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Validate_Fields()

        Call edtDesignation_Validate(False)

        Call edtNomDiam_Validate(False)

        Call edtLead_Validate(False)

        Call edtMajorDiam_Validate(False)

        ' The minor diameter check compares against _majorDiam, so the major diameter has to be
        ' validated first to hold the current value.
        Call edtMinorDiam_Validate(False)

        Call edtLength_Validate(False)

        Call edtThreadLocation_Validate(False)

        Call edtZOffset_Validate(False)

        Call edtPosition_Validate(False)
    End Sub
    Private Sub edtDesignation_Validate(ByVal validateDependants As Boolean)
        _designation = TryCast(edtDesignation.EditValue, String)
    End Sub
    Private Sub edtNomDiam_Validate(ByVal validateDependants As Boolean)
        Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtNomDiam, 0, _nomDiam)
    End Sub
    Private Sub edtLead_Validate(ByVal validateDependants As Boolean)
        Validate_GreaterThanEqualToMinRule(Me.DxErrorProvider1, Me.edtLead, 0, _lead)
    End Sub
    Private Sub edtMajorDiam_Validate(ByVal validateDependants As Boolean)
        Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtMajorDiam, 0, _majorDiam)

        ' Passing False to the minor check stops the major and minor validators from calling each
        ' other back and forth without end.
        If validateDependants Then
            'Need to validate the minor diameter (it is dependant on the major diameter)
            Call edtMinorDiam_Validate(False)
        End If
    End Sub
    Private Sub edtMinorDiam_Validate(ByVal validateDependants As Boolean)
        ' The comparison with the major diameter runs only when the first rule reports success, so
        ' a zero or unreadable minor diameter shows only that first error.
        If Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtMinorDiam, 0, _minorDiam) Then
            'In addition to validating the minor diameter we are going to check to make sure that it is less than or equal to the major diameter
            If _minorDiam > _majorDiam Then
                DxErrorProvider1.SetError(edtMinorDiam, "The Minor Diameter must be less than or equal to the Major diameter")
            End If

            If validateDependants Then
                'Need to validate the major diameter (it is dependant on the minor diameter)
                Call edtMajorDiam_Validate(False)
            End If

        End If

    End Sub
    Private Sub edtLength_Validate(ByVal validateDependants As Boolean)
        Validate_GreaterThanMinRule(Me.DxErrorProvider1, Me.edtLength, 0, _length)
    End Sub
    Private Sub edtThreadLocation_Validate(ByVal validateDependants As Boolean)

        Try
            ' The items carry "0" and "1" as strings, so CInt turns them into the location value.
            ' Anything else lands in the error branch.
            _threadLocation = CInt(edtThreadLocation.EditValue)
            DxErrorProvider1.SetError(edtThreadLocation, "")
        Catch ex As Exception
            DxErrorProvider1.SetError(edtThreadLocation, "Invalid Value")
        End Try

    End Sub
    Private Sub edtZOffset_Validate(ByVal validateDependants As Boolean)
        Validate_GreaterThanEqualToMinRule(Me.DxErrorProvider1, Me.edtZOffset, 0, _zOffset)

    End Sub
    Private Sub edtPosition_Validate(ByVal validateDependants As Boolean)
        Try
            ' EditValue holds the item value (1, 4, 2 or 3), which is what the feature receives.
            ' An empty or non-numeric value fails CInt and marks the editor instead.
            _position = CInt(edtSpinTurret.EditValue)
            DxErrorProvider1.SetError(edtSpinTurret, "")
        Catch ex As Exception
            DxErrorProvider1.SetError(edtSpinTurret, "Invalid Value")
        End Try

    End Sub


    Private Sub edtDesignation_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtDesignation.Validating
        Call edtDesignation_Validate(True)
    End Sub
    Private Sub edtNomDiam_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtNomDiam.Validating
        Call edtNomDiam_Validate(True)
    End Sub
    Private Sub edtLead_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtLead.Validating
        Call edtLead_Validate(True)
    End Sub
    Private Sub edtMajorDiam_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtMajorDiam.Validating
        Call edtMajorDiam_Validate(True)
    End Sub
    Private Sub edtMinorDiam_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtMinorDiam.Validating
        Call edtMinorDiam_Validate(True)
    End Sub
    Private Sub edtLength_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtLength.Validating
        Call edtLength_Validate(True)
    End Sub
    Private Sub edtThreadLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtThreadLocation.SelectedIndexChanged
        Call edtThreadLocation_Validate(False)
    End Sub
    Private Sub edtZOffset_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtZOffset.Validating
        Call edtZOffset_Validate(True)
    End Sub
    Private Sub edtSpinTurret_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtSpinTurret.SelectedIndexChanged
        Call edtPosition_Validate(True)
    End Sub
End Class
