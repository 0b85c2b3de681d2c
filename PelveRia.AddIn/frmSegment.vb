Imports PelveRia

''' <summary>
''' The Segment panel: splits the feature chain that was selected when the panel opened at the
''' distances listed in the grid, and lists the operations that collide.
''' </summary>
Public Class frmSegment
    Private _feature As Esprit.FeatureChain
    Private _segments As New List(Of SegmentData)

    Private Sub frmSegment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' cmdSegmentation opens the panel only when the first selected item is a feature chain.
        _feature = Connect.EApp.Document.Group.Item(1)
        Me.Text = "Segment " & _feature.Name
        GridControl1.DataSource = _segments
    End Sub

    ''' <summary>
    ''' Adds the typed distance to the grid; the distance must be above 0.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim distance As Double
        If Me.DxErrorProvider1.Validate_GreaterThanMinRule(edtDistance, 0.0, distance) Then
            _segments.Add(New SegmentData(distance))
            GridControl1.DataSource = _segments
        End If
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        Try
            Connect.SwissApp.Segmentation.SegmentFeature(_feature, _segments)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was an error creating the feature" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCollisions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCollisions.Click
        Try
            Connect.SwissApp.Segmentation.GetCollidingOperations()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Unable to check the operations" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
