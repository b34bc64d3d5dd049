Imports System.ApplicationException
Imports System.IO
Imports Microsoft.VisualBasic.FileSystem
Imports AkWarmCalc.Project
Imports AkWarmCalc.Heater

Public Class OldFileDefs

    ' This is in-line code that will read an akwarm file in the old "pre-.Net" format.
    ' It matches with the 2.0.g27 release.

    Private Shared LongString As String = "****************************************************************************************************"

    Public Structure str_T
        ''' <summary>
        ''' Wrapping the string in a structure makes FileGet read it as a variable-length string
        ''' with a two-byte length count in front of the characters, rather than as a fixed run of
        ''' characters.
        ''' </summary>
        Public s As String
    End Structure


    ''' <summary>
    ''' Reads the whole file front to back in one fixed field order and builds a new Project from
    ''' it. Each helper call consumes exactly its own bytes, so every read, including the ones whose
    ''' results are thrown away, must stay in place and keep its size, or every later field shifts.
    ''' Any exception during the read goes to the caller, and the Finally block still closes the
    ''' file handle.
    ''' </summary>
    Public Shared Function ReadOldAkWarmFile(ByVal FileName As String) As Project

        ' These ACM file defs are used in reading an old version of an .ACM file.

        Dim WS As Project
        ' Holds the version details that are written into the project; it is taken from the new
        ' project and then copied onward with Clone.
        Dim vv As VersionInfo
        Dim fh As Integer
        ' These are scratch values: they hold switch codes and shorts that are read and not kept,
        ' and rtgWkSht1 is also the counter for the space-heater loop.
        Dim rtgWkSht1 As Integer, rtgWkSht2 As Integer
        Dim ModsProgVerNum As Single, ModsProgVerNum2 As Integer
        Dim LibraryDate As Single
        Dim tempStr As String
        ' IfPntSavAv only takes in values that must be read to move past them; nothing keeps what
        ' it holds.
        Dim IfPntSavAv As Single
        ' ImpMaxSavAv holds the stored air-change figure until the volume expression has been
        ' read, because CFM50 needs both values.
        Dim ImpMaxSavAv As Single
        ' ModsCmpCnt is the number of improvement records at the end of the file; it is read
        ' before the totals blocks that come ahead of those records.
        Dim ModsCmpCnt As Short

        ' The project is created before the Try, so the Finally block only ever deals with the
        ' file handle.
        WS = New Project

        Try
            'Open fles to read
            fh = FreeFile()
            ' Binary mode gives raw sequential access: each FileGet starts where the previous one
            ' ended, beginning at the first byte.
            FileOpen(fh, FileName, OpenMode.Binary)

            'ACM_VERSION data
            tempStr = FGetStringFixed(fh, 15)
            ' This four-byte value must be read to reach the program version that follows it.
            LibraryDate = FGetSingle(fh)
            ModsProgVerNum = FGetSingle(fh)

            '
            '**************** added:
            '
            ModsProgVerNum2 = FGetInteger(fh)

            WS.FileName = FileName
            ' The version object is filled in here, and ModifiedVersionInfo and the energy
            ' results' CalcVersionInfo then each receive a Clone of it.
            vv = WS.OriginalVersionInfo()
            vv.AppName = "AkWarm"
            vv.AppVersion = ModsProgVerNum.ToString
            ' The stored version number is a Single, and its last digit becomes a letter;
            ' rtgWkSht1 takes that digit through VB's implicit string-to-integer conversion.
            rtgWkSht1 = Microsoft.VisualBasic.Right(vv.AppVersion, 1)
            ' The last character is replaced by the letter at that position in the alphabet; for
            ' example, 2.3 becomes "2.3", then the digit 3 gives Chr(Asc("a") + 2) = "c", so the
            ' result is "2.c".
            vv.AppVersion = Microsoft.VisualBasic.Left(vv.AppVersion, vv.AppVersion.Length - 1) & Chr(Asc("a") + rtgWkSht1 - 1)
            ' The calc version text copies the app version text just built, so the two always
            ' match for imported files.
            vv.AkWarmCalcVersion = vv.AppVersion
            ' The four-byte integer is read as an OLE Automation date serial, which counts whole
            ' days.
            vv.LibraryVersion = Date.FromOADate(ModsProgVerNum2)
            WS.ModifiedVersionInfo = vv.Clone()
            WS.Hm.EnrgResults.CalcVersionInfo = vv.Clone()
            ' This only drops the local reference; the clones already handed out are unaffected.
            vv = Nothing


            'ACM_DEFINE - referencing viewer
            rtgWkSht1 = FGetShort(fh) 'read switch
            ' Together with the read above, this consumes two short switch values that are not
            ' kept.
            rtgWkSht2 = FGetShort(fh)

            '
            '************************************************************

            WS.Hm.HmInputs.ClientLast = FGetString(fh)
            WS.Hm.HmInputs.ClientFirst = FGetString(fh)
            WS.Hm.HmInputs.HomeAddr = FGetString(fh)
            ' The stored string has only the part after a fixed two-digit prefix, which is added
            ' here; for example, a stored "501" becomes "99501".
            WS.Hm.HmInputs.HomeZip = "99" & FGetString(fh)
            WS.Hm.HmInputs.HomeCity = FGetString(fh)
            WS.Hm.HmInputs.HomeState = FGetString(fh)
            ' The city and the two utilities are stored as short numeric IDs, not as names.
            WS.Hm.HmInputs.ReferenceCity = FGetShort(fh)
            WS.Hm.HmInputs.ElectricUtility = FGetShort(fh)
            WS.Hm.HmInputs.GasUtility = FGetShort(fh)
            ' Booleans in this format are stored as shorts, and any nonzero value counts as True;
            ' the same test is used for every flag below.
            WS.Hm.HmInputs.ClientAddrSame = (FGetShort(fh) <> 0)
            WS.Hm.HmInputs.ClientAddr1 = FGetString(fh)
            WS.Hm.HmInputs.ClientAddr2 = FGetString(fh)
            WS.Hm.HmInputs.ClientZip = FGetString(fh)
            WS.Hm.HmInputs.ClientCity = FGetString(fh)
            WS.Hm.HmInputs.ClientState = FGetString(fh)
            WS.Hm.HmInputs.ClientPhone = FGetString(fh)
            WS.Hm.HmInputs.RatingPoints = FGetSingle(fh)
            ' The rating timestamp is an eight-byte OLE Automation date.
            WS.Hm.HmInputs.RatingDateTime = Date.FromOADate(FGetDouble(fh))
            WS.Hm.HmInputs.ID = FGetString(fh)
            ' The short code is cast straight to the enum, so whatever stored number it holds
            ' becomes the enum value.
            WS.Hm.HmInputs.RatingType = CType(FGetShort(fh), HomeInputs.RateType)
            ' This short is read only so that the rater fields after it line up.
            rtgWkSht1 = FGetShort(fh)  'added 1/25/95
            WS.Hm.HmInputs.Rater.FirstLastName = FGetString(fh)
            WS.Hm.HmInputs.Rater.Company = FGetString(fh)
            WS.Hm.HmInputs.Rater.Address = FGetString(fh)
            WS.Hm.HmInputs.Rater.CityStateZip = FGetString(fh)
            WS.Hm.HmInputs.Rater.Phone = FGetString(fh)
            WS.Hm.HmInputs.Rater.Fax = FGetString(fh)
            ' Another short is read only to reach the rater ID.
            rtgWkSht2 = FGetShort(fh)

            WS.OfficialRaterID = FGetShort(fh)
            ' Every imported file is marked official, whatever the stored data says.
            WS.IsOfficial = True

            WS.Hm.HmInputs.Occupants = FGetSingle(fh)
            ' Occupancy, house type and unit location are all stored as short codes and cast to
            ' their enums.
            WS.Hm.HmInputs.OccupancyType = CType(FGetShort(fh), HomeInputs.Occupancy)
            WS.Hm.HmInputs.HouseType = CType(FGetShort(fh), HomeInputs.HomeType)
            WS.Hm.HmInputs.UnitLoc = CType(FGetShort(fh), HomeInputs.UnitLocation)
            WS.Hm.HmInputs.MobileSN = FGetString(fh)
            WS.Hm.HmInputs.LivingUnits = FGetShort(fh)
            WS.Hm.HmInputs.YearBuilt = FGetString(fh)
            ' The floor area is stored as a four-byte integer and kept as expression text; for
            ' example, 1850 becomes "1850".
            WS.Hm.HmInputs.FloorArea.Expression = FGetInteger(fh).ToString
            WS.Hm.HmInputs.Bedrooms = FGetShort(fh)
            WS.Hm.HmInputs.WindShielding = CType(FGetShort(fh), HomeInputs.WindShield)
            WS.Hm.HmInputs.Mass = CType(FGetShort(fh), HomeInputs.ThermalMass)
            ' Both energy costs are stored as four-byte integers.
            WS.Hm.HmInputs.ElectricCost = FGetInteger(fh)
            WS.Hm.HmInputs.FuelCost = FGetInteger(fh)
            ' Trim strips the padding that the stored note text may carry.
            WS.Hm.HmInputs.SOLNORIANotes = FGetString(fh).Trim
            WS.Hm.HmInputs.HomeownerNotes = FGetString(fh).Trim
            WS.Hm.HmInputs.CeilingHeight = FGetSingle(fh)
            WS.Hm.HmInputs.EnBlowerTestOrEst = CType(FGetShort(fh), HomeInputs.EnergyACHsource)
            ' This air-change figure is held until the volume arrives two fields later.
            ImpMaxSavAv = FGetSingle(fh)
            ' The expression must be assigned before its Value is used in the next statement.
            WS.Hm.HmInputs.EnVolumeExpression.Expression = FGetString(fh)
            ' CFM50 is the air changes per hour times the volume, divided by 60 minutes; for
            ' example, 5 × 12000 / 60 gives 1000.
            WS.Hm.HmInputs.CFM50 = CSng(ImpMaxSavAv * WS.Hm.HmInputs.EnVolumeExpression.Value / 60)
            WS.Hm.HmInputs.VentilationSys.VentType = CType(FGetShort(fh), VentilationSystem.VentilationType)
            ' The stored improvement ID for air tightening goes into the air-improvement inputs.
            WS.Hm.HmInputs.AirImprovement.ImproveID = FGetShort(fh) 'ImpVentTighten
            WS.Hm.HmInputs.AirReduction = FGetSingle(fh) ' RtgAirReduction
            WS.Hm.HmInputs.AirCost = FGetSingle(fh)
            WS.Hm.HmInputs.HtgSetpoint.SetpointTemp = FGetSingle(fh)
            ' The setback extent is a short code cast to Setpoint.SetbackExtent.
            WS.Hm.HmInputs.HtgSetpoint.Setback = CType(FGetShort(fh), Setpoint.SetbackExtent)
            WS.Hm.HmInputs.HtgSetpoint.ImpTherm.ImproveID = FGetShort(fh)
            WS.Hm.HmInputs.HtgSetpoint.ImpTherm.CostAdj = FGetSingle(fh)
            WS.Hm.HmInputs.HtgSetpoint.ImpTherm.DIYcost = (FGetShort(fh) <> 0)

            ' An 8-character fixed block and a counted string follow each improvement entry; they
            ' are read only to step past them.
            FGetStringFixed(fh, 8)
            FGetString(fh)

            ' There are exactly two space-heater records, at indexes 0 and 1, and each has the
            ' same layout.
            For rtgWkSht1 = 0 To 1
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Fuel = CType(FGetShort(fh), HomeInputs.FuelType)
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Equip = FGetShort(fh)
                ' This short is a set of bit flags for upgrades already fitted, and each set bit
                ' marks one device installed; for example, 192 (128 + 64) marks both the vent
                ' damper and the modulating aquastat.
                rtgWkSht2 = FGetShort(fh)
                ' A nonzero result of And converts to True, so only the tested bit matters.
                If (rtgWkSht2 And 128) Then
                    WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).UpgradeDeviceFromType(HtrUpgradeDevice.Upgrade.VentDamper).Installed = True
                End If
                If (rtgWkSht2 And 64) Then
                    WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).UpgradeDeviceFromType(HtrUpgradeDevice.Upgrade.ModulatingAquastat).Installed = True
                End If
                If (rtgWkSht2 And 32) Then
                    WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).UpgradeDeviceFromType(HtrUpgradeDevice.Upgrade.FlameRetentionBurner).Installed = True
                End If
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).AFUE = FGetSingle(fh)
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).CombustEffic = FGetSingle(fh)
                ' The heater use is a short code cast to Heater.HeaterUse.
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Use = CType(FGetShort(fh), Heater.HeaterUse)

                ' Distribution data comes right after the heater fields: a type, two location
                ' percentages, two insulation flags, the duct quality and a duct leak test value.
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Distribution.DistribType = CType(FGetShort(fh), HtrDistribution.DistributionType)
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Distribution.LocationPctUnCondx = FGetSingle(fh)
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Distribution.LocationPctSemiCondx = FGetSingle(fh)
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Distribution.InsulatedUnCondx = (FGetShort(fh) <> 0)
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Distribution.InsulatedSemiCondx = (FGetShort(fh) <> 0)
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Distribution.DuctQuality = CType(FGetShort(fh), HtrDistribution.DuctLeakageQuality)
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Distribution.DuctLeakTest = FGetSingle(fh)

                ' These 12 bytes are skipped to reach the improvement type.
                FGetStringFixed(fh, 12)
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).ImproveType = CType(FGetShort(fh), HtrImproveType)
                ' The replacement-heater improvement is stored as an ID, a cost adjustment and a
                ' DIY flag.
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).ImprovementNew.ImproveID = FGetShort(fh)
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).ImprovementNew.CostAdj = FGetSingle(fh)
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).ImprovementNew.DIYcost = (FGetShort(fh) <> 0)
                ' As with every improvement entry, an 8-character block and a counted string
                ' follow and are skipped.
                FGetStringFixed(fh, 8)
                FGetString(fh)
                Dim InstalledUpgrade As ImprovementInputs
                ' There are always six upgrade slots, and the slot index x maps by position onto
                ' HtrUpgradeDevice.Upgrade; a slot is read in full even when it is empty.
                For x As Integer = 0 To 5
                    InstalledUpgrade = New ImprovementInputs
                    InstalledUpgrade.ImproveID = FGetShort(fh)
                    InstalledUpgrade.CostAdj = FGetSingle(fh)
                    InstalledUpgrade.DIYcost = (FGetShort(fh) <> 0)
                    FGetStringFixed(fh, 8)
                    FGetString(fh)
                    ' Only slots with a nonzero ID are attached to a device; empty slots leave the
                    ' device's improvement info as it is.
                    If InstalledUpgrade.ImproveID <> 0 Then
                        InstalledUpgrade.ImproveID = -1 ' it must be installed, but what "improvement" will be calculated automatically
                        WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).UpgradeDeviceFromType(CType(x, HtrUpgradeDevice.Upgrade)).ImprovementInfo = InstalledUpgrade
                    End If
                Next
                ' A 16-character block and a counted string come before the heater's output
                ' values.
                FGetStringFixed(fh, 16)
                FGetString(fh)
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Output.AFUEdefault = FGetSingle(fh)
                ' The equipment efficiency is read to move past it and is not stored.
                FGetSingle(fh) ' EquipEffic
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Output.AuxPowerPct = FGetSingle(fh) '01/01/95
                WS.Hm.HmInputs.SpaceHeaters(rtgWkSht1).Output.HPType = CType(FGetShort(fh), Heater_out.HeatPumpType)
                ' Six groups of three Singles plus 8 characters follow each heater; they are read
                ' only so that the next heater or the hot-water data lines up.
                For x As Integer = 0 To 5
                    FGetSingle(fh)
                    FGetSingle(fh)
                    FGetSingle(fh)
                    FGetStringFixed(fh, 8)
                Next
            Next

            ' Only the first water heater is filled; the format holds a single hot-water record.
            WS.Hm.HmInputs.DHWheaters(0).Fuel = CType(FGetShort(fh), HomeInputs.FuelType)
            WS.Hm.HmInputs.DHWheaters(0).EquipType = FGetShort(fh)
            WS.Hm.HmInputs.DHWheaters(0).EnergyFactor = FGetSingle(fh)
            WS.Hm.HmInputs.DHWheaters(0).Blanket = (FGetShort(fh) <> 0)
            WS.Hm.HmInputs.DHWheaters(0).Location = CType(FGetShort(fh), DHWheater.DHWlocation)
            WS.Hm.HmInputs.DHWheaters(0).ImprovementNew.ImproveID = FGetShort(fh)
            WS.Hm.HmInputs.DHWheaters(0).ImprovementNew.CostAdj = FGetSingle(fh)
            WS.Hm.HmInputs.DHWheaters(0).ImprovementNew.DIYcost = (FGetShort(fh) <> 0)
            ' The improvement's 8-character block and counted string, then a 12-character block
            ' and another counted string, are skipped before the output values.
            FGetStringFixed(fh, 8)
            FGetString(fh)                'not for persisting, makes debugging prob.
            FGetStringFixed(fh, 12)
            FGetString(fh)                'not for persisting, makes debugging prob.
            WS.Hm.HmInputs.DHWheaters(0).Output.EFDefault = FGetSingle(fh)
            WS.Hm.HmInputs.DHWheaters(0).Output.RecoveryEffic = FGetSingle(fh)
            ' The tank flag is read before TankR, which follows it.
            WS.Hm.HmInputs.DHWheaters(0).Output.HasTank = (FGetShort(fh) <> 0)
            WS.Hm.HmInputs.DHWheaters(0).Output.TankR = FGetSingle(fh)
            WS.Hm.HmInputs.DHWheaters(0).Output.HPType = CType(FGetShort(fh), Heater_out.HeatPumpType)

            ' Other-use level and the range and dryer fuels are short codes cast to their enums.
            WS.Hm.HmInputs.OtherUse = CType(FGetShort(fh), HomeInputs.OtherUseLevel)
            WS.Hm.HmInputs.RangeFuel = CType(FGetShort(fh), HomeInputs.FuelType)
            WS.Hm.HmInputs.DryerFuel = CType(FGetShort(fh), HomeInputs.FuelType)
            ' User fuel prices start with a short city ID and then hold six Singles in a fixed
            ' fuel order.
            WS.Hm.HmInputs.UserFuelPr.CityID = FGetShort(fh)
            WS.Hm.HmInputs.UserFuelPr.Propane = FGetSingle(fh)
            WS.Hm.HmInputs.UserFuelPr.Oil1 = FGetSingle(fh)
            WS.Hm.HmInputs.UserFuelPr.Oil2 = FGetSingle(fh)
            WS.Hm.HmInputs.UserFuelPr.Birch = FGetSingle(fh)
            WS.Hm.HmInputs.UserFuelPr.Spruce = FGetSingle(fh)
            WS.Hm.HmInputs.UserFuelPr.Coal = FGetSingle(fh)

            ' A 50-character block and six counted strings lie between the fuel prices and the
            ' shell data, and they are read only to step past them.
            FGetStringFixed(fh, 50)

            Dim NumShPnts As Short
            FGetString(fh)
            FGetString(fh)
            FGetString(fh)
            FGetString(fh)
            FGetString(fh)
            FGetString(fh)

            'New statement added to get num shell points
            IfPntSavAv = FGetSingle(fh)

            ' If the count is zero or negative, the shell loop does not run, and reading continues
            ' at the results.
            NumShPnts = FGetShort(fh)

            Dim ID As Short
            Dim Itmcdt As ShellComponent.ShellCompType
            Dim sc As ShellComponent
            Dim wall As Sh_AboveWall
            Dim awall As Sh_BelowWall
            Dim ExtDoor As Sh_ExternalDoor
            Dim GarDoor As Sh_GarageDoor
            Dim window As Sh_Window
            Dim ceiling As Sh_CeilingAttic
            Dim aflr As Sh_AboveFloor
            Dim bflr As Sh_BelowFloorPerim
            Dim bstr As Sh_BelowFloorCenter

            ' Each shell record is: an ID, a type code, a name, a temperature code, a size
            ' expression, then a type-specific block, then an improvement entry and output values.
            ' Every type-specific block plus its padding takes 60 bytes; for example, a window has
            ' seven shorts and one Single, which is 18 bytes, plus 42 bytes of padding.
            For cc As Integer = 1 To NumShPnts
                sc = Nothing
                ID = FGetShort(fh)   'One Line Needed For this i-sys Item
                Itmcdt = CType(FGetShort(fh), ShellComponent.ShellCompType)
                ' The type code decides which component class is created, and the same code
                ' chooses the field layout below.
                Select Case Itmcdt
                    Case ShellComponent.ShellCompType.Above_grade_Wall
                        sc = New Sh_AboveWall
                    Case ShellComponent.ShellCompType.Below_grade_Wall
                        sc = New Sh_BelowWall
                    Case ShellComponent.ShellCompType.External_Door
                        sc = New Sh_ExternalDoor
                    Case ShellComponent.ShellCompType.Garage_Door : sc = New Sh_GarageDoor
                    Case ShellComponent.ShellCompType.Window : sc = New Sh_Window
                    Case ShellComponent.ShellCompType.Ceiling_with_Attic : sc = New Sh_CeilingAttic
                    Case ShellComponent.ShellCompType.Cathedral_Ceiling : sc = New Sh_CeilingCathedral
                    Case ShellComponent.ShellCompType.Above_grade_Floor : sc = New Sh_AboveFloor
                    Case ShellComponent.ShellCompType.Below_grade_Floor_Perimeter : sc = New Sh_BelowFloorPerim
                    Case ShellComponent.ShellCompType.Below_grade_Floor_Center : sc = New Sh_BelowFloorCenter
                    ' An unknown type code stops the import; the file is still closed by the
                    ' Finally block, and the exception reaches the caller.
                    Case Else : Throw New System.ApplicationException("Illegal Shell Component type")
                End Select
                ' These common fields come right after the type code for every component type.
                sc.ID = ID
                sc.CompTypeID = Itmcdt
                sc.IDname = FGetString(fh)
                sc.Temp = CType(FGetShort(fh), ShellComponent.IndoorTemp)
                sc.Size.Expression = FGetString(fh)

                Select Case Itmcdt
                    Case ShellComponent.ShellCompType.Above_grade_Wall
                        ' Above Wall
                        wall = DirectCast(sc, Sh_AboveWall)
                        wall.WallType = CType(FGetShort(fh), Sh_AboveWall.AboveWallType)
                        wall.HasHeaderInsul = (FGetShort(fh) <> 0)
                        wall.LogDiameter = FGetSingle(fh)
                        wall.SidingConfig = CType(FGetShort(fh), Sh_AboveWall.SidingConfiguration)
                        wall.InsulSheathing.InsulID = FGetShort(fh)
                        wall.InsulSheathing.Thickness = FGetSingle(fh)
                        wall.MainWall.FrameType = FGetShort(fh)
                        wall.MainWall.Spacing = FGetShort(fh)
                        wall.MainWall.Insulation.InsulID = FGetShort(fh)
                        wall.MainWall.Insulation.Thickness = FGetSingle(fh)
                        wall.MidWall.Thickness = FGetSingle(fh)
                        wall.MidWall.InsulID = FGetShort(fh)
                        wall.OtherWall.FrameType = FGetShort(fh)
                        wall.OtherWall.Spacing = FGetShort(fh)
                        wall.OtherWall.Insulation.InsulID = FGetShort(fh)
                        wall.OtherWall.Insulation.Thickness = FGetSingle(fh)
                        wall.OtherID = FGetShort(fh)
                        sc.InsulQuality = CType(FGetShort(fh), EnergyUtil.InsulationQuality)
                        FGetStringFixed(fh, 14)
                    Case ShellComponent.ShellCompType.Below_grade_Wall
                        ' Below Wall
                        awall = DirectCast(sc, Sh_BelowWall)
                        awall.WallHeight = FGetSingle(fh)
                        awall.GradeDistance = FGetSingle(fh)
                        awall.WallType = CType(FGetShort(fh), Sh_BelowWall.BelowWallType)
                        awall.InsulSheathing.InsulID = FGetShort(fh)
                        awall.InsulSheathing.Thickness = FGetSingle(fh)
                        awall.Masonry = FGetShort(fh)
                        awall.FrameSection.FrameType = FGetShort(fh)
                        awall.FrameSection.Spacing = FGetShort(fh)
                        awall.FrameSection.Insulation.InsulID = FGetShort(fh)
                        awall.FrameSection.Insulation.Thickness = FGetSingle(fh)
                        sc.InsulQuality = CType(FGetShort(fh), EnergyUtil.InsulationQuality)
                        FGetStringFixed(fh, 30)
                    Case ShellComponent.ShellCompType.External_Door
                        ' The door reads two shorts, which is 4 bytes, plus 56 bytes of padding.
                        ExtDoor = DirectCast(sc, Sh_ExternalDoor)
                        ExtDoor.DoorID = FGetShort(fh)
                        ExtDoor.Leakage = CType(FGetShort(fh), ShellComponent.LeakageAmount)
                        FGetStringFixed(fh, 56)
                    Case ShellComponent.ShellCompType.Garage_Door
                        ' The garage door reads three shorts, which is 6 bytes, plus 54 bytes of
                        ' padding.
                        GarDoor = DirectCast(sc, Sh_GarageDoor)
                        GarDoor.DoorID = FGetShort(fh)
                        GarDoor.InsulBlanket = (FGetShort(fh) <> 0)
                        GarDoor.Leakage = CType(FGetShort(fh), ShellComponent.LeakageAmount)
                        FGetStringFixed(fh, 54)
                    Case ShellComponent.ShellCompType.Window
                        ' Window
                        window = DirectCast(sc, Sh_Window)
                        window.Orientation = CType(FGetShort(fh), Sh_Window.SurfaceOrientation)
                        window.Shading = CType(FGetShort(fh), Sh_Window.ExternalShading)
                        window.GlassID = FGetShort(fh)
                        window.CertUValue = FGetSingle(fh)
                        window.FrameID = FGetShort(fh)
                        window.Gap = CType(FGetShort(fh), Sh_Window.GasGap)
                        window.Gas = CType(FGetShort(fh), Sh_Window.GasType)
                        window.Leakage = CType(FGetShort(fh), ShellComponent.LeakageAmount)
                        FGetStringFixed(fh, 42)
                    ' Both ceiling kinds share one layout, so for a cathedral ceiling the
                    ' DirectCast needs Sh_CeilingCathedral to be an Sh_CeilingAttic, or else an
                    ' InvalidCastException is thrown.
                    Case ShellComponent.ShellCompType.Ceiling_with_Attic, ShellComponent.ShellCompType.Cathedral_Ceiling
                        'Attic/"ceiling"
                        ceiling = DirectCast(sc, Sh_CeilingAttic)
                        ceiling.FrameType = CType(FGetShort(fh), ShellComponent.FramingType)
                        ceiling.FrameSpacing = FGetShort(fh)
                        ceiling.InsulSheathing.InsulID = FGetShort(fh)
                        ceiling.InsulSheathing.Thickness = FGetSingle(fh)
                        ceiling.InsideInsul.InsulID = FGetShort(fh)
                        ceiling.InsideInsul.Thickness = FGetSingle(fh)
                        ceiling.OutsideInsul.InsulID = FGetShort(fh)
                        ceiling.OutsideInsul.Thickness = FGetSingle(fh)
                        sc.InsulQuality = CType(FGetShort(fh), EnergyUtil.InsulationQuality)
                        ' The ceiling's 6 shorts and 3 Singles take 24 bytes, plus 36 bytes of
                        ' padding.
                        FGetStringFixed(fh, 36)
                    Case ShellComponent.ShellCompType.Above_grade_Floor
                        ' Raised floor
                        aflr = DirectCast(sc, Sh_AboveFloor)
                        aflr.Exposure = CType(FGetShort(fh), Sh_AboveFloor.FloorExposure)
                        aflr.FrameType = CType(FGetShort(fh), ShellComponent.FramingType)
                        aflr.InsulSheathing.InsulID = FGetShort(fh)
                        aflr.InsulSheathing.Thickness = FGetSingle(fh)
                        aflr.InsideInsul.InsulID = FGetShort(fh)
                        aflr.InsideInsul.Thickness = FGetSingle(fh)
                        aflr.OutsideInsul.InsulID = FGetShort(fh)
                        aflr.OutsideInsul.Thickness = FGetSingle(fh)
                        sc.InsulQuality = CType(FGetShort(fh), EnergyUtil.InsulationQuality)
                        ' The raised floor uses the same 24-byte layout shape as the ceiling, plus
                        ' 36 bytes of padding.
                        FGetStringFixed(fh, 36)
                    Case ShellComponent.ShellCompType.Below_grade_Floor_Perimeter
                        ' Below floor
                        bflr = DirectCast(sc, Sh_BelowFloorPerim)
                        bflr.DistanceBelow = FGetSingle(fh)
                        bflr.EdgeInsul = (FGetShort(fh) <> 0)
                        bflr.Insul_0to2.InsulID = FGetShort(fh)
                        bflr.Insul_0to2.Thickness = FGetSingle(fh)
                        bflr.Insul_2to4.InsulID = FGetShort(fh)
                        bflr.Insul_2to4.Thickness = FGetSingle(fh)
                        sc.InsulQuality = CType(FGetShort(fh), EnergyUtil.InsulationQuality)
                        ' The perimeter floor reads 4 shorts and 3 Singles, which is 20 bytes,
                        ' plus 40 bytes of padding.
                        FGetStringFixed(fh, 40)
                    Case ShellComponent.ShellCompType.Below_grade_Floor_Center
                        bstr = DirectCast(sc, Sh_BelowFloorCenter)
                        bstr.DistanceBelow = FGetSingle(fh)
                        bstr.Insul.InsulID = FGetShort(fh)
                        bstr.Insul.Thickness = FGetSingle(fh)
                        sc.InsulQuality = CType(FGetShort(fh), EnergyUtil.InsulationQuality)
                        ' The center floor reads 2 shorts and 2 Singles, which is 12 bytes, plus
                        ' 48 bytes of padding.
                        FGetStringFixed(fh, 48)
                End Select


                ' The improvement entry has the same shape as the heater improvements: an ID, a
                ' cost adjustment and a DIY flag, then skipped blocks.
                sc.ShellImprovement.ImproveID = FGetShort(fh)   'Futures
                sc.ShellImprovement.CostAdj = FGetSingle(fh)
                sc.ShellImprovement.DIYcost = (FGetShort(fh) <> 0)
                FGetStringFixed(fh, 8)
                FGetString(fh) ' sh.CapCost    'filled during retrieval routine
                FGetStringFixed(fh, 12)
                FGetString(fh)                'not used for persisting, makes debugging prob.
                ' The output values are read in a fixed order; the second and the last are
                ' discarded.
                sc.Output.GrossArea = FGetSingle(fh)
                IfPntSavAv = FGetSingle(fh)
                sc.Output.Comp1R = FGetSingle(fh)
                sc.Output.Comp2R = FGetSingle(fh)
                sc.Output.TotalR = FGetSingle(fh)
                sc.Output.SHGC = FGetSingle(fh)
                IfPntSavAv = FGetSingle(fh) 'sh.ShOutput.Reserved2
                ' A component is added only after its whole record has been read, so a failure
                ' partway through never leaves a half-filled component in the list.
                WS.Hm.HmInputs.ShellComponents.Add(sc)
            Next

            ' The rating results and energy results follow the last shell record directly.
            WS.Hm.RateResults.RatingPoints = FGetSingle(fh)
            WS.Hm.RateResults.RatingStars = FGetSingle(fh)
            WS.Hm.EnrgResults.CO2 = FGetSingle(fh)
            WS.Hm.EnrgResults.EnergyCost = FGetSingle(fh)
            WS.Hm.EnrgResults.CostByComponent.Floor = FGetSingle(fh)
            WS.Hm.EnrgResults.CostByComponent.WallDoor = FGetSingle(fh)
            WS.Hm.EnrgResults.CostByComponent.Window = FGetSingle(fh)
            WS.Hm.EnrgResults.CostByComponent.Ceiling = FGetSingle(fh)
            WS.Hm.EnrgResults.CostByComponent.Air = FGetSingle(fh)
            WS.Hm.EnrgResults.CostByComponent.HeatingSystem = FGetSingle(fh)
            WS.Hm.EnrgResults.CostByComponent.DHW = FGetSingle(fh)
            WS.Hm.EnrgResults.CostByComponent.Appliances = FGetSingle(fh)
            ' Eight Singles are read here only to move past them before the cost by end use.
            IfPntSavAv = FGetSingle(fh)    ' Reserved4
            IfPntSavAv = FGetSingle(fh)    ' Reserved5
            IfPntSavAv = FGetSingle(fh)    ' Reserved6
            IfPntSavAv = FGetSingle(fh)    ' Reserved7
            IfPntSavAv = FGetSingle(fh)    ' Reserved8
            IfPntSavAv = FGetSingle(fh)    ' Reserved9
            IfPntSavAv = FGetSingle(fh)    ' Reserved10
            IfPntSavAv = FGetSingle(fh)    ' Reserved11

            WS.Hm.EnrgResults.CostByEndUse.Space = FGetSingle(fh)
            WS.Hm.EnrgResults.CostByEndUse.DHW = FGetSingle(fh)
            WS.Hm.EnrgResults.CostByEndUse.Appliances = FGetSingle(fh)

            WS.Hm.EnrgResults.SpaceFuel.Electric = FGetSingle(fh)
            WS.Hm.EnrgResults.SpaceFuel.Gas = FGetSingle(fh)
            WS.Hm.EnrgResults.SpaceFuel.Propane = FGetSingle(fh)
            WS.Hm.EnrgResults.SpaceFuel.Oil1 = FGetSingle(fh)
            WS.Hm.EnrgResults.SpaceFuel.Oil2 = FGetSingle(fh)
            WS.Hm.EnrgResults.SpaceFuel.Birch = FGetSingle(fh)
            WS.Hm.EnrgResults.SpaceFuel.Spruce = FGetSingle(fh)
            WS.Hm.EnrgResults.SpaceFuel.Coal = FGetSingle(fh)

            WS.Hm.EnrgResults.DHWFuel.Electric = FGetSingle(fh)
            WS.Hm.EnrgResults.DHWFuel.Gas = FGetSingle(fh)
            WS.Hm.EnrgResults.DHWFuel.Propane = FGetSingle(fh)
            WS.Hm.EnrgResults.DHWFuel.Oil1 = FGetSingle(fh)
            WS.Hm.EnrgResults.DHWFuel.Oil2 = FGetSingle(fh)
            WS.Hm.EnrgResults.DHWFuel.Birch = FGetSingle(fh)
            WS.Hm.EnrgResults.DHWFuel.Spruce = FGetSingle(fh)
            WS.Hm.EnrgResults.DHWFuel.Coal = FGetSingle(fh)

            WS.Hm.EnrgResults.AppFuel.Electric = FGetSingle(fh)
            WS.Hm.EnrgResults.AppFuel.Gas = FGetSingle(fh)
            WS.Hm.EnrgResults.AppFuel.Propane = FGetSingle(fh)
            WS.Hm.EnrgResults.AppFuel.Oil1 = FGetSingle(fh)
            WS.Hm.EnrgResults.AppFuel.Oil2 = FGetSingle(fh)
            WS.Hm.EnrgResults.AppFuel.Birch = FGetSingle(fh)
            WS.Hm.EnrgResults.AppFuel.Spruce = FGetSingle(fh)
            WS.Hm.EnrgResults.AppFuel.Coal = FGetSingle(fh)

            ' The garage size is stored as a short.
            WS.Hm.EnrgResults.GarageSize = FGetShort(fh)

            WS.Hm.EnrgResults.AvgR.FloorR = FGetSingle(fh)
            WS.Hm.EnrgResults.AvgR.FloorHasGroundR = (FGetShort(fh) <> 0)

            WS.Hm.EnrgResults.AvgR.WallDoorR = FGetSingle(fh)
            WS.Hm.EnrgResults.AvgR.WallHasGroundR = (FGetShort(fh) <> 0)

            WS.Hm.EnrgResults.AvgR.WindowR = FGetSingle(fh)
            ' A short is read and discarded; it must still be consumed before CeilingR.
            IfPntSavAv = FGetShort(fh)     'Used for pointer and the set sign of it for modified condition

            WS.Hm.EnrgResults.AvgR.CeilingR = FGetSingle(fh)
            ' Another short is read and discarded before the window-to-wall ratio.
            IfPntSavAv = FGetShort(fh)   '  used for sign setting

            WS.Hm.EnrgResults.WinWallRatio = FGetSingle(fh)
            WS.Hm.EnrgResults.SouthWinArea = FGetSingle(fh)

            WS.Hm.EnrgResults.NaturalACH = FGetSingle(fh)
            WS.Hm.EnrgResults.HtgSysEffic = FGetSingle(fh)
            WS.Hm.EnrgResults.DHWenergyFactor = FGetSingle(fh)

            WS.Hm.EnrgResults.VentMsgGiven = (FGetShort(fh) <> 0)


            ' Reserved9 is a "fails bees" flag stored here for DBASE1 compatability (from old 'CavityR
            WS.Hm.RateResults.FailsBEES = (FGetShort(fh) <> 0)

            ' A 50-character block and a counted string come before the general improvement note.
            FGetStringFixed(fh, 50)
            FGetString(fh)
            WS.Hm.HmInputs.GeneralImprovementNote = FGetString(fh).Trim
            ' The improvement count is read here, but the records themselves come only after the
            ' two totals blocks and the spacers.
            ModsCmpCnt = FGetShort(fh)
            ' Each totals block holds ten Singles in the same order.
            WS.Hm.ImpResults.TotalsCostEffective.InstallCost = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsCostEffective.SavingsAnnual = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsCostEffective.SavingsPV = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsCostEffective.MaintCostPV = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsCostEffective.BCratio = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsCostEffective.EnergyCost = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsCostEffective.RatingPoints = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsCostEffective.CO2 = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsCostEffective.RatingPtIncrease = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsCostEffective.CO2reduction = FGetSingle(fh)

            ' A 24-character block and a counted string separate the cost-effective totals from
            ' the all-improvements totals.
            FGetStringFixed(fh, 24)
            FGetString(fh)  'Totals (NOT CostEffective)
            WS.Hm.ImpResults.TotalsAll.InstallCost = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsAll.SavingsAnnual = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsAll.SavingsPV = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsAll.MaintCostPV = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsAll.BCratio = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsAll.EnergyCost = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsAll.RatingPoints = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsAll.CO2 = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsAll.RatingPtIncrease = FGetSingle(fh)
            WS.Hm.ImpResults.TotalsAll.CO2reduction = FGetSingle(fh)

            ' These spacers must be consumed before the first improvement record.
            FGetStringFixed(fh, 24)
            FGetString(fh) ' spacer
            FGetStringFixed(fh, 16)
            FGetString(fh) ' spacer


            ' Each improvement record has a fixed layout that ends with a trimmed note, a
            ' 12-character block and a counted string; if ModsCmpCnt is zero or negative, no
            ' records are read.
            For y As Integer = 1 To ModsCmpCnt
                Dim impr As New ImprovementItemResults
                impr.ImproveCat = CType(FGetShort(fh), Improvement.ImproveCategory)
                impr.AppliedToID = FGetShort(fh)
                impr.ImproveID = FGetShort(fh)
                impr.OptimalID = FGetShort(fh)
                impr.InstallCost = FGetSingle(fh)
                impr.ModifiedCost = (FGetShort(fh) <> 0)
                impr.SavingsAnnual = FGetSingle(fh)
                impr.MaintCostPV = FGetSingle(fh)
                impr.SavingsPV = FGetSingle(fh)
                impr.BCratio = FGetSingle(fh)
                impr.EnergyCost = FGetSingle(fh)
                impr.RatingPoints = FGetSingle(fh)
                impr.CO2 = FGetSingle(fh)
                impr.RatingPtIncrease = FGetSingle(fh)
                impr.Note = FGetString(fh).Trim
                FGetStringFixed(fh, 12)
                FGetString(fh)
                ' A record whose inputs can't be reached raises NullReferenceException and is
                ' skipped: its note is not copied and it is not added to the list. Its bytes have
                ' already been read, so the next record still lines up.
                Try
                    WS.Hm.HmInputs.GetImprovementInputs(impr.ImproveCat, impr.AppliedToID, impr.ImproveID).Note = impr.Note
                    WS.Hm.ImpResults.ImprovementList.Add(impr)
                Catch ex As NullReferenceException
                    ' do nothing
                End Try
            Next      'impro loop


        Finally
            'Cloe Files
            FileClose(fh)
        End Try
        ' The project is returned only when every read succeeded; by this point the Finally block
        ' has closed the file.
        Return WS

    End Function


    ''' <summary>
    ''' Reads the next two bytes at the current position as a Short and moves past them.
    ''' </summary>
    Private Shared Function FGetShort(ByVal fh As Integer) As Short

        Dim s As Short

        FileGet(fh, s)
        Return s

    End Function

    ''' <summary>
    ''' Reads the next four bytes as an Integer.
    ''' </summary>
    Private Shared Function FGetInteger(ByVal fh As Integer) As Integer

        Dim i As Integer

        FileGet(fh, i)
        Return i

    End Function

    ''' <summary>
    ''' Reads the next four bytes as a Single.
    ''' </summary>
    Private Shared Function FGetSingle(ByVal fh As Integer) As Single

        Dim s As Single

        FileGet(fh, s)
        Return s

    End Function


    ''' <summary>
    ''' Reads the next eight bytes as a Double, which is used for OLE Automation dates.
    ''' </summary>
    Private Shared Function FGetDouble(ByVal fh As Integer) As Double

        Dim d As Double

        FileGet(fh, d)
        Return d

    End Function

    Private Shared Function FGetString(ByVal fh As Integer) As String

        ' Gets the first 2 bytes as an integer which specifies the string length, then
        ' returnes the string

        Dim ptr As Integer
        ' The str_T wrapper is what makes FileGet expect a length count in front of the
        ' characters.
        Dim s As str_T

        ptr = fh
        FileGet(ptr, s)

        ' An empty or missing string comes back as Nothing and is turned into "", so that callers'
        ' Trim and concatenation never get Nothing.
        If s.s Is Nothing Then s.s = ""
        Return s.s

    End Function

    ''' <summary>
    ''' Reads exactly strLength characters with no length count; the length of the template string
    ''' tells FileGet how many to read.
    ''' </summary>
    Private Shared Function FGetStringFixed(ByVal fh As Integer, ByVal strLength As Short) As String

        ' Obtains a string of specified length. Note only valid for 100 characters per implentation...

        Dim s As String

        ' Lengths above 100 are refused, because the template is cut from LongString with Left.
        If (strLength > 100) Then Throw New ArgumentException
        ' For example, a strLength of 12 gives a 12-character template, so FileGet reads 12
        ' characters.
        s = Microsoft.VisualBasic.Left(LongString, CInt(strLength))
        ' Passing True as StringIsFixedLength tells FileGet not to expect a two-byte length count
        ' in front of the text.
        FileGet(fh, s, , True)
        Return s

    End Function


End Class
