Imports System.Collections.Generic
Imports System.Linq
Imports System.Windows.Forms
Imports AkWarmCalc
Imports AkWarmEnergyLibrary
Imports AkWarmEnergyLibraryEntities
Imports System.Linq.Dynamic
Imports System.Reflection
Imports System.Xml
Imports System.IO
Imports BoilerplateLib

''' <summary>
''' Builds the whole report in its constructor by writing into the inherited RichTextControl, one
''' section at a time, in the order the sections appear on the page. Private Append helpers format
''' heaters, hot water heaters, shell components, arithmetic inputs, improvements and boilerplate.
''' LookupLibraryValue and FindByID turn the numeric IDs stored in the inputs into names read from
''' the energy library.
''' </summary>
Public Class HomeInputsReport

    Inherits AkWarmReporting.RtfReport

    ''' <summary>
    ''' Every value comes from AkWarmProject.Hm.HmInputs. The report text is complete once this
    ''' constructor returns, and the header and page-number settings are assigned only after the
    ''' body has been written.
    ''' </summary>
    Public Sub New(ByVal AkWarmProject As Project)
        ' Passes the report title and description to the base class, and an empty third argument.
        MyBase.New("Home Inputs Report", "Lists all user inputs for the rating.", "")


        ' Short alias for the inputs, used by every section below and again when the header text
        ' is built.
        Dim qHomeInputs As HomeInputs = AkWarmProject.Hm.HmInputs

        ' Text goes in by assigning SelectedText at the current selection, so each font or
        ' alignment set on the selection applies to the text written after it, until it is set
        ' again.
        With RichTextControl
            ' The title is centered in the title font, then alignment and font go back to left and
            ' normal so the rest of the body does not inherit the title style.
            .SelectionAlignment = HorizontalAlignment.Center
            .SelectionFont = TitleFont
            .SelectedText = "AkWarm Home Inputs" & vbCrLf
            .SelectionAlignment = HorizontalAlignment.Left
            .SelectionFont = NormalFont


            ' Client block: name and address lines have empty captions so they print like a
            ' mailing label, at indent level 1 under the heading.
            AppendHeading("Client", 0)
            AppendPropertyText("", qHomeInputs.ClientString, "", 1)
            AppendPropertyText("", qHomeInputs.ClientAddr1, "", 1)
            AppendPropertyText("", qHomeInputs.ClientAddr2, "", 1)
            ' City, state and zip are joined by hand. The comma goes in only when both city and
            ' state are present, and a space always comes before the zip. City "Town", state "ST",
            ' zip "12345" gives "Town, ST 12345". An empty city gives "ST 12345", and an empty
            ' city and state give " 12345".
            Dim CityStateZip As String = ""
            CityStateZip = CityStateZip & qHomeInputs.ClientCity
            If CityStateZip <> "" And qHomeInputs.ClientState <> "" Then CityStateZip = CityStateZip & ", "
            CityStateZip = CityStateZip & qHomeInputs.ClientState
            CityStateZip = CityStateZip & " " & qHomeInputs.ClientZip
            AppendPropertyText("", CityStateZip, "", 1)
            AppendPropertyText("Phone", qHomeInputs.ClientPhone, "", 1)
            AppendPropertyText("Email", qHomeInputs.ClientEmail, "", 1)

            AppendHeading("Home Location", 0)
            AppendPropertyText("", qHomeInputs.HomeAddr, "", 1)
            ' Reuses the same variable and the same joining rule for the home's own location.
            CityStateZip = ""
            CityStateZip = CityStateZip & qHomeInputs.HomeCity
            If CityStateZip <> "" And qHomeInputs.HomeState <> "" Then CityStateZip = CityStateZip & ", "
            CityStateZip = CityStateZip & qHomeInputs.HomeState
            CityStateZip = CityStateZip & " " & qHomeInputs.HomeZip
            AppendPropertyText("", CityStateZip, "", 1)
            ' Blank line between the home address and the library-based location fields.
            .SelectedText = vbCrLf

            ' City and utility inputs are stored as library IDs and resolved to names here. A
            ' failed lookup prints "None", an empty string or "[Error]", depending on the ID (see
            ' LookupLibraryValue).
            AppendPropertyText("Reference City", LookupLibraryValue(qHomeInputs.ReferenceCity, "City", "Name"), "", 1)
            AppendPropertyText("Electric Utility", LookupLibraryValue(qHomeInputs.ElectricUtility, "Utility", "Name"), "", 1)
            AppendPropertyText("Gas Utility", LookupLibraryValue(qHomeInputs.GasUtility, "Utility", "Name"), "", 1)
            AppendHeading("Rating Information", 0)
            ' Enum inputs are shown through GetEnumDescription throughout the report, not as raw
            ' enum names.
            AppendPropertyText("Rating Type", GetEnumDescription(qHomeInputs.RatingType), "", 1)
            AppendPropertyText("ID", qHomeInputs.ID, "", 1)
            ' The rating date is passed with a format string, so only the day, month and year are
            ' shown.
            AppendPropertyText("Date", qHomeInputs.RatingDateTime, "M/d/yyyy", 1)

            AppendHeading("Rater", 0)
            ' Rater fields are read from the Rater object held inside the inputs, and CityStateZip
            ' is already one string there.
            With qHomeInputs.Rater
                AppendPropertyText("", .FirstLastName, "", 1)
                AppendPropertyText("", .Company, "", 1)
                AppendPropertyText("", .Address, "", 1)
                AppendPropertyText("", .CityStateZip, "", 1)
                AppendPropertyText("Phone", .Phone, "", 1)
                AppendPropertyText("Fax", .Fax, "", 1)
                AppendPropertyText("Email", .Email, "", 1)
            End With

            AppendHeading("Occupancy", 0)
            ' The occupant count is joined into the text with a literal suffix, e.g. 3 gives "3
            ' Occupants".
            AppendPropertyText("", qHomeInputs.Occupants & " Occupants", "", 1)
            AppendPropertyText("", GetEnumDescription(qHomeInputs.OccupancyType), "", 1)

            AppendHeading("House Type/Size", 0)
            AppendPropertyText("House Type", GetEnumDescription(qHomeInputs.HouseType), "", 1)
            ' Extra size fields depend on the house type. Mobile homes get a serial number,
            ' one multifamily unit gets unit location, common wall area and unit count, and a
            ' whole multifamily building gets only the unit count. Any other type adds nothing
            ' here.
            Select Case qHomeInputs.HouseType
                Case HomeInputs.HomeType.Mobile_Home
                    AppendPropertyText("Serial Number", qHomeInputs.MobileSN, "", 1)
                Case HomeInputs.HomeType.Multi_Family_One_Unit
                    AppendPropertyText("Unit Location", GetEnumDescription(qHomeInputs.UnitLoc), "", 1)
                    AppendArithExpressionText("Common Wall Area, sq.ft.", qHomeInputs.CommonWallArea, 1)
                    AppendPropertyText("# of units in building", qHomeInputs.LivingUnits, "", 1)
                Case HomeInputs.HomeType.Multi_Family_Whole_Building
                    AppendPropertyText("# of units in building", qHomeInputs.LivingUnits, "", 1)
            End Select
            AppendPropertyText("Year Built", qHomeInputs.YearBuilt, "", 1)
            ' Floor areas are ArithExpression inputs, so the helper prints the computed value and,
            ' when it differs, the expression the user typed.
            AppendArithExpressionText("Heated Floor Area, sq.ft.", qHomeInputs.FloorArea, 1)
            AppendArithExpressionText("Conditioned Garage Floor Area, sq.ft.", qHomeInputs.GarageArea, 1)

            AppendPropertyText("# of Bedrooms", qHomeInputs.Bedrooms, "", 1)
            AppendPropertyText("Windshielding", GetEnumDescription(qHomeInputs.WindShielding), "", 1)

            AppendHeading("Actual Energy Costs", 0)
            ' Costs use a currency pattern, e.g. 1234.5 prints as "$1,234.50".
            AppendPropertyText("Annual Fuel Cost", qHomeInputs.FuelCost, "$#,##0.00", 1)
            AppendPropertyText("Annual Electric Cost", qHomeInputs.ElectricCost, "$#,##0.00", 1)

            ' Each notes section, heading included, is written only when its text is not empty, so
            ' blank notes leave no empty heading behind.
            If qHomeInputs.HomeownerNotes <> "" Then
                AppendHeading("Notes to Homeowner", 0)
                AppendPropertyText("", qHomeInputs.HomeownerNotes, "", 1)
            End If
            If qHomeInputs.SOLNORIANotes <> "" Then
                AppendHeading("Notes to SOLNORIA", 0)
                AppendPropertyText("", qHomeInputs.SOLNORIANotes, "", 1)
            End If

            ' General boilerplate selections are listed at indent level 0. The helper repeats this
            ' count check itself.
            If qHomeInputs.SelectedGeneralBoilerplate.Count > 0 Then
                AppendSelectedBoilerplateText(qHomeInputs.SelectedGeneralBoilerplate, 0)
            End If


            AppendHeading("Air", 0)
            ' The caption is built from the enum description of how CFM50 was obtained, followed
            ' by " CFM @ 50 Pascals", and the value is rounded to a whole number.
            AppendPropertyText(GetEnumDescription(qHomeInputs.EnBlowerTestOrEst) & " CFM @ 50 Pascals", qHomeInputs.CFM50, "0", 1)
            ' Air changes per hour appear only when the stored value is positive, one level deeper
            ' than the CFM line.
            If qHomeInputs.EnACH > 0 Then
                AppendPropertyText("ACH @ 50 Pascals", qHomeInputs.EnACH, "0.00", 2)
            End If
            AppendPropertyText("Average Ceiling Height to Ground or Exposed Floor", qHomeInputs.CeilingHeight, "#.##", 1)
            ' The heated volume is also an ArithExpression, so its formula may be echoed on the
            ' lines below it.
            AppendArithExpressionText("Heated  Volume", qHomeInputs.EnVolumeExpression, 1)

            AppendPropertyText("Ventilation System Type", GetEnumDescription(qHomeInputs.VentilationSys.VentType), "", 1)
            ' Ventilation details are skipped when no system is present. A controllable system
            ' prints only the "Yes" line. Otherwise a mechanical system without heat recovery adds
            ' the balanced-flow answer, and every non-controllable system shows its maximum flow.
            If qHomeInputs.VentilationSys.VentType <> VentilationSystem.VentilationType.None Then
                If qHomeInputs.VentilationSys.IsControllable Then
                    AppendPropertyText("System has controls to operate at less than maximum flow", "Yes", "", 2)
                Else
                    If qHomeInputs.VentilationSys.VentType = VentilationSystem.VentilationType.Mechancial_with_no_Heat_Recovery Then
                        AppendPropertyText("System is Balanaced Type with Supply and Exhaust Fans", IIf(qHomeInputs.VentilationSys.BalancedFlowSys, "Yes", "No"), "", 2)
                    End If
                    AppendPropertyText("Maximum Flow Rate, cfm", qHomeInputs.VentilationSys.MaxFlow, "###", 2)
                End If
            End If

            ' An air tightening improvement is written only when ImproveID is non-zero.
            ' AppendImprovementText then makes its own NoneOrMissing check, while the reduction
            ' and cost lines below it are written whenever ImproveID is non-zero.
            If qHomeInputs.AirImprovement.ImproveID <> 0 Then
                AppendImprovementText("Air Tightening", qHomeInputs.AirImprovement, 1)
                AppendPropertyText("Reduction in Leakage (CFM)", qHomeInputs.AirReduction, "", 2)
                AppendPropertyText("Cost", qHomeInputs.AirCost, "$#,##0.00", 2)
            End If
            ' Only IDs 1 and 2 have captions here. Any other ventilation improvement ID writes
            ' nothing.
            Select Case qHomeInputs.VentilationSys.VentImprovement.ImproveID
                Case 1
                    AppendImprovementText("Install Mechanical Ventilation, no Heat Recovery", qHomeInputs.VentilationSys.VentImprovement, 1)
                Case 2
                    AppendImprovementText("Install Heat Recovery Ventilation", qHomeInputs.VentilationSys.VentImprovement, 1)
            End Select

            AppendHeading("Heating", 0)
            AppendPropertyText("Thermostat Setpoint", qHomeInputs.HtgSetpoint.SetpointTemp, "#.#", 1)
            AppendPropertyText("Night Setback Thermostat", GetEnumDescription(qHomeInputs.HtgSetpoint.Setback), "", 1)

            ' The report reads SpaceHeaters(0) as primary and SpaceHeaters(1) as secondary, so the
            ' list must hold at least two entries or the indexing throws. Only the secondary
            ' system shows which load it supplies.
            AppendHeading("Primary System", 1)
            AppendHeater(qHomeInputs.SpaceHeaters(0), 2)
            AppendHeading("Secondary System", 1)
            AppendHeater(qHomeInputs.SpaceHeaters(1), 2, ShowLoad:=True)

            AppendHeading("Cooling", 0)
            ' Cooling details print only when a system is present. The in-conditioned-space
            ' question applies to any distribution type except Direct_to_Space, and the IECC leakage
            ' question applies only to forced air.
            If qHomeInputs.CoolingSys.IsPresent Then
                AppendPropertyText("Cooling Thermostat Setpoint", qHomeInputs.CoolingSetpoint.SetpointTemp, "##.#", 1)
                AppendPropertyText("Seasonal Energy Efficiency Ratio", qHomeInputs.CoolingSys.PlantSEER, "", 1)
                AppendPropertyText("Distribution Type", GetEnumDescription(qHomeInputs.CoolingSys.Distribution.DistribType), "", 1)
                If qHomeInputs.CoolingSys.Distribution.DistribType <> HtrDistribution.DistributionType.Direct_to_Space Then
                    AppendPropertyText("Distribution is entirely in conditioned space", IIf(qHomeInputs.CoolingSys.Distribution.InCondxSpace, "Yes", "No"), "", 2)
                End If
                If qHomeInputs.CoolingSys.Distribution.DistribType = HtrDistribution.DistributionType.Forced_Air Then
                    AppendPropertyText("Distribution Meets IECC Reduced Leakage Spec", IIf(qHomeInputs.CoolingSys.Distribution.MeetsIECCreducedLeakage, "Yes", "No"), "", 2)
                End If
            Else
                AppendPropertyText("Cooling System", "None Present", "", 1)
            End If


            ' Each domestic hot water heater gets its own top-level section. An empty collection
            ' writes no hot water section at all.
            For Each qDWHheater As DHWheater In qHomeInputs.DHWheaters
                AppendHotWaterHeater(qDWHheater)
            Next

            AppendHeading("Other", 0)
            AppendPropertyText("Dryer", GetEnumDescription(qHomeInputs.DryerFuel), "", 1)
            AppendPropertyText("Range", GetEnumDescription(qHomeInputs.RangeFuel), "", 1)
            AppendPropertyText("Misc. Electric Use", GetEnumDescription(qHomeInputs.OtherUse), "", 1)

            ' The fuel price section appears only when some user price is above zero. Max over the
            ' dictionary values requires at least one entry, and zero or negative prices are left
            ' out of the list.
            If qHomeInputs.UserFuelPr.FuelPriceDictionary().Values.Max > 0 Then
                AppendHeading("User Fuel Prices", 0)
                For Each qFuelPr As KeyValuePair(Of HomeInputs.FuelType, Single) In qHomeInputs.UserFuelPr.FuelPriceDictionary()
                    If qFuelPr.Value > 0 Then
                        AppendPropertyText(GetEnumDescription(qFuelPr.Key), qFuelPr.Value, "$#,##0.00", 1)
                    End If
                Next
            End If

            AppendHeading("Shell Components", 0)
            ' Fixes the print order of shell categories. Components whose category is not in this
            ' array are never printed.
            Dim OrderedShellCompTypes() As ShellComponentList.ShellCategory = _
                            {ShellComponentList.ShellCategory.Floor, ShellComponentList.ShellCategory.Wall,
                             ShellComponentList.ShellCategory.Ceiling, ShellComponentList.ShellCategory.Window,
                            ShellComponentList.ShellCategory.Door}
            For Each Categ As ShellComponentList.ShellCategory In OrderedShellCompTypes
                ' The category heading pluralizes the enum description and adds that category's
                ' total area from AreaSummary. For example, "Wall" with 1234.5 square feet gives
                ' "Walls  - Total Area 1,234.5 sq. ft.", with two spaces from the joined literals.
                AppendHeading(GetEnumDescription(Categ) & "s " & _
                         " - Total Area " & Format(CType(qHomeInputs.ShellComponents(), ShellComponentList).AreaSummary()(Categ), "#,##0.#") & " sq. ft.", 1)


                ' FindAll keeps the components in list order within each category.
                For Each qShellComp As ShellComponent In CType(qHomeInputs.ShellComponents(), ShellComponentList).FindAll(
                                            Function(s As ShellComponent) s.ShellCateg = Categ)
                    With qShellComp
                        Try
                            ' Each component is recalculated and its total R updated before it is
                            ' printed. If either call throws, total R is set to 0, so the printed
                            ' R-value is 0 and a window without a certified U-value shows "N.A.".
                            .Calculate(1)
                            .UpdateTotalR()
                        Catch ex As Exception
                            .SetTotalR(0)
                        End Try
                        Me.AppendShellComponent(qShellComp)
                    End With
                Next
            Next

            AppendHeading("AkWarm Version Info", 0)
            ' The version strings come from a new VersionInfo instance and are not stored
            ' anywhere.
            Dim VersionInfo As VersionInfo = New VersionInfo
            AppendPropertyText("Application", VersionInfo.AppName & ", Version " & VersionInfo.AppVersion, "", 1)
            AppendPropertyText("Calculation Engine", VersionInfo.AkWarmCalcVersion, "", 1)
            AppendPropertyText("Energy Library", VersionInfo.LibraryVersion, "M/d/yyyy", 1)


            ' Blank line, then the file name only when the project has been saved under one,
            ' followed by the date the report was generated.
            RichTextControl.SelectedText = vbCrLf
            If AkWarmProject.FileName <> "" Then AppendPropertyText("Filename", AkWarmProject.FileName, "", 1)
            AppendPropertyText("Report Date", Now, "M/d/yyyy", 1)


        End With  ''end of RICH TEXT .selectedtext scope


        ' Page settings are assigned after the body has been written.
        Me.PrintPageNumbers = True

        ' The header ends with the file name alone (no folder) when there is one, otherwise with
        ' the client's first and last name when a last name exists, otherwise it is just "Home
        ' Inputs". Saved project "C:\x\house.akw" gives "Home Inputs: house.akw".
        Me.HeaderText = "Home Inputs"
        If AkWarmProject.FileName <> "" Then
            Me.HeaderText = Me.HeaderText & ": " & Path.GetFileName(AkWarmProject.FileName)
        ElseIf qHomeInputs.ClientLast <> "" Then
            Me.HeaderText = Me.HeaderText & ": " & qHomeInputs.ClientFirst & " " & qHomeInputs.ClientLast
        End If

        ' Turns the header off on the first page and on for the rest.
        Me.PrintFirstPageHeader = False
        Me.PrintHeader = True

    End Sub

    ''' <summary>
    ''' Writes one shell component under a level-2 heading. The common fields come first, then
    ''' type-specific fields chosen by CompTypeID, then the R-value and any improvement. Each Case
    ''' casts to a concrete class, so CompTypeID must match the object's runtime type, or the cast
    ''' throws an InvalidCastException.
    ''' </summary>
    Private Sub AppendShellComponent(ByVal theShellComponent As ShellComponent)
        With theShellComponent
            AppendHeading(GetEnumDescription(.CompTypeID) & ": " & .IDname, 2)

            AppendPropertyText("Temperature", GetEnumDescription(.Temp), "", 3)
            ' A below-grade wall's Size is a length, so it gets a length caption. Its area is
            ' printed later from GrossArea.
            If .CompTypeID = ShellComponent.ShellCompType.Below_grade_Wall Then
                AppendArithExpressionText("Wall Length, Ft.", .Size, 3)
            Else
                AppendArithExpressionText("Gross Area, Sq. Ft.", .Size, 3)
            End If

            Select Case .CompTypeID
                Case ShellComponent.ShellCompType.Above_grade_Floor

                    ' Floors print "2 x Lumber" for standard framing and "I-Joist (TJI)" for
                    ' anything else.
                    With CType(theShellComponent, Sh_AboveFloor)
                        AppendPropertyText("Exposure", GetEnumDescription(.Exposure), "", 3)
                        If .FrameType = ShellComponent.FramingType.Standard Then
                            AppendPropertyText("Framing Type", "2 x Lumber", "", 3)
                        Else
                            AppendPropertyText("Framing Type", "I-Joist (TJI)", "", 3)
                        End If
                        AppendPropertyText("Insulating Sheathing", GetInsulationDescription(.InsulSheathing), "", 3)
                        AppendPropertyText("Top Insulation Layer", GetInsulationDescription(.InsideInsul), "", 3)
                        AppendPropertyText("Bottom Insulation Layer", GetInsulationDescription(.OutsideInsul), "", 3)
                        ' Insulation quality is read through a base-class cast, the same in every
                        ' branch below.
                        AppendPropertyText("Insulation Quality", GetEnumDescription(CType(theShellComponent, ShellComponent).InsulQuality), "", 3)

                    End With
                Case ShellComponent.ShellCompType.Above_grade_Wall
                    With CType(theShellComponent, Sh_AboveWall)
                        AppendPropertyText("Wall Type", GetEnumDescription(.WallType), "", 3)
                        ' Which layers are listed depends on the wall type. Frame variants share
                        ' siding, sheathing and the structural wall, and the double, stand-off
                        ' and furring variants add a second wall layer. Log walls show the
                        ' diameter and, with furring, the furring layer. Other walls show only
                        ' their library name, and SIPs show the panel insulation.
                        Select Case .WallType
                            Case Sh_AboveWall.AboveWallType.Double_Wall
                                AppendPropertyText("Siding Configuration", GetEnumDescription(.SidingConfig), "", 3)
                                AppendPropertyText("Insul. Sheathing", GetInsulationDescription(.InsulSheathing), "", 3)
                                ' Structural wall text is the framing name from the library
                                ' followed by the spacing. Spacing 24 gives "<name>, 24 inches on
                                ' center".
                                AppendPropertyText("Structural Wall", LookupLibraryValue(.MainWall.FrameType, "Framing", "Name") & _
                                                   ", " & .MainWall.Spacing & " inches on center", "", 3)
                                ' The structural wall's insulation goes on its own line, one level
                                ' deeper, with no caption.
                                AppendPropertyText("", GetInsulationDescription(.MainWall.Insulation), "", 4)
                                AppendPropertyText("Middle Layer", GetInsulationDescription(.MidWall), "", 3)
                                AppendPropertyText("Other Wall", LookupLibraryValue(.OtherWall.FrameType, "Framing", "Name"), "", 3)
                                AppendPropertyText("", GetInsulationDescription(.OtherWall.Insulation), "", 4)
                                AppendPropertyText("Window and door headers are insulated", If(.HasHeaderInsul, "Yes", "No"), "", 3)

                            Case Sh_AboveWall.AboveWallType.Log
                                AppendPropertyText("Log Diameter", .LogDiameter & " inches", "", 3)
                            Case Sh_AboveWall.AboveWallType.Other
                                AppendPropertyText("Wall Construction", LookupLibraryValue(.OtherID, "OtherAboveWall", "Name"), "", 3)
                            Case Sh_AboveWall.AboveWallType.Single_Stud
                                AppendPropertyText("Siding Configuration", GetEnumDescription(.SidingConfig), "", 3)
                                AppendPropertyText("Insul. Sheathing", GetInsulationDescription(.InsulSheathing), "", 3)
                                AppendPropertyText("Structural Wall", LookupLibraryValue(.MainWall.FrameType, "Framing", "Name") & _
                                                   ", " & .MainWall.Spacing & " inches on center", "", 3)
                                AppendPropertyText("", GetInsulationDescription(.MainWall.Insulation), "", 4)
                                AppendPropertyText("Window and door headers are insulated", If(.HasHeaderInsul, "Yes", "No"), "", 3)
                            Case Sh_AboveWall.AboveWallType.Standoff
                                AppendPropertyText("Siding Configuration", GetEnumDescription(.SidingConfig), "", 3)
                                AppendPropertyText("Insul. Sheathing", GetInsulationDescription(.InsulSheathing), "", 3)
                                AppendPropertyText("Structural Wall", LookupLibraryValue(.MainWall.FrameType, "Framing", "Name") & _
                                                   ", " & .MainWall.Spacing & " inches on center", "", 3)
                                AppendPropertyText("", GetInsulationDescription(.MainWall.Insulation), "", 4)
                                AppendPropertyText("Stand-Off Wall", LookupLibraryValue(.OtherWall.FrameType, "Framing", "Name"), "", 3)
                                AppendPropertyText("", GetInsulationDescription(.OtherWall.Insulation), "", 4)
                                AppendPropertyText("Window and door headers are insulated", If(.HasHeaderInsul, "Yes", "No"), "", 3)
                            Case Sh_AboveWall.AboveWallType.Strapped_Log
                                AppendPropertyText("Log Diameter", .LogDiameter & " inches", "", 3)
                                AppendPropertyText("Furring Layer", LookupLibraryValue(.OtherWall.FrameType, "Framing", "Name"), "", 3)
                                AppendPropertyText("", GetInsulationDescription(.OtherWall.Insulation), "", 4)
                            Case Sh_AboveWall.AboveWallType.Strapped_Stud
                                AppendPropertyText("Siding Configuration", GetEnumDescription(.SidingConfig), "", 3)
                                AppendPropertyText("Insul. Sheathing", GetInsulationDescription(.InsulSheathing), "", 3)
                                AppendPropertyText("Structural Wall", LookupLibraryValue(.MainWall.FrameType, "Framing", "Name") & _
                                                   ", " & .MainWall.Spacing & " inches on center", "", 3)
                                AppendPropertyText("", GetInsulationDescription(.MainWall.Insulation), "", 4)
                                AppendPropertyText("Furring Layer", LookupLibraryValue(.OtherWall.FrameType, "Framing", "Name"), "", 3)
                                AppendPropertyText("", GetInsulationDescription(.OtherWall.Insulation), "", 4)
                                AppendPropertyText("Window and door headers are insulated", If(.HasHeaderInsul, "Yes", "No"), "", 3)
                            Case Sh_AboveWall.AboveWallType.Stressed_Skin_Panel
                                AppendPropertyText("Siding Configuration", GetEnumDescription(.SidingConfig), "", 3)
                                AppendPropertyText("Panel Insulation", GetInsulationDescription(.InsulSheathing), "", 3)

                        End Select
                        AppendPropertyText("Insulation Quality", GetEnumDescription(CType(theShellComponent, ShellComponent).InsulQuality), "", 3)
                    End With
                Case ShellComponent.ShellCompType.Below_grade_Floor_Center
                    With CType(theShellComponent, Sh_BelowFloorCenter)
                        ' A distance of 0 prints "On Grade". Any other value prints as stored,
                        ' e.g. 3 gives "3 feet below".
                        If .DistanceBelow = 0 Then
                            AppendPropertyText("Distance to Grade", "On Grade", "", 3)
                        Else
                            AppendPropertyText("Distance to Grade", .DistanceBelow & " feet below", "", 3)
                        End If
                        AppendPropertyText("Center Insulation", GetInsulationDescription(.Insul), "", 3)
                        AppendPropertyText("Insulation Quality", GetEnumDescription(CType(theShellComponent, ShellComponent).InsulQuality), "", 3)
                    End With
                Case ShellComponent.ShellCompType.Below_grade_Floor_Perimeter
                    With CType(theShellComponent, Sh_BelowFloorPerim)
                        ' The slab-edge insulation question appears only for a slab on grade. Both
                        ' perimeter bands (0-2 ft and 2-4 ft) are always listed.
                        If .DistanceBelow = 0 Then
                            AppendPropertyText("Distance to Grade", "On Grade", "", 3)
                            AppendPropertyText("Insulation Covers Slab Perimeter", If(.EdgeInsul, "Yes", "No"), "", 3)
                        Else
                            AppendPropertyText("Distance to Grade", .DistanceBelow & " feet below", "", 3)
                        End If

                        AppendPropertyText("Insulation for 0' to 2' Perimeter", GetInsulationDescription(.Insul_0to2), "", 3)
                        AppendPropertyText("Insulation for 2' to 4' Perimeter", GetInsulationDescription(.Insul_2to4), "", 3)
                        AppendPropertyText("Insulation Quality", GetEnumDescription(CType(theShellComponent, ShellComponent).InsulQuality), "", 3)

                    End With
                Case ShellComponent.ShellCompType.Below_grade_Wall
                    With CType(theShellComponent, Sh_BelowWall)
                        AppendPropertyText("Average Wall Height", .WallHeight, "", 3)
                        ' The top of the wall is described by the sign of GradeDistance, and the
                        ' number prints as stored, so -2 shows as "-2 Ft. Below Grade".
                        Select Case .GradeDistance
                            Case 0
                                AppendPropertyText("Top of wall section", "On Grade", "", 3)
                            Case Is > 0
                                AppendPropertyText("Top of wall section", .GradeDistance & " Ft. Above Grade", "", 3)
                            Case Is < 0
                                AppendPropertyText("Top of wall section", .GradeDistance & " Ft. Below Grade", "", 3)
                        End Select
                        AppendPropertyText("Is a Crawlspace Wall", If(.IsCrawlWall, "Yes", "No"), "", 3)
                        AppendPropertyText("Wall Type", GetEnumDescription(.WallType), "", 3)
                        AppendPropertyText("Insul. Sheathing", GetInsulationDescription(.InsulSheathing), "", 3)
                        ' Masonry details print for Masonry or Strapped_Masonry, and framed details print for
                        ' All_Weather_Wood or Strapped_Masonry. So Strapped_Masonry lists the two sections.
                        If .WallType = Sh_BelowWall.BelowWallType.Masonry Or .WallType = Sh_BelowWall.BelowWallType.Strapped_Masonry Then
                            AppendPropertyText("Masonry Wall", LookupLibraryValue(.Masonry, "Masonry", "Name"), "", 3)
                        End If
                        If .WallType = Sh_BelowWall.BelowWallType.All_Weather_Wood Or .WallType = Sh_BelowWall.BelowWallType.Strapped_Masonry Then
                            ' The doubled quote is an inch mark, so spacing 16 prints as `<name>,
                            ' 16" on center`.
                            AppendPropertyText("Framed Wall", LookupLibraryValue(.FrameSection.FrameType, "Framing", "Name") & ", " & .FrameSection.Spacing & """ on center", "", 3)
                            AppendPropertyText("", GetInsulationDescription(.FrameSection.Insulation), "", 4)
                        End If

                        AppendPropertyText("Insulation Quality", GetEnumDescription(CType(theShellComponent, ShellComponent).InsulQuality), "", 3)
                        ' The area for a below-grade wall comes from GrossArea, since its Size
                        ' input holds a length.
                        AppendPropertyText("Calculated Area, Sq. Ft.", .GrossArea, "#,###.#", 3)
                    End With
                Case ShellComponent.ShellCompType.Cathedral_Ceiling
                    With CType(theShellComponent, Sh_CeilingCathedral)
                        ' Framing fields for a cathedral ceiling are read through a
                        ' Sh_CeilingAttic cast, so the object must be castable to both classes.
                        ' Here non-standard framing is labeled "I-Beam (TJI)".
                        If CType(theShellComponent, Sh_CeilingAttic).FrameType = ShellComponent.FramingType.Standard Then
                            AppendPropertyText("Framing Type", "Standard", "", 3)
                        Else
                            AppendPropertyText("Framing Type", "I-Beam (TJI)", "", 3)
                        End If
                        AppendPropertyText("Framing Spacing", CType(theShellComponent, Sh_CeilingAttic).FrameSpacing & " inches", "", 3)
                        AppendPropertyText("Insulated Sheathing", GetInsulationDescription(CType(theShellComponent, Sh_CeilingAttic).InsulSheathing), "", 3)
                        AppendPropertyText("Bottom Insulation Layer", GetInsulationDescription(CType(theShellComponent, Sh_CeilingAttic).InsideInsul), "", 3)
                        AppendPropertyText("Top Insulation Layer", GetInsulationDescription(CType(theShellComponent, Sh_CeilingAttic).OutsideInsul), "", 3)
                        AppendPropertyText("Insulation Quality", GetEnumDescription(CType(theShellComponent, ShellComponent).InsulQuality), "", 3)
                    End With
                Case ShellComponent.ShellCompType.Ceiling_with_Attic
                    With CType(theShellComponent, Sh_CeilingAttic)
                        ' The same fields as the cathedral case, but here non-standard framing is
                        ' labeled "Energy Truss".
                        If .FrameType = ShellComponent.FramingType.Standard Then
                            AppendPropertyText("Framing Type", "Standard", "", 3)
                        Else
                            AppendPropertyText("Framing Type", "Energy Truss", "", 3)
                        End If
                        AppendPropertyText("Framing Spacing", .FrameSpacing & " inches", "", 3)
                        AppendPropertyText("Insulated Sheathing", GetInsulationDescription(.InsulSheathing), "", 3)
                        AppendPropertyText("Bottom Insulation Layer", GetInsulationDescription(.InsideInsul), "", 3)
                        AppendPropertyText("Top Insulation Layer", GetInsulationDescription(.OutsideInsul), "", 3)
                        AppendPropertyText("Insulation Quality", GetEnumDescription(CType(theShellComponent, ShellComponent).InsulQuality), "", 3)
                    End With
                Case ShellComponent.ShellCompType.External_Door
                    With CType(theShellComponent, Sh_ExternalDoor)
                        AppendPropertyText("Door Type", LookupLibraryValue(.DoorID, "Door", "Name"), "", 3)
                    End With
                Case ShellComponent.ShellCompType.Garage_Door
                    With CType(theShellComponent, Sh_GarageDoor)
                        AppendPropertyText("Door Type", LookupLibraryValue(.DoorID, "Door", "Name"), "", 3)
                        ' Prints "Installed" when the insulating blanket flag is set, otherwise
                        ' "None".
                        AppendPropertyText("Insulating Blanket", If(CType(theShellComponent, Sh_GarageDoor).InsulBlanket, "Installed", "None"), "", 3)
                    End With
                Case ShellComponent.ShellCompType.Window
                    With CType(theShellComponent, Sh_Window)
                        AppendPropertyText("Orientation", GetEnumDescription(.Orientation), "", 3)
                        AppendPropertyText("External Shading", GetEnumDescription(.Shading), "", 3)
                        AppendPropertyText("Glass", LookupLibraryValue(.GlassID, "WindowGlass", "Name"), "", 3)
                        ' A positive certified U-value takes the place of the frame, gap and gas
                        ' details. Otherwise the U-value is worked out as 1/TotalR, e.g. TotalR
                        ' 2.5 gives 0.40. A TotalR of 0, including one reset after a failed
                        ' calculation, prints "N.A." so there is no division by zero.
                        If .CertUValue > 0 Then
                            AppendPropertyText("Certified U-Value", .CertUValue, "0.00", 3)
                        Else
                            AppendPropertyText("Frame", LookupLibraryValue(.FrameID, "WindowFrame", "Name"), "", 3)
                            AppendPropertyText("Spacing Between Layers", GetEnumDescription(.Gap), "", 3)
                            AppendPropertyText("Gas Fill Type", GetEnumDescription(.Gas), "", 3)
                            If CType(theShellComponent, Sh_Window).TotalR <> 0 Then
                                AppendPropertyText("Calculated U-Value", 1 / CType(theShellComponent, Sh_Window).TotalR, "0.00", 3)
                            Else
                                AppendPropertyText("Calculated U-Value", "N.A.", "", 3)
                            End If
                        End If
                        AppendPropertyText("Solar Heat Gain Coefficient (SHGC)", .SHGC(15), "0.00", 3)
                    End With
            End Select

            ' Every component except a window ends with its total R-value, rounded to one decimal.
            If .CompTypeID <> ShellComponent.ShellCompType.Window Then    'Windows display U-value above, other shell components show R-value
                AppendPropertyText("Calculated R-Value", .TotalR, "##0.#", 3)
            End If
            ' The improvement block is written only when NoneOrMissing reports false for its ID.
            ' The caption is the improvement's name from the library.
            If Not NoneOrMissing(.ShellImprovement.ImproveID) Then
                AppendImprovementText(LookupLibraryValue(.ShellImprovement.ImproveID, "ShellImprovement", "Name"), .ShellImprovement, 3)
            End If
        End With


    End Sub

    ''' <summary>
    ''' Writes one space heating system at the given indent. Fuel codes -9 and -99 collapse to a
    ''' single "No System Installed" line. These are the same two ID values that LookupLibraryValue
    ''' maps to "None" and an empty string when a lookup fails.
    ''' </summary>
    Private Sub AppendHeater(ByVal theHeatingSystem As Heater, ByVal BaseIndentLevel As Short, Optional ByVal ShowLoad As Boolean = False)

        If theHeatingSystem.Fuel = -9 Or theHeatingSystem.Fuel = -99 Then
            AppendPropertyText("", "No System Installed", "", BaseIndentLevel)
        Else
            AppendPropertyText("Fuel Type", GetEnumDescription(theHeatingSystem.Fuel), "", BaseIndentLevel)
            ' The equipment name and its library description come from the same library row. The
            ' description goes one level deeper with no caption.
            AppendPropertyText("Equipment Type", LookupLibraryValue(theHeatingSystem.Equip, "SpaceHeatingEquipment", "Name"), "", BaseIndentLevel)
            AppendPropertyText("", LookupLibraryValue(theHeatingSystem.Equip, "SpaceHeatingEquipment", "Description"), "", BaseIndentLevel + 1)
            ' A positive certified AFUE is shown as entered. Otherwise the library's standard AFUE
            ' for that equipment is shown one level deeper.
            If theHeatingSystem.AFUE > 0 Then
                AppendPropertyText("Certified AFUE", theHeatingSystem.AFUE, "", BaseIndentLevel)
            Else
                AppendPropertyText("Standard AFUE", LookupLibraryValue(theHeatingSystem.Equip, "SpaceHeatingEquipment", "AFUE"), "", BaseIndentLevel + 1)
            End If
            If theHeatingSystem.CombustEffic > 0 Then
                AppendPropertyText("Combustion Test Efficiency", theHeatingSystem.CombustEffic, "", BaseIndentLevel)
            End If

            ' Installed upgrade devices are joined with commas, e.g. two installed devices A and B
            ' give "A, B". When none are installed, "None" is printed.
            Dim ImproveString As String = ""
            For Each tDevice As HtrUpgradeDevice In theHeatingSystem.UpgradeDevices
                With tDevice
                    If .Installed Then
                        If ImproveString <> "" Then ImproveString = ImproveString & ", "
                        ImproveString = ImproveString & GetEnumDescription(tDevice.UpgradeType)
                    End If
                End With
            Next
            If ImproveString = "" Then ImproveString = "None"
            AppendPropertyText("Upgrade Devices", ImproveString, "", BaseIndentLevel)

            AppendPropertyText("Heat Distribution", GetEnumDescription(theHeatingSystem.Distribution.DistribType), "", BaseIndentLevel)
            ' Forced air and hydronic systems report the share of distribution in unconditioned
            ' and semi-conditioned space, each with its insulation state. A location of 30 that is
            ' insulated prints "30% in Un-conditioned Space, Insulated".
            If theHeatingSystem.Distribution.DistribType = HtrDistribution.DistributionType.Forced_Air _
            Or theHeatingSystem.Distribution.DistribType = HtrDistribution.DistributionType.Hydronic Then
                AppendPropertyText("", theHeatingSystem.Distribution.LocationPctUnCondx & "% in Un-conditioned Space, " & _
                                   If(theHeatingSystem.Distribution.InsulatedUnCondx, "Insulated", "Not Insulated"), "", BaseIndentLevel + 1)
                AppendPropertyText("", theHeatingSystem.Distribution.LocationPctSemiCondx & "% in Semi-conditioned Space, " & _
                                   If(theHeatingSystem.Distribution.InsulatedSemiCondx, "Insulated", "Not Insulated"), "", BaseIndentLevel + 1)
            End If
            ' Duct quality and the IECC answer apply only to forced air, and the tested leakage
            ' line appears only when a positive test value is stored.
            If theHeatingSystem.Distribution.DistribType = HtrDistribution.DistributionType.Forced_Air Then
                AppendPropertyText("Duct Quality", GetEnumDescription(theHeatingSystem.Distribution.DuctQuality), "", BaseIndentLevel + 1)
                If theHeatingSystem.Distribution.DuctLeakTest > 0 Then
                    AppendPropertyText("Tested duct leakage (cfm)", theHeatingSystem.Distribution.DuctLeakTest, "", BaseIndentLevel + 1)
                End If
                AppendPropertyText("Meets IECC Reduced Leakage Spec", IIf(theHeatingSystem.Distribution.MeetsIECCreducedLeakage, "Yes", "No"), "", BaseIndentLevel + 1)

            End If

            If ShowLoad Then
                AppendPropertyText("Load supplied by this system", GetEnumDescription(theHeatingSystem.Use), "", BaseIndentLevel)
            End If
            ' A replacement shows one improvement named from the HeaterReplacement library. An
            ' upgrade lists every device with a non-zero improvement ID, whether or not that
            ' device is installed.
            Select Case theHeatingSystem.ImproveType
                Case Heater.HtrImproveType.New_System
                    AppendImprovementText(LookupLibraryValue(theHeatingSystem.ImprovementNew.ImproveID, "HeaterReplacement", "Name"), theHeatingSystem.ImprovementNew, BaseIndentLevel)
                Case Heater.HtrImproveType.Uprade_Existing
                    For Each tDevice As HtrUpgradeDevice In theHeatingSystem.UpgradeDevices
                        With tDevice
                            If .ImprovementInfo.ImproveID <> 0 Then
                                AppendImprovementText("Add a " & GetEnumDescription(.UpgradeType), .ImprovementInfo, BaseIndentLevel)
                            End If
                        End With
                    Next
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Writes one hot water heater as its own top-level section. Every heater in the list gets the
    ''' same "Hot Water Heater" heading.
    ''' </summary>
    Private Sub AppendHotWaterHeater(ByVal theDWHheater As DHWheater)
        AppendHeading("Hot Water Heater", 0)

        AppendPropertyText("Fuel Type", GetEnumDescription(theDWHheater.Fuel), "", 1)
        AppendPropertyText("Equipment Type", LookupLibraryValue(theDWHheater.EquipType, "DHWEquipment", "Name"), "", 1)
        AppendPropertyText("", LookupLibraryValue(theDWHheater.EquipType, "DHWEquipment", "Description"), "", 2)
        ' A positive energy factor is shown as entered. Otherwise the library's standard value for
        ' the equipment type is shown one level deeper.
        If theDWHheater.EnergyFactor > 0 Then
            AppendPropertyText("Energy Factor", theDWHheater.EnergyFactor, "", 1)
        Else
            AppendPropertyText("Standard Energy Factor", LookupLibraryValue(theDWHheater.EquipType, "DHWEquipment", "EnergyFactor"), "", 2)
        End If
        If theDWHheater.Blanket Then
            AppendPropertyText("Insulating Water Heater Blanket", "Installed", "", 1)
        End If
        AppendPropertyText("Location", GetEnumDescription(theDWHheater.Location), "", 1)

        ' The replacement improvement is written only when NoneOrMissing reports false for its ID,
        ' and it is named from the DHWReplacement library.
        If Not NoneOrMissing(theDWHheater.ImprovementNew.ImproveID) Then
            AppendImprovementText(LookupLibraryValue(theDWHheater.ImprovementNew.ImproveID, "DHWReplacement", "Name"), theDWHheater.ImprovementNew, 1)
        End If

    End Sub
    ''' <summary>
    ''' Prints the evaluated value, then the entered expression with "~" separators turned into line
    ''' breaks. A trailing "~" is dropped first so no empty last line is left. For example,
    ''' "10*20~5*4~" prints as "10*20" and "5*4" on two lines.
    ''' </summary>
    Private Sub AppendArithExpressionText(ByVal Caption As String, ByVal theExpression As ArithExpression, ByVal IndentLevel As Short)
        AppendPropertyText(Caption, theExpression.Value, "#,##0.#", IndentLevel)
        Dim DisplayExpression As String = theExpression.Expression
        If Right(DisplayExpression, 1) = "~" Then DisplayExpression = Left(DisplayExpression, Len(DisplayExpression) - 1)
        DisplayExpression = Replace(DisplayExpression, "~", vbCrLf)

        ' The expression is echoed only when its text differs from the value's string form, so a
        ' plain entry such as "1200" with value 1200 is not repeated.
        If DisplayExpression <> CStr(theExpression.Value) Then
            AppendPropertyText("", DisplayExpression, "", IndentLevel + 2)
        End If
    End Sub
    ''' <summary>
    ''' Writes an improvement block only when NoneOrMissing reports false for its ID, so callers can
    ''' pass any improvement without checking it first. The detail lines are written one level below
    ''' the caption.
    ''' </summary>
    Private Sub AppendImprovementText(ByVal Caption As String, ByVal SelectedImprovement As ImprovementInputs, ByVal IndentLevel As Short)
        With SelectedImprovement
            If Not NoneOrMissing(.ImproveID) Then
                AppendPropertyText("Improvement to Evalutate", Caption, "", IndentLevel)
                AppendPropertyText("Location", .Location, "", IndentLevel + 1)
                ' The cost adjustment is omitted when it is zero. Otherwise FormatPercent
                ' multiplies it by 100, so 0.1 shows as a ten percent figure.
                If .CostAdj <> 0 Then
                    AppendPropertyText("Cost Adjustment", FormatPercent(.CostAdj), "", IndentLevel + 1)
                End If
                AppendPropertyText("DIY Costs", If(.DIYcost, "Yes", "No"), "", IndentLevel + 1)
                AppendPropertyText("Notes", .Note, "", IndentLevel + 1)
                ' The improvement's own boilerplate selections follow its notes, one level deeper.
                AppendSelectedBoilerplateText(.SelectedBoilerplate, IndentLevel + 1)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Lists boilerplate titles for the selected IDs. The library is opened from the "Snippets"
    ''' folder next to the application on each call.
    ''' </summary>
    Private Sub AppendSelectedBoilerplateText(ByVal SelectedBoilerplate As List(Of String), ByVal IndentLevel As Short)
        If SelectedBoilerplate.Count > 0 Then
            AppendHeading("Selected Boilerplate", IndentLevel)
            ' If opening the library throws, the outer Catch writes one error line in place of all
            ' titles. A failure for a single ID is caught per item, and the raw ID is printed as
            ' unknown so the other titles still appear.
            Try
                Dim theLibrary As BoilerplateLibrary = New BoilerplateLibrary(Path.Combine(My.Application.Info.DirectoryPath, "Snippets"))
                For Each bp_id As String In SelectedBoilerplate
                    Try
                        AppendPropertyText("", theLibrary.Find(Function(x) x.ID = bp_id).Title, "", IndentLevel + 1)
                    Catch
                        AppendPropertyText("Unknown Boilerplate ID", bp_id, "", IndentLevel + 1)
                    End Try
                Next
            Catch
                AppendPropertyText("", "Couldn't open the boilerplate library!", "", IndentLevel + 1)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Dumps every element of the inputs' XML string form, as a tree, below a separator heading.
    ''' </summary>
    Private Sub AppendRawDump(ByVal theHomeInputs As HomeInputs)

        AppendHeading(vbCrLf & vbCrLf & "---- The information below is an automated dump of all inputs from the source file ----" & vbCrLf, 0)

        With RichTextControl
            ' Eleven tab stops spaced 25 apart, so nested element names line up by depth.
            .SelectionTabs = New Integer(10) {25, 50, 75, 100, 125, 150, 175, 200, 225, 250, 275}

            ' Reading starts at the HomeInputs element, and anything before it in the string is
            ' skipped.
            Dim xml As New XmlTextReader(New StringReader(theHomeInputs.ToString))
            xml.ReadToFollowing("HomeInputs")

            While xml.Read()
                ' see if we are at first "real" content
                xml.MoveToContent()
                ' Each element starts a new line with one tab per depth level past 1, e.g. depth 3
                ' gets two tabs. Text or CDATA is appended to the same line after ": ", giving
                ' "Name: value".
                Select Case xml.NodeType
                    Case XmlNodeType.Element
                        RichTextControl.SelectedText = vbCrLf & IIf(xml.Depth > 1, StrDup(xml.Depth - 1, vbTab), "") & xml.Name
                    Case XmlNodeType.Text, XmlNodeType.CDATA
                        RichTextControl.SelectedText = ": " & xml.Value
                End Select
            End While

        End With   ''end of rich text scope


    End Sub

#Region "helper methods"
    ''' <summary>
    ''' Resolves a library ID to one field of a library record. All records of the named library
    ''' class are fetched, excluding test objects, the one with the matching ID is found, and the
    ''' named property is read by reflection and converted to String.
    ''' </summary>
    Public Function LookupLibraryValue(ByVal ID As Long, ByVal LibraryClassName As String, ByVal FieldName As String) As String
        Try
            ' The whole library table is fetched on each call. Nothing is cached between lookups.
            Dim tTable As Object = EnergyUtil.EnergyLibrary().GetEnergyLibraryObjectAllByName(LibraryClassName, AkWarmEnergyLibraryEntities.LibraryEnumerations.IncludeTestObjectsOption.ExcludeTestObjects)
            Dim tRow As Object = FindByID(tTable, ID)
            Return CType(tRow.GetType().GetProperty(FieldName).GetValue(tRow, Nothing), String)
        Catch
            If ID = -9 Then
                Return "None"
            ElseIf ID = -99 Then
                Return ""
            Else
                Return "[Error]"
            End If
        End Try
    End Function


    ''' <summary>
    ''' Filters the list with a Dynamic LINQ text predicate, e.g. ID 42 becomes "ID = 42", so the
    ''' element type must have an ID property. Because the list is passed ByRef, the caller's
    ''' variable is replaced by the filtered list.
    ''' </summary>
    Public Function FindByID(Of T)(ByRef theList As List(Of T), theID As Long)
        theList = theList.AsQueryable().Where("ID = " & theID).ToList()
        ' First throws when nothing matches, and LookupLibraryValue relies on that exception to
        ' reach its fallback text.
        Return theList.First()
    End Function
    ''' <summary>
    ''' Returns the insulation name from the library followed by its thickness. Name "X" with
    ''' thickness 6 gives "X, 6 inches", and a thickness of -99 leaves only "X".
    ''' </summary>
    Private Function GetInsulationDescription(ByVal theInsulation As InsulLayer) As String
        Dim returnValue As String = LookupLibraryValue(theInsulation.InsulID, "Insulation", "Name")
        Dim thickness = If(theInsulation.Thickness <> -99, ", " & theInsulation.Thickness & " inches", "")
        ' Drops the thickness when the name is "None" or empty, so the sentinel IDs never print as
        ' a bare thickness.
        If returnValue = "None" Or returnValue = "" Then thickness = ""
        Return returnValue & thickness
    End Function

#End Region

End Class
