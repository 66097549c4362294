' TEMPORARY placeholder: delete this file once the real class is written.
Friend Class SharedVar
    Public CalculationTool As String
    Public CIPXMLDoc As XmlDocument
    Public RecommendationXMLDoc As XmlDocument
    Public Schemes As IEnumerable(Of ORGen.BusinessData.SchemeData)
    Public SV_ConversionFactors As ORCFile.ListFuelData
    Public meForm As MyForm
    Public WebCS As Object
    Public Sub RemoveCIP()
    End Sub
    Public Sub ReloadCIP()
    End Sub
End Class
Friend Class GUIVar
    Public LoadNow As Integer
    Public PrevCtrl As String
End Class
Public Module XML_Functions
    Public Function SetupNameSpaces(ByVal doc As XmlDocument, ByVal prefix As String, ByVal uri As String) As XmlNamespaceManager
        Return Nothing
    End Function
    Public Function getNodeText(ByVal xpath As String, ByVal node As XmlNode, ByVal nsmgr As XmlNamespaceManager) As String
        Return Nothing
    End Function
    Public Function ChangeStr(ByRef logReply As String, ByVal n As XmlNode, ByVal nsp As XmlNamespaceManager, ByVal xpath As String, ByVal index As Integer) As String
        Return Nothing
    End Function
    Public Function ChangeDec(ByRef logReply As String, ByVal n As XmlNode, ByVal nsp As XmlNamespaceManager, ByVal xpath As String, ByVal index As Integer) As Decimal?
        Return Nothing
    End Function
    Public Function ChangeDate(ByRef logReply As String, ByVal n As XmlNode, ByVal nsp As XmlNamespaceManager, ByVal xpath As String, ByVal index As Integer) As Date?
        Return Nothing
    End Function
    Public Function ChangeInt(ByRef logReply As String, ByVal n As XmlNode, ByVal nsp As XmlNamespaceManager, ByVal xpath As String) As Integer?
        Return Nothing
    End Function
    Public Function ChangeBln(ByRef logReply As String, ByVal n As XmlNode, ByVal nsp As XmlNamespaceManager, ByVal xpath As String) As Boolean
        Return Nothing
    End Function
    Public Function UCaseStr(ByVal s As String) As String
        Return s
    End Function
    Public Function EncryptString(ByVal s As String) As String
        Return s
    End Function
End Module
Public Enum einx
    GL1_Elec
    GL1_Gas
    GL1_LPG
    GL1_Biogas
    GL1_Oil
    GL1_Coal
    GL1_Anthracite
    GL1_Smokeless
    GL1_Biomass
    Other
    DH
    DC
End Enum
