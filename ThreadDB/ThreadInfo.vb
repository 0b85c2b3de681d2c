''' <summary>
''' Contains information about a thread.
''' </summary>
''' <remarks></remarks>
Public Class ThreadInfo

    ''' <summary>
    ''' Database fills ID by passing the element's text to the Guid constructor; if the element is
    ''' missing or empty, ID stays Guid.Empty, so Guid.Empty marks a thread with no stored ID.
    ''' </summary>
    Private _ID As Guid
    ''' <summary>
    ''' Designation holds the element's inner text unchanged: an empty string for an empty element,
    ''' and Nothing when the element is absent, so callers must handle both.
    ''' </summary>
    Private _Designation As String
    ''' <summary>
    ''' Each measurement has an Inch field and a Metric field, each loaded from its own element with
    ''' no conversion between them, so one can be 0 while the other is set.
    ''' </summary>
    Private _NominalDiameterInch As Double
    Private _NominalDiameterMetric As Double
    ''' <summary>
    ''' Database's TryParse writes 0 when the text does not parse, and a missing element leaves the
    ''' default 0, so a stored zero cannot be told apart from bad or missing data.
    ''' </summary>
    Private _LeadInch As Double
    Private _LeadMetric As Double
    ''' <summary>
    ''' The ET and IT major and minor diameters below use the same Inch and Metric pairing and the
    ''' same zero default as the nominal diameter and lead.
    ''' </summary>
    Private _ETMajorDiameterInch As Double
    Private _ETMajorDiameterMetric As Double
    Private _ETMinorDiameterInch As Double
    Private _ETMinorDiameterMetric As Double
    Private _ITMajorDiameterInch As Double
    Private _ITMajorDiameterMetric As Double
    Private _ITMinorDiameterInch As Double
    Private _ITMinorDiameterMetric As Double

    ''' <summary>
    ''' Each property is a plain get and set with no checks, so any Guid, negative number or NaN is
    ''' accepted; Database passes these properties ByRef to Double.TryParse, which writes back
    ''' through the setter.
    ''' </summary>
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal value As Guid)
            _ID = value
        End Set
    End Property

    Public Property Designation() As String
        Get
            Return _Designation
        End Get
        Set(ByVal value As String)
            _Designation = value
        End Set
    End Property

    Public Property NominalDiameterInch() As Double
        Get
            Return _NominalDiameterInch
        End Get
        Set(ByVal value As Double)
            _NominalDiameterInch = value
        End Set
    End Property

    Public Property NominalDiameterMetric() As Double
        Get
            Return _NominalDiameterMetric
        End Get
        Set(ByVal value As Double)
            _NominalDiameterMetric = value
        End Set
    End Property

    Public Property LeadInch() As Double
        Get
            Return _LeadInch
        End Get
        Set(ByVal value As Double)
            _LeadInch = value
        End Set
    End Property

    Public Property LeadMetric() As Double
        Get
            Return _LeadMetric
        End Get
        Set(ByVal value As Double)
            _LeadMetric = value
        End Set
    End Property

    Public Property ETMajorDiameterInch() As Double
        Get
            Return _ETMajorDiameterInch
        End Get
        Set(ByVal value As Double)
            _ETMajorDiameterInch = value
        End Set
    End Property

    Public Property ETMajorDiameterMetric() As Double
        Get
            Return _ETMajorDiameterMetric
        End Get
        Set(ByVal value As Double)
            _ETMajorDiameterMetric = value
        End Set
    End Property

    Public Property ETMinorDiameterInch() As Double
        Get
            Return _ETMinorDiameterInch
        End Get
        Set(ByVal value As Double)
            _ETMinorDiameterInch = value
        End Set
    End Property

    Public Property ETMinorDiameterMetric() As Double
        Get
            Return _ETMinorDiameterMetric
        End Get
        Set(ByVal value As Double)
            _ETMinorDiameterMetric = value
        End Set
    End Property

    Public Property ITMajorDiameterInch() As Double
        Get
            Return _ITMajorDiameterInch
        End Get
        Set(ByVal value As Double)
            _ITMajorDiameterInch = value
        End Set
    End Property

    Public Property ITMajorDiameterMetric() As Double
        Get
            Return _ITMajorDiameterMetric
        End Get
        Set(ByVal value As Double)
            _ITMajorDiameterMetric = value
        End Set
    End Property

    Public Property ITMinorDiameterInch() As Double
        Get
            Return _ITMinorDiameterInch
        End Get
        Set(ByVal value As Double)
            _ITMinorDiameterInch = value
        End Set
    End Property

    Public Property ITMinorDiameterMetric() As Double
        Get
            Return _ITMinorDiameterMetric
        End Get
        Set(ByVal value As Double)
            _ITMinorDiameterMetric = value
        End Set
    End Property
End Class
