Imports System.ComponentModel
Imports DataAttributes
Imports AkWarmEnergyLibraryEntities

<Serializable()> _
Public Class Heater
	Inherits SmartObject

	''' <summary>
	''' Only the numeric values 0 to 2 are stored; the percentages appear only in the description
	''' text, and nothing in this class reads them.
	''' </summary>
	Public Enum HeaterUse
		<EnumDescriptionAttribute("Small (10%)")> Low = 0
		<EnumDescriptionAttribute("Some (25%)")> Some = 1
		<EnumDescriptionAttribute("Moderate (40%)")> Moderate = 2
	End Enum


	Public Enum HeatingEffic
        Plant = 0
        Distribution = 1
	End Enum

    Public Enum HtrImproveType
        None = 0
        Uprade_Existing = 1
        New_System = 2
    End Enum

    ''' <summary>
    ''' Per-device effects from the library, in percent: PLpctReduction scales the part-load
    ''' penalty, PLabsReduction subtracts from it, and SSabsIncrease adds to steady-state
    ''' efficiency.
    ''' </summary>
    Public Structure UpgradeInfo
        Public UpgradeType As HtrUpgradeDevice.Upgrade
        Public PLpctReduction, PLabsReduction, SSabsIncrease As Single
    End Structure


	Private mFuel As HomeInputs.FuelType = HomeInputs.FuelType.Missing
	<InvalidValueAttribute(-99, Message:="Please enter the Fuel Type for the Space Heating System.")> _
	Public Property Fuel() As HomeInputs.FuelType
		Get
			Return Me.mFuel
		End Get
		Set(ByVal value As HomeInputs.FuelType)
			Me.mFuel = value
		End Set
	End Property

	''' <summary>
	''' -99 means no equipment is chosen, and ValidateData and Calculate both test for it.
	''' </summary>
	Private mEquip As Short = -99
	Public Property Equip() As Short
		Get
			Return mEquip
		End Get
		Set(ByVal Value As Short)
			mEquip = Value
		End Set
	End Property

	''' <summary>
	''' 0 means no certified AFUE, so CalcPlantEfficiency falls back to the library default; a
	''' CombustEffic above 0 takes precedence over both.
	''' </summary>
	Private mAFUE As Single = 0
	Public Property AFUE() As Single
		Get
			Return mAFUE
		End Get
		Set(ByVal Value As Single)
			mAFUE = Value
		End Set
	End Property

	Private mCombustEffic As Single = 0
	Public Property CombustEffic() As Single
		Get
			Return mCombustEffic
		End Get
		Set(ByVal Value As Single)
			mCombustEffic = Value
		End Set
	End Property

	Private mUpgradeDevices As New List(Of HtrUpgradeDevice)
	Public Property UpgradeDevices() As List(Of HtrUpgradeDevice)
		Get
			Return Me.mUpgradeDevices
		End Get
		Set(ByVal Value As List(Of HtrUpgradeDevice))
			Me.mUpgradeDevices = Value
		End Set
	End Property


	Private mUse As HeaterUse = HeaterUse.Some
	Public Property Use() As HeaterUse
		Get
			Return mUse
		End Get
		Set(ByVal Value As HeaterUse)
			mUse = Value
		End Set
	End Property

	''' <summary>
	''' When True, Calculate keeps the plant efficiency and aux power last given to
	''' SetEfficiencyPlant and SetAuxPowerPct, and leaves AFUEdefault and HPType in Output as they
	''' were.
	''' </summary>
	Private mEfficManuallySet As Boolean = False
	Public Property EfficManuallySet() As Boolean
		Get
			Return mEfficManuallySet
		End Get
		Set(ByVal Value As Boolean)
			mEfficManuallySet = Value
		End Set
	End Property

	Private mDistribution As New HtrDistribution
	Public Property Distribution() As HtrDistribution
		Get
			Return mDistribution
		End Get
		Set(ByVal Value As HtrDistribution)
			mDistribution = Value
		End Set
	End Property


	Private mImproveType As HtrImproveType = HtrImproveType.None
	Public Property ImproveType() As HtrImproveType
		Get
			Return mImproveType
		End Get
		Set(ByVal Value As HtrImproveType)
			mImproveType = Value
		End Set
	End Property


	Private mImprovementNew As New ImprovementInputs
	Public Property ImprovementNew() As ImprovementInputs
		Get
			Return mImprovementNew
		End Get
		Set(ByVal value As ImprovementInputs)
			mImprovementNew = value
		End Set
	End Property

	Public Output As New Heater_out

	<CheckDataAttribute()> _
	Public Sub ValidateData(ByVal msgs As MessageList)
		' Equipment is required only when a fuel is chosen; -99 and -9 both count as no selection,
		' and a chosen ID must exist in the library and still be Active.
		If Fuel <> HomeInputs.FuelType.None Then
			If Equip = -99 Or Equip = -9 Then
				msgs.AddMessage("Equip", "Please select the type of Space Heating System.")
			Else
                Dim equLine = EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of SpaceHeatingEquipment)(CInt(Equip))
                If equLine Is Nothing Then
                    msgs.AddMessage("Equip", "Please select a valid Space Heating System.")
                Else
                    If Not equLine.Active Then
                        msgs.AddMessage("Equip", "Please select a valid Space Heating System. The selected equipment <" & equLine.Name & "> is no longer supported.")
                    End If
                End If
			End If
		End If

		' Electric plants are exempt from the AFUE ceiling.
		If Fuel <> HomeInputs.FuelType.Electric And AFUE > 98 Then
			msgs.AddMessage("AFUE", "Please enter an AFUE less than 98% or enter 0 if no Certified AFUE is available.")
		End If

        ' The constructor sets ImproveID to -99, so choosing New_System without picking a system
        ' lands here.
        If ImproveType = HtrImproveType.New_System And ImprovementNew.ImproveID = -99 Then
            msgs.AddMessage("ImprovementNew.ImproveID", "Please select a New Heating System to Evaluate, or select the 'None' option for 'Improvement Type to Evaluate'.")
        End If

        ' Needs at least one upgrade offered for this equipment whose matching device has a
        ' nonzero ImproveID.
        If ImproveType = HtrImproveType.Uprade_Existing Then
            Dim gotOne = False
            For Each who In PossibleHeaterUpradeDevices()
                If UpgradeDeviceFromType(who.UpgradeType).ImprovementInfo.ImproveID <> 0 Then
                    gotOne = True
                End If
            Next
            If Not gotOne Then
                msgs.AddMessage("ImproveType", "Please select at least one Heater Upgrade to Evaluate, or select the 'None' option for 'Improvement Type to Evaluate'.")
            End If
        End If
    End Sub

	''' <summary>
	''' Stored as a fraction, not a percent, and stays -99 until CalcPlantEfficiency runs or
	''' SetEfficiencyPlant is called.
	''' </summary>
	Private mEfficiencyPlant As Single = -99


	Public ReadOnly Property EfficiencyPlant() As Single
        Get
            Return mEfficiencyPlant
        End Get
	End Property

	Public Sub SetEfficiencyPlant(ByVal effic As Single)
		mEfficiencyPlant = effic
	End Sub

    Private mAuxPowerPct As Single = -99
    Public ReadOnly Property AuxPowerPct() As Single
		Get
			Return mAuxPowerPct
		End Get
	End Property
	Public Sub SetAuxPowerPct(ByVal pct As Single)
		mAuxPowerPct = pct
	End Sub


	Public Sub Calculate()
		' With no fuel or no equipment, every output is reset to -99 and the distribution is not
		' recalculated.
		If Fuel = HomeInputs.FuelType.None Or Equip = -99 Or Equip = -9 Then
			With Output
				.AFUEdefault = -99
				.AuxPowerPct = -99

                .HPType = Heater_out.HeatPumpType.Missing

				.EfficiencyDistribution = -99
				.EfficiencyPlant = -99
				.EfficiencyTotal = -99
			End With
			Return
		End If

		If Not EfficManuallySet Then
			CalcPlantEfficiency()
		End If

		' Must run before TransferToOutput, which reads Distribution.Efficiency.
		Distribution.Calculate()

		TransferToOutput()

	End Sub

    ''' <summary>
    ''' Plant efficiency is the base seasonal fraction w29, plus any steady-state gains d49, plus
    ''' the part of the part-load penalty d42 that installed upgrades remove. Example with AFUE 95,
    ''' SteadyAdjust 4 and no upgrades: d48 = 0.04 is cut to 0.02 by the 0.97 cap, d41 = d42 = 0.02,
    ''' so d40 = 0.95.
    ''' </summary>
    Private Sub CalcPlantEfficiency()
        Dim H6401 As Single
        Dim library = EnergyUtil.EnergyLibrary
        Dim rowEquip = library.GetEnergyLibraryObject(Of SpaceHeatingEquipment)(CInt(Equip))

        Dim d39, d40, d41, d42, w29, d44, d46, d49 As Single
        Dim d48 As Single

        H6401 = 100
        d48 = rowEquip.SteadyAdjust / H6401

        ' A combustion efficiency above 0 takes precedence over AFUE, and the steady adjustment is
        ' subtracted from it; for example, 85 with SteadyAdjust 4 gives w29 = 0.81.
        If CombustEffic > 0 Then
            w29 = CombustEffic / 100 - d48

        ElseIf AFUE > 0 Then
            w29 = AFUE / 100
            ' Keeps w29 + d48 at most 0.97 for fuel-burning plants, which limits the penalty that
            ' upgrades can win back; above AFUE 97, d48 turns negative.
            If Fuel <> HomeInputs.FuelType.Electric And w29 + d48 > 0.97F Then
                d48 = 0.97F - w29
            End If
        Else
            H6401 = 100
            w29 = rowEquip.AFUE / H6401    ' defaults if not entered.
        End If

        d46 = 1.0F
        d44 = 0.0F
        d49 = 0.0F

        ' Percent reductions compound, so two installed devices of 50% leave 0.5 × 0.5 = 0.25 of
        ' the penalty, while absolute reductions and steady-state increases add.
        For Each who In PossibleHeaterUpradeDevices()
            Dim upDev = UpgradeDeviceFromType(who.UpgradeType)
            If upDev.Installed Then
                d46 = d46 * (1 - who.PLpctReduction / 100)
                d44 = d44 + who.PLabsReduction / 100
                d49 = d49 + who.SSabsIncrease / 100
            End If
        Next

        d42 = d48
        ' Remaining penalty after upgrades, floored at 0; for example, d42 = 0.04 with a 2%
        ' absolute reduction leaves 0.02, so d40 gains 0.02.
        d41 = (d42 - d44) * d46
        If d41 < 0 Then d41 = 0
        d40 = w29 + d49 + (d42 - d41)

        mEfficiencyPlant = d40
        mAuxPowerPct = rowEquip.AuxPowerPct

        ' outputs
        Output.AFUEdefault = rowEquip.AFUE
        Output.HPType = CType(rowEquip.HeatPump, Heater_out.HeatPumpType)
    End Sub

	Private Sub TransferToOutput()
		Output.EfficiencyPlant = EfficiencyPlant
		Output.EfficiencyDistribution = Distribution.Efficiency
		' The total is the product of two fractions, for example plant 0.85 × distribution 0.90 =
		' 0.765.
		Output.EfficiencyTotal = Output.EfficiencyPlant * Output.EfficiencyDistribution

		Output.AuxPowerPct = AuxPowerPct

	End Sub

	''' <summary>
	''' Returns an empty list when there is no fuel; otherwise it returns one entry per library row
	''' whose HeaterID equals Equip, with null effects read as 0.
	''' </summary>
	Public Function PossibleHeaterUpradeDevices() As List(Of UpgradeInfo)
		Dim upgrades As New List(Of UpgradeInfo)
		If Fuel = HomeInputs.FuelType.None Then
            Return upgrades
        End If

		Dim devs = EnergyUtil.EnergyLibrary.GetEnergyLibraryObjectAll(Of HeaterUpgradeDevice)()
		For Each row In devs.FindAll(Function(d) CBool(d.HeaterID = Equip))
            Dim devInfo As New UpgradeInfo
            devInfo.UpgradeType = CType(row.DeviceID, HtrUpgradeDevice.Upgrade)
            devInfo.PLpctReduction = CSng(EnergyUtil.ChgNull(row.PLpctReduction, 0.0F))
            devInfo.PLabsReduction = CSng(EnergyUtil.ChgNull(row.PLabsReduction, 0.0F))
            devInfo.SSabsIncrease = CSng(EnergyUtil.ChgNull(row.SSabsIncrease, 0.0F))
            upgrades.Add(devInfo)
        Next

		Return upgrades
    End Function

    ''' <summary>
    ''' The constructor adds one device per Upgrade value, so this finds one unless UpgradeDevices
    ''' is replaced; Find returns Nothing when no type matches.
    ''' </summary>
    Public Function UpgradeDeviceFromType(ByVal deviceType As HtrUpgradeDevice.Upgrade) As HtrUpgradeDevice
        Return UpgradeDevices.Find(Function(d) d.UpgradeType = deviceType)
    End Function

    Public Sub New()
        ImprovementNew.ImproveID = -99
        For Each upgradeID As HtrUpgradeDevice.Upgrade In [Enum].GetValues(GetType(HtrUpgradeDevice.Upgrade))
            Dim upgradeDev As New HtrUpgradeDevice
            upgradeDev.UpgradeType = upgradeID
            UpgradeDevices.Add(upgradeDev)
        Next
    End Sub

    ''' <summary>
    ''' Calls Calculate first, so it refreshes Output as a side effect; efficiencies are printed as
    ''' fractions to three decimals.
    ''' </summary>
    Public Function Description() As String
        Calculate()
        Dim newline As String = vbNewLine
        Return "Fuel Type: " & Fuel.ToString("G") & newline _
        & "Distribution Type: " & Distribution.DistribType.ToString("G") & newline _
        & "Plant Efficiency: " & Format(Output.EfficiencyPlant, "0.000") & newline _
        & "Distribution Efficiency: " & Format(Output.EfficiencyDistribution, "0.000") & newline

    End Function

End Class
