' Writes the display-certificate, question/answer and advisory-report sections of an XML document
' from this class's fields through a shared XmlTextWriter, and holds the calculations that feed
' those fields. Each XML writer method opens and closes its own elements in a fixed order;
' WriteXMLFooter ends the document and flushes it. Calc_TUFA and SetMainNominatedDate both finish
' by calling Calc_ValidUntil, so the validity date is refreshed only once both the nominated date
' and the total floor area are set. Bmark_Count, Calc_SepArea, Occ_Calcs and Find_DD derive
' counts, area sums and degree-day-adjusted figures from the benchmark and assessment data.
Option Explicit On
Imports System.Data.OleDb
Imports System.Xml


Partial Friend Class ORCFile





    ''' <summary>
    ''' When DECStatus is 2, every energy-summary value is written as 0 and the previous-year blocks
    ''' are skipped, while the current assessment is still written. Most missing numbers become 0
    ''' rather than a missing element, so the element set stays stable.
    ''' </summary>
    Private Sub DisplayCertificateXML(ByVal writer As XmlTextWriter)
        writer.WriteStartElement("Display-Certificate")
        writer.WriteStartElement("DEC-Annual-Energy-Summary")

        ' Each summary value is written only if DECStatus is not 2 and the value exists; otherwise
        ' 0 is written. For example, DECStatus 2 with an electrical use of 1200 still writes 0.
        If DECStatus <> 2 AndAlso AnnualEnergyUseFuelElectrical IsNot Nothing Then
            writer.WriteElementString("Annual-Energy-Use-Electrical", AnnualEnergyUseFuelElectrical)
        Else
            writer.WriteElementString("Annual-Energy-Use-Electrical", 0)
        End If
        If DECStatus <> 2 AndAlso AnnualEnergyUseFuelThermal IsNot Nothing Then
            writer.WriteElementString("Annual-Energy-Use-Fuel-Thermal", AnnualEnergyUseFuelThermal)
        Else
            writer.WriteElementString("Annual-Energy-Use-Fuel-Thermal", 0)
        End If
        If DECStatus <> 2 AndAlso RenewablesFuelThermal IsNot Nothing Then
            writer.WriteElementString("Renewables-Fuel-Thermal", RenewablesFuelThermal)
        Else
            writer.WriteElementString("Renewables-Fuel-Thermal", 0)
        End If
        If DECStatus <> 2 AndAlso RenewablesElectrical IsNot Nothing Then
            writer.WriteElementString("Renewables-Electrical", RenewablesElectrical)
        Else
            writer.WriteElementString("Renewables-Electrical", 0)
        End If
        If DECStatus <> 2 AndAlso TypicalThermalUse IsNot Nothing Then
            writer.WriteElementString("Typical-Thermal-Use", TypicalThermalUse)
        Else
            writer.WriteElementString("Typical-Thermal-Use", 0)
        End If
        If DECStatus <> 2 AndAlso TypicalElectricalUse IsNot Nothing Then
            writer.WriteElementString("Typical-Electrical-Use", TypicalElectricalUse)
        Else
            writer.WriteElementString("Typical-Electrical-Use", 0)
        End If
        writer.WriteEndElement()
        ' DEC-Status is written after the summary block closes, whatever its value; Reason-Type
        ' and the disclosure are omitted when null.
        writer.WriteElementString("DEC-Status", DECStatus)
        If DECTransactionTypeNum IsNot Nothing Then writer.WriteElementString("Reason-Type", DECTransactionTypeNum)

        If DECRPDNum IsNot Nothing Then writer.WriteElementString("DEC-Related-Party-Disclosure", DECRPDNum)
        writer.WriteStartElement("This-Assessment")
        ' The "yyyy-MM-dd" pattern gives a four-digit year and two-digit month and day.
        ' Energy-Rating, Electricity-CO2 and Heating-CO2 fall back to 0, but Renewables-CO2 is
        ' simply left out when missing.
        If NominatedDate(0) IsNot Nothing Then writer.WriteElementString("Nominated-Date", Format(NominatedDate(0), "yyyy-MM-dd"))
        If EnergyRating(0) IsNot Nothing Then
            writer.WriteElementString("Energy-Rating", EnergyRating(0))
        Else
            writer.WriteElementString("Energy-Rating", 0)
        End If
        If ElectricityCO2(0) IsNot Nothing Then
            writer.WriteElementString("Electricity-CO2", ElectricityCO2(0))
        Else
            writer.WriteElementString("Electricity-CO2", 0)
        End If
        If HeatingCO2(0) IsNot Nothing Then
            writer.WriteElementString("Heating-CO2", HeatingCO2(0))
        Else
            writer.WriteElementString("Heating-CO2", 0)
        End If
        If RenewablesCO2(0) IsNot Nothing Then writer.WriteElementString("Renewables-CO2", RenewablesCO2(0))

        writer.WriteEndElement()
        ' A previous-year block is written only when its flag is set and its date, rating,
        ' electricity and heating values all exist; if any one is missing, the whole block is
        ' dropped rather than written in part.
        If DECStatus <> 2 Then
            If HavePrev1 Then
                If NominatedDate(1) IsNot Nothing AndAlso EnergyRating(1) IsNot Nothing AndAlso ElectricityCO2(1) IsNot Nothing AndAlso HeatingCO2(1) IsNot Nothing Then
                    writer.WriteStartElement("Year1-Assessment")
                    writer.WriteElementString("Nominated-Date", Format(NominatedDate(1), "yyyy-MM-dd"))
                    writer.WriteElementString("Energy-Rating", EnergyRating(1))
                    writer.WriteElementString("Electricity-CO2", ElectricityCO2(1))
                    writer.WriteElementString("Heating-CO2", HeatingCO2(1))
                    ' CInt rounds the renewables value to a whole number using banker's rounding,
                    ' so 12.5 becomes 12 and 13.5 becomes 14.
                    If RenewablesCO2(1) IsNot Nothing Then writer.WriteElementString("Renewables-CO2", CInt(RenewablesCO2(1)))
                    writer.WriteEndElement()
                End If
            End If
            If HavePrev2 Then
                If NominatedDate(2) IsNot Nothing AndAlso EnergyRating(2) IsNot Nothing AndAlso ElectricityCO2(2) IsNot Nothing AndAlso HeatingCO2(2) IsNot Nothing Then
                    writer.WriteStartElement("Year2-Assessment")
                    writer.WriteElementString("Nominated-Date", Format(NominatedDate(2), "yyyy-MM-dd"))
                    writer.WriteElementString("Energy-Rating", EnergyRating(2))
                    writer.WriteElementString("Electricity-CO2", ElectricityCO2(2))
                    writer.WriteElementString("Heating-CO2", HeatingCO2(2))
                    If RenewablesCO2(2) IsNot Nothing Then writer.WriteElementString("Renewables-CO2", CInt(RenewablesCO2(2)))

                    writer.WriteEndElement()
                End If
            End If
        End If
        ' Maps the stored fuel name to its output label; any other name passes through unchanged.
        ' AdvisoryReportXML repeats the same mapping, so a change must be made in both places.
        Dim txt As String
        txt = MainHeatingFuel
        If MainHeatingFuel = "Electricity" Then
            txt = "Grid Supplied Electricity"
        ElseIf MainHeatingFuel = "Gas" Then
            txt = "Natural Gas"
        ElseIf MainHeatingFuel = "Smokeless Fuel" Then
            txt = "Smokeless Fuel (inc Coke)"
        End If



        writer.WriteStartElement("Technical-Information")
        ' The null test is on MainHeatingFuel, not on the mapped text, so a null fuel omits the
        ' element entirely.
        If MainHeatingFuel IsNot Nothing Then writer.WriteElementString("Main-Heating-Fuel", txt)
        If OtherFuelDescription IsNot Nothing Then writer.WriteElementString("Other-Fuel-Description", OtherFuelDescription)
        If BuildingEnvironment IsNot Nothing Then writer.WriteElementString("Building-Environment", BuildingEnvironment)

        If TUFA IsNot Nothing Then writer.WriteElementString("Floor-Area", TUFA)
        ' The metering flag is written as 1 or 0.
        If ElectricHeatingMetered = True Then
            writer.WriteElementString("Separately-Metered-Electric-Heating", 1)
        Else
            writer.WriteElementString("Separately-Metered-Electric-Heating", 0)
        End If
        writer.WriteEndElement()

        ' ACSurvey slots are read by position: 0 is presence, 1 is the kW rating, 2 is the
        ' estimated output and 3 is the inspection answer. Missing answers default to "No", the
        ' unknown-rating flag 1, and 4 respectively.
        If p_ACSurvey = True Then
            writer.WriteStartElement("AC-Questionnaire")
            If ACSurvey(0) IsNot Nothing Then
                writer.WriteElementString("AC-Present", ACSurvey(0))
            Else
                writer.WriteElementString("AC-Present", "No")
            End If
            writer.WriteStartElement("AC-Rated-Output")
            ' And evaluates both sides. A null slot compares as an empty string, so no exception
            ' occurs. When slot 1 holds the text "True", the unknown-rating flag is written
            ' instead of a kW figure.
            If ACSurvey(1) IsNot Nothing And ACSurvey(1) <> "True" Then
                writer.WriteElementString("AC-kW-Rating", ACSurvey(1))
            Else
                writer.WriteElementString("AC-Rating-Unknown-Flag", 1)
            End If
            writer.WriteEndElement()
            If ACSurvey(2) IsNot Nothing Then writer.WriteElementString("AC-Estimated-Output", ACSurvey(2))
            If ACSurvey(3) IsNot Nothing Then
                writer.WriteElementString("AC-Inspection-Commissioned", ACSurvey(3))
            Else
                writer.WriteElementString("AC-Inspection-Commissioned", 4)
            End If
            writer.WriteEndElement()
        End If

        writer.WriteEndElement()


    End Sub
    ''' <summary>
    ''' SelectID is an array of arrays: element 0 of each inner array is the question code and
    ''' elements 1 onward are its answer codes. For example, {"Q1","A3","A5"} writes Q1 followed by
    ''' two Answer elements, each with the text "None" and one answer code. An inner array of length
    ''' 1 writes a question with no answers.
    ''' </summary>
    Private Sub ARQuestionsXML(ByVal writer As XmlTextWriter)
        writer.WriteStartElement("AR-Questions")

        For i = 0 To SelectID.Length - 1


            writer.WriteStartElement("AR-Question-Answer")

            writer.WriteStartElement("Question-Code")
            writer.WriteElementString("Question-Code-Number", SelectID(i)(0))
            writer.WriteEndElement()
            For j = 1 To SelectID(i).Length - 1
                writer.WriteStartElement("Answer")
                writer.WriteElementString("Answer", "None")
                writer.WriteStartElement("Answer-Code")
                writer.WriteElementString("Answer-Code-Number", SelectID(i)(j))
                writer.WriteEndElement()
                writer.WriteEndElement()
            Next


            writer.WriteEndElement()

        Next
        writer.WriteEndElement()
    End Sub

    Private Sub AdvisoryReportXML(ByVal writer As XmlTextWriter)
        Dim i As Integer
        writer.WriteStartElement("Advisory-Report")
        'Writing the recommendations
        Dim j As Integer
        Dim FoundRecs As Boolean = False

        ' A null entry compared with "" counts as empty, so AR-Recommendations is written only
        ' when at least one of the four lists holds a non-empty string.
        For j = 0 To LowRecs.Length - 1
            If LowRecs(j) <> "" Then FoundRecs = True
        Next
        For j = 0 To MedRecs.Length - 1
            If MedRecs(j) <> "" Then FoundRecs = True
        Next
        For j = 0 To HighRecs.Length - 1
            If HighRecs(j) <> "" Then FoundRecs = True
        Next
        For j = 0 To ARRecs.Length - 1
            If ARRecs(j) <> "" Then FoundRecs = True
        Next

        If FoundRecs = True Then
            writer.WriteStartElement("AR-Recommendations")

            ' Each band is capped: short paybacks at 15, medium at 10, long at 5 and other at 10.
            ' For example, with 20 low entries only the first 15 are considered.
            i = LowRecs.Length
            If i > 15 Then i = 15
            For j = 0 To i - 1
                If LowRecs.Length > 0 Then
                    If LowRecs(j) IsNot Nothing Then
                        ' The XML comment heading a band is written only when entry 0 of that band
                        ' is present.
                        If j = 0 Then writer.WriteComment("Short Paybacks")
                        writer.WriteStartElement("Short-Payback")
                        ' LowCode and LowImpact are read at the same index as LowRecs, so the
                        ' three arrays must line up entry for entry.
                        writer.WriteElementString("Recommendation-Code", LowCode(j))
                        writer.WriteElementString("Recommendation", LowRecs(j))
                        ' The impact is upper-cased, so "high" becomes "HIGH". If the impact is
                        ' null or out of range, the exception is swallowed and only CO2-Impact is
                        ' left out of this recommendation.
                        Try
                            writer.WriteElementString("CO2-Impact", LowImpact(j).ToUpper)
                        Catch ex As Exception

                        End Try

                        writer.WriteEndElement()
                    End If
                End If

            Next

            i = MedRecs.Length

            If i > 10 Then i = 10
            For j = 0 To i - 1
                If MedRecs.Length > 0 Then
                    If MedRecs(j) IsNot Nothing Then
                        If j = 0 Then writer.WriteComment("Medium Paybacks")
                        writer.WriteStartElement("Medium-Payback")
                        writer.WriteElementString("Recommendation-Code", MedCode(j))
                        writer.WriteElementString("Recommendation", MedRecs(j))
                        Try
                            writer.WriteElementString("CO2-Impact", MedImpact(j).ToUpper)
                        Catch ex As Exception

                        End Try
                        writer.WriteEndElement()
                    End If
                End If
            Next
            i = HighRecs.Length
            If i > 5 Then i = 5

            For j = 0 To i - 1
                If HighRecs.Length > 0 Then
                    If HighRecs(j) IsNot Nothing Then
                        If j = 0 Then writer.WriteComment("Long Paybacks")
                        writer.WriteStartElement("Long-Payback")
                        writer.WriteElementString("Recommendation-Code", HighCode(j))
                        writer.WriteElementString("Recommendation", HighRecs(j))
                        Try
                            writer.WriteElementString("CO2-Impact", HighImpact(j).ToUpper)
                        Catch ex As Exception

                        End Try
                        writer.WriteEndElement()
                    End If
                End If
            Next
            i = ARRecs.Length

            If i > 10 Then i = 10
            For j = 0 To i - 1
                ' Other paybacks also skip empty strings, and they always carry the recommendation
                ' code "None".
                If ARRecs.Length > 0 And ARRecs(j) <> "" Then
                    If ARRecs(j) IsNot Nothing Then
                        If j = 0 Then writer.WriteComment("Other Paybacks")
                        writer.WriteStartElement("Other-Payback")
                        writer.WriteElementString("Recommendation-Code", "None")
                        writer.WriteElementString("Recommendation", ARRecs(j))
                        Try
                            writer.WriteElementString("CO2-Impact", ARImpact(j).ToUpper)
                        Catch ex As Exception

                        End Try
                        writer.WriteEndElement()
                    End If
                End If
            Next
            writer.WriteEndElement()

        End If

        Dim txt2 As String
        txt2 = MainHeatingFuel
        If MainHeatingFuel = "Electricity" Then
            txt2 = "Grid Supplied Electricity"
        ElseIf MainHeatingFuel = "Gas" Then
            txt2 = "Natural Gas"
        ElseIf MainHeatingFuel = "Smokeless Fuel" Then
            txt2 = "Smokeless Fuel (inc Coke)"
        End If

        writer.WriteStartElement("Technical-Information")
        If MainHeatingFuel IsNot Nothing Then writer.WriteElementString("Main-Heating-Fuel", txt2)
        If OtherFuelDescription IsNot Nothing Then writer.WriteElementString("Other-Fuel-Description", OtherFuelDescription)
        If BuildingEnvironment IsNot Nothing Then writer.WriteElementString("Building-Environment", BuildingEnvironment)
        If TUFA IsNot Nothing Then writer.WriteElementString("Floor-Area", TUFA)
        ' Renewable-Sources and Special-Energy-Uses are omitted when null or empty.
        If OSRUsed IsNot Nothing And OSRUsed <> "" Then writer.WriteElementString("Renewable-Sources", OSRUsed)
        If ARSpecialsArea IsNot Nothing And ARSpecialsArea <> "" Then writer.WriteElementString("Special-Energy-Uses", ARSpecialsArea)


        writer.WriteEndElement()



        ' Three service slots are always written. A missing name becomes "Not used", and a missing
        ' or empty quantity becomes "0".
        writer.WriteStartElement("Site-Services")

        writer.WriteStartElement("Service-1")
        If ServicesName(0) IsNot Nothing Then
            writer.WriteElementString("Description", ServicesName(0))
        Else
            writer.WriteElementString("Description", "Not used")
        End If

        If ServicesQty(0) IsNot Nothing And ServicesQty(0) <> "" Then
            ' CDec throws on non-numeric text, and nothing here catches it. Decimal.Round to 0
            ' places uses banker's rounding, so 2.5 becomes 2.
            writer.WriteElementString("Quantity", Decimal.Round(CDec(ServicesQty(0)), 0))
        Else
            writer.WriteElementString("Quantity", "0")
        End If

        writer.WriteEndElement()

        writer.WriteStartElement("Service-2")
        If ServicesName(1) IsNot Nothing Then
            writer.WriteElementString("Description", ServicesName(1))
        Else
            writer.WriteElementString("Description", "Not used")
        End If

        If ServicesQty(1) IsNot Nothing And ServicesQty(1) <> "" Then
            writer.WriteElementString("Quantity", Decimal.Round(CDec(ServicesQty(1)), 0))
        Else
            writer.WriteElementString("Quantity", "0")
        End If

        writer.WriteEndElement()

        writer.WriteStartElement("Service-3")
        If ServicesName(2) IsNot Nothing Then
            writer.WriteElementString("Description", ServicesName(2))
        Else
            writer.WriteElementString("Description", "Not used")
        End If

        If ServicesQty(2) IsNot Nothing And ServicesQty(2) <> "" Then
            writer.WriteElementString("Quantity", Decimal.Round(CDec(ServicesQty(2)), 0))

        Else
            writer.WriteElementString("Quantity", "0")
        End If
        writer.WriteEndElement()

        writer.WriteEndElement()
        ' This closes Advisory-Report, which was opened at the start of the method.
        writer.WriteEndElement()


    End Sub

    ''' <summary>
    ''' WriteEndDocument closes any elements still open, and Flush pushes buffered output. Any
    ''' exception from either call is ignored.
    ''' </summary>
    Private Sub WriteXMLFooter(ByVal writer As XmlTextWriter)


        Try

            writer.WriteEndDocument()
            writer.Flush()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The result is one more than the index of the last non-null slot among the first five, not
    ''' the number of non-null slots. For example, slots 0 and 2 set with slot 1 null gives 3.
    ''' Length checks cover arrays shorter than five, and an empty array gives 0.
    ''' </summary>
    Public Sub Bmark_Count()
        Benchmark_count = 0
        If Benchmarks.Length >= 1 Then
            If Benchmarks(0) IsNot Nothing Then Benchmark_count = 1
        End If
        If Benchmarks.Length >= 2 Then
            If Benchmarks(1) IsNot Nothing Then Benchmark_count = 2
        End If
        If Benchmarks.Length >= 3 Then
            If Benchmarks(2) IsNot Nothing Then Benchmark_count = 3
        End If
        If Benchmarks.Length >= 4 Then
            If Benchmarks(3) IsNot Nothing Then Benchmark_count = 4
        End If
        If Benchmarks.Length >= 5 Then
            If Benchmarks(4) IsNot Nothing Then Benchmark_count = 5
        End If

    End Sub

    ''' <summary>
    ''' Setting the main nominated date immediately recomputes ValidUntil.
    ''' </summary>
    Public Sub SetMainNominatedDate(ByVal dateIn As Date)
        NominatedDate(0) = dateIn

        Calc_ValidUntil()
    End Sub
    Public Sub Calc_TUFA()
        ' TUFA is reset first so that repeated calls do not accumulate. Null benchmark areas count
        ' as 0, and BenchmarksTUFA must have at least five entries.
        TUFA = 0
        ' If any DecimalSafeAdd call returns False, the method returns at once and Calc_ValidUntil
        ' is not run.
        If DecimalSafeAdd(TUFA, BenchmarksTUFA(0).GetValueOrDefault(0)) = False Then
            Exit Sub
        End If

        If DecimalSafeAdd(TUFA, BenchmarksTUFA(1).GetValueOrDefault(0)) = False Then
            Exit Sub
        End If
        If DecimalSafeAdd(TUFA, BenchmarksTUFA(2).GetValueOrDefault(0)) = False Then
            Exit Sub
        End If
        If DecimalSafeAdd(TUFA, BenchmarksTUFA(3).GetValueOrDefault(0)) = False Then
            Exit Sub
        End If

        If DecimalSafeAdd(TUFA, BenchmarksTUFA(4).GetValueOrDefault(0)) = False Then
            Exit Sub
        End If
        Calc_ValidUntil()
    End Sub

    ''' <summary>
    ''' Nothing changes unless both the nominated date and TUFA exist. Address(5) beginning "BT", or
    ''' TUFA strictly above 1000, gives one year; otherwise the period is ten years. One day is then
    ''' subtracted, so a floor area of exactly 1000 outside "BT" runs ten years less a day.
    ''' </summary>
    Public Sub Calc_ValidUntil()
        If NominatedDate(0) IsNot Nothing AndAlso TUFA IsNot Nothing Then
            If Address(5) IsNot Nothing AndAlso Left(Address(5), 2) = "BT" Then
                ValidUntil = DateAddWithNullCheck(DateInterval.Year, 1, NominatedDate(0))
            ElseIf TUFA > 1000 Then
                ValidUntil = DateAddWithNullCheck(DateInterval.Year, 1, NominatedDate(0))

            Else

                ValidUntil = DateAddWithNullCheck(DateInterval.Year, 10, NominatedDate(0))
            End If
            ValidUntil = DateAddWithNullCheck(DateInterval.Day, -1, ValidUntil)
        End If
    End Sub
    Public Sub Calc_SepArea()
        ' Sums the five special floor areas, treating null as 0; this sum does not go through
        ' DecimalSafeAdd as Calc_TUFA does.
        SpecialsArea = SpecialsFloorArea(0).GetValueOrDefault(0) + SpecialsFloorArea(1).GetValueOrDefault(0) + SpecialsFloorArea(2).GetValueOrDefault(0) + SpecialsFloorArea(3).GetValueOrDefault(0) + SpecialsFloorArea(4).GetValueOrDefault(0)

    End Sub

    ''' <summary>
    ''' Index 0 of the result is never set and stays 0; indexes 1 and 2 hold the two adjusted values
    ''' and index 3 their total. Each input is scaled by 1 plus the position of TEH between MINH and
    ''' MAXH times a proportion. For example, TEH 60, MINH 40 and MAXH 80 give 0.5; with PEB 0.2 the
    ''' factor is 1.1, so DDTECD 1000 becomes 1100. Equal MINH and MAXH raise a division-by-zero
    ''' exception.
    ''' </summary>
    Public Function Occ_Calcs(ByVal TEH As Decimal, ByVal MINH As Decimal, ByVal MAXH As Decimal, ByVal PEB As Decimal, ByVal PFTB As Decimal, ByVal DDTECD As Decimal, ByVal DDTNECD As Decimal) As Decimal()
        Dim HDDs(3) As Decimal
        HDDs(1) = DDTECD * (1 + ((TEH - MINH) / (MAXH - MINH) * PEB))
        HDDs(1) = Decimal.Round(HDDs(1), 2)
        HDDs(2) = DDTNECD * (1 + ((TEH - MINH) / (MAXH - MINH) * PFTB))
        HDDs(2) = Decimal.Round(HDDs(2), 2)
        ' The total is the sum of the already-rounded parts.
        HDDs(3) = HDDs(1) + HDDs(2)
        HDDs(3) = Decimal.Round(HDDs(3), 2)
        Return HDDs
    End Function

    ''' <summary>
    ''' Index 0 of the result is unused. For each fuel, the share (1 - P) is kept as is and the
    ''' share P is scaled by ldd1 / 2021. The result is then multiplied by the conversion factor
    ''' looked up by fuel name. For example, TECD 1000, PE 0.5 and ldd1 2021 give 500 + 500 = 1000
    ''' before the factor.
    ''' </summary>
    Public Function Find_DD(ByVal TECD As Decimal, ByVal PE As Decimal, ByVal TNECD As Decimal, ByVal PNE As Decimal) As Decimal()
        'Computes the degree day for the elx and ng
        Dim i As Single
        Dim Check As Decimal
        Dim TNECD2 As Decimal, TECD2 As Decimal
        Dim DDs(3) As Decimal
        Dim ldd1 As Single
        ' Value throws if either assessment date is null.
        ldd1 = Find_LDD(CStr(AssessmentStartDate.Value), CStr(AssessmentEndDate.Value))
        i = 2021
        ' Because ldd1 and i are Single, the scaled term is computed in Single precision before
        ' the result is stored back as Decimal.
        TECD2 = (TECD * (1 - PE)) + ((PE * TECD * ldd1) / i)
        Check = CType(ConversionFactors.FindValuefromName("Electricity"), Decimal)

        TECD2 = TECD2 * CType(Check, Decimal)
        DDs(1) = Decimal.Round(TECD2, 2)
        TNECD2 = (TNECD * (1 - PNE)) + ((PNE * TNECD * ldd1) / i)
        Check = CType(ConversionFactors.FindValuefromName("Natural Gas"), Decimal)
        TNECD2 = TNECD2 * CType(Check, Decimal)
        DDs(2) = Decimal.Round(TNECD2, 2)
        DDs(3) = DDs(1) + DDs(2)
        DDs(3) = Decimal.Round(DDs(3), 2)
        Return DDs
    End Function


End Class
