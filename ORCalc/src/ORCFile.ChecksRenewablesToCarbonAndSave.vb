' Checks whether parts of the ORCFile data are complete and consistent, and saves the file as XML.
' Each private Check_ routine evaluates one area and stores its result in an m_ flag. The matching
' read-only p_ property exposes that flag, so a caller must run the relevant check before reading
' the property. CheckCIPForSeparables returns its result directly, and it also records on
' ActiveFile whether the CIP benchmark lists separable specials. SaveFunction picks the output
' type from the DECCheck and ARCheck pair, writes ActiveFile through an XmlTextWriter, and records
' the new path only after the write succeeds.
Imports System.Math
Imports System.Xml
Imports CustomControlLibrary.CustomControl


Partial Friend Class ORCFile

#Region "Building Information"
#End Region

#Region "Input Data"

#End Region

#Region "Building Services Information"
#End Region

#Region "SelectID"
#End Region

#Region "Advisory Report Specific Fields"
#End Region

#Region "FileName"
#End Region

    ''' <summary>
    ''' Maps the DECCheck/ARCheck pair to 1 (DEC only), 2 (AR only) or 3 (both). When both are False
    ''' no branch assigns p_Type, so it returns the Integer default of 0.
    ''' </summary>
    Public ReadOnly Property p_Type As Integer
        Get
            If (DECCheck = True And ARCheck = False) Then
                p_Type = 1
            ElseIf (DECCheck = False And ARCheck = True) Then
                p_Type = 2
            ElseIf (DECCheck = True And ARCheck = True) Then
                p_Type = 3
            End If
        End Get
    End Property
    Public ReadOnly Property p_DECStatus As Integer
        Get
            Return Me.DECStatus
        End Get
    End Property
    Public ReadOnly Property p_DataComplete As Integer
        Get
            Return m_DataComplete
        End Get
    End Property

#Region "ORC_Ckeck"


    ''' <summary>
    ''' Validates the separable consumption periods for benchmark b (1 to 5, matching the Sp1 to Sp5
    ''' arrays) against the CIP XML. The result starts as True, so a benchmark with no filled period
    ''' passes. A value of b with no Case branch skips the period checks entirely. With checkEnergy
    ''' False, only data completeness and separability are tested, not the date ranges.
    ''' </summary>
    Public Function CheckCIPForSeparables(ByVal b As Integer, Optional ByVal checkEnergy As Boolean = True) As Boolean
        CheckCIPForSeparables = True

        Dim xmlDoc As XmlDocument
        xmlDoc = SV.CIPXMLDoc
        Dim nt As XmlNamespaceManager = SetupNameSpaces(xmlDoc, "cip", "https://epbr.digital.communities.gov.uk/nondomestic/cip")

        Dim StartNode As XmlNode

        ' Benchmark lookups below are XPath queries relative to the cip:Benchmarks node, using the
        ' "cip" prefix bound just above.
        StartNode = xmlDoc.SelectSingleNode("//cip:Benchmarks", nt)

        'set a default in case the CIP doesn't have the separables listed.  This won't save anything but it does ensure that any data that has explicit separables will be tested.
        ActiveFile.Benchmark_Separable(b - 1) = 0
        ' The benchmark counts as separable if any of Special1, Special2 or Special3 has text for
        ' the benchmark whose cip:Name matches ActiveFile.Benchmarks(b - 1). The name is placed
        ' inside single quotes in the XPath.
        If getNodeText("cip:Benchmark[cip:Name='" & ActiveFile.Benchmarks(b - 1) & "']/cip:Special1", StartNode, nt) <> "" Then ActiveFile.Benchmark_Separable(b - 1) = 1
        If getNodeText("cip:Benchmark[cip:Name='" & ActiveFile.Benchmarks(b - 1) & "']/cip:Special2", StartNode, nt) <> "" Then ActiveFile.Benchmark_Separable(b - 1) = 1
        If getNodeText("cip:Benchmark[cip:Name='" & ActiveFile.Benchmarks(b - 1) & "']/cip:Special3", StartNode, nt) <> "" Then ActiveFile.Benchmark_Separable(b - 1) = 1

        Dim maxdays As Integer

        ' A period may differ from exactly 365 days by at most this many days; the OSR check
        ' allows 15.
        maxdays = 7

        Select Case b
            Case 1
                ' Each of the five Case branches walks the same 12 period slots and applies the
                ' same rules to a different SpN array and Benchmark_Separable index. A change to
                ' one branch normally needs the same change in the other four.
                For i = 0 To 11
                    ' Slots where consumption and both dates are all empty are skipped; only
                    ' partly or fully filled slots are validated.
                    If Not DataIsNothing(Sp1Consumption(i), Sp1StartDate(i), Sp1EndDate(i)) Then
                        CheckCIPForSeparables = DataNotNothing(Sp1Consumption(i), Sp1StartDate(i), Sp1EndDate(i))
                        ' And binds tighter than Or, so this reads (complete And not separable) Or
                        ' incomplete. A filled period fails if any field is missing, or if the CIP
                        ' did not mark this benchmark as separable.
                        If CheckCIPForSeparables And (Benchmark_Separable(0) = 0) Or Not CheckCIPForSeparables Then
                            CheckCIPForSeparables = False
                            Exit For
                        End If
                        If checkEnergy Then
                            ' Days between the start date plus 365 and the end date, taken as an
                            ' absolute value. A period ending 10 days after the anniversary of its
                            ' start gives 10, which exceeds maxdays of 7 and fails.
                            Dim yearDiff As Integer = CInt(Abs(DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, 365, Sp1StartDate(i).Value), Sp1EndDate(i).Value)))
                            ' The larger of the start-date gap and the end-date gap to the
                            ' assessment period. If the start is 5 days off and the end 40 days
                            ' off, the result is 40, which is over 31 and fails.
                            Dim assessmentDiff As Integer = CInt(Max(Abs(DateDiff(DateInterval.Day, Sp1StartDate(i).Value, ActiveFile.AssessmentStartDate.Value)), Abs(DateDiff(DateInterval.Day, Sp1EndDate(i).Value, ActiveFile.AssessmentEndDate.Value))))
                            If yearDiff > maxdays Or assessmentDiff > 31 Then
                                CheckCIPForSeparables = False
                                ' The result is always False at this point, so the first period
                                ' that fails ends the loop.
                                If Not CheckCIPForSeparables Then
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next
            Case 2
                For i = 0 To 11
                    If Not DataIsNothing(Sp2Consumption(i), Sp2StartDate(i), Sp2EndDate(i)) Then
                        CheckCIPForSeparables = DataNotNothing(Sp2Consumption(i), Sp2StartDate(i), Sp2EndDate(i))
                        If CheckCIPForSeparables And (Benchmark_Separable(1) = 0) Or Not CheckCIPForSeparables Then
                            CheckCIPForSeparables = False
                            Exit For
                        End If
                        If checkEnergy Then
                            Dim yearDiff As Integer = CInt(Abs(DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, 365, Sp2StartDate(i).Value), Sp2EndDate(i).Value)))
                            Dim assessmentDiff As Integer = CInt(Max(Abs(DateDiff(DateInterval.Day, Sp2StartDate(i).Value, ActiveFile.AssessmentStartDate.Value)), Abs(DateDiff(DateInterval.Day, Sp2EndDate(i).Value, ActiveFile.AssessmentEndDate.Value))))
                            If yearDiff > maxdays Or assessmentDiff > 31 Then
                                CheckCIPForSeparables = False
                                If Not CheckCIPForSeparables Then
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next
            Case 3
                For i = 0 To 11
                    If Not DataIsNothing(Sp3Consumption(i), Sp3StartDate(i), Sp3EndDate(i)) Then
                        CheckCIPForSeparables = DataNotNothing(Sp3Consumption(i), Sp3StartDate(i), Sp3EndDate(i))
                        If CheckCIPForSeparables And (Benchmark_Separable(2) = 0) Or Not CheckCIPForSeparables Then
                            CheckCIPForSeparables = False
                            Exit For
                        End If
                        If checkEnergy Then
                            Dim yearDiff As Integer = CInt(Abs(DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, 365, Sp3StartDate(i).Value), Sp3EndDate(i).Value)))
                            Dim assessmentDiff As Integer = CInt(Max(Abs(DateDiff(DateInterval.Day, Sp3StartDate(i).Value, ActiveFile.AssessmentStartDate.Value)), Abs(DateDiff(DateInterval.Day, Sp3EndDate(i).Value, ActiveFile.AssessmentEndDate.Value))))
                            If yearDiff > maxdays Or assessmentDiff > 31 Then
                                CheckCIPForSeparables = False
                                If Not CheckCIPForSeparables Then
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next
            Case 4
                For i = 0 To 11
                    If Not DataIsNothing(Sp4Consumption(i), Sp4StartDate(i), Sp4EndDate(i)) Then
                        CheckCIPForSeparables = DataNotNothing(Sp4Consumption(i), Sp4StartDate(i), Sp4EndDate(i))
                        If CheckCIPForSeparables And (Benchmark_Separable(3) = 0) Or Not CheckCIPForSeparables Then
                            CheckCIPForSeparables = False
                            Exit For
                        End If
                        If checkEnergy Then
                            Dim yearDiff As Integer = CInt(Abs(DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, 365, Sp4StartDate(i).Value), Sp4EndDate(i).Value)))
                            Dim assessmentDiff As Integer = CInt(Max(Abs(DateDiff(DateInterval.Day, Sp4StartDate(i).Value, ActiveFile.AssessmentStartDate.Value)), Abs(DateDiff(DateInterval.Day, Sp4EndDate(i).Value, ActiveFile.AssessmentEndDate.Value))))
                            If yearDiff > maxdays Or assessmentDiff > 31 Then
                                CheckCIPForSeparables = False
                                If Not CheckCIPForSeparables Then
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next
            Case 5
                For i = 0 To 11
                    If Not DataIsNothing(Sp5Consumption(i), Sp5StartDate(i), Sp5EndDate(i)) Then
                        CheckCIPForSeparables = DataNotNothing(Sp5Consumption(i), Sp5StartDate(i), Sp5EndDate(i))
                        If CheckCIPForSeparables And (Benchmark_Separable(4) = 0) Or Not CheckCIPForSeparables Then
                            CheckCIPForSeparables = False
                            Exit For
                        End If
                        If checkEnergy Then
                            Dim yearDiff As Integer = CInt(Abs(DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, 365, Sp5StartDate(i).Value), Sp5EndDate(i).Value)))
                            Dim assessmentDiff As Integer = CInt(Max(Abs(DateDiff(DateInterval.Day, Sp5StartDate(i).Value, ActiveFile.AssessmentStartDate.Value)), Abs(DateDiff(DateInterval.Day, Sp5EndDate(i).Value, ActiveFile.AssessmentEndDate.Value))))
                            If yearDiff > maxdays Or assessmentDiff > 31 Then
                                CheckCIPForSeparables = False
                                If Not CheckCIPForSeparables Then
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next
        End Select
    End Function

    ''' <summary>
    ''' Sets m_OSRGeneration for on-site renewable generation. Entirely empty OSR data passes.
    ''' Otherwise the name, start, end, generation and type arrays must all be the same length, and
    ''' every entry must be complete and cover roughly the assessment year.
    ''' </summary>
    Private Sub Check_OSRGeneration()
        ' No OSR entries at all is a valid state, so the check passes without looking at OSRType.
        If DataIsNothing(OSRName, OSRStartDate, OSREndDate _
                         , OSRGeneration) Then
            m_OSRGeneration = True
            Exit Sub
        End If

        Dim NumOSR As Integer = OSRName.Length()
        ' Parallel arrays of different lengths mean some row is missing a field, so the check
        ' fails before any indexing by i could go out of range.
        If (NumOSR <> OSRStartDate.Length()) Or (NumOSR <> OSREndDate.Length()) Or (NumOSR <> OSRGeneration.Length()) Or (NumOSR <> OSRType.Length()) Then
            m_OSRGeneration = False
        Else
            m_OSRGeneration = True
        End If

        If m_OSRGeneration Then
            For i = 0 To (NumOSR - 1)

                m_OSRGeneration = DataNotNothing(OSRName(i), OSRStartDate(i), OSREndDate(i), OSRGeneration(i))
                If Not m_OSRGeneration Then Exit For

                Dim maxdays As Integer

                ' OSR periods get a wider tolerance than separable periods: 15 days from a full
                ' year, with the same 31-day limit against the assessment dates.
                maxdays = 15

                Dim yearDiff As Integer = CInt(Abs(DateDiff(DateInterval.Day, DateAdd(DateInterval.Day, 365, OSRStartDate(i).Value), OSREndDate(i).Value)))
                Dim assessmentDiff As Integer = CInt(Max(Abs(DateDiff(DateInterval.Day, OSRStartDate(i).Value, ActiveFile.AssessmentStartDate.Value)), Abs(DateDiff(DateInterval.Day, OSREndDate(i).Value, ActiveFile.AssessmentEndDate.Value))))

                ' The first entry uses the same 15-day limit as every other entry.
                If i = 0 Then maxdays = 15

                If yearDiff > maxdays Or assessmentDiff > 31 Then
                    m_OSRGeneration = False
                    If Not m_OSRGeneration Then Exit For
                End If

                ' An entry of OSRType 3 is accepted only when MainHeatingFuel is exactly the
                ' string "Electricity".
                If OSRType(i) = 3 And MainHeatingFuel <> "Electricity" Then
                    m_OSRGeneration = False
                    If Not m_OSRGeneration Then Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Sets m_CO2Factors. Only fuel slots 9, 10 and 11 are tested, and only when they have a
    ''' consumption value; unused slots need no factor.
    ''' </summary>
    Private Sub Check_CO2Factors()
        m_CO2Factors = True

        'check CO2 conversions factors available for each fuel - if not, the kWh/Yr figures cannot be calculated
        If FuelConsumption(9) IsNot Nothing Then
            m_CO2Factors = DataNotNothing(ConversionFactors(9))
        End If
        ' Once a factor is found missing, the m_CO2Factors term keeps the later slots from
        ' changing the result back to True.
        If FuelConsumption(10) IsNot Nothing And m_CO2Factors Then
            m_CO2Factors = DataNotNothing(ConversionFactors(10))
        End If
        If FuelConsumption(11) IsNot Nothing And m_CO2Factors Then
            m_CO2Factors = DataNotNothing(ConversionFactors(11))
        End If

    End Sub
    ''' <summary>
    ''' Sets m_ACSurvey from the first answer in ACSurvey. "Yes" also requires entry 3 to be filled,
    ''' "No" needs nothing further, and any other value, including no answer, fails.
    ''' </summary>
    Private Sub Check_ACSurvey()
        If ACSurvey(0) IsNot Nothing AndAlso ACSurvey(0) = "Yes" Then
            m_ACSurvey = DataNotNothing(ACSurvey(0), ACSurvey(3))
        ElseIf ACSurvey(0) IsNot Nothing AndAlso ACSurvey(0) = "No" Then
            m_ACSurvey = DataNotNothing(ACSurvey(0))
        Else
            m_ACSurvey = False
        End If
    End Sub
    ''' <summary>
    ''' Sets m_BuildingInfo. Rule 3 is applied even after rule 1 or rule 2 has already failed, and
    ''' it can only turn the flag off.
    ''' </summary>
    Private Sub Check_BuildingInfo()

        ' To pass Building Info
        ' 1. We must be able to calculate a nett floor area
        ' 2. servicesName(s) and  servicesQty(s) must be 1-0 or 2-1 or 3-1 to each to be all null or all have data
        ' 3. PropertyType must be selected/ have something in it

        m_BuildingInfo = True

        ' 1. We must be able to calculate a nett floor area
        If TUFA IsNot Nothing AndAlso TUFA > 0 Then
            ' TUFA is compared only after the null test, so a missing area fails instead of
            ' raising an error.
            m_BuildingInfo = True
        Else
            m_BuildingInfo = False
        End If

        ' 2. servicesName(s) and  servicesQty(s) must be 1-0 or 2-1 or 3-1 to each to be all null or all have data
        If m_BuildingInfo = True Then
            For i = 0 To 2
                ' A service counts as used when its name is set and is not the literal "Not used";
                ' only used services need a quantity.
                If ServicesName(i) IsNot Nothing AndAlso ServicesName(i) <> "Not used" Then
                    If ServicesQty(i) IsNot Nothing Then
                        m_BuildingInfo = True
                    Else
                        m_BuildingInfo = False
                        Exit For
                    End If
                End If
            Next i
        End If

        ' 3. PropertyType must be selected/ have something in it
        If PropertyType Is Nothing OrElse PropertyType.Trim = "" Then
            m_BuildingInfo = False
        End If

    End Sub
    ''' <summary>
    ''' Scans the first two codes of every SelectID entry for four question groups. Each group needs
    ''' its "-000" code and either its "-001" or "-002" code, which gives eight flags. Both
    ''' m_ARQuestion and m_ARSelect are set True only when all eight are present. Neither is set
    ''' False here, so an incomplete selection leaves them as they were.
    ''' </summary>
    Private Sub Check_ARQuestion()

        ' Indices 0, 2, 4 and 6 hold the "-000" codes of questions 1 to 4; indices 1, 3, 5 and 7
        ' accept either the "-001" or the "-002" code.
        Dim DataCount(7) As Boolean
        For j = 0 To (SelectID.Length() - 1)

            For i = 0 To 1
                ' Each SelectID element must have at least two entries, because items 0 and 1 are
                ' read.
                Dim Anum As String = SelectID(j)(i)
                Select Case Anum
                    Case "0001-000"
                        DataCount(0) = True
                    Case "0001-001"
                        DataCount(1) = True
                    Case "0001-002"
                        DataCount(1) = True

                    Case "0002-000"
                        DataCount(2) = True
                    Case "0002-001"
                        DataCount(3) = True
                    Case "0002-002"
                        DataCount(3) = True

                    Case "0003-000"
                        DataCount(4) = True
                    Case "0003-001"
                        DataCount(5) = True
                    Case "0003-002"
                        DataCount(5) = True

                    Case "0004-000"
                        DataCount(6) = True
                    Case "0004-001"
                        DataCount(7) = True
                    Case "0004-002"
                        DataCount(7) = True

                End Select
            Next i
        Next j

        ' For example, codes "0001-000" and "0001-002" fill indices 0 and 1. Questions 2 to 4 must
        ' still supply their own pairs before either flag is set.
        If DataCount(0) And DataCount(1) And DataCount(2) And DataCount(3) And DataCount(4) And DataCount(5) And DataCount(6) And DataCount(7) Then
            m_ARQuestion = True
            m_ARSelect = True
        End If
    End Sub
    ''' <summary>
    ''' Sets m_ARCarbon True only if every entry in the low, medium and high impact arrays is
    ''' non-empty. Empty arrays pass, and in VB a Nothing string compares equal to "", so an unset
    ''' entry also fails.
    ''' </summary>
    Private Sub Check_ARCarbon()

        m_ARCarbon = True
        For i = 0 To LowImpact.Length - 1
            If LowImpact(i) = "" Then m_ARCarbon = False
        Next
        For i = 0 To MedImpact.Length - 1
            If MedImpact(i) = "" Then m_ARCarbon = False
        Next
        For i = 0 To HighImpact.Length - 1
            If HighImpact(i) = "" Then m_ARCarbon = False
        Next
    End Sub

    ''' <summary>
    ''' The p_ properties below only report flags stored by the checks. They return whatever the
    ''' last check run left, or the field's default if that check has not run.
    ''' </summary>
    Public ReadOnly Property p_InitialInfo As Boolean
        Get
            Return m_InitialInfo
        End Get
    End Property
    Public ReadOnly Property p_Benchmarks As Boolean
        Get
            Return m_Benchmarks
        End Get
    End Property
    Public ReadOnly Property p_FloorAreas As Boolean
        Get
            Return m_FloorAreas
        End Get
    End Property
    Public ReadOnly Property p_PastData As Boolean
        Get
            Return m_PastData
        End Get
    End Property
    Public ReadOnly Property p_DDCorrect As Boolean
        Get
            Return m_DDCorrect
        End Get
    End Property
    Public ReadOnly Property p_OccCorrect As Boolean
        Get
            Return m_OccCorrect
        End Get
    End Property
    Public ReadOnly Property p_ElecHeatValidData As Boolean
        Get
            Return m_ElecHeatValidData
        End Get
    End Property
    Public ReadOnly Property p_ElecHeat As Boolean
        Get
            Return m_ElecHeat
        End Get
    End Property
    Public ReadOnly Property p_FuelConsumptionValidData As Boolean
        Get
            Return m_FuelConsumptionValidData
        End Get
    End Property
    Public ReadOnly Property p_FuelConsumptionExists As Boolean
        Get
            Return m_FuelConsumptionExists
        End Get
    End Property
    Public ReadOnly Property p_SepConsumption As Boolean
        Get
            Return m_SepConsumption
        End Get
    End Property
    Public ReadOnly Property p_OSRGeneration As Boolean
        Get
            Return m_OSRGeneration
        End Get
    End Property
    Public ReadOnly Property p_CO2Factors As Boolean
        Get
            Return m_CO2Factors
        End Get
    End Property
    Public ReadOnly Property p_ACSurvey As Boolean
        Get
            Return m_ACSurvey
        End Get
    End Property
    Public ReadOnly Property p_BuildingInfo As Boolean
        Get
            Return m_BuildingInfo
        End Get
    End Property
    Public ReadOnly Property p_ARQuestion As Boolean
        Get
            Return m_ARQuestion
        End Get
    End Property
    Public ReadOnly Property p_ARSelect As Boolean
        Get
            Return m_ARSelect
        End Get
    End Property
    Public ReadOnly Property p_ARCarbon As Boolean
        Get
            Return m_ARCarbon
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Writes ActiveFile to strFile as UTF-8 XML and returns True on success. On any exception it
    ''' returns False, and it shows a message only when the target file turns out to be read-only.
    ''' </summary>
    Public Function SaveFunction(strFile As String) As Boolean

        'Declare writer variable
        Dim writer As XmlTextWriter
        Dim MyFileInfo As System.IO.FileInfo
        Try
            ' Called with Nothing before the output type is chosen and the XML is written.
            ORC_MDI_Pages.MDIChangePage(Nothing)

            ' Unlike p_Type, the case where both DECCheck and ARCheck are False falls through to
            ' Both here.
            Dim eType As Outputs.ORCType
            If (DECCheck = True And ARCheck = False) Then
                eType = Outputs.ORCType.Dec
            ElseIf (DECCheck = False And ARCheck = True) Then
                eType = Outputs.ORCType.AR
            Else
                eType = Outputs.ORCType.Both
            End If

            'set writer variable equal to a new xmlwriter
            writer = New XmlTextWriter(strFile, System.Text.Encoding.UTF8)

            ' The False argument is passed through to WriteXML unchanged.
            ActiveFile.WriteXML(writer, eType, False)

            ' Flushing before Close ensures all buffered XML reaches the file before the path is
            ' recorded.
            writer.Flush()

            'close the array of output and writer and save it
            writer.Close()

            ' change the file path associated with this file (in case of a save as)

            ActiveFile.SavedFilePath = (strFile)

            ' SavedFilePath is updated only after a successful write, so a failed Save As keeps
            ' the previous path.
            Return True
        Catch ex As Exception
            ' The nested Try is there because looking up the file's attributes can itself fail,
            ' for example when the path is invalid. Such errors are ignored, and the caller still
            ' receives False.
            Try
                MyFileInfo = My.Computer.FileSystem.GetFileInfo(strFile)
                If MyFileInfo.IsReadOnly = True Then
                    MsgBox("Failed to save to read-only file. Please select a different file and try again.", _
                                                    vbOKOnly + vbCritical, _
                                                    "OR Calculation Software")
                End If
            Catch ex2 As Exception
            End Try
            Return False
        End Try
    End Function

End Class
