' Translates the stored building-environment and main-heating-fuel text into Welsh when
' LanguageCode is 2, turns fuel names and relation codes into numbers or display text, and flags
' estimated energy data from per-period arrays. GetCatDefaultDDValue looks up the row for
' MainBenchmark in the benchmark XML held by SV and derives a proportion from it. ListFuelData
' keeps SingleFuelData records in insertion order. It looks them up by position, id or name, and
' averages their values.
Imports System.Xml
Imports CustomControlLibrary.MagicEditBox
Imports ORCalc.MRU
Imports ORCalc.XML_Functions


Imports OpenRdExML004Notation = ORCalc.xmlns004.OpenRdExML

Partial Class ORCFile

    Public Delegate Sub CheckMyPropertiesNowEventHandler()

    ' Iterates through part A data and sets EstimatedEnergyData if any energies flagged as estimated
    Public Sub CheckEstimated()
        ' Walks indices 0 to 11, so ThermalEstimate and the six per-index flag arrays must hold at
        ' least 12 entries.
        Dim i As Integer
        For i = 0 To 11
            ' est is reset on each pass, so a thermal flag of 1 alone is enough to mark the data
            ' as estimated.
            Dim est As Boolean? = ThermalEstimate = 1
            ' Or does not short-circuit, so all six arrays are indexed on every pass. For example,
            ' Sp3Estimate(4) = 1 with every other flag 0 sets est on pass 4.
            If FuelEstimate(i) = 1 Or Sp1Estimate(i) = 1 Or Sp2Estimate(i) = 1 Or Sp3Estimate(i) = 1 Or Sp4Estimate(i) = 1 Or Sp5Estimate(i) = 1 Then
                est = True
            End If
            ' EstimatedEnergyData is only ever set to 1 and never cleared here, so a 1 from an
            ' earlier call stays even when no flag is now set.
            If est = True Then EstimatedEnergyData = 1
        Next i
    End Sub

    Public Function LanguageBE()
        ' Starts from the stored English text, so values not listed below, and any language code
        ' other than 2, come back unchanged.
        Dim OutString = Me.BuildingEnvironment
        If LanguageCode = 2 Then
            Select Case BuildingEnvironment
                Case "Heating and Natural Ventilation"
                    OutString = "Gwresogi ac Awyru Naturiol"
                Case "Heating and Mechanical Ventilation"
                    OutString = "Gwresogi ac Awyru Mecanyddol"
                Case "Mixed-mode with Natural Ventilation"
                    OutString = "Dull cymysg gydag Awyru Naturiol"
                Case "Mixed-mode with Mechanical Ventilation"
                    OutString = "Dull cymysg gydag Awyru Mecanyddol"
                Case "Air Conditioning"
                    OutString = "System Dymheru"
                ' Both English values share one translation, so the translated text cannot be
                ' mapped back to a single original.
                Case "Unconditioned", "Other"
                    OutString = "Arall"
                Case "Natural Ventilation Only"
                    OutString = "Awyriad Naturiol Yn Unig"
                Case "Mechanical Ventilation Only"
                    OutString = "Awyriad Mecanyddol Yn Unig"
            End Select
        End If
        Return OutString
    End Function

    Public Function LanguageMHF()
        ' Unmatched fuel names and any language code other than 2 return the stored English text
        ' as is.
        Dim OutString = MainHeatingFuel
        If LanguageCode = 2 Then
            Select Case MainHeatingFuel
                Case "Electricity"
                    OutString = "Trydan"
                Case "Natural Gas"
                    OutString = "Nwy Naturiol"
                Case "Biogas"
                    OutString = "Bionwy"
                Case "Oil"
                    OutString = "Olew"
                Case "Coal"
                    OutString = "Glo"
                Case "Biomass"
                    OutString = "Biomas"
                Case "Anthracite"
                    OutString = "Glo carreg"
                Case "Smokeless fuel (inc coke)"
                    OutString = "Tanwydd difwg (gan gynnwys golosg)"
                Case "Other"
                    OutString = "Arall"
                Case "District Heating"
                    OutString = "Gwresogi Ardal"
                Case "LPG"
                    OutString = "Nwy Petrolewm Hylifedig"
            End Select
        End If
        Return OutString
    End Function

    ''' <summary>
    ''' Maps a fuel name to an index from 0 to 11. A name that matches no case falls through and
    ''' returns the Integer default 0, the same result as "Electricity".
    ''' </summary>
    Public Function FindMHFFromNumber(ByVal str As String) As Integer

        Select Case str
            Case "Electricity"
                Return 0
            Case "Natural Gas"
                Return 1
            Case "LPG"
                Return 2
            Case "Biogas"
                Return 3
            Case "Oil"
                Return 4
            Case "Coal"
                Return 5
            Case "Anthracite"
                Return 6
            Case "Smokeless Fuel"
                Return 7
            Case "Biomass"
                Return 8
            Case "Other"
                Return 9
            Case "District Heating"
                Return 10
            Case "District Cooling"
                Return 11
        End Select
    End Function

    Private Function FindRPDString(ByVal RPDCode As Integer?, ByVal ForDECPreview As Boolean) As String
        Dim RPDString As String = Nothing

        ' Welsh text is used only when both conditions hold, so a language code of 2 outside the
        ' preview still gets English.
        If LanguageCode = 2 And ForDECPreview Then
            Select Case RPDCode
                Case 1
                    RPDString = "Dim yn perthyn i’r meddiannwr"
                Case 2
                    RPDString = "Yn cyflogedig gan y meddiannwr"
                Case 3
                    RPDString = "Cytundebwr i’r meddiannwr am gwasanaethau PYA yn unig"
                Case 4
                    RPDString = "Cytundebwr i’r meddiannwr am gwasanaethau nid-PYA"
                Case 5
                    RPDString = "Perthynas anuniongyrchol i’r meddiannwr"
                Case 6
                    RPDString = "Diddordeb ariannol mewn y meddiannwr a’r/neu’r eiddo"
                Case 7
                    RPDString = "Cynt perthynas i’r meddiannwr"
                ' A code outside 1 to 7, or Nothing, leaves RPDString as Nothing, and that is what
                ' the caller gets back.
                Case Else
                    'do nothing
            End Select
        Else
            Select Case RPDCode
                Case 1
                    RPDString = "Not related to the occupier"
                Case 2
                    RPDString = "Employed by the occupier"
                Case 3
                    RPDString = "Contractor to the occupier for EPB services only"
                Case 4
                    RPDString = "Contractor to the occupier for non-EPB services"
                Case 5
                    RPDString = "Indirect relation to the occupier"
                Case 6
                    RPDString = "Financial interest in the occupier and/or property"
                Case 7
                    RPDString = "Previous relation to the occupier"
                Case Else
                    'do nothing
            End Select
        End If

        Return RPDString

    End Function

    Public Function GetCatDefaultDDValue(ByVal IsDependant As Boolean) As Decimal
        Dim codeDoc As XmlDocument = SV.CIPXMLDoc
        ' Binds the cip prefix to the namespace URI so that the prefixed XPath names below
        ' resolve.
        Dim mgr As XmlNamespaceManager = SetupNameSpaces(codeDoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")
        Dim codesnode As XmlNode = codeDoc.SelectSingleNode("//cip:Benchmarks", mgr)

        ' All three values come from the Benchmark row whose Name equals MainBenchmark. Each one
        ' goes through CDec, so its text must convert to a Decimal.
        Dim PercentOfFossilThermalBenchmarkProRatedToIndex As Decimal = CDec(getNodeText("cip:Benchmark[cip:Name='" & MainBenchmark & "']/cip:PercentOfFossilThermalBenchmarkProRatedToIndex", codesnode, mgr))
        Dim TypicalFossilThermalCO2Density As Decimal = CDec(getNodeText("cip:Benchmark[cip:Name='" & MainBenchmark & "']/cip:TypicalFossilThermalCO2Density", codesnode, mgr))
        Dim TypicalTotalCO2Density As Decimal = CDec(getNodeText("cip:Benchmark[cip:Name='" & MainBenchmark & "']/cip:TypicalTotalCO2Density", codesnode, mgr))

        If IsDependant Then
            ' Dependent share = p × (fossil density / total density). With p = 0.4, fossil = 60
            ' and total = 120, the ratio is 0.5 and the result is 0.2. A total of 0 raises a
            ' DivideByZeroException.
            Return PercentOfFossilThermalBenchmarkProRatedToIndex * (TypicalFossilThermalCO2Density / TypicalTotalCO2Density)
        Else
            ' Gives the complementary share: with the same numbers, (1 − 0.4) × 0.5 = 0.3. The two
            ' results always add up to the fossil/total ratio.
            Return (1 - PercentOfFossilThermalBenchmarkProRatedToIndex) * (TypicalFossilThermalCO2Density / TypicalTotalCO2Density)
        End If

    End Function

    ''' <summary>
    ''' Holds SingleFuelData records in the order they were added. Positional access uses that
    ''' order, and the Find methods scan it.
    ''' </summary>
    Public Class ListFuelData
        Private m_coll As List(Of SingleFuelData)

        ''' <summary>
        ''' The index is a list position, not a record id. A position outside the list throws from
        ''' the underlying List.
        ''' </summary>
        Public Default Property cValue(ByVal index As Integer) As Decimal?
            Get
                Return Item(index).value
            End Get
            Set(ByVal value As Decimal?)
                Item(index).value = value
            End Set
        End Property

        Public Sub New()
            m_coll = New List(Of SingleFuelData)
        End Sub

        Public Sub Add(ByVal s As SingleFuelData)

            ' Append an Object to the List
            m_coll.Add(s)

        End Sub

        Public Function Item(ByVal i As Integer) As SingleFuelData

            Return m_coll(i)

        End Function

        ''' <summary>
        ''' Linear scan in which the first record with a matching id wins. Returns Nothing when no
        ''' record matches.
        ''' </summary>
        Public Function FindNamefromID(ByVal id As Integer) As String
            Dim i As Integer
            For i = 0 To m_coll.Count - 1
                If m_coll(i).id = id Then
                    Return m_coll(i).name
                End If
            Next
            Return Nothing
        End Function

        Public Function FindIDfromName(ByVal name As String) As Integer
            Dim i As Integer
            For i = 0 To m_coll.Count - 1
                If m_coll(i).name = name Then
                    Return m_coll(i).id
                End If
            Next
            ' In an Integer function, Nothing becomes 0, so a missing name cannot be told apart
            ' from a record whose id is 0.
            Return Nothing
        End Function

        Public Function FindValuefromID(ByVal id As Integer) As Decimal?
            Dim i As Integer
            For i = 0 To m_coll.Count - 1
                If m_coll(i).id = id Then
                    Return m_coll(i).value
                End If
            Next
            ' Returns Nothing both when no id matches and when the matching record's value is
            ' itself Nothing.
            Return Nothing
        End Function

        Public Function FindValuefromName(ByVal name As String) As Decimal?
            Dim i As Integer
            For i = 0 To m_coll.Count - 1
                If m_coll(i).name = name Then
                    Return m_coll(i).value
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Mean over the non-null values only. For values 2, Nothing and 4, the sum is 6 over a
        ''' count of 2, giving 3.
        ''' </summary>
        Public ReadOnly Property Average() As Decimal
            Get
                Dim AvrgVal As Decimal
                Dim Sum As Decimal = 0
                Dim count As Integer = 0
                Dim i As Integer
                For i = 0 To m_coll.Count - 1
                    If m_coll(i).value IsNot Nothing Then
                        ' Accumulation goes through DecimalSafeAdd rather than a plain +=.
                        DecimalSafeAdd(Sum, m_coll(i).value.Value)
                        count += 1
                    End If
                Next
                If count > 0 Then
                    AvrgVal = Sum / count
                Else
                    ' Nothing assigned to a Decimal becomes 0, so an empty list or one with
                    ' all-null values averages to 0.
                    AvrgVal = Nothing
                End If

                Return AvrgVal
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Count = m_coll.Count
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Simple id/name/value record. The value is nullable so that a missing figure stays distinct
    ''' from zero and can be skipped by Average.
    ''' </summary>
    Public Class SingleFuelData

        Public Sub New(ByVal Theid As Integer, ByVal TheName As String, ByVal TheValue As Decimal?)
            _id = Theid
            _name = TheName
            _value = TheValue
        End Sub

        Public Property id() As Integer
            Get
                Return _id
            End Get
            Set(ByVal Value As Integer)
                _id = Value
            End Set
        End Property
        Public Property name() As String
            Get
                Return _name
            End Get
            Set(ByVal Value As String)
                _name = Value
            End Set
        End Property
        Public Property value() As Decimal?
            Get
                Return _value
            End Get
            Set(ByVal Value As Decimal?)
                _value = Value
            End Set
        End Property

        Private _id As Integer
        Private _name As String
        Private _value As Decimal?
    End Class

End Class
