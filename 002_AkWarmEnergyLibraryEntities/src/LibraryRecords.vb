''' <summary>
''' Utility-wide figures, read as record 1 when a utility's rate blocks are built.
''' </summary>
<Serializable()> Public Class MiscellaneousInformation : Inherits EnergyLibraryObject
    ''' <summary>A fraction: 0.05 adds 5% to every rate and customer charge.</summary>
    Public Property RegulatorySurcharge As Single?
    ''' <summary>The fraction (0 to 1) of a utility's PCE credit that is funded.</summary>
    Public Property PCEFundingPercent As Single?
    ''' <summary>Monthly kWh up to which the PCE credit applies.</summary>
    Public Property PCEkWhLimit As Single?
End Class

''' <summary>
''' Annual climate figures of a weather station; several cities can share one.
''' </summary>
<Serializable()> Public Class Weather : Inherits EnergyLibraryObject
    Public Property DBTemp As Single?
    Public Property DegreeDays As Single?
    Public Property HtgDesignTemp As Single?
    Public Property Wind As Single?
    Public Property Elevation As Single?
End Class

''' <summary>
''' One month of a weather station's data. Solar values are Btu per square foot per day;
''' BinData holds whitespace-separated "temperature,hours,solarRatio" entries.
''' </summary>
<Serializable()> Public Class MonthlyWeatherItem : Inherits EnergyLibraryObject
    Public Property WeatherID As Integer
    Public Property Month As Integer
    Public Property DBTempAvg As Single
    Public Property Wind As Single
    Public Property SouthSol As Single
    Public Property EWSol As Single
    Public Property NorthSol As Single
    Public Property HorizSol As Single
    Public Property BinData As String
End Class

<Serializable()> Public Class WindowGlass : Inherits EnergyLibraryObject
    Public Property Active As Boolean
    Public Property Order As Int16?
    Public Property ShadeCoeff As Single?
    ''' <summary>Number of panes.</summary>
    Public Property Layers As Int16?
End Class

<Serializable()> Public Class WindowFrame : Inherits EnergyLibraryObject
    Public Property Active As Boolean
    Public Property Order As Int16?
End Class

''' <summary>
''' U-value of one window make-up: frame, glass, gas fill and gap, window or skylight.
''' </summary>
<Serializable()> Public Class WindowCombination : Inherits EnergyLibraryObject
    Public Property FrameID As Integer
    Public Property GlassID As Integer
    Public Property GasID As Integer
    Public Property GapID As Integer
    Public Property IsSkylight As Boolean
    Public Property UValue As Single
End Class

<Serializable()> Public Class OtherAboveWall : Inherits EnergyLibraryObject
    Public Property Active As Boolean
    Public Property Order As Int16?
    Public Property RValue As Single?
End Class

''' <summary>
''' The name of a kind of shell component; the ID is the component type's code.
''' </summary>
<Serializable()> Public Class ShellType : Inherits EnergyLibraryObject
End Class

''' <summary>
''' A zip code (in Name) and the city it belongs to.
''' </summary>
<Serializable()> Public Class ZipCode : Inherits EnergyLibraryObject
    Public Property CityID As Integer
End Class

''' <summary>
''' A rater's password; only one marked OfficialRating allows an official save.
''' </summary>
<Serializable()> Public Class Password : Inherits EnergyLibraryObject
    Public Property Password As String
    Public Property OfficialRating As Boolean
    Public Property PasswordId As Integer
End Class
