Imports System.IO

''' <summary>
''' What the session shares: the CIP and what is read from it, the recommendation data, the
''' connection settings, the calculation tool's name and the page on show. Creating one reads
''' nothing (every New ORCFile makes one); each part is read when first asked for.
''' </summary>
Friend Class SharedVar
    Private Const CIPNamespace As String = "https://epbr.digital.communities.gov.uk/nondomestic/cip"

    ''' <summary>
    ''' Written into each report as Calculation-Tool (LoadModule.SetVersionInfo).
    ''' </summary>
    Public CalculationTool As String
    ''' <summary>
    ''' The page shown in the MDI window.
    ''' </summary>
    Public meForm As MyForm

    Private m_CIPXMLDoc As XmlDocument
    Private m_ConversionFactors As ORCFile.ListFuelData
    Private m_Schemes As List(Of SchemeData)
    Private m_RecommendationXMLDoc As XmlDocument
    Private m_WebCS As WebConnSettings

    ''' <summary>
    ''' The CIP at My.Settings.storedCIPstr, read on first use; Nothing while no file is there.
    ''' </summary>
    Public ReadOnly Property CIPXMLDoc() As XmlDocument
        Get
            If m_CIPXMLDoc Is Nothing AndAlso File.Exists(My.Settings.storedCIPstr) Then
                Dim doc As New XmlDocument
                doc.Load(My.Settings.storedCIPstr)
                m_CIPXMLDoc = doc
            End If
            Return m_CIPXMLDoc
        End Get
    End Property

    ''' <summary>
    ''' Forgets the CIP and all read from it, so the next use reads the file the setting names then.
    ''' </summary>
    Public Sub RemoveCIP()
        m_CIPXMLDoc = Nothing
        m_ConversionFactors = Nothing
        m_Schemes = Nothing
    End Sub

    ''' <summary>
    ''' Reads the stored CIP anew and gives the open file its carbon intensities: the file took
    ''' entries 0 to 8 when it was made, which may have been before any CIP was chosen.
    ''' </summary>
    Public Sub ReloadCIP()
        RemoveCIP()
        If ActiveFile IsNot Nothing Then
            For i As Integer = 0 To 8
                ActiveFile.ConversionFactors(i) = SV_ConversionFactors(i)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The carbon intensities (kgCO2/kWh) of fuels 0 to 8, taken in turn from the CIP's
    ''' CarbonIntensity entries, which list them in ORCFile's fuel order (Electricity, Natural Gas,
    ''' LPG, ...). The nine entries are there, without values, when no CIP is stored.
    ''' </summary>
    Public ReadOnly Property SV_ConversionFactors() As ORCFile.ListFuelData
        Get
            If m_ConversionFactors Is Nothing Then
                Dim nsmgr As XmlNamespaceManager = Nothing
                Dim nodes As XmlNodeList = CIPNodes("//cip:CarbonIntensities/cip:CarbonIntensity", nsmgr)
                Dim log As String = Nothing
                m_ConversionFactors = New ORCFile.ListFuelData
                For i As Integer = 0 To 8
                    Dim node As XmlNode = nodes.Item(i)
                    If node Is Nothing Then
                        m_ConversionFactors.Add(New ORCFile.SingleFuelData(i, Nothing, Nothing))
                    Else
                        m_ConversionFactors.Add(New ORCFile.SingleFuelData(i, getNodeText("cip:Fuel", node, nsmgr), ChangeDec(log, node, nsmgr, "cip:Value", 0)))
                    End If
                Next
            End If
            Return m_ConversionFactors
        End Get
    End Property

    ''' <summary>
    ''' The accreditation schemes the CIP lists. The same objects are given each time until the CIP
    ''' is removed, so a scheme taken from here is found again in a list filled from here.
    ''' </summary>
    Public ReadOnly Property Schemes() As IEnumerable(Of SchemeData)
        Get
            If m_Schemes Is Nothing Then
                Dim nsmgr As XmlNamespaceManager = Nothing
                m_Schemes = New List(Of SchemeData)
                For Each node As XmlNode In CIPNodes("//cip:AccreditationSchemes/cip:Scheme", nsmgr)
                    m_Schemes.Add(New SchemeData With {.schemeName = getNodeText("cip:Name", node, nsmgr),
                                                       .schemeCode = getNodeText("cip:Code", node, nsmgr),
                                                       .schemeLeadingNumbers = getNodeText("cip:LeadingNumbers", node, nsmgr)})
                Next
            End If
            Return m_Schemes
        End Get
    End Property

    ''' <summary>
    ''' The CIP's nodes at xpath (prefix cip), none while no CIP is stored; nsmgr is set for
    ''' reading below them.
    ''' </summary>
    Private Function CIPNodes(ByVal xpath As String, ByRef nsmgr As XmlNamespaceManager) As XmlNodeList
        Dim doc As XmlDocument = If(CIPXMLDoc, New XmlDocument)
        nsmgr = SetupNameSpaces(doc, "cip", CIPNamespace)
        Return doc.SelectNodes(xpath, nsmgr)
    End Function

    ''' <summary>
    ''' Databases\Recommendations.xml in the program's folder, read on first use: the questions'
    ''' answers (QuestLists) and the recommendations they lead to (RecLists).
    ''' </summary>
    Public ReadOnly Property RecommendationXMLDoc() As XmlDocument
        Get
            If m_RecommendationXMLDoc Is Nothing Then
                Dim doc As New XmlDocument
                doc.Load(Path.Combine(Path.GetDirectoryName(GetType(SharedVar).Assembly.Location), "Databases", "Recommendations.xml"))
                m_RecommendationXMLDoc = doc
            End If
            Return m_RecommendationXMLDoc
        End Get
    End Property

    ''' <summary>
    ''' The internet connection settings, made from the user settings on first use.
    ''' </summary>
    Public ReadOnly Property WebCS() As WebConnSettings
        Get
            If m_WebCS Is Nothing Then m_WebCS = New WebConnSettings
            Return m_WebCS
        End Get
    End Property
End Class
