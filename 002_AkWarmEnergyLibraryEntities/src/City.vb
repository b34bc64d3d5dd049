Imports DataAttributes
Imports System.Xml.Serialization

''' <summary>
''' Holds one city's climate figures and fuel prices, and validates them against fixed ranges and
''' against the shared utility lists.
''' </summary>
Public Class City
    Inherits EnergyLibraryObject

    ''' <summary>
    ''' Shared by every City instance; ValidateData reads it directly, so it must be assigned before
    ''' any city is validated.
    ''' </summary>
    Public Shared CityUtilityLinks As List(Of CityUtilityLink)
    ''' <summary>
    ''' Shared lookup that ValidateData uses to turn each link's UtilityId into a Utility record.
    ''' </summary>
    Public Shared Utilities As List(Of Utility)

#Region "Properties"

    Public Property Active As Boolean
    Public Property FuelOnly As Boolean
    Public Property IsSpecialHydroelectric As Boolean
    Public Property ERHRegionID As Nullable(Of Short)
    Public Property WAPRegionID As Nullable(Of Short)
    Public Property ImprovementCostLevel As Nullable(Of Short)
    Public Property OriginalImprovementCostLevel As Nullable(Of Short)
    Public Property WeatherID As Nullable(Of Integer)
    Public Property DegreeDays As Nullable(Of Single)
    Public Property AverageTemperature As Nullable(Of Single)
    Public Property DesignTemperature As Nullable(Of Single)
    Public Property WindSpeed As Nullable(Of Single)
    Public Property Elevation As Nullable(Of Single)
    Public Property FuelRefer As Boolean
    Public Property FuelCityID As Nullable(Of Integer)
    Public Property Oil1Price As Nullable(Of Single)
    Public Property Oil2Price As Nullable(Of Single)
    Public Property PropanePrice As Nullable(Of Single)
    Public Property BirchPrice As Nullable(Of Single)
    Public Property SprucePrice As Nullable(Of Single)
    Public Property CoalPrice As Nullable(Of Single)
    Public Property Notes As String

#End Region

#Region "Methods"

    <CheckDataAttribute()> _
    Public Sub ValidateData(ByVal msgs As MessageList)
        ' Every range check here passes True as its last argument, whereas the equipment records
        ' pass False.
        CheckBetween(DegreeDays, 7000, 20500, "Degree Days", msgs, True)
        CheckBetween(AverageTemperature, 5, 47, "Average Dry-Bulb Temp", msgs, True)
        CheckBetween(DesignTemperature, -60, 15, "Design Temperature", msgs, True)
        CheckBetween(WindSpeed, 2, 20, "Wind Speed", msgs, True)
        CheckBetween(Elevation, 0, 5000, "Elevation", msgs, True)
        CheckBetween(Oil1Price, 1, 10, "#1 Oil", msgs, True)
        CheckBetween(Oil2Price, 1, 10, "#2 Oil", msgs, True)
        CheckBetween(PropanePrice, 1, 15, "Propane", msgs, True)
        CheckBetween(SprucePrice, 50, 300, "Spruce", msgs, True)
        CheckBetween(BirchPrice, 50, 300, "Birch", msgs, True)
        CheckBetween(CoalPrice, 50, 200, "Coal Price", msgs, True)
        Dim lCityUtils As List(Of CityUtilityLink)
        Dim lUtils As List(Of Utility)
        ' Keeps only the links for this city, e.g. links (city 5, utility 12), (5, 30) and (7, 12)
        ' give utilities 12 and 30 for city 5.
        lCityUtils = CityUtilityLinks.FindAll(Function(x) x.CityId = Me.ID)
        lUtils = New List(Of Utility)
        For Each lLink In lCityUtils
            ' Copied into a local so the lambda captures this iteration's id.
            Dim lLinkTmp As Integer = lLink.UtilityId
            ' Whatever Find returns is added, except Nothing when no utility has that id.
            Dim lUtil As Utility = Utilities.Find(Function(x) x.ID = lLinkTmp)
            If lUtil IsNot Nothing Then lUtils.Add(lUtil)
        Next
        ' The Then branch is empty, so a message is added only when no linked utility is both
        ' active and of type 1.
        If lUtils.Exists(Function(x) x.Active AndAlso x.Type = 1) Then '1 is Electric Utility type
        Else
            msgs.AddMessage("Utilities", "There is no active Electric Utility for this city.")
        End If
        ' Comparing a Nullable to 0 gives Nothing when the region is unset, and If treats that as
        ' false, so only an explicit 0 produces the message.
        If ERHRegionID = 0 Then
            msgs.AddMessage("ERH Region", "You must select an ERH Region.")
        End If
        If WAPRegionID = 0 Then
            msgs.AddMessage("WX Region", "You must select a WX Region.")
        End If
    End Sub

#End Region

End Class
