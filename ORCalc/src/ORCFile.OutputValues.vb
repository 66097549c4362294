' Builds the display and output values for a loaded assessment file. BuildingInfoImport reads the
' file held in LoadModule.ActiveFile and, for DEC files, fills summary strings: on-site
' renewables, per-benchmark special consumption, the three largest fuels as services, and the
' property type. Some results go to that file and others to the instance the method is called on.
' SetEPCOnly clears the operational results and sets DECStatus to 2. GetDECvalues then reads
' DECStatus to choose its text, its "Void" slots and its CO2 zeros, and packs everything into a
' positional string array.
Option Explicit On 

Imports ORCalc.ExtensionMethods
Imports CustContLib

Partial Class ORCFile

   Public Sub BuildingInfoImport()
      'sets default Display data to loaded file
      Dim OSRString As String = Nothing
      Dim wrkFile As ORCFile
      wrkFile = LoadModule.ActiveFile
      Dim temp, temp2, temp3 As Integer
      Dim temp4 As Double
      Dim l, u As Integer

      ' Recalculates the yearly energy data before any yearly figure is read below, so the
      ' summaries reflect the file's current inputs.
      Call wrkFile.Calc365EnergyData()

      If wrkFile.DECCheck Then
         'OSR used for
         If Not IsNothing(wrkFile.OSRName) AndAlso wrkFile.OSRName.Length > 0 AndAlso wrkFile.OSRName(0) <> "" Then
            OSRString = wrkFile.OSRName(0) & ": " &
            General.Format2D(Year_Energy(CStr(wrkFile.OSRGeneration(0).Value), CStr(wrkFile.OSRStartDate(0).Value), CStr(wrkFile.OSREndDate(0).Value))) & " kWh " & OSRTypeText(wrkFile.OSRType(0).Value)

            ' Starting at 1 continues after the first entry; with a single OSR the loop body never
            ' runs.
            For temp = 1 To wrkFile.OSRName.Length - 1
               OSRString &= "; " & vbCrLf & wrkFile.OSRName(temp) & ": " &
               General.Format2D(Year_Energy(CStr(wrkFile.OSRGeneration(temp).Value), CStr(wrkFile.OSRStartDate(temp).Value), CStr(wrkFile.OSREndDate(temp).Value))) & " kWh " & OSRTypeText(wrkFile.OSRType(temp).Value)
            Next
            OSRUsed = OSRString
         End If
         'Additional Renewables
         OSRString = Nothing
         ' Five slots, one per special area Sp1 to Sp5, later paired by index with Benchmarks(0)
         ' to Benchmarks(4).
         Dim tempstring(4) As String
         Dim temp5 As String = Nothing
         Dim tempLine As String

         ' Index l picks both the fuel label and the matching element of every consumption and
         ' date array, so the label order must match the array order.
         For l = 0 To 11

            Select Case l
               Case 0
                  temp5 = "Electricity"
               Case 1
                  temp5 = "Natural Gas"
               Case 2
                  temp5 = "LPG"
               Case 3
                  temp5 = "Biogas"
               Case 4
                  temp5 = "Oil"
               Case 5
                  temp5 = "Coal"
               Case 6
                  temp5 = "Anthracite"
               Case 7
                  temp5 = "Smokeless Fuel"
               Case 8
                  temp5 = "Biomass"
               Case 9
                  temp5 = "Other"
               Case 10
                  temp5 = "District Heating"
               Case 11
                  temp5 = "District Cooling"
            End Select

            tempLine = ""

            If wrkFile.Sp1Consumption(l).HasValue Then
               tempLine = General.Format2D(wrkFile.Year_Energy(CStr(wrkFile.Sp1Consumption(l).Value), CStr(wrkFile.Sp1StartDate(l).Value), CStr(wrkFile.Sp1EndDate(l).Value))) & " kWh " & temp5
               ' An unset slot is Nothing, which VB treats as equal to "", so the first entry is
               ' stored bare and later ones are comma-joined, e.g. "<a> kWh Electricity, <b> kWh
               ' Oil".
               If tempstring(0) = "" Then tempstring(0) = tempLine Else tempstring(0) = tempstring(0) & ", " & tempLine
            End If
            If wrkFile.Sp2Consumption(l).HasValue Then
               tempLine = General.Format2D(wrkFile.Year_Energy(CStr(wrkFile.Sp2Consumption(l).Value), CStr(wrkFile.Sp2StartDate(l).Value), CStr(wrkFile.Sp2EndDate(l).Value))) & " kWh " & temp5
               If tempstring(1) = "" Then tempstring(1) = tempLine Else tempstring(1) = tempstring(1) & ", " & tempLine
            End If
            If wrkFile.Sp3Consumption(l).HasValue Then
               tempLine = General.Format2D(wrkFile.Year_Energy(CStr(wrkFile.Sp3Consumption(l).Value), CStr(wrkFile.Sp3StartDate(l).Value), CStr(wrkFile.Sp3EndDate(l).Value))) & " kWh " & temp5
               If tempstring(2) = "" Then tempstring(2) = tempLine Else tempstring(2) = tempstring(2) & ", " & tempLine
            End If
            If wrkFile.Sp4Consumption(l).HasValue Then
               tempLine = General.Format2D(wrkFile.Year_Energy(CStr(wrkFile.Sp4Consumption(l).Value), CStr(wrkFile.Sp4StartDate(l).Value), CStr(wrkFile.Sp4EndDate(l).Value))) & " kWh " & temp5
               If tempstring(3) = "" Then tempstring(3) = tempLine Else tempstring(3) = tempstring(3) & ", " & tempLine
            End If
            If wrkFile.Sp5Consumption(l).HasValue Then
               tempLine = General.Format2D(wrkFile.Year_Energy(CStr(wrkFile.Sp5Consumption(l).Value), CStr(wrkFile.Sp5StartDate(l).Value), CStr(wrkFile.Sp5EndDate(l).Value))) & " kWh " & temp5
               If tempstring(4) = "" Then tempstring(4) = tempLine Else tempstring(4) = tempstring(4) & ", " & tempLine
            End If
         Next


         For l = 0 To 4
            If tempstring(l) <> "" Then
               ' Only areas with at least one fuel appear, each prefixed with its benchmark name;
               ' entries are joined by ";" plus a line break.
               If OSRString = "" Then OSRString = wrkFile.Benchmarks(l) & ": " & tempstring(l) Else OSRString &= ";" & vbCrLf & wrkFile.Benchmarks(l) & ": " & tempstring(l)
            End If
         Next


         ' OSRString was reset above, so when no special area has data ARSpecialsArea keeps
         ' whatever value it already held.
         If Not IsNothing(OSRString) Then
            ARSpecialsArea = OSRString
         End If


         ' Service names
         temp = -1
         ' -1 marks "no fuel found" for each rank; the running maxima start at 0, so only strictly
         ' positive yearly use can rank.
         temp2 = -1
         temp3 = -1
         temp4 = 0
         Dim temp6 As Double = 0
         Dim temp7 As Double = 0

         'creates list of fuels for calculating service names 

         For l = 0 To 11
            ' Strict > keeps the lowest index on ties, and a null yearly value makes the
            ' comparison Nothing, which If treats as False.
            If wrkFile.YearConsumption(l) > temp4 Then
               ' The running maximum keeps the full yearly use for the next comparison.
               temp4 = CDbl(wrkFile.YearConsumption(l).Value)
               temp = l
            End If
         Next

         For l = 0 To 11
            ' The second pass skips the winner of the first, e.g. yearly use {0: 5000, 1: 8000, 4:
            ' 2000} gives temp = 1, temp2 = 0, temp3 = 4.
            If wrkFile.YearConsumption(l) > temp6 AndAlso l <> temp Then
               temp6 = CDbl(wrkFile.YearConsumption(l).Value)
               temp2 = l
            End If
         Next

         For l = 0 To 11
            ' If fewer than three fuels have positive use, the remaining ranks stay -1.
            If wrkFile.YearConsumption(l) > temp7 AndAlso l <> temp AndAlso l <> temp2 Then
               temp7 = CDbl(wrkFile.YearConsumption(l).Value)
               temp3 = l
            End If
         Next

         ' Each rank's fuel index is turned into a display name through ConversionFactors, or "Not
         ' used" when no fuel filled that rank.
         If temp = -1 Then wrkFile.ServicesName(0) = "Not used" Else wrkFile.ServicesName(0) = ConversionFactors.FindNamefromID(temp)
         If temp2 = -1 Then wrkFile.ServicesName(1) = "Not used" Else wrkFile.ServicesName(1) = ConversionFactors.FindNamefromID(temp2)
         If temp3 = -1 Then wrkFile.ServicesName(2) = "Not used" Else wrkFile.ServicesName(2) = ConversionFactors.FindNamefromID(temp3)

         ' Service quantities can vary in import depending on how it is allocated
         If temp <> -1 Then
            ' Ranking uses YearConsumption, but the quantity is recomputed from FuelConsumption
            ' and its dates; the main heating fuel also passes the assessment period to its own
            ' yearly calculation.
            If ServicesName(0) = wrkFile.MainHeatingFuel Then
               ServicesQty(0) = General.Format2D(wrkFile.Main_Heating_Fuel_Year_Energy(CStr(wrkFile.FuelConsumption(temp).Value), CStr(wrkFile.FuelStartDate(temp).Value), CStr(wrkFile.FuelEndDate(temp).Value), CStr(wrkFile.AssessmentStartDate.Value), CStr(wrkFile.AssessmentEndDate.Value)))
            Else
               ServicesQty(0) = General.Format2D(Year_Energy(CStr(wrkFile.FuelConsumption(temp).Value), CStr(wrkFile.FuelStartDate(temp).Value), CStr(wrkFile.FuelEndDate(temp).Value)))
            End If
         End If
         If temp2 <> -1 Then
            If ServicesName(1) = wrkFile.MainHeatingFuel Then
               ServicesQty(1) = General.Format2D(wrkFile.Main_Heating_Fuel_Year_Energy(CStr(wrkFile.FuelConsumption(temp2).Value), CStr(wrkFile.FuelStartDate(temp2).Value), CStr(wrkFile.FuelEndDate(temp2).Value), CStr(wrkFile.AssessmentStartDate.Value), CStr(wrkFile.AssessmentEndDate.Value)))
            Else
               ServicesQty(1) = General.Format2D(Year_Energy(CStr(wrkFile.FuelConsumption(temp2).Value), CStr(wrkFile.FuelStartDate(temp2).Value), CStr(wrkFile.FuelEndDate(temp2).Value)))
            End If
         End If
         If temp3 <> -1 Then
            If ServicesName(2) = wrkFile.MainHeatingFuel Then
               ServicesQty(2) = General.Format2D(wrkFile.Main_Heating_Fuel_Year_Energy(CStr(wrkFile.FuelConsumption(temp3).Value), CStr(wrkFile.FuelStartDate(temp3).Value), CStr(wrkFile.FuelEndDate(temp3).Value), CStr(wrkFile.AssessmentStartDate.Value), CStr(wrkFile.AssessmentEndDate.Value)))
            Else
               ServicesQty(2) = General.Format2D(Year_Energy(CStr(wrkFile.FuelConsumption(temp3).Value), CStr(wrkFile.FuelStartDate(temp3).Value), CStr(wrkFile.FuelEndDate(temp3).Value)))
            End If
         End If

         'PropertyType----------------------------------------------------
         OSRString = Nothing
         ' Joins all benchmark names with "; "; a zero count leaves PropertyType as Nothing.
         For u = 0 To wrkFile.Benchmark_count - 1
            If u > 0 Then OSRString &= "; "
            OSRString &= wrkFile.Benchmarks(u)
         Next

         PropertyType = OSRString
      End If

      wrkFile = Nothing

   End Sub

   ''' <summary>
   ''' Fills the main heating fuel's measurement period with the assessment period when no start
   ''' date is present, overwriting the end date too, and warns the user that the dates are
   ''' estimated.
   ''' </summary>
   Sub AddInDatesOnLoad()
      ' The fuel name is turned back into the array index used by FuelStartDate and FuelEndDate.
      Dim n As Integer = ConversionFactors.FindIDfromName(MainHeatingFuel)
      If Not FuelStartDate(n).HasValue Then

         FuelStartDate(n) = AssessmentStartDate
         FuelEndDate(n) = AssessmentEndDate
         MsgBox("Loaded file is a default DEC and the Main Heating Fuel measurement period dates have been estimated.", MsgBoxStyle.OkOnly, "Data Warning")
      End If
   End Sub

#Region "extra calcs functions"
   ''' <summary>
   ''' Keeps the floor-area and benchmark results but clears the operational energy, current rating
   ''' and current CO2 figures.
   ''' </summary>
   Public Sub SetEPCOnly()

      Call Calc_TUFA()
      ' TADA takes TUFA rounded to one decimal; TUFA.Value on the next line needs Calc_TUFA to
      ' have left TUFA with a value, or the nullable access throws.
      TADA = RoundWithNullCheck(TUFA, 1)
      Call Calc_Composite_Benchmark(TUFA.Value)
      DDOCCCorrectEED = Nothing
      EED = Nothing
      DDOCCCorrectNEED = Nothing
      NEED = Nothing
      EnergyRating(0) = Nothing
      ' Status 2 is what GetDECvalues reads as the asset-rating-only case.
      DECStatus = 2
      ElectricityCO2(0) = Nothing
      HeatingCO2(0) = Nothing
      RenewablesCO2(0) = Nothing

   End Sub

#End Region

#Region "save output functions"


   ''' <summary>
   ''' Returns a 51-slot array (indices 0 to 50) whose positions are fixed by the output layout;
   ''' index 0 is never assigned, so consumers must read by slot number.
   ''' </summary>
   Public Function GetDECvalues()

      Dim OutputTableVals(50) As String

      OutputTableVals(1) = UPRN
      OutputTableVals(2) = Occupier
      If Not IsNothing(Address(0)) Then OutputTableVals(3) = Address(0) Else OutputTableVals(3) = ""
      If Not IsNothing(Address(1)) Then OutputTableVals(4) = Address(1) Else OutputTableVals(4) = ""
      If Not IsNothing(Address(2)) Then OutputTableVals(5) = Address(2) Else OutputTableVals(5) = ""
      If Not IsNothing(Address(3)) Then OutputTableVals(6) = Address(3) Else OutputTableVals(6) = ""
      If Not IsNothing(Address(4)) Then OutputTableVals(7) = Address(4) Else OutputTableVals(7) = ""
      If Not IsNothing(Address(5)) Then OutputTableVals(8) = Address(5) Else OutputTableVals(8) = ""

      '9
      If PreviousAssetRating Is Nothing Then
         ' Language code 1 gets the English text; any other code gets the other-language text.
         If LanguageCode = 1 Then OutputTableVals(9) = "Not available." Else OutputTableVals(9) = "Dim ar gael"
      Else
         OutputTableVals(9) = CStr(PreviousAssetRating.Value)
      End If
      OutputTableVals(10) = EAName
      OutputTableVals(11) = CertificateNumber

      OutputTableVals(12) = TradingName
      OutputTableVals(13) = TradingAddress
      OutputTableVals(14) = AccreditationSchemeName
      OutputTableVals(15) = FindRPDString(DECRPDNum, True)

      OutputTableVals(16) = LanguageMHF()
      OutputTableVals(17) = LanguageBE() 'benchmarktuse

      ' Numbers and dates are placed into string slots by VB's implicit conversion, since the
      ' array is typed String.
      OutputTableVals(18) = TUFA.Value

      OutputTableVals(19) = Format(NominatedDate(0), "dd-MM-yyyy")
      OutputTableVals(20) = Format(ValidUntil, "dd-MM-yyyy")
      OutputTableVals(21) = Format(IssueDate, "dd-MM-yyyy")
      OutputTableVals(22) = "0000-0000-0000-0000-0000"
      OutputTableVals(23) = "0000-0000-0000-0000-0000"
      OutputTableVals(24) = SV.CalculationTool

      ' Status 0 describes the data source after CheckEstimated sets EstimatedEnergyData; status 1
      ' gives the default-DEC text, and any other status, such as 2 from SetEPCOnly, the
      ' asset-rating-only text.
      If DECStatus = 0 Then
         Call CheckEstimated()
         If LanguageCode = 2 Then
            If EstimatedEnergyData = 0 Then
               OutputTableVals(25) = "mesurydd gwirioneddol."
            Else
               OutputTableVals(25) = "amcangyfrifwyd."
            End If
         Else
            If EstimatedEnergyData = 0 Then
               OutputTableVals(25) = "actual meter readings."
            Else
               OutputTableVals(25) = "estimates."
            End If
         End If
      Else
         If DECStatus = 1 Then
            If LanguageCode = 2 Then
               OutputTableVals(25) = "yw hon."
            Else
               OutputTableVals(25) = "This is a default DEC."
            End If
         Else
            If LanguageCode = 2 Then
               OutputTableVals(25) = "Dosbarthiad Ased yn unig yw hon."
            Else
               OutputTableVals(25) = "This is an Asset Rating only DEC."
            End If
         End If
      End If

      If DECStatus = 0 Then
         OutputTableVals(26) = EnergyRating(0).GetValueOrDefault
      Else
         ' Any non-zero status writes 9999 into the rating slot, whatever EnergyRating(0) holds.
         OutputTableVals(26) = 9999
      End If

      ' For a default DEC with both previous ratings missing or both zero, slot 27 stays empty;
      ' every other case gets the nominated month and year.
      If Not EnergyRating(1).HasValue AndAlso Not EnergyRating(2).HasValue AndAlso DECStatus = 1 Then
         OutputTableVals(27) = Nothing
      Else
         If (EnergyRating(1) = 0 And EnergyRating(2) = 0) And DECStatus = 1 Then
            OutputTableVals(27) = Nothing
         Else
            OutputTableVals(27) = Format(NominatedDate(0), "MM-yyyy")
         End If
      End If

      OutputTableVals(28) = Format(NominatedDate(0), "MM-yyyy")
      'get rid of vals
      If DECStatus <> 0 Then
         OutputTableVals(29) = "Void"
         OutputTableVals(30) = "Void"
         OutputTableVals(31) = "Void"
         OutputTableVals(32) = "Void"
         OutputTableVals(33) = "Void"
         OutputTableVals(34) = "Void"
         AnnualEnergyUseFuelThermal = Nothing
         AnnualEnergyUseFuelElectrical = Nothing
         RenewablesFuelThermal = Nothing
         RenewablesElectrical = Nothing
         TypicalThermalUse = Nothing
         TypicalElectricalUse = Nothing
      Else
         OutputTableVals(29) = CStr(RoundWithNullCheck(NEED, 2))
         ' The rounded text is converted back with CDec, so the stored field equals the shown
         ' figure, e.g. NEED 123.456 gives "123.46" and 123.46.
         AnnualEnergyUseFuelThermal = CDec(OutputTableVals(29))
         OutputTableVals(30) = CStr(RoundWithNullCheck(EED, 2))
         AnnualEnergyUseFuelElectrical = CDec(OutputTableVals(30))
         OutputTableVals(31) = CStr(RenewablesFuelThermal) & "%"
         OutputTableVals(32) = CStr(RenewablesElectrical) & "%"
         OutputTableVals(33) = CStr(RoundWithNullCheck(DDOCCCorrectNEED, 2))
         TypicalThermalUse = CDec(OutputTableVals(33))
         OutputTableVals(34) = CStr(RoundWithNullCheck(DDOCCCorrectEED, 2))
         TypicalElectricalUse = CDec(OutputTableVals(34))

      End If

      ' Previous ratings are written only when present and non-negative; otherwise the slot is an
      ' empty string.
      If EnergyRating(1).HasValue AndAlso EnergyRating(1) >= 0 Then OutputTableVals(35) = EnergyRating(1).Value Else OutputTableVals(35) = ""
      If EnergyRating(2).HasValue AndAlso EnergyRating(2) >= 0 Then OutputTableVals(36) = EnergyRating(2).Value Else OutputTableVals(36) = ""
      ' Dates need a strictly positive rating, so a zero rating shows its value in slot 35 but
      ' leaves slots 37 and 39 empty; each pair of date slots gets the same month and year.
      If IsDate(NominatedDate(1)) AndAlso NominatedDate(1).HasValue AndAlso EnergyRating(1).HasValue AndAlso EnergyRating(1) > 0 Then
         OutputTableVals(37) = Format(NominatedDate(1), "MM-yyyy")
         OutputTableVals(39) = Format(NominatedDate(1), "MM-yyyy")
      Else
         OutputTableVals(37) = ""
         OutputTableVals(39) = ""
      End If
      If IsDate(NominatedDate(2)) AndAlso NominatedDate(2).HasValue AndAlso EnergyRating(2).HasValue AndAlso EnergyRating(2) > 0 Then
         OutputTableVals(38) = Format(NominatedDate(2), "MM-yyyy")
         OutputTableVals(40) = Format(NominatedDate(2), "MM-yyyy")
      Else
         OutputTableVals(38) = ""
         OutputTableVals(40) = ""
      End If

      ' Missing previous CO2 figures are written as "0" rather than left blank.
      OutputTableVals(41) = CStr(ElectricityCO2(1).GetValueOrDefault(0))
      OutputTableVals(42) = CStr(HeatingCO2(1).GetValueOrDefault(0))
      OutputTableVals(43) = CStr(RenewablesCO2(1).GetValueOrDefault(0))
      OutputTableVals(44) = CStr(ElectricityCO2(2).GetValueOrDefault(0))
      OutputTableVals(45) = CStr(HeatingCO2(2).GetValueOrDefault(0))
      OutputTableVals(46) = CStr(RenewablesCO2(2).GetValueOrDefault(0))

      ' A default DEC forces the current CO2 slots to zero; other statuses use the stored figures
      ' with 0 for missing ones.
      If DECStatus = 1 Then
         OutputTableVals(47) = CStr(0)
         OutputTableVals(48) = CStr(0)
         OutputTableVals(49) = CStr(0)
      Else
         OutputTableVals(47) = CStr(ElectricityCO2(0).GetValueOrDefault(0))
         OutputTableVals(48) = CStr(HeatingCO2(0).GetValueOrDefault(0))
         OutputTableVals(49) = CStr(RenewablesCO2(0).GetValueOrDefault(0))
      End If

      ' DECStatus is nullable, and .Value throws if it has no value, so a status must be set
      ' before saving.
      OutputTableVals(50) = CStr(DECStatus.Value)
      Return OutputTableVals
   End Function

#End Region

End Class
