Imports System.Windows.Forms.Control
Imports AkWarmCalc
Imports BoilerplateLib
Imports AkWarmEnergyLibraryEntities
Imports AkWarmEnergyLibrary
Imports AkWarmReporting.ReportGeneration

Partial Public Class Home
    Inherits Form

    ''' <summary>
    ''' A single area calculator dialog is created as a field initializer, so it already exists when
    ''' the constructor body below starts running.
    ''' </summary>
    Friend AreaCalculatorDialog As New AreaCalculator2

    ''' <summary>
    ''' Builds the window around an existing project in this order: choose the energy library, call
    ''' SetActiveEnergyLibrary, create the controls, bind them to the project's inputs, then run the
    ''' dependent updates. The parameter is ByRef, but the constructor only reads it and never
    ''' reassigns the caller's variable.
    ''' </summary>
    Public Sub New(ByRef newAkWarmProject As AkWarmCalc.Project)

        ' The wait cursor stays on through the whole setup and is turned off only around the
        ' dialogs and at the very end. DoEvents lets the cursor change show before the long work
        ' blocks the message loop.
        Application.UseWaitCursor = True 'cursor, please...
        Application.DoEvents()

        ' The project must be stored first, because every later step reads it, including the
        ' library choice and the data bindings.
        ThisAkWarmProject = newAkWarmProject
        ' Inside this block, a leading dot means HmInputs. The inner With further down temporarily
        ' changes that to the Rater object.
        With ThisAkWarmProject.Hm.HmInputs 'make the short hand variable 
            ' The library date saved with the project drives the choice below. If it is already
            ' the newest library, it is used with no questions. Otherwise the best match is chosen
            ' using both this date and the calculator version that saved the file.
            Dim projectLibDate As Date = ThisAkWarmProject.ModifiedVersionInfo.LibraryVersion
            'Set the active library:
            If LibraryUtil.IsNewestLibrary(projectLibDate) Then
                'Have the newest library -- Set to active
                _ActiveEnergyLibraryVersion = LibraryUtil.NewestEnergyLibrary.LibDate
            Else
                'This file was saved with an older version of the library, or one created from a later version of AkWarmCalc.
                'Use this function to find the closest match
                Dim libInfo As LibraryUtil.EnergyLibraryInfo = LibraryUtil.BestAvailableLibrary(projectLibDate, ThisAkWarmProject.ModifiedVersionInfo.AkWarmCalcVersion)

                ' RequestedIsNewer (saved with a newer library than any installed) is the only
                ' match quality that produces a warning without a choice. Every other match
                ' quality goes to the dialog branch and lets the user pick.
                If libInfo.MatchQuality = LibraryUtil.LibMatch.RequestedIsNewer Then
                    'This would indicate a version of warm saved the file. If a newer AkWarm was released after this library was created
                    'warm files saved to the newer library would require a version of AkWarm aware of the library
                    Application.UseWaitCursor = False
                    ' The wait cursor is turned off before the modal message box so the user gets
                    ' a normal pointer while reading it. The saved date is shown with
                    ' ToShortDateString, so its format follows the current culture.
                    MsgBox("This file was last saved with a newer AkWarm library (" & _
                           ThisAkWarmProject.ModifiedVersionInfo.LibraryVersion.ToShortDateString & _
                           ") than you have installed on your computer. You may find inconsistent results using your current library. We recommend closing the file and downloading the newest version of AkWarm before continuing.", MsgBoxStyle.Exclamation)
                    ' Even after the warning, the closest installed match is used, not the newest
                    ' library. The user cannot override this.
                    _ActiveEnergyLibraryVersion = libInfo.LibDate
                Else
                    'Ask the user whether to use the newest library even though it will create an extra revision, or the older library to stick with the
                    'version it was saved with
                    Dim askWhichLib As New WhichLibraryDialog
                    ' The dialog receives three dates: the one saved in the project, the newest
                    ' installed library, and the closest match. For example, a file saved under an
                    ' older library, with a closer match available than the newest, will show all
                    ' three.
                    askWhichLib.OldLibDate = projectLibDate
                    askWhichLib.CurrentLibDate = LibraryUtil.NewestEnergyLibrary.LibDate
                    askWhichLib.MatchingLibDate = libInfo.LibDate
                    ' The cursor must be normal before ShowDialog, because the modal dialog waits
                    ' for user input.
                    Application.UseWaitCursor = False
                    ' ShowDialog blocks here until the dialog closes, so LibToUse is read only
                    ' after the user has finished with it.
                    askWhichLib.ShowDialog()
                    ' Only the Old choice keeps the closest-match library. Any other value of
                    ' LibToUse, including whatever the dialog leaves when closed without a choice,
                    ' falls through to the newest library.
                    If askWhichLib.LibToUse = WhichLibraryDialog.LibraryVintage.Old Then
                        _ActiveEnergyLibraryVersion = libInfo.LibDate
                    Else
                        ' Choosing the newest library means the project will be calculated against
                        ' a different library than the one it was saved with.
                        _ActiveEnergyLibraryVersion = LibraryUtil.NewestEnergyLibrary.LibDate
                    End If
                    ' Its result has already been copied into _ActiveEnergyLibraryVersion.
                    ' Disposed once shown: Mono's finalizer of an undisposed shown dialog ends the program.
                    askWhichLib.Dispose()
                End If
            End If

            ' The wait cursor comes back for the rest of construction, which includes
            ' SetActiveEnergyLibrary, InitializeComponent and all the binding calls.
            Application.UseWaitCursor = True 'back to waiting

            'Set up the Rate Calculator's languge proxies
            SetActiveEnergyLibrary()

            InitializeComponent()

            ' The binding sources are assigned only after InitializeComponent has created them.
            ' The "Home" entries below name HmInputs members; for example, RatingType is also read
            ' directly as .RatingType.
            BindingToHome.DataSource = ThisAkWarmProject.Hm.HmInputs
            ' The hot water heaters, space heaters and shell components are lists with sources of
            ' their own. This lets the "DHWheater", "Heater" and "ShellComponent" controls below
            ' work against those lists instead of against the single HmInputs object.
            BindingToDHWHeaters.DataSource = .DHWheaters
            BindingToHeaters.DataSource = .SpaceHeaters
            BindingToShellComponents.DataSource = .ShellComponents

            ' Each call passes the control, its help text, a source name, a property path, an
            ' optional "Enum" marker, an enum type name, a help page and a current value. These
            ' address and location fields pass empty strings and Nothing for the enum-related
            ' parts.
            SetControlProperties(txtHomeAddr, "Enter Physical Address of the Home being Rated.", "Home", "HomeAddr", "", "", "html\address.htm", Nothing)
            SetControlProperties(txtHomeZip, "Enter Zip Code of the Area where the Home is Located.  Enter five digits.", "Home", "HomeZip", "", "", "html\zip_code.htm", Nothing)
            SetControlProperties(ComboBoxHomeCity, "Enter the City where the Home is Located.", "Home", "HomeCity", "", "", "html\home_location.htm", Nothing)
            SetControlProperties(txtHomeState, "Enter the state where the home is located.", "Home", "HomeState", "", "", "html\home_location.htm", Nothing)

            ' The reference city list is filled before the control is bound. It holds only cities
            ' where Active is true and FuelOnly is false, sorted by Name, with ValueShort as the
            ' field each item contributes.
            ListControl_SetListDatasource(cboReferenceCity, GetEnergyLibraryEntitiesList("City", "Active = True and FuelOnly = False", "Name"), Nothing, "ValueShort", "")
            SetControlProperties(cboReferenceCity, "Select the City with the Closest Fuel Costs, Construction Costs, and Weather.", "Home", "ReferenceCity", "", "", "html\database_reference_city.htm", Nothing)
            SetControlProperties(cboGasUtility, "Select the Natural Gas Utility that Serves the Area where the Home is Located.", "Home", "GasUtility", "", "", "html\utility.htm", Nothing)
            SetControlProperties(cboElectricUtility, "Select the Electric Utility that serves this Home.", "Home", "ElectricUtility", "", "", "html\utility.htm", Nothing)
            ' The utility combo boxes are bound first. Their lists are then filled from the
            ' reference city currently in the project, because the available utilities depend on
            ' that city.
            SetUtilityComboBoxLists(.ReferenceCity)

            ' ClientAddrSame is bound like the other fields. The mailing address boxes that follow
            ' are bound whether or not the box is checked.
            SetControlProperties(chkSameAsHome, "Check this Box if the Client's Mailing Address is the Same as the Home's Physical Address.", "Home", "ClientAddrSame", "", "", "html\client_mailing_address.htm", Nothing)
            SetControlProperties(txtClientAddr1, "First line of the Client's Mailing Address.", "Home", "ClientAddr1", "", "", "html\client_mailing_address.htm", Nothing)
            SetControlProperties(txtClientAddr2, "Second line of the Client's Mailing Address.", "Home", "ClientAddr2", "", "", "html\client_mailing_address.htm", Nothing)
            SetControlProperties(txtClientZip, "Enter the Zip Code of the Client's Mailing Address.  Enter 5 digits.", "Home", "ClientZip", "", "", "html\client_mailing_address.htm", Nothing)
            SetControlProperties(txtClientCity, "Enter City of the Client's Mailing Address.", "Home", "ClientCity", "", "", "html\client_mailing_address.htm", Nothing)
            SetControlProperties(txtClientState, "Enter State of the Client's Mailing Address.", "Home", "ClientState", "", "", "html\client_mailing_address.htm", Nothing)
            SetControlProperties(txtClientPhone, "Enter the Client's Phone Number.", "Home", "ClientPhone", "", "", "html\client_mailing_address.htm", Nothing)

            SetControlProperties(txtClientFirst, "Enter Client's First Name.", "Home", "ClientFirst", "", "", "html\client_name.htm", Nothing)
            SetControlProperties(txtClientLast, "Enter Client's Last Name.", "Home", "ClientLast", "", "", "html\client_name.htm", Nothing)
            SetControlProperties(txtClientFirst2, "Enter Second Client's First Name.", "Home", "ClientFirst2", "", "", "html\client_name.htm", Nothing)
            SetControlProperties(txtClientLast2, "Enter Second Client's Last Name.", "Home", "ClientLast2", "", "", "html\client_name.htm", Nothing)
            SetControlProperties(TextBoxClientEmail, "Enter the Client's Email Address.", "Home", "ClientEmail", "", "", "html\client_mailing_address.htm", Nothing)
            ' The enum type name uses the CLR "+" separator, meaning RateType is declared inside
            ' HomeInputs. The current .RatingType value is passed as the last argument.
            SetControlProperties(cboRatingType, "Select the Type of Energy Rating.", "Home", "RatingType", "Enum", "HomeInputs+RateType", "html\rating_type.htm", .RatingType)
            ' The date picker binds to RatingDateTime, a single value that carries the rating
            ' date.
            SetControlProperties(DateTimePickerRatingDate, "Enter Date that Rating/Assessment Occurred.  Click the icon on the right to display a Pop-up Calendar.", "Home", "RatingDateTime", "", "", "html\date.htm", Nothing)
            SetControlProperties(txtID, "Enter an ID Number for the Rating/Assessment.  Can be Left Blank.", "Home", "ID", "", "", "html\id_number.htm", Nothing)

            'RATER INFO:
            SetControlProperties(ButtonSaveRaterToDefaults, "Select to Edit Name/Address Information about the Rater/User.", "", "", "", "", "html\rater_user_information.htm", Nothing)
            ' Dotted paths such as "Rater.FirstLastName" bind to a property of an object held by
            ' HmInputs, not to a direct member of HmInputs.
            SetControlProperties(TextBoxRaterName, "Enter the user/rater's name.", "Home", "Rater.FirstLastName", "", "", "html\rater_user_information.htm", Nothing)
            SetControlProperties(TextBoxRaterCompany, "Enter the user/rater's company.", "Home", "Rater.Company", "", "", "html\rater_user_information.htm", Nothing)
            SetControlProperties(TextBoxRaterAddress, "Enter the rater's address.", "Home", "Rater.Address", "", "", "html\rater_user_information.htm", Nothing)
            SetControlProperties(TextBoxRaterCityStateZip, "Enter the rater's city, state and zip.", "Home", "Rater.CityStateZip", "", "", "html\rater_user_information.htm", Nothing)
            SetControlProperties(TextBoxRaterPhone, "Enter the rater's phone number.", "Home", "Rater.Phone", "", "", "html\rater_user_information.htm", Nothing)
            SetControlProperties(TextBoxRaterFax, "Enter the rater's fax number.", "Home", "Rater.Fax", "", "", "html\rater_user_information.htm", Nothing)
            SetControlProperties(TextBoxRaterEmail, "Enter the rater's email address.", "Home", "Rater.Email", "", "", "html\rater_user_information.htm", Nothing)

            ' From here until End With, a leading dot refers to the Rater object instead of
            ' HmInputs.
            With ThisAkWarmProject.Hm.HmInputs.Rater()
                ' Defaults are filled in only for a project with no file name whose rater name is
                ' blank. A saved file, or one that already has a rater name, keeps its own rater
                ' details. Because And is not short-circuiting, both conditions are always
                ' evaluated.
                If ThisAkWarmProject.FileName = "" And .FirstLastName = "" Then
                    ' All seven rater fields are copied from the user's saved settings, so a new
                    ' project starts with the rater details stored in My.Settings.
                    .FirstLastName = My.Settings.RaterFirstLastName
                    .Company = My.Settings.RaterCompany
                    .Address = My.Settings.RaterAddress
                    .CityStateZip = My.Settings.RaterCityStateZip
                    .Phone = My.Settings.RaterPhone
                    .Fax = My.Settings.RaterFax
                    .Email = My.Settings.RaterEmail
                End If
            End With

            ' These two notes boxes bind to separate properties, SOLNORIANotes and HomeownerNotes.
            ' The help text marks which of them ends up on the printed rating.
            SetControlProperties(RichTextBoxSOLNORIANotes, "Enter any Notes to SOLNORIA.  These will Not be Printed on the Rating.", "Home", "SOLNORIANotes", "", "", "html\general_notes_about_rating_and_home.htm", Nothing)
            SetControlProperties(RichTextBoxHomeownerNotes, "Enter any Notes to the Homeowner.  These Will be Printed on the Rating.", "Home", "HomeownerNotes", "", "", "html\general_notes_about_rating_and_home.htm", Nothing)
            ' The general boilerplate selection binds to SelectedGeneralBoilerplate in the same
            ' way a plain field would be bound.
            SetControlProperties(BoilerplateSelectionControlGeneral, "Select any general boilerplate items that should be included in the report for this home.", "Home", "SelectedGeneralBoilerplate", "", "", "html\general_notes_about_rating_and_home.htm", Nothing)

            ' The occupant count and the annual fuel and electric costs bind to plain numeric
            ' properties on HmInputs.
            SetControlProperties(NumericTextBoxOccupants, "Enter the Number of People who live in this Home.", "Home", "Occupants", "", "", "html\number_of_occupants.htm", Nothing)
            SetControlProperties(NumericTextBoxFuelCost, "Enter the Actual Annual Fuel Cost for the Home from the Homeowner's Fuel Bills.", "Home", "FuelCost", "", "", "html\actual_energy_costs.htm", Nothing)
            SetControlProperties(NumericTextBoxElectricCost, "Enter the Actual Annual Electricity Cost for the Home from the Homeowner's Utility Bills.", "Home", "ElectricCost", "", "", "html\actual_energy_costs.htm", Nothing)
            ' The unit location and house type combo boxes follow the "Enum" pattern, passing
            ' their nested enum types and the current .UnitLoc and .HouseType values.
            SetControlProperties(cboUnitLoc, "Full Height means that the Unit Extends from the Ground to the Top-Floor Ceiling of the Building.", "Home", "UnitLoc", "Enum", "HomeInputs+UnitLocation", "html\house_type.htm", .UnitLoc)
            SetControlProperties(cboHouseType, "Select the House Type.", "Home", "HouseType", "Enum", "HomeInputs+HomeType", "html\house_type.htm", .HouseType)
            ' The expression controls accept arithmetic text. For example, entering 24 * 40 means
            ' an area of 960 sq. ft.
            SetControlProperties(ArithExpressionControlCommonWallArea, "Area of the common wall in sq. ft. Expressions like 24 * 40 are valid.", "Home", "CommonWallArea", "", "", "html\heated_floor_area_square_feet.htm", Nothing)
            SetControlProperties(ArithExpressionControlFloorArea, "Floor Area of the Living space in Sq. Feet, not counting the Garage. Expressions like 24 * 40 are valid.", "Home", "FloorArea", "", "", "html\heated_floor_area_square_feet.htm", Nothing)
            SetControlProperties(ArithExpressionControlGarageArea, "Floor Area of the garage in Sq. Feet. Expressions like 24 * 40 are valid.", "Home", "GarageArea", "", "", "html\heated_floor_area_square_feet.htm", Nothing)
            SetControlProperties(txtMobileSN, "Enter the Serial Number of the Mobile Home.  Leave Blank if Not Known.", "Home", "MobileSN", "", "", "html\house_type.htm", Nothing)

            SetControlProperties(NumericTextBoxBedrooms, "Enter the Number of Bedrooms in the Home.", "Home", "Bedrooms", "", "", "html\number_of_bedrooms.htm", Nothing)
            SetControlProperties(NumericTextBoxYearBuilt, "Enter the Year that this Home was Built.  Leave Blank if Not Known.", "Home", "YearBuilt", "", "", "html\year_built.htm", Nothing)
            ' The LivingUnits and YearBuilt boxes are numeric text boxes; the help text allows
            ' YearBuilt to be left blank.
            SetControlProperties(NumericTextBoxLivingUnits, "Enter the Number of Separate Living Units in this Building.", "Home", "LivingUnits", "", "", "html\house_type.htm", Nothing)

            ' The radio groups pass the enum type name and the current value, but leave the "Enum"
            ' marker empty, unlike the combo boxes above.
            SetControlProperties(RadioGroupBoxOccupancy, "Indicates Owner-Occupied or Rental.", "Home", "OccupancyType", "", "HomeInputs+Occupancy", "html\ownership_status.htm", .OccupancyType)
            SetControlProperties(RadioGroupBoxWindshielding, "The amount of wind shielding.", "Home", "WindShielding", "", "HomeInputs+WindShield", "html\wind_shielding.htm", .WindShielding)
            SetControlProperties(cmdShieldHelp, "Click for help on windshielding.", "", "", "", "", "html\wind_shielding.htm", Nothing)

            ' The ventilation type comes from an enum nested in VentilationSystem and is bound
            ' through the VentilationSys path on HmInputs.
            SetControlProperties(RadioGroupBoxVentilationSystemType, "Type of Ventilation System.", "Home", "VentilationSys.VentType", "", "VentilationSystem+VentilationType", "html\ventilation_system_type.htm", .VentilationSys.VentType)
            SetControlProperties(RadioGroupBoxBlowerTestOrEst, "Indicates whether Energy ACH is from Test or Estimated.", "Home", "EnBlowerTestOrEst", "", "HomeInputs+EnergyACHsource", "html\air_tightness.htm", .EnBlowerTestOrEst)
            ' The controllable, maximum flow and balanced settings are all sub-properties of
            ' VentilationSys.
            SetControlProperties(CheckBoxVentSystemIsControllable, "Does the system have controls to operate at less than maximum flow, e.g. clock timer, speed controller, or humidistat?", "Home", "VentilationSys.IsControllable", "", "", "html\ventilation_system_type.htm", Nothing)
            SetControlProperties(NumericTextBoxVentSystemMaxFlowRate, "Maximum flow rate of the ventilation system in CFM.", "Home", "VentilationSys.MaxFlow", "", "", "html\ventilation_system_type.htm", Nothing)
            SetControlProperties(CheckBoxVentSystemIsBalanced, "Checked if the system is Balanaced Type with Supply and Exhaust Fans", "Home", "VentilationSys.BalancedFlowSys", "", "", "html\ventilation_system_type.htm", Nothing)

            ' The air leakage improvement control binds to AirImprovement and then gets a Yes/No
            ' list from UI_YesNo. The "air" category tag marks its boilerplate.
            SetControlProperties(ImprovementInputsControlAirLeakage, "Evaluate an Air Tightening Improvement?", "Home", "AirImprovement", "", "", "html\air_leakage_improvements.htm", Nothing)
            ListControl_SetEnumDatasource(ImprovementInputsControlAirLeakage, GetType(UI_YesNo), "", Nothing, True)
            ImprovementInputsControlAirLeakage.BoilerplateCategory = "air"

            ' The ventilation improvement control gets the "vent" boilerplate tag but no Yes/No
            ' list here.
            SetControlProperties(ImprovementInputsControlVentilationImprovements, "Evaluate a Ventilation Improvement?", "Home", "VentilationSys.VentImprovement", "", "", "html\Ventilation Improvements.htm", Nothing)
            ImprovementInputsControlVentilationImprovements.BoilerplateCategory = "vent"
            ' The handler is called directly with Nothing for both sender and event arguments, so
            ' the ventilation improvement options are set once before any user event has fired.
            UpdateVentImprovementOptions(Nothing, Nothing)


            ' The air reduction is a CFM at 50 Pa figure, and the air cost is the price of the
            ' tightening work.
            SetControlProperties(NumericTextBoxAirReduction, "Enter the CFM at 50 Pa Reduction in Air Leakage that will Occur after Air Tightening Work.", "Home", "AirReduction", "", "", "html\air_leakage_improvements.htm", Nothing)
            SetControlProperties(NumericTextBoxAirCost, "Enter the Cost to Perform the Air Tightening Work.", "Home", "AirCost", "", "", "html\air_leakage_improvements.htm", Nothing)
            ' The blower door CFM50, the enclosed volume expression (for example 24 * 48 * 8 =
            ' 9216 cubic feet) and the ceiling height are all bound before the next step.
            SetControlProperties(NumericTextBoxCFM50, "Enter the Blower Door CFM at 50 Pascals of Pressure.", "Home", "CFM50", "", "", "html\Blower Door Test.htm", Nothing)
            SetControlProperties(ArithExpressionControlEnVolume, "Enter the Home's Enclosed Volume (cubic feet). Expressions like 24 * 48 * 8 are valid.", "Home", "EnVolumeExpression", "", "", "html\heated_volume_calculations.htm", Nothing)
            SetControlProperties(NumericUpDownCeilingHeight, "Enter the Height of the Top Floor's Ceiling above the Ground.", "Home", "CeilingHeight", "", "", "html\average_height.htm", Nothing)
            ' The ACH50 update runs with Nothing arguments only after CFM50 and the volume are
            ' bound, so it starts from the project's saved values.
            UpdateACH50(Nothing, Nothing)

            ' This is the only control here using the "ShellComponent" source name, for the
            ' ShellImprovement property.
            SetControlProperties(ImprovementInputsControlShellComponent, "Select the shell improvement measure.", "ShellComponent", "ShellImprovement", "", "", "html\improvement_options_1.htm", Nothing)

            SetControlProperties(cboHeaterFuel, "Fuel type for the heating system.", "Heater", "Fuel", "", "", "html\fuel_type_1.htm", Nothing)
            ' The fuel enum is loaded by its assembly-qualified name, with "[None]" passed as the
            ' extra entry text. Type.GetType returns Nothing if that name cannot be resolved.
            ListControl_SetEnumDatasource(cboHeaterFuel, Type.GetType("AkWarmCalc.HomeInputs+FuelType, AkWarmCalc"), "[None]", Nothing, True)
            SetControlProperties(HeaterSelectionControlSpaceHeater, "Select the space heating equipment.", "Heater", "Equip", "", "", "html\equipment_type_1.htm", Nothing)

            ' The combustion efficiency and AFUE bind under "Heater". The help text allows AFUE to
            ' be left blank.
            SetControlProperties(NumericTextBoxCombustEffic, "Enter the Combustion Test Efficiency in % if a Test was Done.", "Heater", "CombustEffic", "", "", "html\steady_state_efficiency_test.htm", Nothing)
            SetControlProperties(NumericTextBoxAFUE, "Enter the AFUE of the Heating System from GAMA if it is Available.  Can be Left Blank.", "Heater", "AFUE", "", "", "html\certified_afue.htm", Nothing)

            ' Unlike the other enum radio groups, the setback group passes Nothing as its current
            ' value.
            SetControlProperties(RadioGroupBoxNightSetbackThermostat, "Indicates extent of Temperature Setback in home.", "Home", "HtgSetpoint.Setback", "", "Setpoint+SetbackExtent", "html\night_setback_thermostat.htm", Nothing)

            ' The setback thermostat improvement uses the same Yes/No list as the air improvement,
            ' with the "setback" boilerplate tag.
            SetControlProperties(ImprovementInputsControlHeaterSetback, "Evaluate a Setback Thermostat Improvement.", "Home", "HtgSetpoint.ImpTherm", "", "", "html\night_setback_thermostat.htm", Nothing)
            ListControl_SetEnumDatasource(ImprovementInputsControlHeaterSetback, GetType(UI_YesNo), "", Nothing, True)
            ImprovementInputsControlHeaterSetback.BoilerplateCategory = "setback"

            ' The heating setpoint is reached through HtgSetpoint, the same object that holds
            ' Setback and ImpTherm.
            SetControlProperties(NumericTextBoxHtgSetpoint, "Enter the Heating Thermostat Setting for the Home in degrees Fahrenheit.", "Home", "HtgSetpoint.SetpointTemp", "", "", "html\heating_thermostat_setpoint.htm", Nothing)

            ' The heater load, the improvement type and the new heater options all bind under
            ' "Heater", with no current value passed.
            SetControlProperties(RadioGroupBoxHeaterLoad, "Select the amount of heating load supplied by this Heating System.", "Heater", "Use", "", "Heater+HeaterUse", "html\secondary_heating_system.htm", Nothing)
            SetControlProperties(RadioGroupBoxHeaterImprovementType, "Select the type of heating system improvement.", "Heater", "ImproveType", "", "", "html\heating_system_improvements.htm", Nothing)
            SetControlProperties(ImprovementInputsControlNewHeater, "New Heating System Improvement Options.", "Heater", "ImprovementNew", "", "", "html\heating_system_improvements.htm", Nothing)

            ' The blanket, energy factor, equipment, fuel and location fields bind under
            ' "DHWheater".
            SetControlProperties(chkBlanket, "Check this Box if an Insulating Water Heater Blanket has been added to the Water Heater.", "DHWheater", "Blanket", "", "", "html\insulating_water_heater_blanket.htm", Nothing)
            SetControlProperties(NumericTextBoxEnergyFactor, "Enter the Energy Factor for the DHW Heater from GAMA, if Available.  Can be Left Blank.", "DHWheater", "EnergyFactor", "", "", "html\energy_factor_from_gama.htm", Nothing)
            SetControlProperties(HeaterSelectionControlDHW, "", "DHWheater", "EquipType", "", "", "html\equipment_type_2.htm", Nothing)
            SetControlProperties(ComboBoxDHWFuelType, "Fuel type of the DHW heater.", "DHWheater", "Fuel", "", "", "html\fuel_type_2.htm", Nothing)
            ' The hot water fuel list reuses the same FuelType enum as the space heater, but its
            ' extra entry reads "No Water Heater".
            ListControl_SetEnumDatasource(ComboBoxDHWFuelType, Type.GetType("AkWarmCalc.HomeInputs+FuelType, AkWarmCalc"), "No Water Heater", Nothing, True)
            ' Other appliance use, range fuel and dryer fuel are home-level values, so they bind
            ' under "Home" and not "DHWheater".
            SetControlProperties(RadioGroupBoxMiscElectricUse, "Level of Other Appliance usage.", "Home", "OtherUse", "", "HomeInputs+OtherUseLevel", "html\other_major_appliances.htm", Nothing)
            SetControlProperties(RadioGroupBoxDHWLocation, "Location of DHW heater.", "DHWheater", "Location", "", "HomeInputs+LocationCondx", "html\location_of_water_heater.htm", Nothing)
            SetControlProperties(RadioGroupBoxRange, "Fuel for cooking range.", "Home", "RangeFuel", "", "HomeInputs+FuelType", "html\other_major_appliances.htm", Nothing)
            SetControlProperties(RadioGroupBoxDryer, "Fuel for clothes dryer.", "Home", "DryerFuel", "", "HomeInputs+FuelType", "html\other_major_appliances.htm", Nothing)

            ' The hot water improvement binds to the heater's ImprovementNew and is tagged "dhw"
            ' for boilerplate.
            SetControlProperties(ImprovementInputsControlDHW, "New DHW Heater Improvement.", "DHWheater", "ImprovementNew", "", "", "html\Waterheating Improvements.htm", Nothing)
            ImprovementInputsControlDHW.BoilerplateCategory = "dhw"

            ' The cooling fields are spread over two objects: CoolingSys holds presence, SEER and
            ' distribution, while the setpoint lives under CoolingSetpoint.
            SetControlProperties(CheckBoxCoolingSystemIsPresent, "Is a cooling system installed?", "Home", "CoolingSys.IsPresent", "", "", "html\Cooling.htm", Nothing)
            SetControlProperties(NumericTextBoxCoolingSystemSetpoint, "Enter the cooling system thermostat setpoint in degrees Farenheit.", "Home", "CoolingSetpoint.SetpointTemp", "", "", "html\Cooling.htm", Nothing)
            SetControlProperties(NumericTextBoxCoolingSystemSEER, "Enter the seasonal energy efficiency ratio for the cooling system", "Home", "CoolingSys.PlantSEER", "", "", "html\Cooling.htm", Nothing)

            SetControlProperties(ComboBoxCoolingSystemDistributionType, "Enter the distribution type for the cooling system", "Home", "CoolingSys.Distribution.DistribType", "", "", "html\Cooling.htm", Nothing)
            ' The distribution type enum is nested in HtrDistribution and is listed with an empty
            ' extra entry.
            ListControl_SetEnumDatasource(ComboBoxCoolingSystemDistributionType, Type.GetType("AkWarmCalc.HtrDistribution+DistributionType, AkWarmCalc"), "", Nothing, True)

            ' The conditioned-space and IECC reduced leakage flags are nested under
            ' CoolingSys.Distribution.
            SetControlProperties(CheckBoxCoolingSystemDistributionInConditionedSpace, "Check if all of the cooling system distribution components are in conditioned space", "Home", "CoolingSys.Distribution.InCondxSpace", "", "", "html\Cooling.htm", Nothing)
            SetControlProperties(CheckBoxCoolingSystemDistributionMeetsIECCReducedLeakageSpec, "Check if the cooling system distribution system meets the IECC Reduced leakage spec.", "Home", "CoolingSys.Distribution.MeetsIECCreducedLeakage", "", "", "html\Cooling.htm", Nothing)

            ' The wait cursor is cleared here, the last step, after every control has been bound.
            Application.UseWaitCursor = False 'whew, we made it! Give yourself a pat on the back!
        End With

    End Sub


End Class
