''' <summary>
''' Holds one operation's toolpath X range and the segments used to test it against other
''' operations. These values are computed once in the constructor and do not follow later toolpath
''' changes.
''' </summary>
Public Class OperationAnalyzer

    Public ReadOnly Property Operation As Esprit.Operation
        Get
            Return _operation
        End Get
    End Property
    Private _operation As Esprit.Operation

    ''' <summary>
    ''' Min X of toolpath
    ''' </summary>
    Public ReadOnly Property MinX As Double
        Get
            Return _minX
        End Get
    End Property
    Private _minX As Double

    ''' <summary>
    ''' Max X of toolpath
    ''' </summary>
    Public ReadOnly Property MaxX As Double
        Get
            Return _maxX
        End Get
    End Property
    Private _maxX As Double

    ''' <summary>
    ''' Segment from MinX to MaxX at Y=0, Z=0
    ''' </summary>
    Public ReadOnly Property BaseSegment As EspritGeometry.ComSegment
        Get
            Return _baseSegment
        End Get
    End Property
    Private _baseSegment As EspritGeometry.ComSegment

    Private ReadOnly Property eDoc As Esprit.Document
        Get
            Return Application.EDoc
        End Get
    End Property
    ''' <summary>
    ''' Segment at MinX from Y=0 to Y=1, Z=0
    ''' </summary>
    Public ReadOnly Property CheckSegmentMin As EspritGeometry.ComSegment
        Get
            Return _checkSegmentMin
        End Get
    End Property
    Private _checkSegmentMin As EspritGeometry.ComSegment

    ''' <summary>
    ''' Segment at MaxX from Y=0 to Y=1, Z=0
    ''' </summary>
    Public ReadOnly Property CheckSegmentMax As EspritGeometry.ComSegment
        Get
            Return _checkSegmentMax
        End Get
    End Property
    Private _checkSegmentMax As EspritGeometry.ComSegment

    ''' <summary>
    ''' The order matters because offsets and collision segments are built from MinX and MaxX, so
    ''' the scan must run first.
    ''' </summary>
    Friend Sub New(ByVal operation As Esprit.Operation)
        _operation = operation

        'Scan toolpath to eventually adjust
        ScanToolpath()

        'Adjust offsets to calculate early tooltip, left tip, right tip positions
        ApplyToolOffsets()

        'Create collision segments
        CreateCollisionSegments()
    End Sub

    Private Sub ScanToolpath()
        'Scan Toolpath
        Try
            Dim xpos As New List(Of Double)

            Dim toolpath = _operation.ToolPath.GetToolPathList
            ' With no toolpath, MinX and MaxX stay 0, so every segment collapses onto the origin.
            If toolpath Is Nothing OrElse toolpath.Count = 0 Then
                Return
            End If
            ' Only start and end points are collected, so nothing between them affects the range.
            For Each geo In _operation.ToolPath.GetToolPathList
                Dim pt As EspritGeometry.ComPoint

                'Check startpos
                pt = geo.GetStartPoint
                If pt IsNot Nothing Then xpos.Add(pt.X)
                'Check endpos
                pt = geo.GetEndPoint
                If pt IsNot Nothing Then xpos.Add(pt.X)
            Next

            _minX = xpos.Min
            _maxX = xpos.Max
        Catch ex As Exception
            ' Any failure is wrapped here, including Min on an empty list when no element returned
            ' a point.
            Throw New Exception("OppAnalyzer failed to scan the tool path", ex)
        End Try
    End Sub

    Private Sub ApplyToolOffsets()
        Dim technology = _operation.Technology
        ' Only grooving technology gets an offset step; other technologies keep the raw toolpath
        ' range.
        If technology.GetType Is GetType(EspritTechnology.TechLatheGroove1) Then
            Dim tech = TryCast(technology, EspritTechnology.TechLatheGroove1)
            ApplyToolOffsets_TechLatheGroove1(tech)
        End If
    End Sub

    Private Sub ApplyToolOffsets_TechLatheGroove1(ByVal tech As EspritTechnology.TechLatheGroove1)

    End Sub

    ''' <summary>
    ''' The check segments stand upright at each end of the range. Another operation's base segment
    ''' crosses one only when that end lies within its X range. For example, a base from 2 to 5
    ''' meets a check segment at X=3 but not one at X=6. The check segments reuse the base segment's
    ''' end point objects.
    ''' </summary>
    Private Sub CreateCollisionSegments()
        'Create 3 segments for analysis
        '1 from MinX,Y=0,Z=0 to MaxX,Y=0,Z=0
        _baseSegment = New EspritGeometry.ComSegment With {
            .StartPoint = New EspritGeometry.ComPoint With {.X = MinX, .Y = 0, .Z = 0},
            .EndPoint = New EspritGeometry.ComPoint With {.X = MaxX, .Y = 0, .Z = 0}
        }

        '2 from MinX,Y=0,Z=0 to MinX,Y=1,Z=0
        _checkSegmentMin = New EspritGeometry.ComSegment With {
            .StartPoint = _baseSegment.StartPoint,
            .EndPoint = New EspritGeometry.ComPoint With {.X = MinX, .Y = 1, .Z = 0}
        }

        '3 from MaxX,Y=0,Z=0 to MaxX,Y=1,Z=0
        _checkSegmentMax = New EspritGeometry.ComSegment With {
            .StartPoint = _baseSegment.EndPoint,
            .EndPoint = New EspritGeometry.ComPoint With {.X = MaxX, .Y = 1, .Z = 0}
        }

    End Sub

End Class
