' Collects the parameters for a centerline drill feature on a DevExpress layout form and passes
' them to Connect.SwissApp.TurnGeometry.CenterlineDrill. On load, keyboard tabbing handlers are
' attached and each editor is bound to a My.Settings property. Every field is then validated once,
' so the private fields and the DxErrorProvider1 error state match the restored values. Each
' editor's Validating or change event runs its own _Validate method with dependants enabled, so a
' change to the diameter or to the top corner break dimension also rechecks the other. Accept or
' Enter revalidates everything and creates the feature only when no errors remain.
Imports DevExpress.XtraEditors.ImageComboBoxEdit
Imports System.Windows.Forms
Imports PelveRia.Properties
Public Class frmCenterDrill
    ''' <summary>
    ''' Set from e.Shift on every KeyDown and KeyUp so that KeyPressHandler can tell Tab from
    ''' Shift+Tab, because KeyPress reports only the character.
    ''' </summary>
    Protected Friend _keyShift As Boolean
    ''' <summary>
    ''' The fields from here down hold the values gathered by the _Validate methods and are the
    ''' exact arguments handed to CenterlineDrill; these initial values apply only until
    ''' validate_Fields first runs.
    ''' </summary>
    Private _diameter As Double = 0
    Private _depth As Double = 0
    Private _bottomAngle As Double = 0
    Private _tipIncluded As Boolean = True
    Private _zeroOffset As Double = 0
    Private _position As swtSpindleTurretPosition = swtSpindleTurretPosition.RightUpper
    Private _topCBType As swtCornerBreakType = swtCornerBreakType.NoCornerBreak
    Private _topCBDiameter As Double
    ''' <summary>
    ''' Binds each editor to the My.Settings property of the same name so its value comes from
    ''' settings. It then validates all fields so the private fields reflect those values before any
    ''' user input.
    ''' </summary>
    Private Sub bindControlValues()
        edtDiameter.DataBindings.Add(New Binding("EditValue", My.Settings, "frmCenterDrill_edtDiameter"))
        edtDepth.DataBindings.Add(New Binding("EditValue", My.Settings, "frmCenterDrill_edtDepth"))
        edtBotAgle.DataBindings.Add(New Binding("EditValue", My.Settings, "frmCenterDrill_edtBotAgle"))
        edtTipIncluded.DataBindings.Add(New Binding("Checked", My.Settings, "frmCenterDrill_edtTipIncluded"))
        edtZeroOffset.DataBindings.Add(New Binding("EditValue", My.Settings, "frmCenterDrill_edtZeroOffset"))
        edtPosition.DataBindings.Add(New Binding("SelectedIndex", My.Settings, "frmCenterDrill_edtPosition"))
        edtTopCBType.DataBindings.Add(New Binding("SelectedIndex", My.Settings, "frmCenterDrill_edtTopCBType"))
        edtTopCBDim.DataBindings.Add(New Binding("EditValue", My.Settings, "frmCenterDrill_edtTopCBDim"))
        validate_Fields()
    End Sub
    ''' <summary>
    ''' Revalidates every editor first, because a value typed into the focused editor may not have
    ''' raised Validating yet, as when Enter is pressed. The feature is created only when
    ''' DxErrorProvider1 reports no errors. A failure in CenterlineDrill is shown in a message box,
    ''' and the form is not closed here.
    ''' </summary>
    Protected Friend Sub CreateFeature()
        validate_Fields()
        If Me.DxErrorProvider1.HasErrors = False Then
            Try
                Connect.SwissApp.TurnGeometry.CenterlineDrill(_diameter, _depth, _bottomAngle, _tipIncluded, _zeroOffset, _position, _topCBType, _topCBDiameter)
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was an error creating the feature" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Tabbing handlers are added before binding. Any failure is rethrown inside a new exception,
    ''' so the original exception is kept as its InnerException.
    ''' </summary>
    Private Sub frmCenterDrill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            addTabbingSupport()
            bindControlValues()
        Catch ex As Exception
            Throw New Exception("There was an error loading the Face Feature Form", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form without creating anything, while Enter or Return runs the same path
    ''' as the Accept button.
    ''' </summary>
    Private Sub frmCenterDrill_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Me._keyShift = e.Shift
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            CreateFeature()
        End If
    End Sub

    Private Sub frmCenterDrill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Me._keyShift = e.Shift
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
    ''' Hooks KeyPressHandler onto each control in LayoutControl1 that is a tab stop, or whose
    ''' parent is one, so Tab moves focus by the ordering in FocusNextControl and FocusPrevControl.
    ''' </summary>
    Protected Friend Overridable Sub addTabbingSupport()
        For Each ctl As Control In LayoutControl1.Controls
            If ctl.TabStop = True Or ctl.Parent.TabStop = True Then
                AddHandler ctl.KeyPress, AddressOf Me.KeyPressHandler
            End If
        Next
    End Sub

    ''' <summary>
    ''' Tab alone moves forward and Shift+Tab moves back from the sender's TabIndex, using the shift
    ''' state captured by the key events. Any other character is ignored.
    ''' </summary>
    Protected Friend Sub KeyPressHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If CStr(e.KeyChar) = vbTab And Me._keyShift = False Then
            Me.FocusNextControl(CType(sender, Control).TabIndex)
        ElseIf CStr(e.KeyChar) = vbTab And Me._keyShift = True Then
            Me.FocusPrevControl(CType(sender, Control).TabIndex)
        End If
    End Sub

    ''' <summary>
    ''' Picks the visible eligible control with the smallest TabIndex above currentTabIndex,
    ''' skipping DevExpress FakeFocusContainer helpers, then focuses it and selects its text. With
    ''' tab indexes 1, 3 and 5, moving from 3 lands on 5; moving from 5 finds nothing and wraps to
    ''' 1. Returns the focused control, or Nothing when no control qualifies.
    ''' </summary>
    Protected Friend Function FocusNextControl(ByVal currentTabIndex As Integer) As Control
        Dim nextControl = From control As Control In LayoutControl1.Controls _
                            Where control.TabIndex > currentTabIndex And (control.TabStop = True Or control.Parent.TabStop = True) _
                                    And control.Visible = True And control.GetType().ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" _
                            Select control _
                            Order By control.TabIndex _
                            Take 1

        If nextControl.Count = 1 Then
            nextControl.First().Focus()
            nextControl.First().TrySelectAll
            Return nextControl.First()
        Else
            ' The wrap-around query checks only the control's own TabStop, not its parent's, so it
            ' can choose from fewer controls than the forward search.
            Dim firstControls = From firstControl As Control In LayoutControl1.Controls _
                               Where firstControl.TabStop = True And firstControl.Visible = True _
                                        And firstControl.GetType().ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" _
                               Select firstControl _
                               Order By firstControl.TabIndex _
                               Take 1

            If firstControls.Count = 1 Then
                firstControls.First.Focus()
                firstControls.First().TrySelectAll
                Return firstControls.First()
            End If
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Mirrors FocusNextControl: takes the largest TabIndex below currentTabIndex, and from the
    ''' lowest index wraps to the highest eligible control. For example, moving back from 1 among 1,
    ''' 3 and 5 lands on 5.
    ''' </summary>
    Protected Friend Function FocusPrevControl(ByVal currentTabIndex As Integer) As Control
        Dim prevControls = From prevControl As Control In LayoutControl1.Controls _
                            Where prevControl.TabIndex < currentTabIndex And (prevControl.TabStop = True Or prevControl.Parent.TabStop = True) _
                                    And prevControl.Visible = True And prevControl.GetType().ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" _
                            Select prevControl _
                            Order By prevControl.TabIndex Descending _
                            Take 1

        If prevControls.Count = 1 Then
            prevControls.First().Focus()
            prevControls.First().TrySelectAll
            Return prevControls.First()
        Else
            Dim lastControl = From theControl As Control In LayoutControl1.Controls _
                              Where (theControl.TabStop = True Or theControl.Parent.TabStop = True) And theControl.Visible = True _
                                    And theControl.GetType().ToString <> "DevExpress.XtraLayout.Helpers.FakeFocusContainer" _
                              Select theControl _
                              Order By theControl.TabIndex Descending _
                              Take 1

            If lastControl.Count = 1 Then
                lastControl.First().Focus()
                lastControl.First().TrySelectAll
                Return lastControl.First()
            End If
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Runs every field check without dependants. Diameter is checked before the corner break
    ''' dimension so that _diameter is current as that check's lower bound. The type is checked just
    ''' before the dimension so the dimension check sees the current _topCBType.
    ''' </summary>
    Private Sub validate_Fields()
        edtDiameter_Validate(False)
        edtDepth_Validate(False)
        edtBotAgle_Validate(False)
        edtTipIncluded_Validate(False)
        edtZeroOffset_Validate(False)
        edtPosition_Validate(False)
        edtTopCBType_Validate(False)
        edtTopCBDim_Validate(False)
    End Sub
    ''' <summary>
    ''' Diameter is checked against a minimum of 0. When a user edit passes, the corner break
    ''' dimension is rechecked, because its lower bound is the diameter.
    ''' </summary>
    Private Sub edtDiameter_Validate(ByVal validateDependants As Boolean)
        If Me.DxErrorProvider1.Validate_GreaterThanMinRule(edtDiameter, 0, Me._diameter) Then
            If validateDependants Then
                edtTopCBDim_Validate(False)
            End If
        End If
    End Sub
    Private Sub edtDepth_Validate(ByVal validateDependants As Boolean)
        ' Depth is checked against a minimum of 0, and no other field depends on it.
        If Me.DxErrorProvider1.Validate_GreaterThanMinRule(edtDepth, 0, Me._depth) Then
        End If
    End Sub
    Private Sub edtBotAgle_Validate(ByVal validateDependants As Boolean)
        ' Bottom angle is first checked against 0 and then against 180 with the less-than-or-equal
        ' rule; the second rule runs only when the first passes.
        If Me.DxErrorProvider1.Validate_GreaterThanMinRule(edtBotAgle, 0, Me._bottomAngle) Then
            Me.DxErrorProvider1.Validate_LessThanEqualToMinRule(edtBotAgle, 180, Me._bottomAngle)
        End If
    End Sub
    Private Sub edtTipIncluded_Validate(ByVal validateDependants As Boolean)
        ' A checkbox holds no invalid state, so this only copies its checked value.
        Me._tipIncluded = edtTipIncluded.Checked
    End Sub
    Private Sub edtZeroOffset_Validate(ByVal validateDependants As Boolean)
        ' Zero offset uses the greater-than-or-equal rule with 0, not the greater-than rule used
        ' for depth.
        If Me.DxErrorProvider1.Validate_GreaterThanEqualToMinRule(edtZeroOffset, 0, Me._zeroOffset) Then
        End If
    End Sub
    Private Sub edtPosition_Validate(ByVal validateDependants As Boolean)
        Try
            ' The cast throws if EditValue cannot convert to the enum, and that becomes an error
            ' on the editor; a successful cast clears the error.
            Me._position = CType(edtPosition.EditValue, swtSpindleTurretPosition)
            DxErrorProvider1.SetError(edtPosition, "")
        Catch ex As Exception
            DxErrorProvider1.SetError(edtPosition, "Invalid Value")
        End Try
    End Sub
    Private Sub edtTopCBType_Validate(ByVal validateDependants As Boolean)
        Try
            Me._topCBType = CType(edtTopCBType.EditValue, swtCornerBreakType)
            ' With no corner break, the dimension's layout item is hidden, and
            ' edtTopCBDim_Validate then zeroes its value.
            If Me._topCBType = swtCornerBreakType.NoCornerBreak Then
                lciTopCBDim.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            Else
                lciTopCBDim.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            End If
            DxErrorProvider1.SetError(edtTopCBType, "")
        Catch ex As Exception
            DxErrorProvider1.SetError(edtTopCBType, "Invalid Value")
        End Try
    End Sub
    Private Sub edtTopCBDim_Validate(ByVal validateDependants As Boolean)
        ' With no corner break, the dimension is forced to 0 and its error is cleared, so a
        ' leftover invalid value cannot block CreateFeature.
        If Me._topCBType = swtCornerBreakType.NoCornerBreak Then
            edtTopCBDim.EditValue = "0"
            Me._topCBDiameter = 0
            Me.DxErrorProvider1.SetError(edtTopCBDim, "")
        Else
            ' Otherwise the dimension must exceed the current _diameter, so a diameter of 6 needs
            ' a dimension above 6. The callback passes False for dependants so the diameter and
            ' dimension checks never recurse into each other.
            If Me.DxErrorProvider1.Validate_GreaterThanMinRule(edtTopCBDim, _diameter, Me._topCBDiameter) Then
                If validateDependants Then
                    edtDiameter_Validate(False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validating handlers pass True so cross-field rules rerun after a user edit. The cancel
    ''' argument is never set, so focus can still leave an editor that shows an error.
    ''' </summary>
    Private Sub edtDiameter_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtDiameter.Validating
        edtDiameter_Validate(True)
    End Sub

    Private Sub edtDepth_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtDepth.Validating
        edtDepth_Validate(True)
    End Sub

    Private Sub edtBotAgle_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtBotAgle.Validating
        edtBotAgle_Validate(True)
    End Sub

    Private Sub edtTipIncluded_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtTipIncluded.CheckStateChanged
        edtTipIncluded_Validate(True)
    End Sub
    Private Sub edtZeroOffset_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtZeroOffset.Validating
        edtZeroOffset_Validate(True)
    End Sub

    Private Sub edtPosition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtPosition.SelectedIndexChanged
        edtPosition_Validate(True)
    End Sub

    ''' <summary>
    ''' Runs on every selection change so the dimension item shows or hides at once. The type check
    ''' ignores its dependants flag, so the dimension itself is rechecked only by validate_Fields or
    ''' by its own Validating event.
    ''' </summary>
    Private Sub edtTopCBType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edtTopCBType.SelectedIndexChanged
        edtTopCBType_Validate(True)
    End Sub

    Private Sub edtTopCBDim_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles edtTopCBDim.Validating
        edtTopCBDim_Validate(True)
    End Sub

End Class
