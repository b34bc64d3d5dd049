Imports AkWarmCalc

''' <summary>
''' Lets the user pick one space-heating or DHW equipment item from the energy library and returns
''' its ID through SelectedEquipmentID. The constructor stores the heater type, fuel and preset ID.
''' Load then builds the matching tree, keeping only items in the fuel's category, and reselects the
''' node carrying the preset ID. Each selection runs AfterSelect, which shows the item's description
''' and efficiency, stores its ID and enables OK; selecting a group header clears all of that
''' instead. The caller reads SelectedEquipmentID once the dialog closes with OK.
''' </summary>
Public Class DialogSelectHeater

    ''' <summary>
    ''' System types available for selection
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum HeaterType
        Space
        DHW
    End Enum

    ''' <summary>
    ''' Decides which tree Load builds, which title it shows, and which library type AfterSelect
    ''' looks up.
    ''' </summary>
    Private mHeaterType As HeaterType
    ''' <summary>
    ''' Holds the preset ID until Load reselects it, then the ID of the node most recently accepted
    ''' by AfterSelect.
    ''' </summary>
    Public Property SelectedEquipmentID() As Short
        Get
            Return mSelectedEquipmentID
        End Get
        Set(ByVal value As Short)
            mSelectedEquipmentID = value
        End Set
    End Property


    Private mSelectedEquipmentID As Short = -9  'forces default values

    Private mFuelType As HomeInputs.FuelType
    ''' <summary>
    ''' Turns the fuel given to the constructor into the library category that both tree loaders put
    ''' into their EquipTypeID filter.
    ''' </summary>
    Private ReadOnly Property FuelCategory As Short
        Get
            Return EnergyUtil.FuelData(mFuelType).Category
        End Get
    End Property

    ''' <summary>
    ''' OK starts disabled and is enabled only in AfterSelect after an ID is stored, so an OK result
    ''' always comes with a stored selection.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DialogSelectHeater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only Space and DHW are handled; any other value leaves the tree empty.
        Select Case mHeaterType
            Case HeaterType.Space
                Me.Text = "Select Space Heating Equipment"
                LoadSpaceHeatersTree()
            Case HeaterType.DHW
                Me.Text = "Select DHW Equipment"
                LoadDHWHeatersTree()
        End Select

        ' Expanding first makes every item visible. Setting SelectedNode raises AfterSelect, which
        ' fills the description and enables OK just as a click would; if no node carries the ID,
        ' nothing is selected and OK stays disabled.
        Me.TreeViewHeaters.ExpandAll()
        Me.TreeViewHeaters.SelectedNode = FindTreeNodeByTag(Me.TreeViewHeaters.Nodes, mSelectedEquipmentID)
        Me.TreeViewHeaters.Focus()

    End Sub

    Private Sub TreeViewHeaters_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewHeaters.AfterSelect

        ' Group headers carry no Tag, so CStr yields an empty string and the Else branch runs;
        ' item and None nodes carry numeric tags.
        Dim lID As String = CStr(e.Node.Tag)

        If lID <> "" Then
            ' A tag of -9, as on the DHW None node, skips the library lookup, yet OK is still
            ' enabled and -9 is stored, so None is a valid answer.
            If CDbl(lID) <> -9 Then

                Select Case mHeaterType
                    Case HeaterType.Space
                        Dim lHeater As AkWarmEnergyLibraryEntities.SpaceHeatingEquipment
                        lHeater = EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.SpaceHeatingEquipment)(CInt(lID))
                        Me.RichTextBoxSelectedDescription.Text = lHeater.Description
                        With Me.RichTextBoxSelectedDescription
                            .Text += "; Standard AFUE: " & lHeater.AFUE
                        End With
                    Case HeaterType.DHW

                        Dim lHeater As AkWarmEnergyLibraryEntities.DHWEquipment
                        lHeater = EnergyUtil.EnergyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.DHWEquipment)(CInt(lID))
                        Me.RichTextBoxSelectedDescription.Text = lHeater.Description
                        With Me.RichTextBoxSelectedDescription
                            .Text += "; Energy Factor: " & lHeater.EnergyFactor
                        End With

                End Select
            End If

            Me.OK_Button.Enabled = True
            ' For example, picking an item tagged 42 stores 42; selecting a header afterwards
            ' resets the value to -9.
            mSelectedEquipmentID = CShort(lID)
        Else
            Me.RichTextBoxSelectedDescription.Text = ""
            ' Clearing the selection keeps a header from looking chosen while OK is disabled.
            Me.TreeViewHeaters.SelectedNode = Nothing
            Me.OK_Button.Enabled = False
            mSelectedEquipmentID = -9
        End If

    End Sub

    ''' <summary>
    ''' Every argument is optional; the defaults are a space-heating list, fuel -99 and preset ID
    ''' -1. The preset ID replaces the field's initial -9 before Load uses it.
    ''' </summary>
    Public Sub New(Optional ByVal theHeaterType As HeaterType = HeaterType.Space, _
                   Optional ByVal theFuelType As HomeInputs.FuelType = -99, _
                   Optional ByVal theSelectedID As Short = -1)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call. 
        mHeaterType = theHeaterType
        mFuelType = theFuelType
        mSelectedEquipmentID = theSelectedID
    End Sub


    Private Sub LoadSpaceHeatersTree()

        ' -1 marks that no group is open yet; the first item opens a group unless its DistribType
        ' is -1.
        Dim lDistribution As Short = -1
        Dim lHeatersList As List(Of AkWarmEnergyLibraryEntities.SpaceHeatingEquipment)
        Dim lDistributionNode As TreeNode = Nothing
        Dim lHeaterNode As New TreeNode
        '----------------------------------------------------------------------------------------------
        ' Start with Distribution, load all types of heating equipment

        With lHeaterNode
            .Text = "None"
            .ToolTipText = ""
            ' Tagged -9 (none) like the DHW tree's None node; AfterSelect treats that tag as a
            ' number like any other.
            .Tag = CShort(-9)
        End With

        Me.TreeViewHeaters.Nodes.Add(lHeaterNode)

        ' Sorting by DistribType and then Order lets the loop below build the groups in one pass.
        lHeatersList = CType(UI_Helpers.GetEnergyLibraryEntitiesList("SpaceHeatingEquipment", "Active = True And EquipTypeID = " & FuelCategory, "DistribType, Order"), List(Of AkWarmEnergyLibraryEntities.SpaceHeatingEquipment))

        For Each lHeater In lHeatersList
            ' A new DistribType closes the current group and opens another. With types A, A, B,
            ' group A is added when the first B arrives and group B after the loop.
            If lHeater.DistribType <> lDistribution Then
                If lDistributionNode IsNot Nothing Then
                    Me.TreeViewHeaters.Nodes.Add(lDistributionNode)
                End If
                ' The header text is the enum name with underscores turned into spaces, plus "
                ' Distribution". It has no Tag, which AfterSelect relies on.
                lDistributionNode = New TreeNode(Replace([Enum].GetName(GetType(HtrDistribution.DistributionType), lHeater.DistribType), "_", " ") & " Distribution")
                lDistribution = CShort(lHeater.DistribType)
            End If

            lHeaterNode = New TreeNode
            With lHeaterNode
                .Text = lHeater.Name
                .ToolTipText = lHeater.Description & "; AFUE = " & lHeater.AFUE
                .Tag = lHeater.ID
            End With
            lDistributionNode.Nodes.Add(lHeaterNode)
        Next

        ' The last group is added here because no later type change will add it; an empty list
        ' creates no group.
        If lDistributionNode IsNot Nothing Then
            Me.TreeViewHeaters.Nodes.Add(lDistributionNode)
        End If
    End Sub
    Private Sub LoadDHWHeatersTree()

        ' -99 equals neither False (0) nor True (-1) as a Short, so the first item always opens a
        ' group.
        Dim lHasTank As Short = -99
        Dim lDHWEquipmentList As List(Of AkWarmEnergyLibraryEntities.DHWEquipment)
        Dim lDHWNode As TreeNode = Nothing
        Dim lDHWHeaterNode As New TreeNode
        '----------------------------------------------------------------------------------------------

        With lDHWHeaterNode
            .Text = "None"
            .ToolTipText = ""
            ' Tagged -9 so that AfterSelect accepts None without a library lookup.
            .Tag = CShort(-9)
        End With

        Me.TreeViewHeaters.Nodes.Add(lDHWHeaterNode)

        ' Sorting by HasTank and then Order puts tankless items and tank items into one run each.
        lDHWEquipmentList = CType(UI_Helpers.GetEnergyLibraryEntitiesList("DHWEquipment", "Active = True And EquipTypeID = " & FuelCategory, "HasTank, Order"), List(Of AkWarmEnergyLibraryEntities.DHWEquipment))

        For Each lHeater In lDHWEquipmentList
            If lHeater.HasTank <> lHasTank Then
                If lDHWNode IsNot Nothing Then
                    Me.TreeViewHeaters.Nodes.Add(lDHWNode)
                End If
                lDHWNode = New TreeNode(GetDHWTankText(lHeater.HasTank))
                lHasTank = CShort(lHeater.HasTank)
            End If

            lDHWHeaterNode = New TreeNode
            With lDHWHeaterNode
                .Text = lHeater.Name
                .ToolTipText = lHeater.Description & "; E.F. = " & lHeater.EnergyFactor
                .Tag = lHeater.ID
            End With
            lDHWNode.Nodes.Add(lDHWHeaterNode)
        Next

        If lDHWNode IsNot Nothing Then
            Me.TreeViewHeaters.Nodes.Add(lDHWNode)
        End If
    End Sub

    Private Function GetDHWTankText(HasTank As Boolean) As String
        If HasTank Then
            Return "Tank Type"
        Else
            Return "Tankless"
        End If
    End Function


    ''' <summary>
    ''' Searches depth-first, checking each node before its children, and returns the first node
    ''' whose Tag equals theValue, or Nothing when none does.
    ''' </summary>
    Private Function FindTreeNodeByTag(ByVal theNodes As TreeNodeCollection, ByVal theValue As Object) As TreeNode
        For Each Node As TreeNode In theNodes
            If Node.Tag = theValue Then
                Return Node
            Else
                Dim NestedNode As TreeNode = FindTreeNodeByTag(Node.Nodes, theValue)
                If NestedNode IsNot Nothing Then Return NestedNode
            End If
        Next
        Return Nothing
    End Function
End Class
