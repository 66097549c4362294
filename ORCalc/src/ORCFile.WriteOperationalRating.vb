' Serialises the operational-rating data held in ORCFile fields into XML through an XmlTextWriter
' that the caller supplies and has already positioned. OperationalRatingXML writes the sections in
' a fixed order: assessment dates, building data, benchmarks, energy consumption, usable floor
' area, previous ratings and renewables. It calls WriteEnergyData once for each of twelve fuel
' slots, and that helper reads the same per-fuel and per-special arrays by index. DECStatus and
' MainHeatingFuel decide how much gets written: when DECStatus is 2, only the main heating fuel is
' written, with zeroed figures, and the thermal, conversion, previous-rating, special and
' renewable detail is left out. InsuranceDetailsXML is separate and writes its block only when
' every insurance field is filled and InsuranceGiven is set.
Imports System
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Object
Imports System.Xml
Imports System.Xml.XPath
Imports CustomControlLibrary

Partial Friend Class ORCFile
    '********************************************************************
    ' OperationalRatingXML - writes the XML node for the Operational Rating
    '********************************************************************
    Private Sub OperationalRatingXML(ByVal writer As XmlTextWriter)
        Dim zeroInstance As String
        ' thisFuel is the XML element name for the current fuel slot, and MHF is the same fuel's
        ' name as it must appear in MainHeatingFuel for WriteEnergyData's main-heating-fuel test.
        Dim thisFuel, MHF As String

        ' Every section below writes balanced start and end pairs inside this element, which is
        ' closed by the last WriteEndElement of the method.
        writer.WriteStartElement("OR-Operational-Rating")

        '********************************************************************
        ' Add the assessment period dates to the XML output
        '********************************************************************
        If AssessmentStartDate.HasValue Then
            ' Dates use the pattern "yyyy-MM-dd": a four-digit year, then a two-digit month and
            ' day, joined by hyphens.
            writer.WriteElementString("OR-Assessment-Start-Date", Format(AssessmentStartDate, "yyyy-MM-dd"))
        End If
        If AssessmentEndDate.HasValue Then
            writer.WriteElementString("OR-Assessment-End-Date", Format(AssessmentEndDate, "yyyy-MM-dd"))
        End If

        '********************************************************************
        ' Add the Building-Data node for the OR as set in the XML output
        '********************************************************************
        zeroInstance = Nothing
        ' Building-Category is always written, as a sibling placed before OR-Building-Data rather
        ' than inside it.
        writer.WriteElementString("Building-Category", BuildingCategory)
        writer.WriteStartElement("OR-Building-Data")

        If BuildingEnvironment IsNot Nothing Then
            writer.WriteElementString("Internal-Environment", BuildingEnvironment)
        End If
        If AssessmentPeriodAlignment IsNot Nothing Then
            writer.WriteElementString("Assessment-Period-Alignment", AssessmentPeriodAlignment)
        End If
        If HVACSystem IsNot Nothing Then
            writer.WriteElementString("HVAC-System", HVACSystem)
        End If
        If OtherHVACSystem IsNot Nothing Then
            writer.WriteElementString("Other-HVAC-System", OtherHVACSystem)
        End If
        writer.WriteEndElement()                                        ' </OR-Building-Data> 

        '********************************************************************
        ' Add the OR Benchmark Data node for the OR as set in the XML output
        '********************************************************************
        writer.WriteStartElement("OR-Benchmark-Data")

        ' Main Benchmark
        If MainBenchmark IsNot Nothing Then
            writer.WriteElementString("Main-Benchmark", MainBenchmark)
        End If

        ' Benchmarks - Name and ID
        writer.WriteStartElement("Benchmarks")
        ' Benchmarks drives the loop, so BenchmarksNames, AreaMetric, BenchmarksFloorArea,
        ' SpecialsFloorArea, BenchmarksTUFA, OccupancyLevel and TotalEquivalent must be at least
        ' as long. Slots whose Benchmarks entry is Nothing are skipped entirely.
        For i = 0 To Benchmarks.Length - 1
            If Benchmarks(i) IsNot Nothing Then
                writer.WriteStartElement("Benchmark")
                writer.WriteElementString("Name", BenchmarksNames(i))
                ' The ID comes from the array position, not from a running count, so gaps survive.
                ' For example, if only slots 0 and 2 are set, the IDs written are 1 and 3.
                ' WriteEnergyData writes the matching Benchmark-ID values 1 to 5 for Sp1 to Sp5.
                writer.WriteElementString("Benchmark-ID", (i + 1).ToString)
                If AreaMetric(i) IsNot Nothing Then
                    writer.WriteElementString("Area-Metric", AreaMetric(i))
                End If
                If BenchmarksFloorArea(i).HasValue Then
                    writer.WriteElementString("Floor-Area", BenchmarksFloorArea(i).Value)
                End If
                ' Unlike its neighbours, Special-Uses-Area is written for every benchmark that is
                ' written, whatever RoundWithNullCheck returns.
                writer.WriteElementString("Special-Uses-Area", RoundWithNullCheck(SpecialsFloorArea(i), 0))
                If BenchmarksTUFA(i).HasValue Then
                    writer.WriteElementString("TUFA", BenchmarksTUFA(i).Value)
                End If
                If Benchmarks(i) IsNot Nothing Then
                    writer.WriteElementString("Benchmark", Benchmarks(i))
                End If
                If OccupancyLevel(i) IsNot Nothing Then
                    writer.WriteElementString("Occupancy-Level", OccupancyLevel(i))
                End If
                If TotalEquivalent(i).HasValue Then
                    writer.WriteElementString("Total-Equivalent", TotalEquivalent(i).Value)
                End If
                writer.WriteEndElement()    ' </Benchmark>
            End If
        Next
        writer.WriteEndElement()            ' </Benchmarks>

        writer.WriteEndElement()            ' </OR-Benchmark-Data>


        '********************************************************************
        ' Add the Energy Consumption Data for the OR as set in the XML output
        '********************************************************************
        writer.WriteStartElement("OR-Energy-Consumption")

        ' "Electricity", "Gas", "LPG", "Biogas", "Oil", "Coal"
        ' "Anthracite", "Smokeless Fuel", "Biomass", "Other", "DH", "DC"
        For i = 0 To 11
            ' Both names are reset on each pass so that a slot without a Case entry cannot inherit
            ' the previous fuel's names.
            thisFuel = Nothing
            MHF = Nothing
            ' The element name and the main-heating-fuel name can differ: slot 1 writes a "Gas"
            ' element but matches "Natural Gas", and slot 10 writes "DH" but matches "District
            ' Heating".
            Select Case i
                Case 0
                    thisFuel = "Electricity"
                    MHF = "Electricity"
                Case 1
                    thisFuel = "Gas"
                    MHF = "Natural Gas"
                Case 2
                    thisFuel = "LPG"
                    MHF = "LPG"
                Case 3
                    thisFuel = "Biogas"
                    MHF = "Biogas"
                Case 4
                    thisFuel = "Oil"
                    MHF = "Oil"
                Case 5
                    thisFuel = "Coal"
                    MHF = "Coal"
                Case 6
                    thisFuel = "Anthracite"
                    MHF = "Anthracite"
                Case 7
                    thisFuel = "Smokeless-Fuel"
                    MHF = "Smokeless Fuel"
                Case 8
                    thisFuel = "Biomass"
                    MHF = "Biomass"
                Case 9
                    thisFuel = "Other"
                    MHF = "Other"
                Case 10
                    thisFuel = "DH"
                    MHF = "District Heating"
                Case 11
                    ' No MHF name is set for DC, so MHF stays Nothing. VB string comparison treats
                    ' Nothing as equal to an empty string, so DC matches MainHeatingFuel only when
                    ' that is empty or Nothing.
                    thisFuel = "DC"
            End Select
            ' The index i is passed on so that WriteEnergyData reads the FuelConsumption,
            ' FuelStartDate, Sp1Consumption and related arrays in this same slot order.
            WriteEnergyData(writer, i, thisFuel, MHF)
        Next
        ' Other-Name comes after all the fuel elements, not inside the "Other" fuel element.
        If OtherName IsNot Nothing Then writer.WriteElementString("Other-Name", OtherName)

        ' Thermal, special-energy and conversion data are written only when DECStatus is set and
        ' is not 2. With DECStatus Nothing or 2, the section holds only what WriteEnergyData and
        ' Other-Name produced.
        If DECStatus IsNot Nothing AndAlso DECStatus <> 2 Then

            If ThermalConsumption.HasValue Then
                writer.WriteStartElement("Thermal") ' thermal section
                writer.WriteElementString("Consumption", ThermalConsumption.Value)
                If ThermalStartDate.HasValue Then
                    writer.WriteElementString("Start-Date", Format(ThermalStartDate, "yyyy-MM-dd"))
                End If
                If ThermalEndDate.HasValue Then
                    writer.WriteElementString("End-Date", Format(ThermalEndDate, "yyyy-MM-dd"))
                End If
                ' An estimate of -1 or less means no estimate, so the element is omitted. Estimate
                ' is also omitted when ThermalEstimate is Nothing.
                If ThermalEstimate IsNot Nothing AndAlso ThermalEstimate > -1 Then
                    writer.WriteElementString("Estimate", ThermalEstimate.Value)
                End If
                writer.WriteEndElement() ' thermal section
            End If

            If TotalSpecialEnergy.HasValue Then
                writer.WriteElementString("Total-Special-Energy", TotalSpecialEnergy.Value)
            End If

            ' ConversionFactors shares the fuel slot order, so indices 9, 10 and 11 are the Other,
            ' DH and DC slots of the loop above.
            If ConversionFactors(9) IsNot Nothing Then
                writer.WriteElementString("Other-Conversion", ConversionFactors(9).Value)
            End If

            If ConversionFactors(10) IsNot Nothing Then
                writer.WriteElementString("DH-Conversion", ConversionFactors(10).Value)
            End If

            If ConversionFactors(11) IsNot Nothing Then
                writer.WriteElementString("DC-Conversion", ConversionFactors(11).Value)
            End If
        End If

        writer.WriteEndElement() ' </OR-Energy-Consumption>


        '********************************************************************
        ' Add the OR-Usable-Floor-Area data for the OR
        '********************************************************************
        If UFAFloorArea(0) IsNot Nothing AndAlso UFAFloorArea(0) <> 0 Or _
            UFAFloorArea(1) IsNot Nothing AndAlso UFAFloorArea(1) <> 0 Or _
            UFAFloorArea(2) IsNot Nothing AndAlso UFAFloorArea(2) <> 0 Or _
            UFAFloorArea(3) IsNot Nothing AndAlso UFAFloorArea(3) <> 0 Or _
            UFAFloorArea(4) IsNot Nothing AndAlso UFAFloorArea(4) <> 0 Or _
            UFAFloorArea(5) IsNot Nothing AndAlso UFAFloorArea(5) <> 0 Or _
            UFAFloorArea(6) IsNot Nothing AndAlso UFAFloorArea(6) <> 0 Or _
            UFAFloorArea(7) IsNot Nothing AndAlso UFAFloorArea(7) <> 0 Or _
            UFAFloorArea(8) IsNot Nothing AndAlso UFAFloorArea(8) <> 0 Or _
            UFAFloorArea(9) IsNot Nothing AndAlso UFAFloorArea(9) <> 0 Then

            ' Reached when at least one of the ten slots holds a non-zero area. AndAlso binds
            ' tighter than Or, so each slot's null check guards its own comparison with zero.
            writer.WriteStartElement("OR-Usable-Floor-Area")

            For i = 0 To 9
                If UFAFloorArea(i) IsNot Nothing AndAlso UFAFloorArea(i) <> 0 Then
                    ' The + is evaluated before the &, so slot 0 gives "UFA-1". Zero or Nothing
                    ' slots are skipped but keep their numbers, so an area set only in slot 3
                    ' gives "UFA-4".
                    writer.WriteStartElement("UFA-" & i + 1)
                    If UFAName(i) IsNot Nothing Then
                        writer.WriteElementString("Name", UFAName(i))
                    End If
                    writer.WriteElementString("Floor-Area", UFAFloorArea(i).Value)
                    writer.WriteEndElement()
                End If
            Next
            ' TotalUFA is written as given; it is not recomputed from the slots above.
            If TotalUFA.HasValue Then
                writer.WriteElementString("Total-UFA", TotalUFA)
            End If
            writer.WriteEndElement()
        Else
            ' With no non-zero area, an empty OR-Usable-Floor-Area element is still written, so
            ' the element is always present in the output.
            writer.WriteStartElement("OR-Usable-Floor-Area")
            writer.WriteEndElement()
        End If

        '********************************************************************
        ' Add the OR-Previous-Data data for the OR
        '********************************************************************

        If PreviousOR(0).HasValue Or PreviousOR(1).HasValue Or _
            PreviousAssetRating.HasValue Then

            ' The outer test ignores DECStatus. With DECStatus 2 and only PreviousOR values set,
            ' this element can therefore end up holding just Asset-Rating, or nothing at all.
            writer.WriteStartElement("OR-Previous-Data")

            ' Previous operational ratings are written only when DECStatus is set and is not 2.
            ' The asset rating below is written either way.
            If DECStatus IsNot Nothing AndAlso DECStatus <> 2 Then
                If PreviousOR(0).HasValue Then
                    Try
                        ' Month and year are joined into text such as "3-2015" and converted to a
                        ' Date using the current culture. If the conversion fails, for instance
                        ' when the month is Nothing and the text is "-2015", the exception is
                        ' raised before WriteStartElement. The Catch then drops this rating
                        ' without leaving an open element.
                        Dim ormmyyyy As Date = PreviousORMM(0) & "-" & PreviousORYYYY(0)
                        writer.WriteStartElement("Previous-Rating-1")
                        If PreviousOR(0).HasValue Then
                            writer.WriteElementString("OR", PreviousOR(0))
                        End If
                        If PreviousORMM(0).HasValue Then
                            ' ORMM and ORYYYY are taken from the parsed Date, not from the stored
                            ' numbers, so they are written in the form the conversion produced.
                            writer.WriteElementString("ORMM", ormmyyyy.Month)
                        End If
                        If PreviousORYYYY(0).HasValue Then
                            writer.WriteElementString("ORYYYY", ormmyyyy.Year)
                        End If
                        writer.WriteEndElement()
                    Catch ex As Exception
                    End Try
                End If
                If PreviousOR(1).HasValue Then
                    Try
                        Dim ormmyyyy As Date = PreviousORMM(1) & "-" & PreviousORYYYY(1)
                        writer.WriteStartElement("Previous-Rating-2")
                        If PreviousOR(1).HasValue Then
                            writer.WriteElementString("OR", PreviousOR(1))
                        End If
                        If PreviousORMM(1).HasValue Then
                            writer.WriteElementString("ORMM", ormmyyyy.Month)
                        End If
                        If PreviousORYYYY(1).HasValue Then
                            writer.WriteElementString("ORYYYY", ormmyyyy.Year)
                        End If
                        writer.WriteEndElement()
                    Catch ex As Exception
                    End Try
                End If
            End If
            ' Asset-Rating sits directly inside OR-Previous-Data, after any Previous-Rating
            ' elements.
            If PreviousAssetRating.HasValue Then
                writer.WriteElementString("Asset-Rating", PreviousAssetRating)
            End If
            writer.WriteEndElement()
        Else
            ' As with the floor areas, an empty OR-Previous-Data element keeps the element present
            ' when there is no previous data.
            writer.WriteStartElement("OR-Previous-Data")
            writer.WriteEndElement()
        End If

        '********************************************************************
        ' Add the Renewable-Energy-Sources node for the OR as set in the XML output
        '********************************************************************
        If DECStatus IsNot Nothing AndAlso DECStatus <> 2 Then
            ' The block is written only when OSRName exists, has at least one entry and its first
            ' entry is not Nothing. Otherwise no Renewable-Energy-Source element appears at all,
            ' not even an empty one.
            If Not IsNothing(OSRName) Then
                If OSRName.Length > 0 Then
                    If OSRName(0) IsNot Nothing Then
                        writer.WriteStartElement("Renewable-Energy-Source")
                        ' Once the first name is present, every slot is written, including later
                        ' slots whose name is Nothing, which then get an Energy-Source without a
                        ' Name. OSRStartDate, OSREndDate, OSRGeneration and OSRType must be at
                        ' least as long as OSRName.
                        For i = 0 To OSRName.Length - 1
                            writer.WriteStartElement("Energy-Source")
                            If OSRStartDate(i).HasValue Then
                                writer.WriteElementString("Start-Date", Format(OSRStartDate(i), "yyyy-MM-dd"))
                            End If
                            If OSREndDate(i).HasValue Then
                                writer.WriteElementString("End-Date", Format(OSREndDate(i), "yyyy-MM-dd"))
                            End If
                            If OSRName(i) IsNot Nothing Then
                                writer.WriteElementString("Name", OSRName(i))
                            End If
                            If OSRGeneration(i).HasValue Then
                                writer.WriteElementString("Generation", OSRGeneration(i).Value)
                            End If
                            If OSRType(i).HasValue Then
                                writer.WriteElementString("Energy-Type", OSRType(i))
                            End If
                            writer.WriteEndElement()
                        Next
                        writer.WriteEndElement()
                    End If
                End If
            End If
        End If

        ' Closes OR-Operational-Rating. The sections above must each leave the writer at this
        ' element's level for the nesting to come out right.
        writer.WriteEndElement()  ' </OR-Operational-Rating>


    End Sub
    ''' <summary>
    ''' Writes one fuel element for slot i, or nothing at all. It is called in slot order from
    ''' OperationalRatingXML, and FuelName becomes the element name while MHFName is compared with
    ''' MainHeatingFuel.
    ''' </summary>
    Private Sub WriteEnergyData(ByVal writer As XmlTextWriter, ByVal i As Integer, ByVal FuelName As String, ByVal MHFName As String)
        ' The first gate passes every fuel when DECStatus is set and is not 2, and otherwise
        ' passes only the fuel whose MHFName equals MainHeatingFuel.
        If (DECStatus IsNot Nothing AndAlso DECStatus <> 2) OrElse _
            MHFName = MainHeatingFuel Then
            ' AndAlso binds tighter than OrElse, so the test reads: consumption above zero, or
            ' both dates set, or any special consumption set. A slot whose only data is a zero
            ' consumption or a single date writes nothing.
            If FuelConsumption(i) IsNot Nothing AndAlso FuelConsumption(i) > 0 OrElse _
                FuelStartDate(i).HasValue AndAlso _
                FuelEndDate(i).HasValue OrElse _
                Sp1Consumption(i).HasValue OrElse _
                Sp2Consumption(i).HasValue OrElse _
                Sp3Consumption(i).HasValue OrElse _
                Sp4Consumption(i).HasValue OrElse _
                Sp5Consumption(i).HasValue Then

                ' From here on, whatever is written lands inside this fuel's element, which is
                ' closed by the last WriteEndElement of the method.
                writer.WriteStartElement(FuelName)

                ' If DECStatus is Nothing, neither this branch nor the ElseIf runs. A main heating
                ' fuel that passes the gates then produces an empty element.
                If DECStatus = 2 And MHFName = MainHeatingFuel Then
                    If FuelConsumption(i).HasValue Then
                        ' In this branch Consumption is always 0, whatever value is stored, and
                        ' both arms of the If write the same thing. Only the dates carry real
                        ' values.
                        writer.WriteElementString("Consumption", 0)
                    Else
                        'default
                        writer.WriteElementString("Consumption", 0)
                    End If
                    If FuelStartDate(i).HasValue Then
                        writer.WriteElementString("Start-Date", Format(FuelStartDate(i), "yyyy-MM-dd"))
                    End If
                    If FuelEndDate(i).HasValue Then
                        writer.WriteElementString("End-Date", Format(FuelEndDate(i), "yyyy-MM-dd"))
                    End If
                    ' An estimate of -1 or less suppresses the element. When one is present, the
                    ' value written in this branch is 0, not the stored estimate.
                    If FuelEstimate(i) > -1 Then
                        writer.WriteElementString("Estimate", 0)
                    End If
                ElseIf DECStatus IsNot Nothing AndAlso DECStatus <> 2 Then
                    ' In this branch the stored consumption is written, falling back to 0 when it
                    ' is Nothing. Since the gate above can pass on dates or specials alone, that
                    ' fallback can be reached.
                    If FuelConsumption(i).HasValue Then
                        writer.WriteElementString("Consumption", FuelConsumption(i).Value)
                    Else
                        'default
                        writer.WriteElementString("Consumption", 0)
                    End If
                    If FuelStartDate(i).HasValue Then
                        writer.WriteElementString("Start-Date", Format(FuelStartDate(i), "yyyy-MM-dd"))
                    End If
                    If FuelEndDate(i).HasValue Then
                        writer.WriteElementString("End-Date", Format(FuelEndDate(i), "yyyy-MM-dd"))
                    End If
                    If FuelEstimate(i) > -1 Then
                        writer.WriteElementString("Estimate", FuelEstimate(i))
                    End If
                End If

                ' Specials are never written when DECStatus is 2, even for the main heating fuel.
                If DECStatus IsNot Nothing AndAlso DECStatus <> 2 Then
                    If Sp1Consumption(i).HasValue Or Sp2Consumption(i).HasValue Or _
                       Sp3Consumption(i).HasValue Or Sp4Consumption(i).HasValue Or _
                       Sp5Consumption(i).HasValue Then

                        writer.WriteStartElement("Specials")

                        If Sp1Consumption(i).HasValue Then
                            writer.WriteStartElement("Special")
                            ' The fixed IDs "1" to "5" tie Sp1 to Sp5 to the benchmarks whose
                            ' Benchmark-ID is 1 to 5, that is Benchmarks(0) to Benchmarks(4) in
                            ' OperationalRatingXML.
                            writer.WriteElementString("Benchmark-ID", "1")

                            If Sp1Consumption(i).HasValue Then
                                writer.WriteElementString("Consumption", Sp1Consumption(i).Value)
                            End If
                            If Sp1StartDate(i).HasValue Then
                                writer.WriteElementString("Start-Date", Format(Sp1StartDate(i), "yyyy-MM-dd"))
                            End If
                            If Sp1EndDate(i).HasValue Then
                                writer.WriteElementString("End-Date", Format(Sp1EndDate(i), "yyyy-MM-dd"))
                            End If
                            If Sp1Estimate(i) > -1 Then
                                writer.WriteElementString("Estimate", Sp1Estimate(i))
                            End If
                            writer.WriteEndElement()
                        End If
                        If Sp2Consumption(i).HasValue Then
                            writer.WriteStartElement("Special")
                            writer.WriteElementString("Benchmark-ID", "2")
                            If Sp2Consumption(i).HasValue Then
                                writer.WriteElementString("Consumption", Sp2Consumption(i).Value)
                            End If
                            If Sp2StartDate(i).HasValue Then
                                writer.WriteElementString("Start-Date", Format(Sp2StartDate(i), "yyyy-MM-dd"))
                            End If
                            If Sp2EndDate(i).HasValue Then
                                writer.WriteElementString("End-Date", Format(Sp2EndDate(i), "yyyy-MM-dd"))
                            End If
                            If Sp2Estimate(i) > -1 Then
                                writer.WriteElementString("Estimate", Sp2Estimate(i))
                            End If
                            writer.WriteEndElement()
                        End If
                        If Sp3Consumption(i).HasValue Then
                            writer.WriteStartElement("Special")
                            writer.WriteElementString("Benchmark-ID", "3")
                            If Sp3Consumption(i).HasValue Then
                                writer.WriteElementString("Consumption", Sp3Consumption(i).Value)
                            End If
                            If Sp3StartDate(i).HasValue Then
                                writer.WriteElementString("Start-Date", Format(Sp3StartDate(i), "yyyy-MM-dd"))
                            End If
                            If Sp3EndDate(i).HasValue Then
                                writer.WriteElementString("End-Date", Format(Sp3EndDate(i), "yyyy-MM-dd"))
                            End If
                            If Sp3Estimate(i) > -1 Then
                                writer.WriteElementString("Estimate", Sp3Estimate(i))
                            End If
                            writer.WriteEndElement()
                        End If
                        If Sp4Consumption(i).HasValue Then
                            writer.WriteStartElement("Special")
                            writer.WriteElementString("Benchmark-ID", "4")
                            If Sp4Consumption(i).HasValue Then
                                writer.WriteElementString("Consumption", Sp4Consumption(i).Value)
                            End If
                            If Sp4StartDate(i).HasValue Then
                                writer.WriteElementString("Start-Date", Format(Sp4StartDate(i), "yyyy-MM-dd"))
                            End If
                            If Sp4EndDate(i).HasValue Then
                                writer.WriteElementString("End-Date", Format(Sp4EndDate(i), "yyyy-MM-dd"))
                            End If
                            If Sp4Estimate(i) > -1 Then
                                writer.WriteElementString("Estimate", Sp4Estimate(i))
                            End If
                            writer.WriteEndElement()
                        End If
                        If Sp5Consumption(i).HasValue Then
                            writer.WriteStartElement("Special")
                            writer.WriteElementString("Benchmark-ID", "5")
                            If Sp5Consumption(i).HasValue Then
                                writer.WriteElementString("Consumption", Sp5Consumption(i).Value)
                            End If
                            If Sp5StartDate(i).HasValue Then
                                writer.WriteElementString("Start-Date", Format(Sp5StartDate(i), "yyyy-MM-dd"))
                            End If
                            If Sp5EndDate(i).HasValue Then
                                writer.WriteElementString("End-Date", Format(Sp5EndDate(i), "yyyy-MM-dd"))
                            End If
                            If Sp5Estimate(i) > -1 Then
                                writer.WriteElementString("Estimate", Sp5Estimate(i))
                            End If
                            writer.WriteEndElement()
                        End If
                        ' Closes Specials. It is only reached when the wrapper was opened, because
                        ' the start and end share the same If.
                        writer.WriteEndElement()
                    End If
                End If
                ' Closes the fuel element opened from FuelName.
                writer.WriteEndElement()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes Insurance-Details only when every field is present and InsuranceGiven is True.
    ''' Otherwise it writes nothing, leaving no empty element.
    ''' </summary>
    Private Sub InsuranceDetailsXML(ByVal writer As XmlTextWriter)
        Dim InsFieldsComplete As Boolean = False

        ' And does not short-circuit, so all five tests are evaluated. A Nothing insurer or policy
        ' number counts as blank, because VB compares Nothing as equal to an empty string.
        If INSInsurer <> "" _
            And INSPolicyNo <> "" _
            And INSEffective.HasValue _
            And INSExpiry.HasValue _
            And INSPILimit.HasValue Then
            InsFieldsComplete = True
        End If

        ' Both conditions are required: complete fields without InsuranceGiven, or InsuranceGiven
        ' with any field missing, produce no output.
        If InsFieldsComplete And InsuranceGiven Then
            writer.WriteStartElement("Insurance-Details")
            writer.WriteElementString("Insurer", INSInsurer)
            writer.WriteElementString("Policy-No", INSPolicyNo)
            writer.WriteElementString("Effective-Date", Format(INSEffective, "yyyy-MM-dd"))
            writer.WriteElementString("Expiry-Date", Format(INSExpiry, "yyyy-MM-dd"))
            writer.WriteElementString("PI-Limit", INSPILimit.Value)
            writer.WriteEndElement()
        End If
    End Sub

End Class
