Imports Bestcode.MathParser
Imports DevExpress.XtraEditors

''' <summary>
''' Extension methods on DXErrorProvider. Each method evaluates the control's text as a math
''' expression, writes the number back into EditValue, and sets or clears the error. For example,
''' "2*3,5" becomes "2*3.5" and gives 7.
''' </summary>
Module DevExpressExtensions

    ''' <summary>
    ''' Validates that the control edit value is greater than the passed minimum.
    ''' Validations are required after updating the Edit Value</summary>
    ''' <param name="DxErrorProvider">The DxErrorProvider to validate the control.</param>
    ''' <param name="control">The control to validate.</param>
    ''' <param name="min">Control.EditValue must be > than min</param>
    ''' <param name="result">ByRef output parameter of the evaluated string expression</param>
    <Runtime.CompilerServices.Extension()> Friend Function Validate_GreaterThanMinRule(ByVal DxErrorProvider As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider, ByVal control As BaseEdit, ByVal min As Integer, Optional ByRef result As Integer = Nothing) As Boolean

        ' The parsed value is narrowed to Integer before the check, so a fractional entry is
        ' rounded rather than rejected.
        Try
            Dim parser As New MathParser
            SetParserExpression(control, parser)
            Dim val As Integer = parser.Value

            ' EditValue is replaced by the evaluated number, so the control shows the result and
            ' validating again sees a plain number.
            control.EditValue = val
            result = val

            ' The check is strict, so a value equal to min fails.
            If val > min Then
                DxErrorProvider.SetError(control, "")
                Return True
            Else
                DxErrorProvider.SetError(control, "Please enter an integer value greater than " & min.ToString, DevExpress.XtraEditors.DXErrorProvider.ErrorType.Critical)
                Return False
            End If
        Catch ex As Exception
            ' Parse errors and a Nothing EditValue end up here. The error provider is not updated,
            ' and result is unchanged because it is only assigned after parsing.
            Throw New Exception("Validate_GreaterThanMinRule: Unable to validate control", ex)
        End Try
    End Function


    ''' <summary>
    ''' Validates that the control edit value is greater than the passed minimum.
    ''' Validations are required after updating the Edit Value</summary>
    ''' <param name="DxErrorProvider">The DxErrorProvider to validate the control.</param>
    ''' <param name="control">The control to validate.</param>
    ''' <param name="min">CONTROL EditVALUE must be > than min PARAM</param>
    ''' <param name="result">ByRef PARAM marthlib result</param>
    <Runtime.CompilerServices.Extension()> Friend Function Validate_GreaterThanMinRule(ByVal DxErrorProvider As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider, ByVal control As BaseEdit, ByVal min As Double, Optional ByRef result As Double = Nothing) As Boolean

        Try
            Dim parser As New MathParser
            SetParserExpression(control, parser)
            Dim val As Double = parser.Value

            control.EditValue = val
            result = val

            ' The check is strict, so a value equal to min fails.
            If val > min Then
                DxErrorProvider.SetError(control, "")
                Return True
            Else
                DxErrorProvider.SetError(control, "Please enter a value greater than " & min.ToString, DevExpress.XtraEditors.DXErrorProvider.ErrorType.Critical)
                Return False
            End If
        Catch ex As Exception
            Throw New Exception("Validate_GreaterThanMinRule: Unable to validate control", ex)
        End Try
    End Function

    ''' <summary>
    '''  Validates that the control edit value is greater than or equal to the passed minimum.
    ''' Validations are required after updating the Edit Value</summary>
    ''' <param name="DxErrorProvider">The DxErrorProvider to validate the control.</param>
    ''' <param name="control">The control to validate.</param>
    ''' <param name="min">Control.EditValue must be >= than min</param>
    ''' <param name="result">Out: MathsParserResult</param>

    <Runtime.CompilerServices.Extension()> Friend Function Validate_GreaterThanEqualToMinRule(ByVal DxErrorProvider As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider, ByVal control As BaseEdit, ByVal min As Double, Optional ByRef result As Double = Nothing) As Boolean
        Try
            Dim parser As New MathParser
            SetParserExpression(control, parser)
            Dim val As Double = parser.Value

            control.EditValue = val
            result = val

            If val >= min Then
                DxErrorProvider.SetError(control, "")
                Return True
            Else
                DxErrorProvider.SetError(control, "Please enter a value greater than or equal to " & min.ToString, DevExpress.XtraEditors.DXErrorProvider.ErrorType.Critical)
                Return False
            End If
        Catch ex As Exception
            Throw New Exception("Validate_GreaterThanEqualToMinRule: Unable to validate control", ex)
        End Try
    End Function

    ''' <summary>
    ''' val &lt; max passes, and a value equal to max fails.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> Friend Function Validate_LessThanMinRule(ByVal DxErrorProvider As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider, ByVal control As BaseEdit, ByVal max As Double, Optional ByRef result As Double = Nothing) As Boolean
        Try
            Dim parser As New MathParser
            SetParserExpression(control, parser)
            Dim val As Double = parser.Value
            control.EditValue = val
            result = val

            If val < max Then
                DxErrorProvider.SetError(control, "")
                Return True
            Else
                DxErrorProvider.SetError(control, "Please enter a value less than " & max.ToString, DevExpress.XtraEditors.DXErrorProvider.ErrorType.Critical)
                Return False
            End If
        Catch ex As Exception
            Throw New Exception("Validate_LessThanMinRule: Unable to validate control", ex)
        End Try

    End Function

    ''' <summary>
    ''' val &lt;= max passes: the upper limit is inclusive.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> Friend Function Validate_LessThanEqualToMinRule(ByVal DxErrorProvider As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider, ByVal control As BaseEdit, ByVal max As Double, Optional ByRef result As Double = Nothing) As Boolean
        Try
            Dim parser As New MathParser
            SetParserExpression(control, parser)
            Dim val As Double = parser.Value
            control.EditValue = val
            result = val

            If val <= max Then
                DxErrorProvider.SetError(control, "")
                Return True
            Else
                DxErrorProvider.SetError(control, "Please enter a value less than or equal to " & max.ToString, DevExpress.XtraEditors.DXErrorProvider.ErrorType.Critical)
                Return False
            End If
        Catch ex As Exception
            Throw New Exception("Validate_LessThanEqualToMinRule: Unable to validate control", ex)
        End Try

    End Function


    Private Sub SetParserExpression(ByVal control As BaseEdit, ByVal parser As MathParser)
        ' A comma becomes a decimal point, so "1,5" and "1.5" both give 1.5. A Nothing EditValue
        ' throws here, and the calling method rethrows it wrapped.
        parser.Expression = control.EditValue.ToString().Replace(",", ".")
    End Sub

End Module
