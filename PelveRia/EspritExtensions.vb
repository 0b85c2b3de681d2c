Imports Esprit
Imports EspritProperties
Imports EspritConstants
Imports System.Runtime.InteropServices
Imports EspritGeometry
Imports EspritGeometryBase
Imports System.Linq
Imports EspritGeometryRoutines

''' <summary>
''' Most helpers here create document objects through Application.EDoc, so they act on the active
''' document.
''' </summary>
Module EspritExtensions

    ''' <summary>
    ''' Returns the start point for a given segment or arc
    ''' </summary>
    ''' <param name="Go"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Friend Function GetStartPoint(ByVal Go As Esprit.GraphicObject) As Esprit.Point
        ' Only arcs and segments are handled. Every other type, including points, throws, so
        ' callers must check the type first.
        Select Case Go.GraphicObjectType
            Case espGraphicObjectType.espGraphicObjectTypeArc
                Dim Arc As Esprit.Arc
                Arc = Go
                Return Arc.Extremity(espExtremityType.espExtremityStart)
            Case espGraphicObjectType.espGraphicObjectTypeSegment
                Dim Segment As Esprit.Segment
                Segment = Go
                Return Segment.Extremity(espExtremityType.espExtremityStart)
            Case Else
                Throw New Exception(Go.GraphicObjectType.ToString & " does not contain a Start Point")
        End Select
    End Function

    ''' <summary>
    ''' returns the end point for a given segment or arc
    ''' </summary>
    ''' <param name="Go"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Friend Function GetEndPoint(ByVal Go As Esprit.GraphicObject) As Esprit.Point
        ' Same rule as GetStartPoint: any type other than an arc or segment throws.
        Select Case Go.GraphicObjectType
            Case espGraphicObjectType.espGraphicObjectTypeArc
                Dim Arc As Esprit.Arc
                Arc = Go
                Return Arc.Extremity(espExtremityType.espExtremityEnd)
            Case espGraphicObjectType.espGraphicObjectTypeSegment
                Dim Segment As Esprit.Segment
                Segment = Go
                Return Segment.Extremity(espExtremityType.espExtremityEnd)
            Case Else
                Throw New Exception(Go.GraphicObjectType.ToString & " does not contain an End Point")
        End Select
    End Function

    ''' <summary>
    ''' Searches for a selection set name that matches the Name parameter.  If it finds a selection set and
    ''' AppendExisting is false then it clears any existing graphicobjects from the Selectionset.  If
    ''' the selectionset does not exist it will create a new selectionset with the given name.  If there is an error it throws an exception.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Friend Function GetSelectionset(ByRef SelectionSets As SelectionSets _
                                    , Optional ByVal Name As String = "" _
                                    , Optional ByVal AppendExisting As Boolean = False) As SelectionSet
        ' An empty name gets a fresh GUID. Each unnamed call therefore yields a new set that a
        ' later call cannot look up by name, so the caller must keep the returned object.
        If Name = "" Then Name = System.Guid.NewGuid.ToString
        Dim ss As SelectionSet
        Try
            ss = SelectionSets.Item(Name)
            If Not ss Is Nothing Then
                If AppendExisting Then
                    Return ss
                Else
                    ' Clearing keeps the same set object, so any other reference to it sees the
                    ' set emptied.
                    ss.Clear()
                    Return ss
                End If
            End If
            Return SelectionSets.Add(Name)
        Catch ex As Exception
            Throw New Exception("Ext.SelectionSets.Add Had an error", ex)
        End Try

    End Function

    ''' <summary>
    ''' returns a list of geometry comgeo objects that make up the toolpath
    ''' </summary>
    ''' <param name="toolPath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Friend Function GetToolPathList(ByRef toolPath As ToolPath) As List(Of ComGeoBase)
        Try
            Dim mList As New List(Of ComGeoBase)
            ' ItemCopy is 1-based. An empty toolpath returns an empty list. Elements that
            ' GetComGeoBase returns Nothing for are skipped, so list positions need not match
            ' toolpath indexes.
            For i = 1 To toolPath.Count
                Dim mgeom As ComGeoBase = GetComGeoBase(toolPath.ItemCopy(i))
                If Not mgeom Is Nothing Then
                    mList.Add(mgeom)
                End If
            Next

            Return mList

        Catch ex As Exception
            Throw New Exception("GetToolPathList failed", ex)
        End Try

    End Function

    ''' <summary>
    ''' Turns a tool path move into its shape: a line move into a ComSegment from its start point
    ''' (ElementData 0-2) to its end point (3-5), an arc move into a ComArc about its centre (6-8)
    ''' running counter-clockwise in the XY plane. Other items, and arcs of no radius, give Nothing.
    ''' </summary>
    Private Function GetComGeoBase(ByVal item As ToolPathItem) As ComGeoBase
        Dim d = item.ElementData
        Select Case item.Type
            Case espToolPathItemType.espToolPathItemTypeLine
                Dim s As New ComSegment
                s.StartPoint.SetXyz(d(0), d(1), d(2))
                s.EndPoint.SetXyz(d(3), d(4), d(5))
                Return s
            Case espToolPathItemType.espToolPathItemTypeArc
                Dim a As New ComArc
                a.CenterPoint.SetXyz(d(6), d(7), d(8))
                a.Radius = Math.Sqrt((d(0) - d(6)) ^ 2 + (d(1) - d(7)) ^ 2 + (d(2) - d(8)) ^ 2)
                If a.Radius = 0 Then Return Nothing
                a.U.SetXyz((d(0) - d(6)) / a.Radius, (d(1) - d(7)) / a.Radius, 0)
                a.V.SetXyz(-a.U.Y, a.U.X, 0)
                Dim endAngle = Math.Atan2((d(3) - d(6)) * a.V.X + (d(4) - d(7)) * a.V.Y, (d(3) - d(6)) * a.U.X + (d(4) - d(7)) * a.U.Y)
                If endAngle <= 0 Then endAngle += 2 * Math.PI
                a.StartAngle = 0
                a.EndAngle = endAngle
                Return a
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Gets the intersection points of all geometry with the intersecting element.  Returns list of points that intersect
    ''' </summary>
    ''' <param name="Intersect">Geometric element that will be examined for intersections</param>
    ''' <param name="Sketch">Array of espGraphicObjects that will be intersected by the Intersect Object</param>
    ''' <returns>List(of ComPoint)</returns>
    ''' <remarks>AddToDocument is used to create graphic objects in the world model</remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetIntersectionPoints(ByRef GeoUtil As GeoUtility _
                                          , ByVal Intersect As ComGeoBase, ByVal Sketch() As IGraphicObject, Optional ByVal AddToDocument As Boolean = False) As List(Of ComPoint)

        ' Sketch.First throws on an empty array. That error is wrapped at the outer catch, so an
        ' empty sketch throws rather than returning an empty list.
        Dim CPL As New List(Of ComPoint)
        Try
            ' doc is used only for segments. Arcs and points go through Application.EDoc, so the
            ' sketch should belong to the active document.
            Dim doc As Document = Sketch.First.Document
            For Each go As GraphicObject In Sketch
                ' With AddToDocument set, arcs and segments are copied into the document as new
                ' objects through their shapes. The returned objects are not kept, and go itself
                ' is what gets intersected.
                Select Case AddToDocument
                    Case True
                        'Adding is required because the Intersect command does not
                        'Use Segment or Arc Geometry, it always wants Line, Plane, Sphere, Circle
                        If go.GraphicObjectType = espGraphicObjectType.espGraphicObjectTypeArc Then
                            ToArc(ToComArc(go), AddToDocument)
                        ElseIf go.GraphicObjectType = espGraphicObjectType.espGraphicObjectTypeSegment Then
                            toSegment(toComSegment(go), doc, AddToDocument)
                        End If
                End Select


                ' The explicit "= Nothing" matters. A Dim inside a VB loop keeps its value between
                ' passes unless it is initialised, so without it a failed Intersect would reuse
                ' the previous object's points.
                Dim iPoints() As IComPoint = Nothing
                Try
                    'Note Intersect function is very picky, if the start or end points of the shape go below zero 
                    'due to selecting lines or planes whos UVW axis are the same as the shape, then
                    'intersect will fail, because it assumes the shapes are more towards the z axis than the 
                    'x,y axes
                    iPoints = GeoUtil.Intersect(Intersect, go.ToComGeoBase)
                Catch ex As Exception

                End Try

                ' A failed Intersect is swallowed and that object adds no points. An empty result
                ' therefore cannot distinguish "no intersection" from "intersect failed".
                If Not iPoints Is Nothing Then
                    If iPoints.Count > 0 Then
                        For Each Point As ComPoint In iPoints
                            ' Each hit also becomes a document point when AddToDocument is set.
                            ' Points are not de-duplicated, so two sketch elements that meet on
                            ' Intersect at a shared endpoint yield that point twice.
                            toPoint(Point, AddToDocument)
                            CPL.Add(Point)
                        Next
                    End If
                End If

            Next

        Catch ex As Exception
            Throw New Exception("There was an error trying to intersect a sketch", ex)
        End Try


        Return CPL
    End Function

    ''' <summary>
    ''' Gets the intersection point(s) of the element to the intersecting element.  Returns list of points that intersect
    ''' </summary>
    ''' <param name="Element1"></param>
    ''' <param name="Element2"></param>
    ''' <returns>List(of ComPoint)</returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetIntersectionPoints(ByRef GeoUtil As GeoUtility _
                                          , ByVal Element1 As ComGeoBase _
                                          , ByVal Element2 As ComGeoBase) As List(Of ComPoint)


        ' This overload never adds anything to the document. A failed Intersect is swallowed as
        ' above, so the result can be empty for either reason.
        Dim CPL As New List(Of ComPoint)
        Try


            Dim iPoints() As IComPoint = Nothing
            Try
                'Note Intersect function is very picky, if the start or end points of the shape go below zero 
                'due to selecting lines or planes whos UVW axis are the same as the shape, then
                'intersect will fail, because it assumes the shapes are more towards the z axis than the 
                'x,y axes
                iPoints = GeoUtil.Intersect(Element1, Element2)
            Catch ex As Exception

            End Try

            If Not iPoints Is Nothing Then
                If iPoints.Count > 0 Then
                    For Each Point As ComPoint In iPoints

                        CPL.Add(Point)
                    Next
                End If
            End If

        Catch ex As Exception
            Throw New Exception("There was an error trying to intersect a sketch", ex)
        End Try


        Return CPL
    End Function

    ''' <summary>
    ''' Returns the name of the graphic object
    ''' </summary>
    ''' <returns>Name of esprit object.  If no name, or unable to return name it gives ""</returns>
    ''' <remarks>Only Supports Chains and Pocket Tops.  All other objects do not have a name.</remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Name(ByVal GO As GraphicObject) As String
        ' Only feature chains and pocket tops return a name. Every other type returns "", even if
        ' it carries a name.
        Select Case GO.GraphicObjectType
            Case espGraphicObjectType.espGraphicObjectTypeFeatureChain
                Dim fc As FeatureChain
                fc = GO
                Return fc.Name
            Case espGraphicObjectType.espGraphicObjectTypePocketTop
                Dim pt As FeaturePtop
                pt = GO
                Return pt.Name
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Converts an arc, segment or point to a ComGeoBase shape
    ''' </summary>
    ''' <param name="GO"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToComGeoBase(ByVal GO As Esprit.GraphicObject) As EspritGeometryBase.ComGeoBase
        Try
            ' Nothing is returned both for unsupported types and for any conversion error, so
            ' callers must check the result.
            Select Case GO.GraphicObjectType
                Case espGraphicObjectType.espGraphicObjectTypeArc
                    Dim Arc As Esprit.Arc
                    Arc = GO
                    Return ToComArc(Arc)
                Case espGraphicObjectType.espGraphicObjectTypeSegment
                    Dim Seg As Esprit.Segment
                    Seg = GO
                    Return toComSegment(Seg)
                Case espGraphicObjectType.espGraphicObjectTypePoint
                    Dim Point As Esprit.Point
                    Point = GO
                    Return toComPoint(Point)
                Case Else
                    Return Nothing
            End Select

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Converts EspritGeometryBase.IComPoint to Esprit.Point
    ''' </summary>
    ''' <param name="PT"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function toPoint(ByRef PT As EspritGeometryBase.IComPoint, Optional ByVal AddToDocument As Boolean = False) As Esprit.Point
        ' This always uses the application's active document, whichever document PT came from.
        Dim eDoc As Esprit.Document = Application.EDoc
        If AddToDocument Then
            Return eDoc.Points.Add(PT.X, PT.Y, PT.Z)
        Else
            Return eDoc.GetPoint(PT.X, PT.Y, PT.Z)
        End If
    End Function

    ''' <summary>
    ''' Converts Esprit.Point to EspritGeometry.ComPoint
    ''' </summary>
    ''' <param name="PT"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function toComPoint(ByRef PT As Esprit.Point) As EspritGeometry.ComPoint
        Dim ComPoint As New ComPoint
        With PT
            ComPoint.SetXyz(.X, .Y, .Z)
        End With
        Return ComPoint
    End Function

    ''' <summary>
    ''' Does a ByVal Compare for X,Y and Z values
    ''' </summary>
    ''' <param name="PT"></param>
    ''' <param name="ComparePoint"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function IsSamePoint(ByVal PT As Esprit.Point, ByVal ComparePoint As Esprit.Point) As Boolean
        Try
            ' Each coordinate is rounded to 5 places with the default banker's rounding, and then
            ' the results are compared. For example, 1.000004 and 0.999996 both round to 1.0 and
            ' match. But 1.000004 and 1.000006 round to 1.0 and 1.00001 and do not match, even
            ' though they are closer. "And" evaluates all three comparisons. Any exception, such
            ' as a Nothing point, gives False.
            If Math.Round(PT.X, 5) = Math.Round(ComparePoint.X, 5) _
                And Math.Round(PT.Y, 5) = Math.Round(ComparePoint.Y, 5) _
                And Math.Round(PT.Z, 5) = Math.Round(ComparePoint.Z, 5) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Converts ComLine to Esprit.Line
    ''' </summary>
    ''' <param name="cLine"></param>
    ''' <param name="AddToDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function toLine(ByRef cLine As EspritGeometry.ComLine _
                           , Optional ByVal AddToDocument As Boolean = False) As Esprit.Line
        ' The anchor point comes from toPoint without AddToDocument, so only the line itself is
        ' added.
        Dim eDoc As Esprit.Document = Application.EDoc
        If AddToDocument Then
            Return eDoc.Lines.Add(toPoint(cLine.Point) _
                                  , cLine.Vector.X _
                                  , cLine.Vector.Y _
                                  , cLine.Vector.Z)
        Else
            Return eDoc.GetLine(toPoint(cLine.Point), cLine.Vector.X, cLine.Vector.Y, cLine.Vector.Z)
        End If
    End Function

    ''' <summary>
    ''' Converts Esprit.Arc to EspritGeometry.ComArc
    ''' </summary>
    ''' <param name="Arc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToComArc(ByVal Arc As Esprit.Arc) As EspritGeometry.ComArc
        Try
            ' An error returns Nothing, unlike toComSegment, which throws. Angles are copied as
            ' they are, without normalising.
            Dim NewComARC As New EspritGeometry.ComArc
            With NewComARC
                .CenterPoint = toComPoint(Arc.CenterPoint)
                .U.SetXyz(Arc.Ux, Arc.Uy, Arc.Uz)
                .V.SetXyz(Arc.Vx, Arc.Vy, Arc.Vz)
                .StartAngle = Arc.StartAngle
                .EndAngle = Arc.EndAngle
                .Radius = Arc.Radius
            End With
            Return NewComARC

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Reverses direction of arc making StartAngle and EndAngle and various other things reversed.  Ensures that 
    ''' startangle is always less than end angle (at least for arcs)
    ''' </summary>
    ''' <param name="arc"></param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub ReverseDirection(ByRef arc As Arc)
        Dim tStart As Double
        Dim tEnd As Double
        ' Subtracting from PI mirrors each angle while U is negated. V is left unchanged. Example:
        ' start 0 and end PI/2 become PI and PI/2.
        tStart = Math.PI - ((arc.StartAngle))
        tEnd = Math.PI - ((arc.EndAngle))
        With arc
            .Ux = -.Ux
            .Uy = -.Uy
            .Uz = -.Uz
            ' Taking Min and Max puts the mirrored pair back in ascending order. In the example
            ' above, the arc becomes start PI/2, end PI.
            .StartAngle = Math.Min(tStart, tEnd)
            If .StartAngle = Math.Min(tStart, tEnd) Then
                .EndAngle = Math.Max(tStart, tEnd)
            Else
                .StartAngle = Math.Max(tStart, tEnd)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Converts EspritGeometryBase.IComArc to an Esprit.Arc
    ''' </summary>
    ''' <param name="ComArc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function ToArc(ByVal ComArc As EspritGeometryBase.IComArc _
                          , Optional ByVal AddToDocument As Boolean = False) As Esprit.Arc
        ' The arc is built from centre, radius and angles, and then U and V are overwritten. Its
        ' orientation therefore comes from ComArc, not from what the document assigns. Any error
        ' returns Nothing instead of throwing.
        Try
            Dim eDoc As Esprit.Document = Application.EDoc
            Dim NewArc As Esprit.Arc
            If AddToDocument Then
                NewArc = eDoc.Arcs.Add(toPoint(ComArc.CenterPoint), ComArc.Radius, ComArc.StartAngle, ComArc.EndAngle)
            Else
                NewArc = eDoc.GetArc(toPoint(ComArc.CenterPoint), ComArc.Radius, ComArc.StartAngle, ComArc.EndAngle)
            End If
            With NewArc
                .Ux = ComArc.U.X
                .Uy = ComArc.U.Y
                .Uz = ComArc.U.Z
                .Vx = ComArc.V.X
                .Vy = ComArc.V.Y
                .Vz = ComArc.V.Z
            End With
            Return NewArc

        Catch ex As Exception
            Return Nothing
        End Try

    End Function


    <System.Runtime.CompilerServices.Extension()> _
    Public Function toSegment(ByRef Segment As EspritGeometryBase.IComSegment _
                              , ByRef eDoc As Esprit.Document _
                              , Optional ByVal AddToDocument As Boolean = False) As Segment
        ' The segment goes into eDoc, but its endpoints are built by toPoint in Application.EDoc,
        ' so both must be the same document. The endpoints are never added as document points,
        ' even when the segment is.
        Try
            If AddToDocument Then
                Return eDoc.Segments.Add(toPoint(Segment.StartPoint), toPoint(Segment.EndPoint))
            Else
                Return eDoc.GetSegment(toPoint(Segment.StartPoint), toPoint(Segment.EndPoint))
            End If

        Catch ex As Exception
            Throw New Exception("Unable to cast comSegment to a Segment", ex)
        End Try
    End Function

    ''' <summary>
    ''' Converts esprit segment to comSegment
    ''' </summary>
    ''' <param name="Segment"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function toComSegment(ByRef Segment As Esprit.Segment) As IComSegment
        Try
            Dim s As New ComSegment
            s.StartPoint = Segment.Extremity(espExtremityType.espExtremityStart)
            s.EndPoint = Segment.Extremity(espExtremityType.espExtremityEnd)
            Return s
        Catch ex As Exception
            Throw New Exception("Unable to cast Segment to a ComSegment", ex)
        End Try
    End Function

    ''' <summary>
    ''' Add a new work plane at the current location.  Searches for the next available starting index by +1
    ''' </summary>
    ''' <param name="Planes">Esprit Planes</param>
    ''' <param name="index">Start Default index is 0.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Add(ByVal Planes As Esprit.Planes, Optional ByVal index As Integer = 0) As Plane
        Try
            Dim planename As String
            Dim pindex As Integer
            ' The default index 0 starts from Planes.Count. Example: with 3 planes and no "3
            ' Plane", a plane named "3 Plane" is created.
            If index = 0 Then
                pindex = Planes.Count
            Else
                pindex = index
            End If

            planename = pindex & " Plane"
            Try
                Dim NewPlane As Plane
                ' Item throwing is what signals that the name is free. Any exception from Item
                ' leads to creating a plane.
                NewPlane = Planes.Item(planename)
                'plane name is already within the planes collection
                Return Add(Planes, pindex + 1)
            Catch ex As Exception
                'not in the collection, so create a new plane
                Return Planes.Add(planename)
            End Try

        Catch ex As Exception
            Throw New Exception("Ext.Planes.Add() Had An Error", ex)
        End Try
    End Function

    ''' <summary>
    ''' Gets Esprit plane from Planes.  If the plane does not exist it will create a new plane at the same location and rotation.  All
    ''' planes within Planes collection will be returned even if multiple planes have the same values.
    ''' </summary>
    ''' <param name="Planes"></param>
    ''' <param name="swtPlane"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetPlane(ByVal Planes As Esprit.Planes, ByVal swtPlane As swtPlane) As Plane
        ' The match uses exact Double equality on all nine axis components, with no tolerance, and
        ' considers only work planes. Nothing else about the plane is compared. Take 1 limits the
        ' count to 0 or 1.
        Dim matchingPlanes = From mPlane As Plane In Planes Where mPlane.IsWork _
        And mPlane.Ux = swtPlane.Ux _
        And mPlane.Uy = swtPlane.Uy _
        And mPlane.Uz = swtPlane.Uz _
        And mPlane.Vx = swtPlane.Vx _
        And mPlane.Vy = swtPlane.Vy _
        And mPlane.Vz = swtPlane.Vz _
        And mPlane.Wx = swtPlane.Wx _
        And mPlane.Wy = swtPlane.Wy _
        And mPlane.Wz = swtPlane.Wz _
        Take 1

        If matchingPlanes.Count = 1 Then
            Return matchingPlanes.First
        Else
            'Nothing was found so create a new Plane
            Dim plane As Plane = Add(Planes)
            With plane
                .Ux = swtPlane.Ux
                .Uy = swtPlane.Uy
                .Uz = swtPlane.Uz
                .Vx = swtPlane.Vx
                .Vy = swtPlane.Vy
                .Vz = swtPlane.Vz
                .Wx = swtPlane.Wx
                .Wy = swtPlane.Wy
                .Wz = swtPlane.Wz
                .IsView = False
                ' IsWork is set so that a later GetPlane call with the same axes finds this plane
                ' instead of creating another.
                .IsWork = True
            End With
            Return plane
        End If

    End Function


    ''' <summary>
    ''' Returns a new plane with the same values as the input plane.  It is a clone.  New plane is added to te end of the 
    ''' collection.
    ''' </summary>
    ''' <param name="Plane"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Clone(ByVal Plane As Plane) As Plane
        ' Only the nine axis components are copied. IsWork, IsView and every other property stay
        ' as Add leaves them.
        Dim mPlane As Plane = Add(Plane.Document.Planes)
        With mPlane
            .Ux = Plane.Ux
            .Uy = Plane.Uy
            .Uz = Plane.Uz
            .Vx = Plane.Vx
            .Vy = Plane.Vy
            .Vz = Plane.Vz
            .Wx = Plane.Wx
            .Wy = Plane.Wy
            .Wz = Plane.Wz
        End With
        Return mPlane
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub SetCustomProperty(ByVal CustomProperties As CustomProperties, ByVal Name As String _
                    , ByVal Caption As String, ByVal Value As Object, ByVal PropertyType As espPropertyType, Optional ByVal Folder As String = "")

        Dim cp As CustomProperty
        Dim cps As CustomProperties
        Try
            If Folder <> "" Then
                'a folder is given so the property needs to go under the folder
                Dim Fp As CustomProperty = GetCustomProperty(CustomProperties, Folder)
                If Fp Is Nothing Then
                    'Folder has not been created yet so create it.
                    'Folder  properties always just have the proper description
                    Fp = CustomProperties.Add(Folder, "", espPropertyType.espPropertyFolder)
                End If
                cps = Fp
            Else
                cps = CustomProperties
            End If
            ' For an existing property, only Caption and Value are updated. PropertyType is
            ' ignored, so the type stays as it was first created.
            cp = GetCustomProperty(cps, Name)
            If cp Is Nothing Then
                cps.Add(Name, Caption, PropertyType, Value)
            Else
                With cp
                    .Caption = Caption
                    .Value = Value
                End With
            End If

        Catch ex As Exception
            Throw New Exception("Unable to set a custom property", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Gets the first custom property with the given Name
    ''' </summary>
    ''' <param name="CustomProperties">Esprit CustomProperties (Document.CustomProperties / Tool.CustomProperties)</param>
    ''' <param name="Name">Name of Property</param>
    ''' <param name="Folder">Optional Folder name.  If the folder name is given then it will loop through the folder 
    ''' until it finds the property named</param>
    ''' <returns>Returns nothing if not found</returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetCustomProperty(ByVal CustomProperties As CustomProperties, ByVal Name As String _
                    , Optional ByVal Folder As String = "") As CustomProperty
        Try
            Dim mCustomProperties As CustomProperties
            If Folder <> "" Then
                Dim Fp As CustomProperty = GetCustomProperty(CustomProperties, Folder)
                If Not Fp Is Nothing Then
                    ' A property that has the folder's name but is not a folder makes the lookup
                    ' return Nothing.
                    If Fp.VariableType = espPropertyType.espPropertyFolder Then
                        mCustomProperties = Fp
                    Else
                        Return Nothing
                    End If
                Else
                    Return Nothing
                End If
            Else
                mCustomProperties = CustomProperties
            End If
            ' The search covers one level only. A property inside a folder is found only when
            ' Folder is given. The first match wins.
            Dim mCPL = From CustomProperty As CustomProperty In mCustomProperties Where CustomProperty.Name = Name

            If mCPL.Count > 0 Then
                Return mCPL.First
            Else
                Return Nothing
            End If

        Catch ex As Exception
            Throw New Exception("Unable to get a custom property", ex)
        End Try
    End Function

    ''' <summary>
    ''' Copies one customproperties to another customproperty
    ''' </summary>
    ''' <param name="CopyFrom">CustomProperties that are getting copied</param>
    ''' <param name="CopyTo">A copy of CopyFrom's properties are placed in CopyTo</param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Copy(ByRef CopyFrom As CustomProperties, ByRef CopyTo As CustomProperties)
        Try
            ' Only one folder level is flattened. A folder nested inside a folder is passed to
            ' SetCustomProperty as an ordinary property, and its contents are not copied. Existing
            ' same-named properties in CopyTo are updated, not duplicated. Properties that exist
            ' only in CopyTo are left in place.
            For Each cp As CustomProperty In CopyFrom
                If cp.VariableType = espPropertyType.espPropertyFolder Then
                    Dim CPF As CustomProperties = cp
                    For Each cpSub As CustomProperty In CPF
                        'we add the sub property folder name to the copy
                        SetCustomProperty(CopyTo, cpSub.Name _
                                          , cpSub.Caption _
                                          , cpSub.Value _
                                          , cpSub.VariableType _
                                          , cp.Name)

                    Next
                Else
                    SetCustomProperty(CopyTo, cp.Name _
                                    , cp.Caption _
                                    , cp.Value _
                                    , cp.VariableType, "")

                End If
            Next
        Catch ex As Exception
            Throw New Exception("EXT CustomProperties.Copy: Failed", ex)
        End Try

    End Sub

    ''' <summary>
    ''' finds and returns the layer object with the matching string name
    ''' </summary>
    ''' <param name="Layers">a layers collection</param>
    ''' <param name="Name">Name of the layer to look for or to create</param>
    ''' <param name="CreateIfNotExists">if set to true then it will create a new layer with the given name of Name.  Default = true</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetLayer(ByRef Layers As Layers, ByVal Name As String, Optional ByVal CreateIfNotExists As Boolean = True) As Layer
        Dim eLayer As Layer = Nothing
        Dim Document As Document = Layers.Document
        ' The comparison is case-insensitive and the loop does not stop early. When several layers
        ' differ only in case, the last one enumerated is returned.
        For Each fLayer As Layer In Layers
            If String.Compare(fLayer.Name, Name, True) = 0 Then
                eLayer = fLayer
            End If
        Next
        If eLayer Is Nothing Then
            ' A failure while adding the layer is swallowed. Nothing is returned in that case, and
            ' also when CreateIfNotExists is False and no layer matches.
            Try
                If CreateIfNotExists Then
                    eLayer = Layers.Add(Name)
                End If
            Catch ex As Exception

            End Try

        End If
        Return eLayer

    End Function


    <System.Runtime.CompilerServices.Extension()> _
    Public Function ActivateLayer(ByRef Layers As Layers, ByVal Name As String, Optional ByVal CreateIfNotExists As Boolean = True) As Layer
        Layers.Document.ActiveLayer = GetLayer(Layers, Name, CreateIfNotExists)
        ' This returns the document's ActiveLayer as read back after the assignment.
        Return Layers.Document.ActiveLayer
    End Function


    ''' <summary>
    ''' Returns the Main Spindle with the type = espSpindleMain
    ''' </summary>
    ''' <param name="spindles"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Friend Function GetMainSpindle(ByVal spindles As Spindles) As Spindle
        Dim spin As Spindle
        Try
            ' The first main spindle enumerated is returned. If there is none, the method throws
            ' rather than returning Nothing.
            For Each spin In spindles
                If spin.Type = espSpindleType.espSpindleMain Then Return spin
            Next

        Catch ex As Exception
            Throw New Exception("Unable to find a main spindle." & vbCrLf & ex.Message, ex)
        End Try
        Throw New Exception("Unable to find a main spindle")
    End Function

    ''' <summary>
    ''' Returns a graphic object array of the graphic objects of a given feature chain.  Required for tangent connected edges
    ''' Returns them in reverse order from use in Tangent Connected Edges
    ''' </summary>
    ''' <param name="FC"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetGOArray(ByRef FC As FeatureChain) As IGraphicObject()
        ' FC.Item is 1-based and is stored at i - 1, so elements keep chain order. A Count of 0
        ' gives an empty array. An error while copying is swallowed, leaving the remaining slots
        ' as Nothing.
        Dim gos(FC.Count - 1) As IGraphicObject
        Dim go As GraphicObject
        Try
            For i = 1 To FC.Count
                go = FC.Item(i)
                gos(i - 1) = go
            Next
        Catch ex As Exception

        End Try
        Return gos
    End Function

End Module
