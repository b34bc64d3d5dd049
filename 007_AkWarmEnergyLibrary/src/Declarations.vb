Imports System.Runtime.InteropServices

''' <summary>
''' Module members are shared and can be used throughout the namespace without qualification. The
''' structures below hold arrays that stay Nothing until their Initialize method runs.
''' </summary>
Module Declarations
    Public Const DB_READONLY As Integer = 4
    Public Const DB_TEXT As Short = 10
    Public Const DB_LONGBINARY As Short = 11
    Public Const DB_MEMO As Short = 12
    Public Const MISSING As Short = -99
    Public Const ID_NONE As Short = -9
    Public Const ORIENT_HORIZ As Short = 2
    Public Const GAP_QUARTER As Short = 0
    Public Const GAS_AIR As Short = 0
    Public Const IMP_SHELL As Short = 1
    Public Const IMP_DHW_REPL As Short = 2
    Public Const IMP_SPACE_NEW As Short = 6
    Public Const FUEL_PROPANE As Short = 3
    Public Const FUEL_OIL1 As Short = 4
    Public Const FUEL_OIL2 As Short = 5
    Public Const FUEL_BIRCH As Short = 6
    Public Const FUEL_SPRUCE As Short = 7
    Public Const FUEL_COAL As Short = 8
    ''' <summary>
    ''' Has the same value as FUEL_COAL, the highest fuel code defined here, and the same number as
    ''' the upper bound of FuelCost in ImproveData_T.
    ''' </summary>
    Public Const FUEL_LAST As Short = 8
    Public Const ADDON_VENT_DAMPER As Short = 0
    Public Const ADDON_RETEN_BURNER As Short = 2
    Public Const EQUIP_NONE As Short = 0
    Public Const MB_ICONSTOP As Short = 16

' --------------------
' Table to List
' --------------------
' table to var, with ID value for var name, intended for easy reference in list and program
Public Structure TableToList_T
    Dim Index As String                     ' Index to table for all information
    ''' <summary>
    ''' Upper bound 1, so there are two names, at indices 0 and 1.
    ''' </summary>
    <VBFixedArray(1)> Dim NameField() As String    ' Name field, may be substituted to get provisional value
    Dim IDField As String                   ' ID field
    Dim DescField As String                 ' Description field, blank means no description
    Dim AppendItems As Short                ' these lists can be used by reports, and the AppendItems allows reports to add fixed entries to a list, like Both or Unused
    ''' <summary>
    ''' Upper bound 2, so there are three test fields, each paired with the TestValue at the same
    ''' index.
    ''' </summary>
    <VBFixedArray(2)> Dim TestField() As String    ' field to test for value to include item in list
    <VBFixedArray(2)> Dim TestValue() As Double    ' value of test field
    ''' <summary>
    ''' Call this before touching the arrays, because a new TableToList_T has all three set to
    ''' Nothing and indexing one throws NullReferenceException.
    ''' </summary>
    Public Sub Initialize()
        ReDim NameField(1)
        ReDim TestField(2)
        ReDim TestValue(2)
    End Sub
End Structure

''' <summary>
''' Holds one improvement with its heater, shell and hot water options for each level and its
''' computed costs and savings. Call Initialize before use so that the nested arrays exist.
''' </summary>
Public Structure ImproveData_T
    Dim ImproveCat As Short     ' see list below
    Dim AppliedToID As Short        ' identifies shell component type, equip type, fuel

    Dim tImpUser As Improve_T   ' user defined costs and life
    Dim sNote As String     ' users note
    Dim AirReduction As Single              ' for heating savings for air sealing, does not vary with level

    Dim sDescription As String          ' description of improve with savings, effect on EUI, sq ft, etc, and level
    Dim Life As Short                   ' from improve
    Dim tSh As ShellImp_T
    Dim HtrDistribType As Short         ' potential new distrib improvement, at level is in tHtrLvl(4).tDist
    ''' <summary>
    ''' Upper bound 4 gives five heater levels, at indices 0 to 4, and the comment on HtrDistribType
    ''' refers to the last one.
    ''' </summary>
    <VBFixedArray(4)> Dim tHtrLvl() As HtrLevel_T  ' each improve level, from base
    Dim tDHW As DHWimp_T
    Dim Implemented As Short ' default is No from improve record, after reading an Efx record this is Yes, No, or Base
    Dim Rank As Short           ' 0=null, 1 is best
    Dim OptimalID As Short      ' 0=not optimal, 1=optimal

    Dim InstallCost As Single
    Dim ModifiedCost As Short   ' Yes if from user input
    Dim MaintCostPV As Single   ' maint cost, discounted and inflated
    Dim SavingsAnnual As Single         ' annual savings from model, heavy on EFx side for low cost heating, vary on EFx side for new heating
    Dim SavingsPV As Single             ' savings, same variance, discounted and inflated, for 30 years
    Dim BCratio As Single               ' Pvalue/invest
    Dim EnergyCost As Single            ' PV(Energy) as modeled
    Dim RatingPoints As Single
    Dim SpaceHtCost As Single            ' pv(Htg), hard to separate oil from new approaches

    ' fuel cost should reflect changed use by heating change, but approximately
    <VBFixedArray(8)> Dim FuelCost() As Single     ' balance usage from fuel, different for each improvement level, PV over life
    Dim CO2 As Single

    ''' <summary>
    ''' Also initializes tSh so that its level array exists; HtrLevel_T holds no arrays, so the
    ''' tHtrLvl elements need no further setup.
    ''' </summary>
    Public Sub Initialize()
        tSh.Initialize()
        ReDim tHtrLvl(4)
        ReDim FuelCost(8)
    End Sub
End Structure


Public Structure ShellImp_T
    Dim CompTypeID As Short
    Dim NetArea As Single
    Dim AddOrReplace As Short
    Dim ImpLocation As Short ' a comp can change, eg conversion door to window (change in skill, CO2 emission)
    ''' <summary>
    ''' Upper bound 9 gives ten levels, at indices 0 to 9.
    ''' </summary>
    <VBFixedArray(9)> Dim tLvl() As ShellLevel_T
    ' if existing level is another improvement level, and applied to all walls, then multiply the difference
    ' by the total wall and smooth bands
    Public Sub Initialize()
        ReDim tLvl(9)
    End Sub
End Structure

' eg unit Htr

' eqp options need names

Public Structure Heater_T
    Dim fuel As Short
    Dim Equip As Short
    ''' <summary>
    ''' MarshalAs fixes this array at two chars when the structure is marshaled, but Initialize does
    ''' not allocate it.
    ''' </summary>
    <VBFixedString(2), MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> Dim sAddOnInstalled() As Char ' when get upgrade, copy to improve, no when not an option
    Dim AFUE As Single
    Dim CombustEffic As Single
        Dim Use As Short ' at this point, ignore improvement, let improve set
        Dim tDistrib As Distrib_T
    Dim ImproveType As Short
        Dim tImpNew As Improve_T    ' replacement improvement
        ''' <summary>
        ''' Upper bound 5 gives six entries, and Initialize allocates both tImpUpgrade and tUpgrade
        ''' at this size.
        ''' </summary>
        <VBFixedArray(5)> Dim tImpUpgrade() As Improve_T ' one for each type that a redish heater can be upgraded to, same as improvement
        <VBFixedString(16), MarshalAs(UnmanagedType.ByValArray, SizeConst:=16)> Dim sSpare() As Char  ' 16 bytes
    Dim sSpareV As String

    Dim AFUEdefault As Single   ' 75 for reg ductless, 80 for cond ductless
    Dim SteadyAdjust As Single     ' not used; 0.125 for ductless, 0.02 for reg gas / oil / propane, 0.1 for circ
    Dim AuxPowerPct As Single     ' pilot aux energy is percentage point (distinct from % of input power for power using heaters)
    Dim HPType As Short
    <VBFixedArray(5)> Dim tUpgrade() As HtrUpgrade_T   ' one for each type that a reg gas can be upgraded to

    ''' <summary>
    ''' Initializes the nested distribution first, so its arrays exist along with the two upgrade
    ''' arrays.
    ''' </summary>
    Public Sub Initialize()
        tDistrib.Initialize()
        ReDim tImpUpgrade(5)
        ReDim tUpgrade(5)
    End Sub
End Structure

Public Structure Distrib_T
    Dim DistribType As Short
    ''' <summary>
    ''' Upper bound 1 gives two entries, at 0 and 1, the same size as Insulated.
    ''' </summary>
    <VBFixedArray(1)> Dim LocationPct() As Single
    <VBFixedArray(1)> Dim Insulated() As Short
    Dim DuctQuality As Short
    Dim DuctLeakTest As Single ' pressure in inches w.g.
    <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Dim sSpare() As Char
    ''' <summary>
    ''' Allocates the two arrays of two elements each, while sSpare stays Nothing until it is set.
    ''' </summary>
    Public Sub Initialize()
        ReDim LocationPct(1)
        ReDim Insulated(1)
    End Sub
End Structure

Public Structure Choice_T
    Dim ID As Short                ' unique identifier for a choice in a list, never change values for used ID 
    Dim sName As String                 ' visible options
    Dim sDesc As String                 ' optional
End Structure

Public Structure DHW_T
    Dim fuel As Short
    Dim EquipType As Short
    Dim EnergyFactor As Single
    Dim Blanket As Short
    Dim Location As Short       ' unconditioned, conditioned
    Dim tImpNew As Improve_T    ' replacement improvement
    <VBFixedString(12), MarshalAs(UnmanagedType.ByValArray, SizeConst:=12)> Dim sSpare() As Char
    Dim sSpareV As String

    Dim EFDefault As Single             ' default for equip type
    Dim RecoveryEffic As Single        ' user determined or default from Dhw Defaults
    Dim HasTank As Short            ' Yes or No
    Dim TankR As Single                 ' 0 for none, number if has tank and does not have input R value from efx
    Dim HPType As Short             ' for convenience, heat pump heater
End Structure

Public Structure DHWimp_T
    Dim EnergyFactor As Single
    Dim RecoveryEffic As Single
    Dim HasTank As Short
    Dim TankR As Single                 ' 0 for none, number if has tank and does not have input R value from efx
    Dim HPType As Short             ' for convenience, heat pump heater
End Structure

' limit to two non base levels, plus base, and one new equip type
Public Structure HtrLevel_T
    Dim LevelID As Short         ' level ID, copy from improvement
    Dim AFUE As Single
    Dim AuxPowerPct As Single     ' pilot aux energy is percentage point for default 640 W
    Dim HPType As Short
    Dim sText As String         ' an option, for notes and pop choice in program, generated for output choice list
        Dim InstallCost As Single
        Dim MaintCostPV As Single
        Dim ModifiedCost As Short       ' Yes if from user input
End Structure


Public Structure HtrUpgrade_T   ' one for each type that a reg gas can be upgraded to
    Dim PLpctReduction As Single  ' (base AFUE/new AFUE) - 1; lose or gain in part load efficiency over base, as percentage reduction or increase in new, about 10%
    Dim PLabsReduction As Single    ' (base AFUE/new AFUE) - 1) * (base aux + loss / balance Percent; just balance part, lose a whole fraction if new equip has an electric aux, gain if electric aux was reduced
    Dim SSabsIncrease As Single  ' SSeliminated * 1 - 1 / new AFUE - this has to be done with the base AFUE
    <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Dim sSpare() As Char
End Structure

' an improvement of one type has a level for base and improvement; if improvement levels are different, the improvement is different
' An improvement of a completely different type is not in the same structure version as the current improvement, eg installing a new boiler instead of just an addon distribution improvement
' limit to two non base levels

Public Structure Improve_T
    Dim TypeID As Short     ' improvement type of subtypeid, 1/24/08
    Dim CostAdj As Single
    Dim DIYcost As Short
    ''' <summary>
    ''' Improve_T has no Initialize, so this array is Nothing until something assigns it.
    ''' </summary>
    <VBFixedString(8), MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Dim sSpare() As Char 'changed from char bySize (8)
    Dim sSpareV As String           ' inserted 2/7/08, changed from iHasImp. Sign of very major change
End Structure

' also use this for several other types of improvements, levels from Upgrade choices in an option treeview
Public Structure ShellLevel_T
    Dim LevelID As Short         ' level ID
    Dim RValue As Single
    Dim ShadeCoeff As Single
    Dim sText As String         ' an option, for notes and pop choice in program, generated for output choice list
    Dim InstallCost As Single
    Dim MaintCostPV As Single
    Dim ModifiedCost As Short       ' Yes if from user input
End Structure


Public Structure Window_T
    Dim Orientation As Short
    Dim Shading As Short
    Dim GlassID As Short
    Dim UValue As Single
    Dim FrameID As Short
    Dim Gap As Short
    Dim Gas As Short
    Dim Leakage As Short
End Structure

End Module

''' <summary>
''' Holds only LibraryCacheOptions, while the test-object option used by the factory comes from the
''' entities library.
''' </summary>
Public Class LibraryEnumerations
    ''' <summary>
    ''' EnergyLibraryOld's first constructor tests only for PrePopulateCache, so
    ''' DoNotPrePopulateCache skips filling the cache.
    ''' </summary>
    Public Enum LibraryCacheOptions
        PrePopulateCache
        DoNotPrePopulateCache
    End Enum

End Class
