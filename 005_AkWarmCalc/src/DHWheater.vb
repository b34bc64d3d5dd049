Imports System.Math
Imports AkWarmEnergyLibraryEntities
Imports DataAttributes

''' <summary>
''' Holds the user's hot water heater inputs. Calculate copies library data for EquipType into
''' Output, and CalcEnergyUse reads Output.EFDefault, RecoveryEffic, HasTank and TankR, so Calculate
''' should run before CalcEnergyUse.
''' </summary>
<Serializable()> _
Public Class DHWheater
    Inherits SmartObject

    ''' <summary>
    ''' Location is used twice: it picks the tank's surrounding temperature, and it scales the
    ''' internal gain at the end of CalcEnergyUse.
    ''' </summary>
    Public Enum DHWlocation
        <EnumDescription("Conditioned Space, > 60 deg F")> _
        Conditioned = 0
        <EnumDescription("Semi-Conditioned Space, 50-60 deg F")> _
        Semi_Conditioned = 1
        <EnumDescription("Un-Conditioned Space, < 50 deg F")> _
        Unconditioned = 2
    End Enum

    Private mFuel As HomeInputs.FuelType = HomeInputs.FuelType.Missing
    ''' <summary>
    ''' -99 means no type has been chosen; ValidateDataDHW flags it unless the fuel is None.
    ''' </summary>
    Private mEquipType As Short = -99
    ''' <summary>
    ''' 0 means no certified value, so CalcEnergyUse falls back to the library default.
    ''' </summary>
    Private mEnergyFactor As Single = 0.0F
    Private mBlanket As Boolean = False
    Private mLocation As DHWlocation = DHWlocation.Semi_Conditioned
    Private mImprovementNew As New ImprovementInputs
    ''' <summary>
    ''' When True, Calculate returns at once and leaves Output with whatever values it already
    ''' holds.
    ''' </summary>
    Private mEfficManuallySet As Boolean = False

    Public Output As New DHWheater_out

    <InvalidValue(-99, Message:="Please enter the Fuel Type of the Domestic Hot Water Heater.")> _
    Public Property Fuel() As HomeInputs.FuelType
        Get
            Return mFuel
        End Get
        Set(ByVal value As HomeInputs.FuelType)
            mFuel = value
        End Set
    End Property

    Public Property EquipType() As Short
        Get
            Return mEquipType
        End Get
        Set(ByVal value As Short)
            mEquipType = value
        End Set
    End Property

    Public Property EnergyFactor() As Single
        Get
            Return mEnergyFactor
        End Get
        Set(ByVal value As Single)
            mEnergyFactor = value
        End Set
    End Property

    Public Property Blanket() As Boolean
        Get
            Return mBlanket
        End Get
        Set(ByVal value As Boolean)
            mBlanket = value
        End Set
    End Property

    Public Property Location() As DHWlocation
        Get
            Return mLocation
        End Get
        Set(ByVal value As DHWlocation)
            mLocation = value
        End Set
    End Property

    Public Property ImprovementNew() As ImprovementInputs
        Get
            Return mImprovementNew
        End Get
        Set(ByVal value As ImprovementInputs)
            mImprovementNew = value
        End Set
    End Property

    Public Property EfficManuallySet() As Boolean
        Get
            Return mEfficManuallySet
        End Get
        Set(ByVal value As Boolean)
            mEfficManuallySet = value
        End Set
    End Property

    Public Sub New()
        mImprovementNew.ImproveID = -9
    End Sub

    ''' <summary>
    ''' Problems are added to msgs as messages, and nothing is thrown, so a caller must check the
    ''' list.
    ''' </summary>
    <CheckDataAttribute()> _
    Public Sub ValidateDataDHW(ByVal msgs As DataAttributes.MessageList)

        'If not no heat fuel, insist on type
        If ((Not Fuel = HomeInputs.FuelType.None) _
            And (EquipType = -99)) _
            Then msgs.AddMessage("EquipType", "Please Select the Type of Hot Water Heater.")

        ' Only electric heaters may have an energy factor above 0.95.
        If ((Not Fuel = HomeInputs.FuelType.Electric) _
            And (EnergyFactor > 0.95F)) _
            Then msgs.AddMessage("EnergyFactor", "Please enter an Energy Factor less than 0.95 or enter 0 if no Certified Energy Factor is available.")
    End Sub

    ''' <summary>
    ''' Fills Output from the library record for EquipType. When no record is found, the outputs get
    ''' -99 markers and HasTank is set to False.
    ''' </summary>
    Public Sub Calculate()
        Dim dhwe As DHWEquipment

        ' Set some outputs based on the library equipment type selected by the user
        If EfficManuallySet = True Then Exit Sub
        Dim library = EnergyLibrary()
        dhwe = library.GetEnergyLibraryObject(Of DHWEquipment)(EquipType)

        With Output
            If (dhwe Is Nothing) Then
                .EFDefault = -99
                .HasTank = False
                .HPType = Heater_out.HeatPumpType.Missing
                .RecoveryEffic = -99.0F
                .TankR = -99
            Else
                Output.EFDefault = dhwe.EnergyFactor
                Output.HasTank = dhwe.HasTank
                Output.HPType = dhwe.HeatPump
                Output.RecoveryEffic = dhwe.RecoveryEffic
                Output.TankR = ChgNull(dhwe.TankR, -99S)
            End If
        End With


    End Sub

    ''' <summary>
    ''' Returns its results through the ByRef FuelUse and IntGain. Both are zeroed first, so a
    ''' heater with fuel None reports 0 for each.
    ''' </summary>
    Public Sub CalcEnergyUse(ByVal Occupants As Single, ByVal HouseType As HomeInputs.HomeType, ByVal NumBedrooms As Integer, _
                             ByVal IECCassumptions As Boolean, ByRef FuelUse As Single, ByRef IntGain As Single)
        Dim TankLoss, LinesLoss, LoadusedEng As Single
        Dim StandbyLoss, TankUA2, TankR As Single
        Dim RecoveryEffic, DHWtankT As Single
        Dim SetPointT, TankT As Single
        Dim EFuse As Single

        FuelUse = 0
        IntGain = 0
        If Fuel = HomeInputs.FuelType.None Then
            Exit Sub
        End If

        If (EnergyFactor > 0) Then
            EFuse = EnergyFactor
        Else
            EFuse = Output.EFDefault
        End If

        ' Calculations below come from the FHP Single-Family Calculation Procedure.

        If HouseType = HomeInputs.HomeType.Multi_Family_Whole_Building Then
            ' For multifamily, use CCHRC multifamily procedure.
            ' Convert average population per day to electrical equivalent.
            LoadusedEng = 20 * Occupants / 24 * 8.33F * 90
            ' Example: with 3 occupants the load is 20*3/24*8.33*90 = 1874.25. With an EF of 0.6,
            ' FuelUse is 3123.75, and a non-electric heater gets an IntGain of 0.5*1249.5 = 624.75
            ' before the location scaling.
            FuelUse = LoadusedEng / EFuse
            If Fuel = HomeInputs.FuelType.Electric Then
                IntGain = FuelUse - LoadusedEng
            Else
                IntGain = 0.5F * (FuelUse - LoadusedEng)
            End If
            ' Skips the single-family steps, but the location scaling and the 3% term still apply,
            ' using the multifamily load.
            GoTo AdjustForWaterLocation
        End If

        ' Single-Family calculation

        RecoveryEffic = Output.RecoveryEffic / 100

        ' Keeps recovery efficiency at least EF+0.01, so FuelUse*RecoveryEffic in the lines-loss
        ' step is larger than the rated load. Example: EF 0.90 with a library value of 85 gives
        ' 0.91.
        If RecoveryEffic < EFuse + 0.01F Then RecoveryEffic = EFuse + 0.01F

        'Load derived with Eq 27a for single-family.
        LoadusedEng = 1710.4266F
        ' This first pass uses a fixed rated load only to work out how much energy goes to lines
        ' loss. The load is recomputed below for actual use.
        FuelUse = LoadusedEng / EFuse


        If Output.HasTank Then
            TankUA2 = 30
            TankR = (0.68F + Output.TankR)       ' Used to calculate change in UA due to blanketing
            ' Tank loss under rated conditions, with a 60 degree temperature difference.
            TankLoss = TankUA2 / TankR * 60
        Else
            TankLoss = 0  ' assume no standby loss from tank
        End If

        ' Lines loss is the rated energy left over after the delivered load and the tank loss.
        LinesLoss = FuelUse * RecoveryEffic - LoadusedEng - TankLoss
        ' A negative remainder means the tank loss was too large. The tank loss is cut until the
        ' lines loss is zero. UA is multiplied by the square root of the ratio and R is divided by
        ' it, so UA/R scales by the full ratio. Example: standby 400 and lines -100 give a tank
        ' loss of 300 and a factor of about 0.866, so UA goes from 30 to about 25.98.
        If LinesLoss < 0 Then
            StandbyLoss = TankLoss
            TankLoss = StandbyLoss + LinesLoss
            Dim tanksizefactor As Single
            tanksizefactor = Sqrt(TankLoss / StandbyLoss)
            TankUA2 = TankUA2 * tanksizefactor
            TankR = TankR / tanksizefactor
            LinesLoss = 0
        End If

        'set temperatures for use in tank loss calc
        DHWtankT = IIf(IECCassumptions = True, 120, 135)    'DHW Setpoint Temp
        ' Daily volume: under IECC it is 30+10 per bedroom (3 bedrooms gives 60); otherwise it is
        ' 20 per occupant.
        SetPointT = IIf(IECCassumptions = True, 30 + 10 * NumBedrooms, 20 * Occupants)

        ' Load Eq 28
        LoadusedEng = SetPointT / 24 * 8.33F * (DHWtankT - 45)

        ' Load Eq 29a & b
        If Output.HasTank Then
            ' The temperature around the tank, which sets the temperature difference for standby
            ' loss.
            Select Case Location
                Case DHWlocation.Conditioned
                    TankT = 71
                Case DHWlocation.Semi_Conditioned
                    TankT = 57
                Case DHWlocation.Unconditioned
                    TankT = 40
            End Select
            If Blanket Then
                ' With a blanket, 90% of the UA sees R+6 and the other 10% keeps the bare R.
                TankLoss = (TankUA2 * 0.9F / (TankR + 6) + TankUA2 * (1 - 0.9F) / TankR) * (DHWtankT - TankT)
            Else
                TankLoss = TankUA2 / TankR * (DHWtankT - TankT)
            End If
        Else
            TankLoss = 0
        End If

        'Load Eq 30
        FuelUse = (LoadusedEng + TankLoss + LinesLoss) / RecoveryEffic

        'Load Eq 36
        If Fuel = HomeInputs.FuelType.Electric Then
            ' For electric heaters all tank and lines loss counts as gain, plus the conversion
            ' loss when recovery efficiency is below 1. Fuel-fired heaters count the tank loss and
            ' only 20% of the lines loss.
            IntGain = TankLoss + LinesLoss
            If RecoveryEffic < 1 Then
                IntGain = IntGain + (1 - RecoveryEffic) * FuelUse
            End If
        Else
            ' Only a fraction of the lines loss is counted as gain for fuel-fired heaters.
            IntGain = TankLoss + LinesLoss * 0.2F
        End If

' Both branches meet here. Gains are scaled by 1, 0.65 or 0 for location. The 3% cold-water term
' is added after the scaling, so it applies even to unconditioned locations.
AdjustForWaterLocation:
        'Adjust IntGain based on location
        Select Case Location
            Case DHWlocation.Conditioned
                'internal gains become full value depending on the fraction
                IntGain = IntGain * 1
            Case DHWlocation.Semi_Conditioned
                'internal gains become Semi-Conditioned
                IntGain = IntGain * 0.65F
            Case DHWlocation.Unconditioned
                'internal gains are set to zero
                IntGain = IntGain * 0
        End Select

        'Add ventilation component to Intgain
        '(calculated as 3% of loadused, in eng units, due to cold water interaction)
        IntGain = IntGain + LoadusedEng * 0.03F

    End Sub

    ''' <summary>
    ''' Calls Calculate first, so building the text refreshes Output unless the efficiency was set
    ''' manually.
    ''' </summary>
    Public Function Description() As String
        Calculate()
        Dim sCr As String = vbCrLf
        Description = "Fuel Type: " & [Enum].GetName(GetType(HomeInputs.FuelType), Fuel) & sCr & _
            "Location: " & [Enum].GetName(GetType(DHWlocation), Location) & sCr & _
            "User-Entered EF: " & Format(EnergyFactor, "0.000") & sCr & _
            "Library EF: " & Format(Output.EFDefault, "0.000") & sCr & _
            "Tank R-Value: " & Format(Output.TankR, "0.0") & sCr
    End Function

End Class

''' <summary>
''' Holds the results of Calculate. HasTank starts as True until Calculate overwrites it.
''' </summary>
<Serializable()> _
Public Class DHWheater_out
    Inherits SmartObject

    Public EFDefault As Single = 0.0
    Public RecoveryEffic As Single = 0.0
    Public HasTank As Boolean = True
    Public TankR As Single = 0
    Public HPType As Heater_out.HeatPumpType = Heater_out.HeatPumpType.Missing

End Class


''' <summary>
''' A new list already holds one default heater, so its Count is 1 on creation.
''' </summary>
<Serializable()> _
Public Class DHWheaterList
    Inherits System.Collections.Generic.List(Of DHWheater)

    Public Sub New()
        MyBase.Add(New DHWheater)
    End Sub

End Class
