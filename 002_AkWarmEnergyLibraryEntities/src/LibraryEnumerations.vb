''' <summary>
''' Options shared by the library factories.
''' </summary>
Public Class LibraryEnumerations
    ''' <summary>
    ''' Whether records marked IsTestObject are handed out with the others.
    ''' </summary>
    Public Enum IncludeTestObjectsOption
        ExcludeTestObjects
        IncludeTestObjects
        IncludeAllObjects
        FilterOutTestObjects
    End Enum

    ''' <summary>
    ''' The record classes of the library; each member's name is the name of its class.
    ''' </summary>
    Public Enum EnergyLibraryObjectType
        City
        CityUtilityLink
        DHWEquipment
        DHWReplacement
        Door
        ERHRegion
        Framing
        FuelEscalation
        FuelInformation
        HeaterReplacement
        HeaterReplacementLevel
        HeaterUpgradeDevice
        Insulation
        Masonry
        MiscellaneousImprovement
        MiscellaneousInformation
        MonthlyWeatherItem
        OtherAboveWall
        Password
        RatingInfo
        ShellImprovement
        ShellImprovementLevel
        ShellType
        SpaceHeatingEquipment
        Utility
        Weather
        WindowCombination
        WindowFrame
        WindowGlass
        ZipCode
    End Enum
End Class
