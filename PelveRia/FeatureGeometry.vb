Imports Esprit

''' <summary>
''' Builds lathe and mill features in the active ESPRIT document. Turned profiles are drawn with X
''' as the axial position (the zOffset arguments) and Y as the radius, then moved and tagged for the
''' chosen spindle and turret.
''' </summary>
Public Class FeatureGeometry
    Implements IDisposable

#Region "Declarations"
    Dim _app As PelveRia.Application
    Private Shared ReadOnly Property eDoc As Esprit.Document
        Get
            ' Every access re-reads the document, so all instances act on whichever document is
            ' current. This never goes through _app.
            Return Application.EApp.Document
        End Get
    End Property
#End Region

#Region "Constructors"
    Friend Sub New(application As PelveRia.Application)
        _app = application
    End Sub

#End Region

#Region "GrooveODFeature"
    Public Sub GrooveODFeature(ByVal width As Double, ByVal topRadius1 As Double, ByVal topRadius2 As Double, ByVal bottomRadius As Double, _
                               ByVal zeroOffset As Double, ByVal spindleTurretPosition As Properties.swtSpindleTurretPosition, ByVal topCornerBreakType As Properties.swtCornerBreakType, _
                               ByVal topCornerBreakDim As Double, ByVal bottomCornerBreakType As Properties.swtCornerBreakType, ByVal bottomCornerBreakDim As Double)

        ' A throw closes the undo transaction in the Catch before it is passed on.
        Try

            'start the undo transaction
            eDoc.OpenUndoTransaction()

            'set active plane to xyz plane
            Try : eDoc.Planes.GetPlane(Planes.Plane_XYZ).Activate()
            Catch ex As System.Exception
                ' The original exception is replaced here, so the caller sees only "Unable to
                ' activate the XYZ plane" after the outer prefix.
                Throw New System.Exception("Unable to activate the XYZ plane")
            End Try

            'create points and top edge geometry
            Dim pei1, pei2, pei3, pei4 As Esprit.Point
            Dim seg1 As Esprit.Segment
            Dim arc1 As Esprit.Arc
            Dim topEdge, rightEdge As Esprit.GraphicObject
            If topCornerBreakType = Properties.swtCornerBreakType.Chamfer Then
                ' X holds the axial position and Y the radius. Both break types end at (zeroOffset
                ' − d, topRadius1) and (zeroOffset, topRadius1 − d), so the segments that join the
                ' edges in the chain below do not depend on break type.
                pei1 = eDoc.GetPoint(zeroOffset - topCornerBreakDim, topRadius1, 0)
                pei2 = eDoc.GetPoint(zeroOffset, topRadius1 - topCornerBreakDim, 0)
                seg1 = eDoc.GetSegment(pei1, pei2)
                topEdge = seg1
                pei3 = eDoc.GetPoint(pei2.X + width, topRadius2 - topCornerBreakDim, 0)
                pei4 = eDoc.GetPoint(pei3.X + topCornerBreakDim, topRadius2, 0)
                Dim seg2 = eDoc.GetSegment(pei3, pei4)
                rightEdge = seg2
            Else
                pei1 = eDoc.GetPoint(zeroOffset - topCornerBreakDim, topRadius1 - topCornerBreakDim, 0)
                arc1 = eDoc.GetArc(pei1, topCornerBreakDim, Math.PI / 2, 0.0)
                ' After the reversal the arc must run like the chamfer, ending on the groove wall
                ' at X = zeroOffset, because the chain joins the top edge's end point to the left wall.
                arc1.ReverseDirection()
                topEdge = arc1
                ' The arc centre is at zeroOffset + width + d, so the right wall lands at
                ' zeroOffset + width in both branches.
                pei2 = eDoc.GetPoint(pei1.X + (width + 2 * topCornerBreakDim), topRadius2 - topCornerBreakDim, 0)
                Dim arc2 = eDoc.GetArc(pei2, topCornerBreakDim, Math.PI, Math.PI / 2)
                arc2.ReverseDirection()
                rightEdge = arc2
            End If

            'create points and bottom edge geometry
            Dim leftEdge, bottomEdge As Esprit.GraphicObject
            If bottomCornerBreakType = Properties.swtCornerBreakType.Chamfer Then
                pei2 = eDoc.GetPoint(zeroOffset, bottomRadius + bottomCornerBreakDim, 0)
                pei3 = eDoc.GetPoint(zeroOffset + bottomCornerBreakDim, bottomRadius, 0)
                Dim seg2 = eDoc.GetSegment(pei2, pei3)
                leftEdge = seg2
                pei4 = eDoc.GetPoint(pei2.X + (width - bottomCornerBreakDim), pei3.Y, 0)
                Dim pei5 = eDoc.GetPoint(pei4.X + bottomCornerBreakDim, pei2.Y, 0)
                Dim seg4 = eDoc.GetSegment(pei4, pei5)
                bottomEdge = seg4
            Else
                pei3 = eDoc.GetPoint(zeroOffset + bottomCornerBreakDim, bottomRadius + bottomCornerBreakDim, 0)
                Dim arc3 = eDoc.GetArc(pei3, bottomCornerBreakDim, Math.PI, 3 * Math.PI / 2)
                leftEdge = arc3
                Dim pei5 = eDoc.GetPoint(pei3.X + (width - 2 * bottomCornerBreakDim), pei3.Y, 0)
                Dim arc5 = eDoc.GetArc(pei5, bottomCornerBreakDim, -Math.PI / 2, 0.0)
                bottomEdge = arc5
            End If

            'create FeatureChain
            Dim oFTPersistent As FeatureChain = eDoc.FeatureChains.Add(topEdge.GetStartPoint)
            With oFTPersistent
                .Add(topEdge) 'add object to featurechain
                ' The edges are chained top-left, down the left wall, across the floor, up the
                ' right wall, top-right. Each connecting segment relies on the previous edge's end
                ' point and the next edge's start point.
                .Add(eDoc.GetSegment(topEdge.GetEndPoint, leftEdge.GetStartPoint)) 'add object to featurechain
                .Add(leftEdge) 'add object to featurechain
                .Add(eDoc.GetSegment(leftEdge.GetEndPoint, bottomEdge.GetStartPoint)) 'add object to featurechain
                .Add(bottomEdge) 'add object to featurechain
                .Add(eDoc.GetSegment(bottomEdge.GetEndPoint, rightEdge.GetStartPoint)) 'add object to featurechain
                .Add(rightEdge) 'add object to featurechain
                .Layer = eDoc.Layers.GetLayer("Turn Grooving", True)
                .Name = "Turn OD Groove"
                .Color = System.Drawing.Color.Blue.ToRGB

                .CustomProperties.SetCustomProperty("Description", "", "Turn Grooving", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                .CustomProperties.SetCustomProperty("Type of Work", "", "OD", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                .CustomProperties.SetCustomProperty("Width", "", width, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                ' Depth is measured from the higher top radius. Tops of 10 and 9.5 with a floor at
                ' 8 give 2.0.
                .CustomProperties.SetCustomProperty("Depth", "", Math.Max(topRadius1, topRadius2) - bottomRadius, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                .CustomProperties.SetCustomProperty("Top Corner Break Size", "", topCornerBreakDim, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                .CustomProperties.SetCustomProperty("Bottom Corner Break Size", "", bottomCornerBreakDim, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                ' The break types are stored as their numeric enum value with a Double type.
                .CustomProperties.SetCustomProperty("Top Corner Break Type", "", topCornerBreakType, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                .CustomProperties.SetCustomProperty("Bottom Corner Break Type", "", bottomCornerBreakType, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")

            End With

            'move the feature to the correct spindle/turret
            SpindleTurretMoveTo(oFTPersistent, spindleTurretPosition, zeroOffset)

            'rebuild the drawing
            eDoc.Refresh()

            'complete undo transaction
            eDoc.CloseUndoTransaction(True)

        Catch ex As System.Exception
            eDoc.CloseUndoTransaction(True)
            ' The message is joined with vbCrLf and the inner exception is kept, so callers can
            ' show both lines and still reach the cause.
            Throw New System.Exception("Turn Groove Feature Failed" & vbCrLf & ex.Message, ex)
        End Try

    End Sub
#End Region

#Region "GrooveIDFeature"
    Public Sub GrooveIDFeature(ByVal width As Double, ByVal bottomRadius1 As Double, ByVal bottomRadius2 As Double, ByVal topRadius As Double, _
                               ByVal zeroOffset As Double, ByVal spindleTurretPosition As Properties.swtSpindleTurretPosition, ByVal topCornerBreakType As Properties.swtCornerBreakType, _
                               ByVal topCornerBreakDim As Double, ByVal bottomCornerBreakType As Properties.swtCornerBreakType, ByVal bottomCornerBreakDim As Double)

        Try

            'start the undo transaction
            eDoc.OpenUndoTransaction()

            'set active plane to xyz plane
            Try : eDoc.Planes.GetPlane(Planes.Plane_XYZ).Activate()
            Catch ex As System.Exception
                Throw New System.Exception("Unable to activate the XYZ plane")
            End Try

            'create points and bottom edge geometry
            Dim pei1, pei2, pei3, pei4 As Esprit.Point
            Dim seg1 As Esprit.Segment
            Dim arc1 As Esprit.Arc
            Dim bottomEdge, rightEdge As Esprit.GraphicObject
            If bottomCornerBreakType = Properties.swtCornerBreakType.Chamfer Then
                ' Same layout as the OD groove, mirrored in Y. Here "bottom" is the bore surface
                ' at the smaller radius and topRadius is the groove floor.
                pei1 = eDoc.GetPoint(zeroOffset - bottomCornerBreakDim, bottomRadius1, 0)
                pei2 = eDoc.GetPoint(zeroOffset, bottomRadius1 + bottomCornerBreakDim, 0)
                seg1 = eDoc.GetSegment(pei1, pei2)
                bottomEdge = seg1
                pei3 = eDoc.GetPoint(pei2.X + width, bottomRadius2 + bottomCornerBreakDim, 0)
                pei4 = eDoc.GetPoint(pei3.X + bottomCornerBreakDim, bottomRadius2, 0)
                Dim seg2 = eDoc.GetSegment(pei3, pei4)
                rightEdge = seg2
            Else
                pei1 = eDoc.GetPoint(zeroOffset - bottomCornerBreakDim, bottomRadius1 + bottomCornerBreakDim, 0)
                arc1 = eDoc.GetArc(pei1, bottomCornerBreakDim, -Math.PI / 2, 0.0)
                bottomEdge = arc1
                pei2 = eDoc.GetPoint(pei1.X + (width + 2 * bottomCornerBreakDim), bottomRadius2 + bottomCornerBreakDim, 0)
                Dim arc2 = eDoc.GetArc(pei2, bottomCornerBreakDim, Math.PI, 3 * Math.PI / 2)
                rightEdge = arc2
            End If

            'create points and top edge geometry
            Dim leftEdge, topEdge As Esprit.GraphicObject
            If topCornerBreakType = Properties.swtCornerBreakType.Chamfer Then
                pei2 = eDoc.GetPoint(zeroOffset, topRadius - topCornerBreakDim, 0)
                pei3 = eDoc.GetPoint(zeroOffset + topCornerBreakDim, topRadius, 0)
                Dim seg2 = eDoc.GetSegment(pei2, pei3)
                leftEdge = seg2
                pei4 = eDoc.GetPoint(pei2.X + (width - topCornerBreakDim), pei3.Y, 0)
                Dim pei5 = eDoc.GetPoint(pei4.X + topCornerBreakDim, pei2.Y, 0)
                Dim seg4 = eDoc.GetSegment(pei4, pei5)
                topEdge = seg4
            Else
                pei3 = eDoc.GetPoint(zeroOffset + topCornerBreakDim, topRadius - topCornerBreakDim, 0)
                Dim arc3 As Esprit.Arc = eDoc.GetArc(pei3, topCornerBreakDim, Math.PI, Math.PI / 2)
                arc3.ReverseDirection()
                leftEdge = arc3
                Dim pei5 As Esprit.Point = eDoc.GetPoint(pei3.X + (width - 2 * topCornerBreakDim), pei3.Y, 0)
                Dim arc5 As Esprit.Arc = eDoc.GetArc(pei5, topCornerBreakDim, Math.PI / 2, 0.0)
                arc5.ReverseDirection()
                topEdge = arc5
            End If


            'create FeatureChain
            Dim oFTPersistent As FeatureChain = eDoc.FeatureChains.Add(bottomEdge.GetStartPoint)
            With oFTPersistent
                .Add(bottomEdge) 'add object to featurechain
                .Add(eDoc.GetSegment(bottomEdge.GetEndPoint, leftEdge.GetStartPoint)) 'add object to featurechain
                .Add(leftEdge) 'add object to featurechain
                .Add(eDoc.GetSegment(leftEdge.GetEndPoint, topEdge.GetStartPoint)) 'add object to featurechain
                .Add(topEdge) 'add object to featurechain
                .Add(eDoc.GetSegment(topEdge.GetEndPoint, rightEdge.GetStartPoint)) 'add object to featurechain
                .Add(rightEdge) 'add object to featurechain
                .Name = "Turn ID Groove"
                .Color = System.Drawing.Color.Blue.ToRGB
                .Layer = eDoc.Layers.GetLayer("Turn Grooving", True)

                .CustomProperties.SetCustomProperty("Description", "", "Turn Grooving", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                .CustomProperties.SetCustomProperty("Type of Work", "", "ID", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                .CustomProperties.SetCustomProperty("Width", "", width, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                ' Depth runs from the floor to the higher bore radius. A floor of 6 with bores of
                ' 4 and 4.2 gives 1.8.
                .CustomProperties.SetCustomProperty("Depth", "", topRadius - Math.Max(bottomRadius1, bottomRadius2), EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                .CustomProperties.SetCustomProperty("Top Corner Break Size", "", topCornerBreakDim, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                .CustomProperties.SetCustomProperty("Bottom Corner Break Size", "", bottomCornerBreakDim, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                .CustomProperties.SetCustomProperty("Top Corner Break Type", "", topCornerBreakType, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                .CustomProperties.SetCustomProperty("Bottom Corner Break Type", "", bottomCornerBreakType, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")

            End With

            'move the feature to the correct spindle/turret
            SpindleTurretMoveTo(oFTPersistent, spindleTurretPosition, zeroOffset)

            'rebuild the drawing
            eDoc.Refresh()

            'complete undo transaction
            eDoc.CloseUndoTransaction(True)

        Catch ex As System.Exception
            eDoc.CloseUndoTransaction(True)
            Throw New System.Exception("Turn Groove Feature Failed" & vbCrLf & ex.Message, ex)
        End Try

    End Sub
#End Region

#Region "GrooveFaceFeature"
    Public Sub GrooveFaceFeature(ByVal innerRadius As Double, ByVal outerRadius As Double, ByVal wall1 As Double, ByVal wall2 As Double, _
                                 ByVal zOffset As Double, ByVal position As Properties.swtSpindleTurretPosition, ByVal topCornerBreakType As Properties.swtCornerBreakType, _
                                 ByVal topCornerBreakDim As Double, ByVal bottomCornerBreakType As Properties.swtCornerBreakType, ByVal bottomCornerBreakDim As Double)

        Try

            'start the undo transaction
            eDoc.OpenUndoTransaction()

            'set active plane to xyz plane
            Try : eDoc.Planes.GetPlane(Planes.Plane_XYZ).Activate()
            Catch ex As System.Exception
                Throw New System.Exception("Unable to activate the XYZ plane")
            End Try

            'calculate width of groove
            Dim grooveWidth As Double = outerRadius - innerRadius

            'create points and outer edge geometry
            Dim pei1, pei2, pei3 As Esprit.Point
            Dim seg1 As Esprit.Segment
            Dim outerEdge, rightEdge As Esprit.GraphicObject
            If topCornerBreakType = Properties.swtCornerBreakType.Chamfer Then
                ' In the face groove, Y spans innerRadius to outerRadius (grooveWidth) and X runs
                ' into the face from zOffset.
                pei1 = eDoc.GetPoint(zOffset, innerRadius - topCornerBreakDim, 0)
                pei2 = eDoc.GetPoint(pei1.X + topCornerBreakDim, innerRadius, 0)
                seg1 = eDoc.GetSegment(pei1, pei2)
                outerEdge = seg1
                ' The outer wall stops at zOffset + wall1 − wall2, measured back from the floor at
                ' zOffset + wall1. With wall1 = 3 and wall2 = 2.5 it stops at zOffset + 0.5.
                pei3 = eDoc.GetPoint(zOffset + wall1 - wall2 + topCornerBreakDim, pei2.Y + grooveWidth, 0)
                Dim pei4 = eDoc.GetPoint(pei3.X - topCornerBreakDim, pei3.Y + topCornerBreakDim, 0)
                Dim seg2 = eDoc.GetSegment(pei3, pei4)
                rightEdge = seg2
            Else
                pei2 = eDoc.GetPoint(zOffset + topCornerBreakDim, innerRadius - topCornerBreakDim, 0)
                Dim arc1top As Esprit.Arc = eDoc.GetArc(pei2, topCornerBreakDim, Math.PI, Math.PI / 2)
                arc1top.ReverseDirection()
                outerEdge = arc1top
                pei1 = eDoc.GetPoint(zOffset + wall1 - wall2 + topCornerBreakDim, pei2.Y + grooveWidth + (topCornerBreakDim * 2.0), 0)
                Dim arc1bot As Esprit.Arc = eDoc.GetArc(pei1, topCornerBreakDim, 3 * Math.PI / 2, Math.PI)
                arc1bot.ReverseDirection()
                rightEdge = arc1bot
            End If

            'create points and inner edge geometry
            Dim leftEdge, innerEdge As Esprit.GraphicObject
            If bottomCornerBreakType = Properties.swtCornerBreakType.Chamfer Then
                pei2 = eDoc.GetPoint(zOffset + wall1 - bottomCornerBreakDim, innerRadius, 0)
                Dim pei3top As Esprit.Point = eDoc.GetPoint(pei2.X + bottomCornerBreakDim, innerRadius + bottomCornerBreakDim, 0)
                Dim seg3 As Esprit.Segment = eDoc.GetSegment(pei2, pei3top)
                leftEdge = seg3
                pei3 = eDoc.GetPoint(pei3top.X, pei2.Y + grooveWidth - bottomCornerBreakDim, 0)
                Dim pei3bot As Esprit.Point = eDoc.GetPoint(pei3.X - bottomCornerBreakDim, pei3.Y + bottomCornerBreakDim, 0)
                Dim seg3bot As Esprit.Segment = eDoc.GetSegment(pei3, pei3bot)
                innerEdge = seg3bot
            Else
                Dim pei3bot As Esprit.Point = eDoc.GetPoint(zOffset + wall1 - bottomCornerBreakDim, innerRadius + bottomCornerBreakDim, 0)
                Dim arc3bot As Esprit.Arc = eDoc.GetArc(pei3bot, bottomCornerBreakDim, -Math.PI / 2, 0.0)
                leftEdge = arc3bot
                pei3 = eDoc.GetPoint(pei3bot.X, innerRadius + grooveWidth - bottomCornerBreakDim, 0)
                Dim arc3top As Esprit.Arc = eDoc.GetArc(pei3, bottomCornerBreakDim, 0.0, Math.PI / 2)
                innerEdge = arc3top
            End If

            'create FeatureChain
            Dim oFTPersistent As FeatureChain = eDoc.FeatureChains.Add(outerEdge.GetStartPoint)
            With oFTPersistent
                .Add(outerEdge) 'add object to featurechain
                .Add(eDoc.GetSegment(outerEdge.GetEndPoint, leftEdge.GetStartPoint)) 'add object to featurechain
                .Add(leftEdge) 'add object to featurechain
                .Add(eDoc.GetSegment(leftEdge.GetEndPoint, innerEdge.GetStartPoint)) 'add object to featurechain
                .Add(innerEdge) 'add object to featurechain
                .Add(eDoc.GetSegment(innerEdge.GetEndPoint, rightEdge.GetStartPoint)) 'add object to featurechain
                .Add(rightEdge) 'add object to featurechain
                .Name = "Turn Face Groove"
                .Color = System.Drawing.Color.Blue.ToRGB
                .Layer = eDoc.Layers.GetLayer("Turn Grooving", True)

                .CustomProperties.SetCustomProperty("Description", "", "Turn Grooving", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                .CustomProperties.SetCustomProperty("Type of Work", "", "Face", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                .CustomProperties.SetCustomProperty("Width", "", grooveWidth, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                ' Depth is the deeper of the two walls: walls of 3 and 2.5 give 3.
                .CustomProperties.SetCustomProperty("Depth", "", Math.Max(wall1, wall2), EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                .CustomProperties.SetCustomProperty("Top Corner Break Size", "", topCornerBreakDim, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                .CustomProperties.SetCustomProperty("Bottom Corner Break Size", "", bottomCornerBreakDim, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                .CustomProperties.SetCustomProperty("Top Corner Break Type", "", topCornerBreakType, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")
                .CustomProperties.SetCustomProperty("Bottom Corner Break Type", "", bottomCornerBreakType, EspritConstants.espPropertyType.espPropertyTypeDouble, "CAD Feature")

            End With

            'move the feature to the correct spindle/turret
            SpindleTurretMoveTo(oFTPersistent, position, zOffset)

            'rebuild the drawing
            eDoc.Refresh()

            'complete undo transaction
            eDoc.CloseUndoTransaction(True)

        Catch ex As System.Exception
            eDoc.CloseUndoTransaction(True)
            Throw New System.Exception("Turn Groove Face Feature Failed" & vbCrLf & ex.Message, ex)
        End Try

    End Sub
#End Region

#Region "FaceFeature"
    Public Sub FaceFeature(ByVal topRadius As Double, ByVal bottomRadius As Double, ByVal zeroOffset As Double, ByVal Position As Properties.swtSpindleTurretPosition, _
                           ByVal topCornerBreakType As Properties.swtCornerBreakType, ByVal topCornerBreakDim As Double, ByVal featureType As Properties.swtFaceFeatureType)

        Try

            'start the undo transaction
            eDoc.OpenUndoTransaction()

            'set active plane to xyz plane
            Try
                eDoc.Planes.GetPlane(Planes.Plane_XYZ).Activate()
            Catch ex As System.Exception
                Throw New System.Exception("Unable to activate the XYZ plane")
            End Try

            'create points and top edge geometry
            Dim pei1, pei2, pei3 As Esprit.Point
            Dim topEdge As Esprit.GraphicObject
            If topCornerBreakType = Properties.swtCornerBreakType.Chamfer Then
                ' The enum's numeric value scales the break size, so this point's side and
                ' distance come only from how swtFaceFeatureType is numbered. Renumbering that
                ' enum moves it.
                pei1 = eDoc.GetPoint(zeroOffset + featureType * topCornerBreakDim, topRadius, 0)
                pei2 = eDoc.GetPoint(zeroOffset, topRadius - topCornerBreakDim, 0)
                topEdge = eDoc.GetSegment(pei1, pei2)
            Else
                ' With a radius break, Face puts the break on the +X side and every other type on
                ' the −X side. Both end at (zeroOffset, topRadius − d).
                If featureType = Properties.swtFaceFeatureType.Face Then
                    pei3 = eDoc.GetPoint(zeroOffset + topCornerBreakDim, topRadius - topCornerBreakDim, 0)
                    topEdge = eDoc.GetArc(pei3, topCornerBreakDim, Math.PI / 2, Math.PI)
                Else
                    pei3 = eDoc.GetPoint(zeroOffset - topCornerBreakDim, topRadius - topCornerBreakDim, 0)
                    Dim arc3 As Esprit.Arc = eDoc.GetArc(pei3, topCornerBreakDim, 0.0, Math.PI / 2)
                    topEdge = arc3
                    arc3.ReverseDirection()
                End If

            End If

            'create FeatureChain
            Dim oFTPersistent As FeatureChain = eDoc.FeatureChains.Add(topEdge.GetStartPoint)
            With oFTPersistent
                .Add(topEdge) 'add object to featurechain
                ' The chain stays open: the break, then one line along X = zeroOffset down to
                ' bottomRadius. Unlike the grooves, no Type of Work is stored.
                .Add(eDoc.GetSegment(topEdge.GetEndPoint, eDoc.GetPoint(zeroOffset, bottomRadius, 0))) 'add object to featurechain
                If featureType = Properties.swtFaceFeatureType.Face Then
                    .Name = "Turn Face"
                    .Layer = eDoc.Layers.GetLayer("Turn Face", True)
                    .CustomProperties.SetCustomProperty("Description", "", "Turn Face", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                Else
                    .Name = "Turn Cut Off"
                    .Layer = eDoc.Layers.GetLayer("Turn Cut Off", True)
                    .CustomProperties.SetCustomProperty("Description", "", "Turn Cut Off", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                End If
                .Color = System.Drawing.Color.Blue.ToRGB
            End With

            'move the feature to the correct spindle/turret
            SpindleTurretMoveTo(oFTPersistent, Position, zeroOffset)

            'rebuild the drawing
            eDoc.Refresh()

            'complete undo transaction
            eDoc.CloseUndoTransaction(True)

        Catch ex As System.Exception
            eDoc.CloseUndoTransaction(True)
            Throw New System.Exception("Turn Face Feature Failed" & vbCrLf & ex.Message, ex)
        End Try

    End Sub
#End Region

#Region "SpindleTurretMoveTo"
    'Entry point only for objects of type FeatureChain, FeaturePtop
    Public Sub SpindleTurretMoveTo(ByVal ObjectToMove As Object, ByVal spindleTurretPosition As Properties.swtSpindleTurretPosition, ByVal zOffset As Double)

        'create selection set
        Dim selectionSet As Esprit.SelectionSet = eDoc.SelectionSets.GetSelectionset("", False)
        ' Every transform below acts on this set, so anything added to it, such as a Ptop plane,
        ' moves with the feature.
        selectionSet.Add(ObjectToMove)

        'get the main spindle
        Dim oMainSpindle As Esprit.Spindle = eDoc.LatheMachineSetup.Spindles.GetMainSpindle

        'get the main spindle orientation
        If (oMainSpindle.Orientation = 3) OrElse (oMainSpindle.Orientation = 2) Then 'back or forward
            If (spindleTurretPosition = Properties.swtSpindleTurretPosition.Forward_OverSpindle) OrElse (spindleTurretPosition = Properties.swtSpindleTurretPosition.Back_UnderSpindle) Then
                'turret is underneath spindle, so perform the Ptop symmetry
                SpindleTurretMoveTo_PtopSymmetry(ObjectToMove, selectionSet)
                ' The mirror line passes through (zOffset, 0) parallel to Y, so X becomes
                ' 2·zOffset − X. A wall at zOffset + 2 moves to zOffset − 2, while the start at
                ' zOffset stays where it is.
                selectionSet.Symmetry(eDoc.GetSegment(eDoc.GetPoint(zOffset, 0, 0), eDoc.GetPoint(zOffset, 1, 0)), False)
                CType(ObjectToMove, Esprit.IFeature).CustomProperties.SetCustomProperty("Spindle", "", "Sub", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
            Else
                'no symmetry needed, but need to add spindle info to customproperty
                CType(ObjectToMove, Esprit.IFeature).CustomProperties.SetCustomProperty("Spindle", "", "Main", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
            End If
        Else 'top or bottom
            If (spindleTurretPosition = Properties.swtSpindleTurretPosition.Left_UnderSpindle) OrElse (spindleTurretPosition = Properties.swtSpindleTurretPosition.Right_OverSpindle) Then
                'turret is underneath spindle, so perform the Ptop symmetry
                SpindleTurretMoveTo_PtopSymmetry(ObjectToMove, selectionSet)
                ' The mirror must come before the Y rotation below. That rotation moves the
                ' feature away from X = zOffset, and the mirror line would then no longer pass
                ' through it.
                selectionSet.Symmetry(eDoc.GetSegment(eDoc.GetPoint(zOffset, 0, 0), eDoc.GetPoint(zOffset, 1, 0)), False)
                CType(ObjectToMove, Esprit.IFeature).CustomProperties.SetCustomProperty("Spindle", "", "Sub", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
            Else
                'no symmetry needed, but need to add spindle info to customproperty
                CType(ObjectToMove, Esprit.IFeature).CustomProperties.SetCustomProperty("Spindle", "", "Main", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
            End If
            ' This turn runs after the spindle tag for every position in this branch. A 180° turn
            ' about Y sends (x, y, z) to (−x, y, −z), so a start at X = 5 ends at X = −5.
            selectionSet.Rotate(EspritAxis.Axis_Y, Math.PI)
        End If

        If (spindleTurretPosition = Properties.swtSpindleTurretPosition.Forward_OverSpindle) OrElse (spindleTurretPosition = Properties.swtSpindleTurretPosition.Left_UnderSpindle) Then
            'rotate X by 180 degrees
            'check for feature graphics and perform smash before rotating
            If ObjectToMove.GetType Is GetType(FeatureChainClass) Then
                selectionSet.Smash(True, , , , eDoc.Application.Configuration.ApproximationTolerance)
            End If
            selectionSet.Rotate(EspritAxis.Axis_X, Math.PI)
        End If

        'perform the smash and then rotate 180 degrees (for feature chains only)
        If ObjectToMove.GetType Is GetType(FeatureChainClass) Then
            selectionSet.Smash(True, , , , eDoc.Application.Configuration.ApproximationTolerance)
            selectionSet.Rotate(EspritAxis.Axis_X, Math.PI)
            selectionSet.Smash(True, , , , eDoc.Application.Configuration.ApproximationTolerance)
            selectionSet.Rotate(EspritAxis.Axis_X, -Math.PI)
        End If

        'clean up
        eDoc.SelectionSets.Remove(selectionSet.Name)

    End Sub
#End Region

#Region "SpindleTurretMoveTo_PtopSymmetry"
    ''' <summary>
    ''' This must run before the symmetry call. For a FeaturePtop it replaces the plane with the
    ''' result of Clone and adds that plane to the set, so the mirror moves the drill's plane
    ''' together with its point. A feature chain passes through unchanged.
    ''' </summary>
    Private Shared Sub SpindleTurretMoveTo_PtopSymmetry(ByVal ObjectToMove As Object, ByVal selectionSet As Esprit.SelectionSet)

        If ObjectToMove.GetType Is GetType(FeaturePtopClass) Then
            Dim pto As FeaturePtop = CType(ObjectToMove, FeaturePtop)
            pto.Plane = pto.Plane.Clone
            selectionSet.Add(pto.Plane)
        End If

    End Sub
#End Region

#Region "getMinZ"
    Private Function getMinZ(ByVal feature As Object) As Double

        If feature.GetType Is GetType(FeatureChainClass) Then

            Dim fc As FeatureChain = CType(feature, FeatureChain)
            Dim pt As EspritGeometry.ComPoint, geo As EspritGeometryBase.ComGeoBase
            Dim objectList As New List(Of Double)
            ' Feature chain items are indexed from 1. The chain's start and end X values are
            ' collected, and an empty chain leaves the list empty, so Min throws
            ' InvalidOperationException.
            For n = 1 To fc.Count

                geo = fc(n)

                pt = geo.GetStartPoint
                If Not (pt Is Nothing) Then objectList.Add(pt.X)

                pt = geo.GetEndPoint
                If Not (pt Is Nothing) Then objectList.Add(pt.X)

            Next

            Return objectList.Min

        End If

        If feature.GetType Is GetType(FeaturePtopClass) Then
            ' For a FeaturePtop the Z of its first point is returned, not X. Any other type gives
            ' 0.
            Return CType(CType(feature, FeaturePtop)(1), Esprit.Point).Z
        End If

        Return 0

    End Function
#End Region

#Region "Polygon"
    ''' <summary>Creates a polygon feature in ESPRIT</summary>
    ''' <param name="numberOfSides">Integer: the number of sides that the polygon will have</param>
    ''' <param name="distance">Double: the distance (min, max, or width) to auto calculate the radius; defining min distance autocalculates inradius and the max radius, while max distance calculates the max radius and inradius, and width only calculates inradius</param>
    ''' <param name="radius">Double: the outside radius of the polygon</param>
    ''' <param name="driveDiameter">enum: the diameter (inside or outside) in which the polyogn radius was defined by</param>
    ''' <param name="baseAngle">Double: the base angle offset of the polygon entered by the user</param>
    ''' <param name="featureType">enum: the mill polygon milling operation (contour, standard single side, standard oscillate)</param>
    ''' <param name="depth">Double: the depth of the polygon feature</param>
    ''' <param name="zOffset">Double: the distance from zero to the beginning of the gap</param>
    ''' <param name="position">enum: the position that the ESPRIT spindle/turret is in</param>
    Public Sub PolygonFeature(ByVal numberOfSides As Integer, ByVal distance As Double, ByVal radius As Double, ByVal driveDiameter As Properties.swtPolygonDriveDiam, _
                              ByVal baseAngle As Double, ByVal featureType As Properties.swtPolygonType, ByVal depth As Double, ByVal zOffset As Double, _
                              ByVal position As Properties.swtSpindleTurretPosition)

        Try

            'start the undo transaction
            eDoc.OpenUndoTransaction()

            Dim inRadius As Double, flat As Double
            ' For two sides, distance is the width across the flats and radius is the round.
            ' Radius 5 and distance 6 give inRadius 3 and flat 2·√(25 − 9) = 8.
            If numberOfSides = 2 Then
                inRadius = distance / 2.0
                flat = 2 * Math.Sqrt(Math.Pow(radius, 2) - Math.Pow(inRadius, 2))
            ElseIf driveDiameter = Properties.swtPolygonDriveDiam.OutsideDiameter Then
                ' With OutsideDiameter, radius is used directly as the inradius. For 6 sides and
                ' radius 5, flat = 10·tan 30° = 5.774.
                inRadius = radius
                flat = inRadius * 2 * Math.Tan(Math.PI / numberOfSides)
            Else : inRadius = radius * Math.Cos(Math.PI / numberOfSides)
                ' Here the inradius comes from radius as circumradius. For 6 sides and radius 5,
                ' inRadius = 4.330 and flat = 5.0.
                flat = inRadius * 2 * Math.Tan(Math.PI / numberOfSides)
            End If

            ' There is no Case Else, so any other polygon type creates no geometry and the
            ' transaction still closes.
            Select Case featureType
                Case Properties.swtPolygonType.MillOscillateSingle, Properties.swtPolygonType.MillStandardOscillate
                    PolygonFeature_Standard_Oscillate(numberOfSides, baseAngle, featureType, position, zOffset, inRadius, flat)
                Case Properties.swtPolygonType.Contour
                    PolygonFeature_Contour(numberOfSides, baseAngle, zOffset, position, inRadius, flat, depth)
            End Select

            'complete undo transaction
            eDoc.CloseUndoTransaction(True)

        Catch ex As System.Exception
            eDoc.CloseUndoTransaction(True)
            'catch errors and pass on the error message
            Throw New System.Exception("Polygon Feature creation failed" & vbCrLf & ex.Message, ex)
        End Try

    End Sub

    Private Sub PolygonFeature_Contour(ByVal numberOfSides As Integer, ByVal baseAngle As Double, ByVal zOffset As Double, _
                                       ByVal position As Properties.swtSpindleTurretPosition, ByVal inradius As Double, _
                                       ByVal side As Double, ByVal depth As Double)

        'create a selection set
        Dim selectionSet As Esprit.SelectionSet

        'create the first side geometry
        Dim seg1 As Esprit.Segment = eDoc.GetSegment(eDoc.GetPoint(zOffset, inradius, 0), eDoc.GetPoint(zOffset, inradius, side / 2))
        ' seg1 and seg2 are the two halves of the first side, from mid-side to each end. They open
        ' and close the chain, so the contour starts and ends at the middle of a flat.
        Dim seg2 As Esprit.Segment = eDoc.GetSegment(eDoc.GetPoint(zOffset, inradius, -side / 2), seg1.Extremity())
        Dim seg3top As Esprit.Segment = eDoc.GetSegment(eDoc.GetPoint(zOffset, inradius, side / 2), eDoc.GetPoint(zOffset, inradius, -side / 2))

        'create a selection set and rotate that side geometry around the part zero centerline
        selectionSet = eDoc.SelectionSets.GetSelectionset("", False)
        selectionSet.AddCopiesToSelectionSet = True 'next time that selectionset.add is used, make copies of the object
        selectionSet.Add(seg3top)
        ' The polygon lies in the plane X = zOffset and is swept about the X axis. For 6 sides
        ' this makes 60° steps with 5 copies of seg3top.
        selectionSet.Rotate(EspritAxis.Axis_X, 2 * Math.PI / numberOfSides, numberOfSides - 1)

        'add the first side from above to a feature chain
        Dim oFTPersistent As FeatureChain = eDoc.FeatureChains.Add(seg1.Extremity())
        oFTPersistent.Add(seg1)

        'geometry for just the 2-sided polygon
        If numberOfSides = 2 Then
            ' For two sides, the arc joins the flats across the round. With inradius 3 and flat 8,
            ' ang1 = atan2(3, 4) = 0.6435 rad and r = 4 / 0.8 = 5, back to the radius that
            ' produced the flat. U = Z and V = Y put the arc in the YZ plane.
            Dim ang1 As Double = Math.Atan2(seg3top.YStart, seg3top.ZStart)
            Dim r As Double = seg3top.ZStart / Math.Cos(ang1)
            Dim arc1 As Esprit.Arc = eDoc.GetArc(eDoc.GetPoint(zOffset, 0, 0), r, ang1, -ang1)
            arc1.Ux = 0.0#
            arc1.Uy = 0.0#
            arc1.Uz = 1.0#
            arc1.Vx = 0.0#
            arc1.Vy = 1.0#
            arc1.Vz = 0.0#
            arc1.ReverseDirection()
            oFTPersistent.Add(arc1)
        End If

        'add the selectionset (remaining sides) to the FeatureChain (skip the first, since already added it in the last step)
        For i = 2 To selectionSet.Count
            Dim sideObject As Esprit.GraphicObject = selectionSet(i)
            oFTPersistent.Add(sideObject)
            eDoc.Segments.Remove(sideObject.Key)
        Next

        'geometry for the 2-sided polygon
        If numberOfSides = 2 Then
            Dim ang1 As Double = Math.Atan2(seg3top.YStart, seg3top.ZStart)
            Dim r As Double = seg3top.ZStart / Math.Cos(ang1)
            ' Same arc shifted by π, for the opposite round; it is added after the copied flat.
            Dim arc1 As Esprit.Arc = eDoc.GetArc(eDoc.GetPoint(zOffset, 0, 0), r, ang1 + Math.PI, -ang1 + Math.PI)
            arc1.Ux = 0.0#
            arc1.Uy = 0.0#
            arc1.Uz = 1.0#
            arc1.Vx = 0.0#
            arc1.Vy = 1.0#
            arc1.Vz = 0.0#
            arc1.ReverseDirection()
            oFTPersistent.Add(arc1)
        End If

        'Add last cut
        oFTPersistent.Add(seg2)

        'create the millplane
        Dim millPlane As Esprit.Plane
        Try
            millPlane = EspritExtensions.Add(eDoc.Planes, 0)
            With millPlane
                ' W = U × V, so the axes are right-handed. The normal lies along −X, square to the
                ' polygon drawn at X = zOffset.
                .Ux = 0 : .Uy = 1 : .Uz = 0
                .Vx = 0 : .Vy = 0 : .Vz = -1
                .Wx = -1 : .Wy = 0 : .Wz = 0
                .IsView = False
            End With
        Catch ex As Exception
            Throw New System.Exception("Unable to create the milling plane")
        End Try

        'set featurechain plane, type, name, etc.
        With oFTPersistent
            .Plane = millPlane
            .Name = "Mill Polygon"
            .Depth = depth
            .Color = System.Drawing.Color.Blue.ToRGB
            .Layer = eDoc.Layers.GetLayer("Mill Polygon", True)

            .CustomProperties.SetCustomProperty("Description", "", "Mill Polygon", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
            .CustomProperties.SetCustomProperty("Type of Work", "", Properties.swtPolygonType.Contour.ToString, EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")

        End With


        '****************************************************************************************
        'Rotate geometry to starting angle
        selectionSet.Clear()
        selectionSet.Add(oFTPersistent)
        ' The base angle is given in degrees: 15 becomes 0.2618 rad.
        selectionSet.Rotate(EspritAxis.Axis_X, baseAngle * Conversions.ToRadians, 0)

        If position = Properties.swtSpindleTurretPosition.Forward_OverSpindle Or _
            position = Properties.swtSpindleTurretPosition.Left_UnderSpindle Then
            selectionSet.Rotate(EspritAxis.Axis_X, Math.PI)
        End If


        '****************************************************************************************
        'Rotate geometry to fit proper position
        Dim mainSpindle As Esprit.Spindle = eDoc.LatheMachineSetup.Spindles.GetMainSpindle

        If mainSpindle.Orientation = 3 OrElse _
           mainSpindle.Orientation = 2 Then

            ' Here the flip is a 180° turn about the line X = zOffset rather than the mirror used
            ' in SpindleTurretMoveTo. Both map X to 2·zOffset − X, but the turn also negates Z, so
            ' the polygon keeps its winding instead of being mirrored.
            If position = Properties.swtSpindleTurretPosition.Forward_OverSpindle OrElse _
            position = Properties.swtSpindleTurretPosition.Back_UnderSpindle Then
                'Turret is above spindle, so rotate 180 degrees about y-axis
                selectionSet.Rotate(eDoc.GetSegment(eDoc.GetPoint(zOffset, 0, 0), eDoc.GetPoint(zOffset, 1, 0)), Math.PI)
                oFTPersistent.CustomProperties.SetCustomProperty("Spindle", "", "Sub", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
            Else 'main spindle level with turret-no need to rotate; main spindle is below turret
                oFTPersistent.CustomProperties.SetCustomProperty("Spindle", "", "Main", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
            End If

        Else 'spindle is vertical - line/face style
            Select Case position
                Case Properties.swtSpindleTurretPosition.Left_UnderSpindle, Properties.swtSpindleTurretPosition.Right_OverSpindle 'need to rotate 180 degrees about y-axis
                    selectionSet.Rotate(eDoc.GetSegment(eDoc.GetPoint(zOffset, 0, 0), eDoc.GetPoint(zOffset, 1, 0)), Math.PI)
                    oFTPersistent.CustomProperties.SetCustomProperty("Spindle", "", "Sub", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                Case Else 'no need to rotate
                    oFTPersistent.CustomProperties.SetCustomProperty("Spindle", "", "Main", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
            End Select
            selectionSet.Rotate(EspritAxis.Axis_Y, Math.PI)

        End If

        '****************************************************************************************
        'clean up
        eDoc.SelectionSets.Remove(selectionSet.Name)

    End Sub

    Private Sub PolygonFeature_Standard_Oscillate(ByVal numberOfSides As Integer, ByVal baseAngle As Double, _
                                                  ByVal featureType As Properties.swtPolygonType, ByVal position As Properties.swtSpindleTurretPosition, _
                                                  ByVal zOffset As Double, ByVal inradius As Double, ByVal side As Double)

        'variables for creating geometry
        Dim workingPlane As Esprit.Plane = eDoc.ActivePlane
        Dim seg3 As Esprit.Segment
        Dim rotationDirection As Double
        Dim oFTPersistent As FeatureChain
        Dim Selection_Channel() As Object
        Dim oMainSpindle As Esprit.Spindle
        Dim millPlane As Esprit.Plane

        '##################################################################################################################################################################################################################################
        'Actual geometry creation
        '##################################################################################################################################################################################################################################
        'Create local milling plane for positioning geometry
        Try
            millPlane = EspritExtensions.Add(eDoc.Planes, 0)
            With millPlane
                ' W = U × V again. The normal points along −Y, the direction the first side at Y =
                ' −inradius faces away from the centerline.
                .Ux = 1 : .Uy = 0 : .Uz = 0
                .Vx = 0 : .Vy = 0 : .Vz = 1
                .Wx = 0 : .Wy = -1 : .Wz = 0
                .IsView = False
            End With
        Catch ex As Exception
            Throw New System.Exception("Unable to create the milling")
        End Try

        'create the first side geometry
        seg3 = eDoc.GetSegment(eDoc.GetPoint(zOffset, -inradius, side / 2), eDoc.GetPoint(zOffset, -inradius, -side / 2))

        'add the first side from above to a feature chain
        oFTPersistent = eDoc.FeatureChains.Add(seg3.Extremity())
        With oFTPersistent
            .Add(seg3)
            .Plane = millPlane
            .Name = "Mill Polygon Side"
            .Color = System.Drawing.Color.Blue.ToRGB
            .Layer = eDoc.Layers.GetLayer("Mill Polygon", True)

            .CustomProperties.SetCustomProperty("Reverse", "", False, EspritConstants.espPropertyType.espPropertyTypeBoolean, "CAD Feature")
            .CustomProperties.SetCustomProperty("Description", "", "Mill Polygon", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
            .CustomProperties.SetCustomProperty("Type of Work", "", featureType.ToString, EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")

        End With

        'Add geometry to selection set ready for rotation
        Dim selectionSet As Esprit.SelectionSet = eDoc.SelectionSets.GetSelectionset("", False)
        With selectionSet
            .Add(oFTPersistent)

            ' This relies on the numeric order of swtSpindleTurretPosition: every position
            ' numbered at or below Back_UnderSpindle gets the 180° X turn. Reordering the enum
            ' changes which positions flip.
            If position <= Properties.swtSpindleTurretPosition.Back_UnderSpindle Then
                .Rotate(EspritAxis.Axis_X, Math.PI, 0)
            End If

            'Simple correction for setup 8a dwv13352
            rotationDirection = 1
            ' The chain is reversed and the base angle negated before the copy step below, so
            ' every copied side inherits both. With baseAngle 30 these positions turn by −30°
            ' (−0.5236 rad).
            If position = Properties.swtSpindleTurretPosition.Forward_OverSpindle Or _
            position = Properties.swtSpindleTurretPosition.Back_UnderSpindle Then
                oFTPersistent.Reverse()
                rotationDirection = -1
            End If

            .Rotate(EspritAxis.Axis_X, rotationDirection * baseAngle * Conversions.ToRadians, 0)

            'make copies of the side to add
            .AddCopiesToSelectionSet = True 'next time that selectionset.add is used, make copies of the object
            ' Copies are on, so the set ends with the original side plus numberOfSides − 1 copies.
            ' For 4 sides that means 90° steps and 3 copies, 4 chains in all. The spindle tags
            ' below are then written on every one of them.
            .Rotate(EspritAxis.Axis_X, 2 * Math.PI / numberOfSides, numberOfSides - 1) 'seg is side 1

            oMainSpindle = eDoc.LatheMachineSetup.Spindles.GetMainSpindle

            'Get the main spindle orientation
            If (oMainSpindle.Orientation = 3) OrElse (oMainSpindle.Orientation = 2) Then 'back or forward
                ' As in PolygonFeature_Contour, this is a turn about X = zOffset, not a mirror, so
                ' each side keeps its direction.
                If (position = Properties.swtSpindleTurretPosition.Forward_OverSpindle) OrElse (position = Properties.swtSpindleTurretPosition.Back_UnderSpindle) Then
                    'turret is underneath spindle, so perform the Ptop symmetry
                    .Rotate(eDoc.GetSegment(eDoc.GetPoint(zOffset, 0, 0), eDoc.GetPoint(zOffset, 1, 0)), Math.PI)
                    For Each feature As Object In selectionSet
                        CType(feature, Esprit.IFeature).CustomProperties.SetCustomProperty("Spindle", "", "Sub", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                    Next
                Else 'no symmetry needed, but need to add spindle info to customproperty
                    For Each feature As Object In selectionSet
                        CType(feature, Esprit.IFeature).CustomProperties.SetCustomProperty("Spindle", "", "Main", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                    Next
                End If
            Else '''''''' top or bottom  - x-mill or y-mill spindles
                If (position = Properties.swtSpindleTurretPosition.Left_UnderSpindle) OrElse (position = Properties.swtSpindleTurretPosition.Right_OverSpindle) Then
                    'turret is underneath spindle, so perform the Ptop symmetry
                    .Rotate(eDoc.GetSegment(eDoc.GetPoint(zOffset, 0, 0), eDoc.GetPoint(zOffset, 1, 0)), Math.PI)
                    For Each feature As Object In selectionSet
                        CType(feature, Esprit.IFeature).CustomProperties.SetCustomProperty("Spindle", "", "Sub", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                    Next
                Else 'no symmetry needed, but need to add spindle info to customproperty
                    For Each feature As Object In selectionSet
                        CType(feature, Esprit.IFeature).CustomProperties.SetCustomProperty("Spindle", "", "Main", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                    Next
                End If
                .Rotate(EspritAxis.Axis_Y, Math.PI)
            End If

            'setup 8a - side tool flipped and feature chain Reverse attribute flipped accordingly
            If featureType = Properties.swtPolygonType.MillOscillateSingle Then

                ' For MillOscillateSingle, every second chain in set order is reversed and tagged
                ' Reverse = True: with 4 sides, sides 2 and 4 flip. The tag records only this
                ' alternation, not the reversal done above.
                Dim altRevStatus As Boolean = False
                For Each objectGraphic As Esprit.GraphicObject In selectionSet
                    If objectGraphic.TypeName = "FeatureChain" Then
                        If altRevStatus Then
                            CType(objectGraphic, Esprit.FeatureChain).Reverse()
                        End If
                        CType(objectGraphic, Esprit.FeatureChain).CustomProperties.SetCustomProperty("Reverse", "", altRevStatus, EspritConstants.espPropertyType.espPropertyTypeBoolean, "CAD Feature")
                        If altRevStatus = False Then altRevStatus = True Else altRevStatus = False
                    End If
                Next

            End If

            '##################################################################################################################################################################################################################################
            'Cleaning up and taking care of the feature creation, deleting, etc.
            '##################################################################################################################################################################################################################
            Selection_Channel = Nothing
            ReDim Selection_Channel(.Count)

            ' All sides are grouped into one feature set named "Mill Polygon". Each side stays its
            ' own chain named "Mill Polygon Side".
            Dim ft1 As Esprit.FeatureSet = eDoc.FeatureSets.Add(CType(9, EspritConstants.espFeatureType))
            For Each go As Esprit.GraphicObject In selectionSet
                ft1.Add(go)
            Next
            With ft1
                .Name = "Mill Polygon"
                .Layer = eDoc.Layers.GetLayer("Mill Polygon", True)
                .CustomProperties.SetCustomProperty("Description", "", "Mill Polygon", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                .CustomProperties.SetCustomProperty("Type of Work", "", featureType.ToString, EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
            End With

            eDoc.SelectionSets.Remove(.Name)

        End With

        ' This restores the plane that was active on entry. It runs only on a normal exit.
        eDoc.ActivePlane = workingPlane

    End Sub
#End Region

#Region "TurnThreadFeature"
    Public Sub TurnThreadFeature(ByVal designation As String, ByVal nomDiam As Double, ByVal lead As Double, ByVal majorDiam As Double, ByVal minorDiam As Double, _
                                 ByVal length As Double, ByVal threadLocation As Properties.swtThreadLocation, ByVal zOffset As Double, ByVal position As Properties.swtSpindleTurretPosition)

        'start the undo transaction
        eDoc.OpenUndoTransaction()

        'set active plane to xyz plane
        Try : eDoc.Planes.GetPlane(Planes.Plane_XYZ).Activate()
        Catch ex As System.Exception
            eDoc.CloseUndoTransaction(True)
            Throw New System.Exception("Unable to activate the XYZ plane")
        End Try

        Dim threadRadius As Double

        ' The undo transaction and XYZ activation come before this Try. A plane failure therefore
        ' reaches the caller without the "Turn Thread Feature Failed" prefix.
        Try

            Select Case threadLocation
                Case Properties.swtThreadLocation.ID
                    ' ID threads sit on the minor diameter and OD threads on the nominal one.
                    ' nomDiam 10 gives radius 5, and minorDiam 8.376 gives 4.188. Any other
                    ' location leaves threadRadius at 0, putting the line on the centerline.
                    threadRadius = minorDiam / 2.0
                Case Properties.swtThreadLocation.OD
                    threadRadius = nomDiam / 2.0
            End Select

            Dim point1 = eDoc.GetPoint(zOffset, threadRadius, 0)
            Dim point2 = eDoc.GetPoint(zOffset + length, threadRadius, 0)
            Dim segment = eDoc.GetSegment(point1, point2)
            Dim oFTPersistent As FeatureChain = eDoc.FeatureChains.Add(point1)
            With oFTPersistent
                .Add(segment)
                .Name = String.Format("Turn Thread ({0})", designation)
                .Color = System.Drawing.Color.Blue.ToRGB

                .CustomProperties.SetCustomProperty("Designation", "", designation, EspritConstants.espPropertyType.espPropertyTypeString, "Thread")
                .CustomProperties.SetCustomProperty("Nominal Diameter", "", nomDiam, EspritConstants.espPropertyType.espPropertyTypeDouble, "Thread")
                .CustomProperties.SetCustomProperty("Lead", "", lead, EspritConstants.espPropertyType.espPropertyTypeDouble, "Thread")
                .CustomProperties.SetCustomProperty("Major Diameter", "", majorDiam, EspritConstants.espPropertyType.espPropertyTypeDouble, "Thread")
                .CustomProperties.SetCustomProperty("Minor Diameter", "", minorDiam, EspritConstants.espPropertyType.espPropertyTypeDouble, "Thread")
                .CustomProperties.SetCustomProperty("Location", "", threadLocation.ToString, EspritConstants.espPropertyType.espPropertyTypeString, "Thread")

                .Layer = eDoc.Layers.GetLayer("Turn Threading", True)
                .CustomProperties.SetCustomProperty("Description", "", "Turn Threading", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                Select Case threadLocation
                    Case Properties.swtThreadLocation.ID
                        .CustomProperties.SetCustomProperty("Type of Work", "", "ID", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                    Case Properties.swtThreadLocation.OD
                        .CustomProperties.SetCustomProperty("Type of Work", "", "OD", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
                End Select

            End With

            'move the feature to the correct spindle/turret
            SpindleTurretMoveTo(oFTPersistent, position, zOffset)

            'rebuild the drawing
            eDoc.Refresh()

        Catch ex As System.Exception
            eDoc.CloseUndoTransaction(True)
            Throw New System.Exception("Turn Thread Feature Failed" & vbCrLf & ex.Message, ex)
        End Try

        'complete undo transaction
        eDoc.CloseUndoTransaction(True)

    End Sub
#End Region

#Region "CenterlineDrill"
    Public Sub CenterlineDrill(ByVal diameter As Double, ByVal depth As Double, ByVal bottomAngle As Double, ByVal tipIncluded As Boolean, ByVal zOffset As Double, position As Properties.swtSpindleTurretPosition, _
                               cornerBreakType As Properties.swtCornerBreakType, cornerBreakDiameter As Double)

        Try

            'start the undo transaction
            eDoc.OpenUndoTransaction()

            'Create a new plane for drilling
            Dim workingPlane As Esprit.Plane
            Try
                workingPlane = EspritExtensions.Add(eDoc.Planes, 0)
                With workingPlane
                    .Ux = 0 : .Uy = 1 : .Uz = 0
                    .Vx = 0 : .Vy = 0 : .Vz = -1
                    .Wx = -1 : .Wy = 0 : .Wz = 0
                    .IsView = False
                End With
            Catch ex As Exception
                Throw New System.Exception("Unable to create the drilling plane")
            End Try

            'Adjust depth for RADIUS flag and bottom angle
            If Not tipIncluded And bottomAngle < 180 Then depth += diameter / 2.0 / Math.Tan(bottomAngle / 2.0 * Conversions.ToRadians)


            'create the drill points
            Dim pto As FeaturePtop, diaLoc As Esprit.Point
            ' The point sits on the centerline at X = zOffset, so the mirror about X = zOffset
            ' leaves its X unchanged and only the plane flips.
            diaLoc = eDoc.GetPoint(zOffset, 0, 0)

            pto = eDoc.FeaturePtops.Add(diaLoc)
            With pto
                .Diameter = diameter
                ' Depth already includes the tip length added when tipIncluded is False. Diameter
                ' 6 with bottomAngle 118 adds 3 / tan 59° = 1.803, so depth 10 becomes 11.803. A
                ' bottomAngle of 0 divides by tan 0 and gives an infinite depth. Angles of 180 or
                ' more add nothing.
                .Depth = depth
                ' BottomAngle is stored in radians: 118° becomes 2.0595.
                .BottomAngle = bottomAngle * Conversions.ToRadians
                .ChamferAngle = Math.PI / 2
                ' For any other break type, ChamferDiameter is not set and cornerBreakDiameter is
                ' ignored.
                If cornerBreakType = Properties.swtCornerBreakType.Chamfer Then .ChamferDiameter = cornerBreakDiameter
                .Name = "Centerline Drill"
                .Layer = eDoc.Layers.GetLayer("Centerline Drill", True)
                .Color = System.Drawing.Color.Blue.ToRGB
                ' The plane must be set before SpindleTurretMoveTo, which clones it and mirrors it
                ' with the point. Its axes are the same as the contour mill plane, normal along
                ' −X.
                .Plane = workingPlane
                .CustomProperties.SetCustomProperty("Description", "", "Centerline Drill", EspritConstants.espPropertyType.espPropertyTypeString, "CAD Feature")
            End With

            'move the feature to the correct spindle/turret
            SpindleTurretMoveTo(pto, position, zOffset)

            'rebuild the drawing
            eDoc.Refresh()

            'complete undo transaction
            eDoc.CloseUndoTransaction(True)

        Catch ex As System.Exception
            eDoc.CloseUndoTransaction(True)
            Throw New System.Exception("Centerline Drill Feature Failed" & vbCrLf & ex.Message, ex)
        End Try
    End Sub
#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Dispose only drops the reference to _app. eDoc is untouched, and repeated calls do
        ' nothing more.
        If Not Me.disposedValue Then
            If Not _app Is Nothing Then
                _app = Nothing
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
