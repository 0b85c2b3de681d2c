Imports System.Xml

Public Class Database

    Private _threadTablePath As String
    Private _allowanceTablePath As String
    Private _threadTables As List(Of ThreadTable)

    ''' <summary>
    ''' Constructor, default file location for xml database
    ''' </summary>
    ''' <param name="espritApplication"></param>
    ''' <remarks></remarks>
    Public Sub New(ByRef espritApplication As Esprit.Application)
        Dim xmlPath As String = espritApplication.Configuration.GetFileDirectory(CType(12, EspritConstants.espFileType))

        _threadTablePath = xmlPath + "\UThreadTables.xml"
        _allowanceTablePath = xmlPath + "\UAllowanceTables.xml"

        initialize()

    End Sub

    ''' <summary>
    ''' Constructor, user defined location for xml database
    ''' </summary>
    ''' <param name="threadTablePath"></param>
    ''' <param name="allowanceTablePath"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal threadTablePath As String, ByVal allowanceTablePath As String)
        _threadTablePath = threadTablePath
        _allowanceTablePath = allowanceTablePath

        initialize()
    End Sub

    ''' <summary>
    ''' Initializes the ThreadAllowance Database
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initialize()
        ' Any failure is rethrown with the cause as inner exception, so the constructor never
        ' returns a partly loaded database.
        Try
            initThreadTable()
        Catch ex As System.IO.FileNotFoundException
            Throw New Exception("Unable to open the file " + ex.FileName, ex)
        Catch ex As Exception
            Throw New Exception("Unable to initialize the database", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Initializes the ThreadTable table from the XML Database
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initThreadTable()

        _threadTables = New System.Collections.Generic.List(Of ThreadTable)

        Dim tdb As XmlDocument = New XmlDocument()
        ' External resources the document refers to, such as DTDs or entities, are not fetched
        ' while loading.
        tdb.XmlResolver = Nothing
        ' A missing file raises FileNotFoundException, which initialize rewraps with the file
        ' name.
        tdb.Load(_threadTablePath)
        'Explore the tree, look for the node we want so we can go inside and extract the info

        Dim groupedThreadTables = From threadElement As XmlElement In tdb.ChildNodes(1)
                                  Group threadElement By Key = threadElement.Name Into Group

        For Each tableGroup In groupedThreadTables
            ' The inline schema element holds no thread rows and is not turned into a table.
            If tableGroup.Key = "xs:schema" Then
            Else
                Dim tableName = tableGroup.Key
                ' Restores spaces encoded in XML names, e.g. "Unified_x0020_Fine" becomes "Unified
                ' Fine".
                tableName = tableName.Replace("_x0020_", " ")

                If tableName.Contains("_") Then
                    ' Keeps the one character before the first underscore found from index 1, plus
                    ' everything after that underscore; e.g. "ab_cd" becomes "bcd".
                    tableName = tableName.Substring(tableName.IndexOf("_", 1) - 1, 1) + tableName.Substring(tableName.IndexOf("_", 1) + 1)
                End If

                Dim threadTbl As ThreadTable = New ThreadDB.ThreadTable(tableName)
                Dim info As ThreadInfo

                ' Each element with this tag name is one thread in the table.
                For Each threadElement As XmlElement In tableGroup.Group
                    info = New ThreadInfo

                    For Each threadDetail As XmlElement In threadElement.ChildNodes
                        ' An empty element gives an empty text.
                        Dim vlu As String = threadDetail.InnerText

                        ' take the parameter and assign it to its corresponding class variable

                        Select Case threadDetail.Name

                            Case "ID"
                                ' A malformed ID throws and aborts the whole load, unlike the
                                ' numeric fields below; an empty one leaves Guid.Empty.
                                If vlu <> "" Then info.ID = New System.Guid(vlu)
                            Case "Designation"
                                info.Designation = vlu
                            Case "NominalDiameterInch"
                                ' The file writes numbers with a point whatever the culture;
                                ' TryParse sets the field to 0 when the text does not parse.
                                ' Element names not listed here are ignored.
                                Double.TryParse(vlu, NumberStyles.Float, CultureInfo.InvariantCulture, info.NominalDiameterInch)
                            Case "NominalDiameterMetric"
                                Double.TryParse(vlu, NumberStyles.Float, CultureInfo.InvariantCulture, info.NominalDiameterMetric)
                            Case "LeadInch"
                                Double.TryParse(vlu, NumberStyles.Float, CultureInfo.InvariantCulture, info.LeadInch)
                            Case "LeadMetric"
                                Double.TryParse(vlu, NumberStyles.Float, CultureInfo.InvariantCulture, info.LeadMetric)
                            Case "ETMajorDiameterInch"
                                Double.TryParse(vlu, NumberStyles.Float, CultureInfo.InvariantCulture, info.ETMajorDiameterInch)
                            Case "ETMajorDiameterMetric"
                                Double.TryParse(vlu, NumberStyles.Float, CultureInfo.InvariantCulture, info.ETMajorDiameterMetric)
                            Case "ETMinorDiameterInch"
                                Double.TryParse(vlu, NumberStyles.Float, CultureInfo.InvariantCulture, info.ETMinorDiameterInch)
                            Case "ETMinorDiameterMetric"
                                Double.TryParse(vlu, NumberStyles.Float, CultureInfo.InvariantCulture, info.ETMinorDiameterMetric)
                            Case "ITMajorDiameterInch"
                                Double.TryParse(vlu, NumberStyles.Float, CultureInfo.InvariantCulture, info.ITMajorDiameterInch)
                            Case "ITMajorDiameterMetric"
                                Double.TryParse(vlu, NumberStyles.Float, CultureInfo.InvariantCulture, info.ITMajorDiameterMetric)
                            Case "ITMinorDiameterInch"
                                Double.TryParse(vlu, NumberStyles.Float, CultureInfo.InvariantCulture, info.ITMinorDiameterInch)
                            Case "ITMinorDiameterMetric"
                                Double.TryParse(vlu, NumberStyles.Float, CultureInfo.InvariantCulture, info.ITMinorDiameterMetric)
                        End Select

                    Next

                    ' The thread is added even when fields were missing; those fields keep their
                    ' defaults.
                    threadTbl.Threads.Add(info)
                Next

                _threadTables.Add(threadTbl)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Gets the ThreadTables in the database
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ThreadTables() As List(Of ThreadTable)
        Get
            ' This returns the internal list itself, so changes made by callers change the
            ' database's tables.
            Return _threadTables
        End Get
    End Property


End Class
