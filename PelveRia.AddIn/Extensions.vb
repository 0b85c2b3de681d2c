Imports System.Windows.Forms
Imports DevExpress.XtraEditors

Module Extensions
    ''' <summary>
    ''' Selects all of the text in the given control provided that the control is a text edit.
    ''' </summary>
    ''' <param name="control">Control to select the text from.</param>
    <System.Runtime.CompilerServices.Extension()> _
    Sub TrySelectAll(ByRef control As Control)
        Try
            ' Controls that are not a TextEdit give Nothing and are skipped. Any exception from
            ' SelectAll is swallowed, so this never throws.
            Dim txt As TextEdit = TryCast(control, TextEdit)
            If txt IsNot Nothing Then
                txt.SelectAll()
            End If
        Catch ex As Exception
        End Try
    End Sub
End Module
