Imports DataAttributes

<Serializable()> _
Public Class ShellImprovement
  Inherits EnergyLibraryObject
  Implements IImprovementInfo

#Region "Enums"

  ''' <summary>
  ''' Codes read through PerimInsulLocation from the nullable LocationId; NA (-99) is what a null
  ''' LocationId maps to.
  ''' </summary>
  Public Enum PerimInsulLoc
    From_0to2ft = 1
    From_2to4ft = 2
    From_0to4ft = 3
    FT2_Longer_End = 4
    FT2_Shorter_End = 5
    NA = -99
  End Enum
#End Region

  ''' <summary>
  ''' Shared across all instances and read by ValidateData, so it must be assigned before validation
  ''' runs, or the Exists call fails on Nothing.
  ''' </summary>
  Public Shared AllLevels As List(Of ShellImprovementLevel)

  <CheckDataAttribute()> _
  Public Sub ValidateData(ByVal msgs As MessageList)
    ' A level with a null ImproveId is compared as -99, and inactive levels never count.
    If Not AllLevels.Exists(Function(x) LibUtil.ChgNull(x.ImproveId, -99) = Me.ID And x.Active) Then
      msgs.AddMessage("R-value Levels", "The improvement must have at least one active R-value level.")
    End If
    ' Life must fall between 3 and 30 years; any problem is added to msgs under "Life".
    Utilities.CheckBetween(Me.Life, 3, 30, "Life", msgs, False)
  End Sub

  Public ReadOnly Property PerimInsulLocation() As PerimInsulLoc
    Get
      ' A non-null LocationId is cast straight to the enum, so a code with no matching member
      ' still comes back as a bare number.
      Return CType(LibUtil.ChgNull(LocationId, PerimInsulLoc.NA), PerimInsulLoc)
    End Get
  End Property

  Private mPerimInsulLocation As Integer

  Public Const SHELL_ADD As Short = 1
  Public Const SHELL_REPLACE As Short = 2


  Private mLevels As List(Of ShellImprovementLevel)
  ''' <summary>
  ''' The AllLevels parameter hides the shared field of the same name. Each call replaces mLevels
  ''' with Clone results of the matching levels, not the list's own instances.
  ''' </summary>
  Public Sub FillLevels(ByVal AllLevels As List(Of ShellImprovementLevel))
    mLevels = New List(Of ShellImprovementLevel)
    ' IIf evaluates both branches, so the null check is what forces levels with no ImproveId to
    ' count as a non-match.
    For Each it As ShellImprovementLevel In AllLevels.FindAll(Function(x) CBool(IIf(x.ImproveId Is Nothing, False, x.ImproveId = Me.ID AndAlso x.Active)))
      mLevels.Add(it.Clone)
    Next
  End Sub

  ''' <summary>
  ''' Nothing until FillLevels has run, and DetermineCosts loops over it, so FillLevels must come
  ''' first.
  ''' </summary>
  Public ReadOnly Property Levels() As List(Of ShellImprovementLevel)
    Get
      Return mLevels
    End Get
  End Property

  Private mSelectedLevel As ShellImprovementLevel
  <Xml.Serialization.XmlIgnore()> _
  Public Property SelectedLevel() As ShellImprovementLevel
    Get
      Return mSelectedLevel
    End Get
    Set(ByVal value As ShellImprovementLevel)
      mSelectedLevel = value
    End Set
  End Property

  ''' <summary>
  ''' Needs SelectedLevel to be set and DetermineCosts to have filled that level's Costs.
  ''' </summary>
  Public ReadOnly Property Costs() As ImproveCostCalc Implements IImprovementInfo.Costs
    Get
      Return Me.SelectedLevel.Costs
    End Get
  End Property

  Public ReadOnly Property Description() As String Implements IImprovementInfo.Description
    Get
      Dim ans As String = LibUtil.ChgNull(MyBase.Description, "")
      ' A "~" in the description is a placeholder for the selected level's text. For example, "Add
      ' R-~ batts" with LevelText "19" gives "Add R-19 batts". Only the text before and after the
      ' first "~" is kept.
      If ans.Contains("~") Then
        Dim pts() As String = ans.Split("~")
        Return pts(0) & LibUtil.ChgNull(Me.SelectedLevel.LevelText, "") & pts(1)
      Else
        Return ans
      End If
    End Get
  End Property

  Public ReadOnly Property DescriptionFile() As String Implements IImprovementInfo.DescriptionFile
    Get
      Return LibUtil.ChgNull(Me.DetailedDescription, "")
    End Get
  End Property

  ''' <summary>
  ''' Every level gets its own cost calculation from the same city, DIY, adjustment, size and
  ''' escalation inputs, using this improvement's Life as the lifetime.
  ''' </summary>
  Public Sub DetermineCosts(ByVal CityCostLevel As Short, ByVal UseDIY As Boolean, ByVal CostAdj As Single, ByVal SizeMult As Single, ByVal PVfactors As List(Of FuelEscalation)) Implements IImprovementInfo.DetermineCosts
    For Each it As ShellImprovementLevel In Me.Levels
      it.Costs = New ImproveCostCalc(it, CityCostLevel, UseDIY, CostAdj, SizeMult, CType(Me.Life, Short), PVfactors)
    Next
  End Sub

#Region "Fields"

  Public Property Active As Boolean
  Public Property CompTypeId As System.Nullable(Of Short)
  Public Property Order As System.Nullable(Of Short)
  Public Property AddOrReplace As System.Nullable(Of Short)
  Public Property LocationId As System.Nullable(Of Short)
  Public Property Life As System.Nullable(Of Short)
  Public Property Notes As String
  Public Property DetailedDescription As String

#End Region

End Class
