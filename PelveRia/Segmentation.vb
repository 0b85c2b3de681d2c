''' <summary>
''' SegmentData carries one X distance, and Segmentation uses the document from Application.EDoc for
''' two jobs. GetCollidingOperations builds an OperationAnalyzer for each unsuppressed operation and
''' logs its X range. It then tests every pair of analyzers for overlap and hands each colliding
''' pair to GetSegmentZone, which draws purple marker lines. SegmentFeature cuts a feature chain
''' with vertical lines at each SegmentData distance and regroups the pieces into new numbered
''' feature chains.
''' </summary>
Public Class SegmentData
    Public Property Distance As Double

    Public Sub New()

    End Sub

    Public Sub New(ByVal distance As Double)
        Me.Distance = distance
    End Sub
End Class
Public Class Segmentation
    Dim _app As Application
    Private ReadOnly Property eDoc As Esprit.Document
        Get
            Return Application.EDoc
        End Get
    End Property

    Friend Sub New(ByVal application As Application)
        _app = application
    End Sub

    Public Sub GetCollidingOperations()
        ' The output window is cleared so that it shows only this run's ranges and collisions.
        Application.EApp.OutputWindow.Visible = True
        Application.EApp.OutputWindow.Clear()

        Dim list As New List(Of OperationAnalyzer)
        Dim util As New EspritGeometryRoutines.GeoUtility
        Dim opp As OperationAnalyzer
        ' Each operation is typed Object, so the Suppress check needs a cast, while the
        ' constructor call and Name rely on late binding.
        For Each operation As Object In eDoc.Operations
            If CType(operation, Esprit.Operation).Suppress Then
                'Skip suppressed operations
                Continue For
            End If
            ' Building the analyzer scans the toolpath at once, so a scan failure escapes this
            ' loop and ends the whole run.
            opp = New OperationAnalyzer(operation)
            list.Add(opp)

            Application.EApp.OutputWindow.Text(operation.Name & " MinX:" & opp.MinX & " MaxX:" & opp.MaxX & vbCrLf)

        Next

        ' Starting j at i + 1 tests each unordered pair once, e.g. three analyzers give the pairs
        ' (0,1), (0,2) and (1,2).
        For i = 0 To list.Count - 1
            Dim op1 = list(i)
            For j = i + 1 To list.Count - 1
                Dim op2 = list(j)

                'Op1 Base Seg to Op2 Check Min Seg
                Dim interSecs As New List(Of EspritGeometry.ComPoint)
                ' Each operation's end markers are tested against the other's range, so a pair
                ' counts as colliding when either end of one lies within the other.
                interSecs.AddRange(util.GetIntersectionPoints(op1.BaseSegment, op2.CheckSegmentMin))
                'Op1 Base Seg to Op2 Check Max Seg
                interSecs.AddRange(util.GetIntersectionPoints(op1.BaseSegment, op2.CheckSegmentMax))
                interSecs.AddRange(util.GetIntersectionPoints(op2.BaseSegment, op1.CheckSegmentMin))
                interSecs.AddRange(util.GetIntersectionPoints(op2.BaseSegment, op1.CheckSegmentMax))
                ' One hit is enough to report a pair. For example, with op1 spanning X 0..10 and
                ' op2 spanning X 5..15, op2's check segment at X=5 crosses op1's base segment.
                If interSecs.Count > 0 Then
                    Application.EApp.OutputWindow.Text(op1.Operation.Name & " and " & op2.Operation.Name & " Collide" & vbCrLf)

                    GetSegmentZone(op1, op2)
                End If
            Next
        Next

    End Sub

    Public Sub GetSegmentZone(op1 As OperationAnalyzer, op2 As OperationAnalyzer)
        Dim width = 0.6#
        Dim x0, halfHeight, x1 As Double
        x0 = Math.Max(op1.MinX, op2.MinX)
        ' Half height is the bar diameter plus 10%, so the markers reach past the bar, e.g.
        ' diameter 50 gives lines from Y=-55 to Y=55.
        halfHeight = eDoc.LatheMachineSetup.BarDiameter + eDoc.LatheMachineSetup.BarDiameter * 0.1

        Dim xmax = Math.Max(op1.MaxX, op2.MaxX)

        ' The zone starts at the larger MinX and is drawn only if the larger MaxX lies more than
        ' 0.6 beyond it. For example, x0=5 and xmax=15 draw lines at X=5 and X=5.6, while a span
        ' of 0.6 or less draws nothing.
        If xmax - x0 > width Then
            Dim l1 As Esprit.Segment = eDoc.Segments.Add(eDoc.GetPoint(x0, -halfHeight, 0), eDoc.GetPoint(x0, halfHeight, 0))
            l1.Color = System.Drawing.Color.Purple.ToRGB

            x1 = x0 + width

            Dim l2 As Esprit.Segment = eDoc.Segments.Add(eDoc.GetPoint(x1, -halfHeight, 0), eDoc.GetPoint(x1, halfHeight, 0))
            l2.Color = System.Drawing.Color.Purple.ToRGB

            ' l3 joins the midpoints at Y=0 and l4 joins the start points at Y=-halfHeight.
            Dim l3 As Esprit.Segment = eDoc.Segments.Add(l1.Extremity(EspritConstants.espExtremityType.espExtremityMiddle), l2.Extremity(EspritConstants.espExtremityType.espExtremityMiddle))
            l3.Color = System.Drawing.Color.Purple.ToRGB

            Dim l4 As Esprit.Segment = eDoc.Segments.Add(l1.Extremity(EspritConstants.espExtremityType.espExtremityStart), l2.Extremity(EspritConstants.espExtremityType.espExtremityStart))
            l4.Color = System.Drawing.Color.Purple.ToRGB

            eDoc.Refresh()
        End If
    End Sub

    Public Sub SegmentFeature(feature As Esprit.FeatureChain, segments As List(Of SegmentData))
        ' All splits and new chains fall inside one undo transaction.
        eDoc.OpenUndoTransaction()

        Try

            Dim gos = feature.GetGOArray
            Dim util As New EspritGeometryRoutines.GeoUtility
            Dim pts As New List(Of Esprit.Point)
            For Each sd In segments
                ' Each cut is an infinite line through (Distance, 0, 0) running along Y.
                Dim seg = eDoc.GetLine(eDoc.GetPoint(sd.Distance, 0, 0), 0, 1, 0)
                Dim intersects = util.GetIntersectionPoints(seg, gos, False)
                If intersects IsNot Nothing AndAlso intersects.Count > 0 Then
                    For Each comPt In intersects
                        Dim pt = comPt.toPoint(False)
                        pts.Add(pt)
                        ' Splitting makes the chain's graphic objects end exactly at each cut
                        ' point, which lets the regrouping loop find the boundaries.
                        feature.Split(pt)
                    Next
                End If
            Next
            ' The graphic objects are read again because the splits changed them.
            Dim segs = feature.GetGOArray
            Dim isStart As Boolean = True
            Dim chain As Esprit.FeatureChain = Nothing

            Dim idx = 1
            For Each go As Esprit.GraphicObject In segs
                If isStart Then
                    ' A chain starts at the first piece and after each cut point. It takes a
                    ' running index prefix, e.g. 1_Profile, and copies the source's layer, color
                    ' and custom properties.
                    chain = eDoc.FeatureChains.Add(go.GetStartPoint)
                    chain.Add(go)
                    chain.Name = idx & "_" & feature.Name
                    chain.Layer = feature.Layer
                    chain.Color = feature.Color
                    feature.CustomProperties.Copy(chain.CustomProperties)
                    isStart = False
                Else
                    chain.Add(go)
                End If

                ' A piece ending on a cut point closes the current chain, so two cuts at distances
                ' 10 and 20 give chains 1_, 2_ and 3_.
                Dim comp = pts.Where(Function(pt As Esprit.Point) pt.IsSamePoint(go.GetEndPoint))
                If comp.Count > 0 Then
                    isStart = True
                    idx += 1
                End If
            Next

        Catch ex As Exception
            ' On failure the transaction is closed before rethrowing with the original message
            ' attached.
            eDoc.CloseUndoTransaction(True)
            Throw New Exception("Unable to segment the selected feature" & vbCrLf & ex.Message, ex)
        End Try

        eDoc.Refresh()
        eDoc.CloseUndoTransaction(True)
    End Sub

End Class
