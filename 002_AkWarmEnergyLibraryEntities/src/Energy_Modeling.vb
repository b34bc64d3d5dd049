Option Explicit On
Option Strict Off
<Serializable()> Public Class HeaterReplacementLevel
  Inherits EnergyLibraryObject
  Implements IComparable
  ' '''''''''''''''''''''''''
  ' Database Properties
  ' Keys: ID
  Public Property ReplaceId As Integer?
  ''' <summary>
  ''' Only Active levels are copied by FillLevels and counted by HeaterReplacement.ValidateData,
  ''' and ReplaceId must equal the owning HeaterReplacement's ID for the level to be picked up.
  ''' </summary>
  Public Property Active As Boolean
  Public Property AFUE As Single?
  Public Property AuxiliaryPowerPercent As Single?
  Public Property HeatPump As Int16?
  Public Property LevelText As String
  Public Property LowCost As Single?
  Public Property HighCost As Single?
  ''' <summary>
  ''' LowCost and HighCost are compared with these baselines; a difference raises a validation
  ''' message and sets ImproveCostCalc.ModifiedCost.
  ''' </summary>
  Public Property OriginalLowCost As Single? ' Baseline 
  Public Property OriginalHighCost As Single? ' Baseline
  ''' <summary>
  ''' Added to 1 when DIY is used, so -0.25 gives a 0.75 multiplier on installed cost; null counts
  ''' as 0.
  ''' </summary>
  Public Property DIYAdjustment As Single?
  ''' <summary>
  ''' Yearly maintenance as a fraction of installed cost with CostAdj taken out, then scaled by
  ''' the PVMaintenance factor for the improvement's life; null counts as 0.
  ''' </summary>
  Public Property MaintenanceFraction As Single?
  ' '''''''''''''''''''''''''''
  Private mCosts As ImproveCostCalc
  ''' <summary>
  ''' Not written by XmlSerializer; stays Nothing until DetermineCosts builds it for this level.
  ''' </summary>
  <Xml.Serialization.XmlIgnore()> Public Property Costs() As ImproveCostCalc
    Get
      Return mCosts
    End Get
    Set(ByVal Value As ImproveCostCalc)
      mCosts = Value
    End Set
  End Property
  <DataAttributes.CheckData()> Public Sub ValidateData(ByVal msgs As DataAttributes.MessageList)
    Call DataAttributes.Utilities.CheckNull(HeatPump, "Heat Pump Type", msgs)
    ' Range limits are: aux power 0 to 10, AFUE 40 to 400, low cost 400 to 20000, high cost 600
    ' to 30000.
    Call DataAttributes.Utilities.CheckBetween(AuxiliaryPowerPercent, 0, 10, "Aux Power Percent", msgs, False)
    Call DataAttributes.Utilities.CheckBetween(AFUE, 40, 400, "AFUE", msgs, False)
    Call DataAttributes.Utilities.CheckBetween(LowCost, 400, 20000, "Low Cost", msgs, False)
    Call DataAttributes.Utilities.CheckBetween(HighCost, 600, 30000, "High Cost", msgs, False)
    ' VB reads this as (LowCost = OriginalLowCost) = False, so the message appears when both
    ' values are set and differ; if either is null the comparison is Nothing and no message is
    ' added.
    If LowCost = OriginalLowCost = False Then msgs.AddMessage("Low Cost", "Original Low Cost not updated.")
    If HighCost = OriginalHighCost = False Then msgs.AddMessage("High Cost", "Original High Cost not updated.")
  End Sub
  Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
    Dim me1, other As HeaterReplacementLevel
    me1 = CType(Me, HeaterReplacementLevel)
    other = CType(obj, HeaterReplacementLevel)
    ' Sorts by AFUE ascending, with a null AFUE treated as Single.MaxValue so it goes last: 95,
    ' null, 80 sorts to 80, 95, null. obj must be a HeaterReplacementLevel, or CType throws.
    Return CType(LibUtil.ChgNull(me1.AFUE, Single.MaxValue), Single).CompareTo(CType(LibUtil.ChgNull(other.AFUE, Single.MaxValue), Single))
  End Function

End Class
''' <summary>
''' Call FillLevels, then DetermineCosts, then set SelectedLevel before reading Costs or a
''' Description that contains '~'.
''' </summary>
<Serializable()> Public Class HeaterReplacement
  Inherits EnergyLibraryObject
  Implements IImprovementInfo
  ''' <summary>
  ''' Shared by every instance and read by ValidateData, so it must be assigned before any record
  ''' is validated; FillLevels works from the list passed to it instead.
  ''' </summary>
  Public Shared AllLevels As List(Of HeaterReplacementLevel)
  ' '''''''''''''''''''''''''
  ' Database Properties
  ' Keys: ID
  Public Property Active As Boolean
  Public Property EquipTypeId As Int16?
  Public Property DistributionType As Int16?
  Public Property Order As Int16?
  ''' <summary>
  ''' Passed as the life to ImproveCostCalc, which looks up the FuelEscalation whose Year equals
  ''' it.
  ''' </summary>
  Public Property Life As Int16?
  Public Property Notes As String
  Public Property DetailedDescription As String
  ' '''''''''''''''''''''''''''
  Private mLevels As List(Of HeaterReplacementLevel)
  Private mSelectedLevel As HeaterReplacementLevel
  <Xml.Serialization.XmlIgnore()> Public Property SelectedLevel() As HeaterReplacementLevel
    Get
      Return mSelectedLevel
    End Get
    Set(ByVal Value As HeaterReplacementLevel)
      mSelectedLevel = Value
    End Set
  End Property
  <DataAttributes.CheckData()> Public Sub ValidateData(ByVal msgs As DataAttributes.MessageList)
    ' Checks the shared list, not mLevels, so validation works before FillLevels runs; a null
    ' ReplaceId is compared as -99, and the level must also be Active.
    If AllLevels.Exists(Function(x As HeaterReplacementLevel) LibUtil.ChgNull(x.ReplaceId, -99) = ID And x.Active) = False Then
      msgs.AddMessage("Efficiency Levels", "The improvement must have at least one active Efficiency level.")
    End If
    Call DataAttributes.Utilities.CheckNull(EquipTypeId, "Equipment Type", msgs)
    Call DataAttributes.Utilities.CheckNull(DistributionType, "Distribution Type", msgs)
    Call DataAttributes.Utilities.CheckBetween(Life, 3, 30, "Life", msgs, False)
  End Sub
  Public Sub FillLevels(ByVal AllLevels As List(Of HeaterReplacementLevel))
    Dim level As HeaterReplacementLevel
    mLevels = New List(Of HeaterReplacementLevel)
    ' The parameter hides the shared AllLevels field. Each call replaces mLevels; a null
    ' ReplaceId makes IIf return False, so such levels are skipped.
    For Each lev As HeaterReplacementLevel In AllLevels.FindAll(Function(it As HeaterReplacementLevel) CBool(IIf(it.ReplaceId Is Nothing, False, it.ReplaceId = ID And it.Active)))
      ' Note: Only copy levels if Active is True
      level = CType(lev.Clone(), HeaterReplacementLevel)
      mLevels.Add(level)
    Next
  End Sub
  Public ReadOnly Property Levels As List(Of HeaterReplacementLevel)
    Get
      Return mLevels
    End Get
  End Property
  ''' <summary>
  ''' Throws NullReferenceException unless SelectedLevel is set, and returns Nothing if that
  ''' level's Costs was never built by DetermineCosts.
  ''' </summary>
  Public ReadOnly Property Costs() As ImproveCostCalc Implements IImprovementInfo.Costs
    Get
      Return SelectedLevel.Costs
    End Get
  End Property
  Public Sub DetermineCosts(ByVal CityCostLevel As Int16, ByVal UseDIY As Boolean, ByVal CostAdj As Single, ByVal SizeMult As Single, ByVal PVfactors As List(Of FuelEscalation)) Implements IImprovementInfo.DetermineCosts
    ' Levels is Nothing until FillLevels runs, so calling this first throws. Every level gets a
    ' fresh ImproveCostCalc using this record's Life, so PVfactors needs a FuelEscalation whose
    ' Year equals Life.
    For Each level As HeaterReplacementLevel In Me.Levels
      level.Costs = New ImproveCostCalc(level, CityCostLevel, UseDIY, CostAdj, CType(1, Single), CType(Life, Int16), PVfactors)
    Next level
  End Sub
  Public ReadOnly Property Description As String Implements IImprovementInfo.Description
    Get
      Dim str As String
      ' A '~' in the base description marks where the selected level's LevelText goes: 'Install
      ' ~ furnace' with '95% AFUE' gives 'Install 95% AFUE furnace'. Text after a second '~' is
      ' not used.
      str = CStr(LibUtil.ChgNull(MyBase.Description, ""))
      If str.Contains("~") Then
        Dim ss() As String
        ss = str.Split("~"c)
        Return CStr(ss(0) & LibUtil.ChgNull(Me.SelectedLevel.LevelText, "") & ss(1))
      Else
        Return str
      End If
    End Get
  End Property
  Public ReadOnly Property DescriptionFile As String Implements IImprovementInfo.DescriptionFile
    Get
      ' Returns an empty string rather than Nothing when DetailedDescription is null.
      Return CStr(LibUtil.ChgNull(DetailedDescription, ""))
    End Get
  End Property
End Class
''' <summary>
''' Keyed by the pair HeaterID and DeviceID; part load percent reduction must lie in 0 to 90, and
''' the two absolute values in 0 to 30.
''' </summary>
Public Class HeaterUpgradeDevice
  Inherits EnergyLibraryObject
  ' '''''''''''''''''''''''''
  ' Database Properties
  ' Keys: (HeaterID, DeviceID)
  Public Property HeaterID As Int32?
  Public Property DeviceID As Int16?
  Public Property PLpctReduction As Single?
  Public Property PLabsReduction As Single?
  Public Property SSabsIncrease As Single?
  ' '''''''''''''''''''''''''''
  <DataAttributes.CheckData()> Public Sub ValidateData(ByVal msgs As DataAttributes.MessageList)
    Call DataAttributes.Utilities.CheckBetween(PLpctReduction, 0, 90, "Part Load % Reduction", msgs, True)
    Call DataAttributes.Utilities.CheckBetween(PLabsReduction, 0, 30, "Part Load Absolute Reduction", msgs, True)
    Call DataAttributes.Utilities.CheckBetween(SSabsIncrease, 0, 30, "Steady State Improvement", msgs, True)
  End Sub
End Class
''' <summary>
''' One row of escalation data per year; ImproveCostCalc picks the row whose Year equals an
''' improvement's life and uses its PVMaintenance.
''' </summary>
Public Class FuelEscalation
  Inherits EnergyLibraryObject
  Private _year? As Short      ' database key
  Private _maintenance? As Single    ' annual % increase
  Private _electric? As Single       ' annual % increase
  Private _gas? As Single            ' annual % increase
  Private _oil1? As Single           ' annual % increase
  Private _oil2? As Single           ' annual % increase
  Private _propane? As Single        ' annual % increase
  Private _birch? As Single          ' annual % increase
  Private _spruce? As Single         ' annual % increase
  Private _coal? As Single
  ''' <summary>
  ''' The PV fields are not range-checked by ValidateData; only the yearly factors above are.
  ''' </summary>
  Private _PVMaintenance? As Single
  Private _PVElectric? As Single
  Private _PVGas? As Single
  Private _PVOil1? As Single
  Private _PVOil2? As Single
  Private _PVPropane? As Single
  Private _PVBirch? As Single
  Private _PVSpruce? As Single
  Private _PVCoal? As Single
  <DataAttributes.CheckData()> Public Sub ValidateData(ByVal msgs As DataAttributes.MessageList)
    ' Each yearly factor must lie between 0.9 and 5.0.
    Call DataAttributes.Utilities.CheckBetween(Birch, 0.9, 5.0, "Birch", msgs, False)
    Call DataAttributes.Utilities.CheckBetween(Coal, 0.9, 5.0, "Coal", msgs, False)
    Call DataAttributes.Utilities.CheckBetween(Electric, 0.9, 5.0, "Electric", msgs, False)
    Call DataAttributes.Utilities.CheckBetween(Gas, 0.9, 5.0, "Natural Gas", msgs, False)
    Call DataAttributes.Utilities.CheckBetween(Maintenance, 0.9, 5.0, "Maintenace", msgs, False)
    Call DataAttributes.Utilities.CheckBetween(Oil1, 0.9, 5.0, "#1 Oil", msgs, False)
    Call DataAttributes.Utilities.CheckBetween(Oil2, 0.9, 5.0, "#2 Oil", msgs, False)
    Call DataAttributes.Utilities.CheckBetween(Propane, 0.9, 5.0, "Propane", msgs, False)
    Call DataAttributes.Utilities.CheckBetween(Spruce, 0.9, 5.0, "Spruce", msgs, False)
  End Sub
  Public Property Year() As Short?
    Get
      ' Year reads and writes the _id field rather than _year, so a row's Year and its ID are
      ' the same value.
      Return CType(_id, Short)
    End Get
    Set(ByVal Value As Short?)
      _id = CType(Value, Int16)
    End Set
  End Property
  Public Property Maintenance() As Single?
    Get
      Return _maintenance
    End Get
    Set(ByVal Value As Single?)
      _maintenance = Value
    End Set
  End Property
  Public Property Electric() As Single?
    Get
      Return _electric
    End Get
    Set(ByVal Value As Single?)
      _electric = Value
    End Set
  End Property
  Public Property Gas() As Single?
    Get
      Return _gas
    End Get
    Set(ByVal Value As Single?)
      _gas = Value
    End Set
  End Property
  Public Property Oil1() As Single?
    Get
      Return _oil1
    End Get
    Set(ByVal Value As Single?)
      _oil1 = Value
    End Set
  End Property
  Public Property Oil2() As Single?
    Get
      Return _oil2
    End Get
    Set(ByVal Value As Single?)
      _oil2 = Value
    End Set
  End Property
  Public Property Propane() As Single?
    Get
      Return _propane
    End Get
    Set(ByVal Value As Single?)
      _propane = Value
    End Set
  End Property
  Public Property Birch() As Single?
    Get
      Return _birch
    End Get
    Set(ByVal Value As Single?)
      _birch = Value
    End Set
  End Property
  Public Property Spruce() As Single?
    Get
      Return _spruce
    End Get
    Set(ByVal Value As Single?)
      _spruce = Value
    End Set
  End Property
  Public Property Coal() As Single?
    Get
      Return _coal
    End Get
    Set(ByVal Value As Single?)
      _coal = Value
    End Set
  End Property
  Public Property PVMaintenance() As Single?
    Get
      Return _PVMaintenance
    End Get
    Set(ByVal Value As Single?)
      _PVMaintenance = Value
    End Set
  End Property
  Public Property PVElectric() As Single?
    Get
      Return _PVElectric
    End Get
    Set(ByVal Value As Single?)
      _PVElectric = Value
    End Set
  End Property
  Public Property PVGas() As Single?
    Get
      Return _PVGas
    End Get
    Set(ByVal Value As Single?)
      _PVGas = Value
    End Set
  End Property
  Public Property PVOil1() As Single?
    Get
      Return _PVOil1
    End Get
    Set(ByVal Value As Single?)
      _PVOil1 = Value
    End Set
  End Property
  Public Property PVOil2() As Single?
    Get
      Return _PVOil2
    End Get
    Set(ByVal Value As Single?)
      _PVOil2 = Value
    End Set
  End Property
  Public Property PVPropane() As Single?
    Get
      Return _PVPropane
    End Get
    Set(ByVal Value As Single?)
      _PVPropane = Value
    End Set
  End Property
  Public Property PVBirch() As Single?
    Get
      Return _PVBirch
    End Get
    Set(ByVal Value As Single?)
      _PVBirch = Value
    End Set
  End Property
  Public Property PVSpruce() As Single?
    Get
      Return _PVSpruce
    End Get
    Set(ByVal Value As Single?)
      _PVSpruce = Value
    End Set
  End Property
  Public Property PVCoal() As Single?
    Get
      Return _PVCoal
    End Get
    Set(ByVal Value As Single?)
      _PVCoal = Value
    End Set
  End Property
End Class
