Imports System.Drawing
Imports Microsoft.VisualBasic
Imports AkWarmEnergyLibrary
Imports AkWarmEnergyLibraryEntities

''' <summary>
''' Builds a site's monthly climate from library weather records. The constructor looks up the city
''' and its shared weather record, then fills the monthly temperature, wind and solar arrays and
''' parses each month's bin list. It then shifts the temperatures by a city correction and derives
''' per-month values from the spread of the monthly temperatures. It also works out the heating
''' design temperature, adjusts the winds for the site and computes air heat capacity from
''' elevation. Finally it reduces the monthly data to two yearly wind averages, one weighted by
''' heating need and one by sunshine, and exposes all results as read-only properties.
''' </summary>
Public Class Weather

#Region "Properties & Variables"

    Private mDBTemp As New MonthArray()
    Private mDBTempStd As New MonthArray()
    Private mWind As New MonthArray()
    Private mSolar As New MonthArrayDictionary(Of Sh_Window.SurfaceOrientation)()
    ''' <summary>
    ''' Sized 0 to 12 but filled only for months 1 to 12, so slot 0 stays Nothing.
    ''' </summary>
    Private mBinData(12) As List(Of WeatherBin)
    Private mHtDesignTemp As Single
    Private mAirHtCap As Single
    Private mLossWind As Single
    Private mSolarWind As Single

    '===============================================================
    ' Properties
    '===============================================================

    Public ReadOnly Property DBTemp() As MonthArray
        Get
            Return mDBTemp
        End Get
    End Property

    Public ReadOnly Property DBTempStd() As MonthArray
        Get
            Return mDBTempStd
        End Get
    End Property

    Public ReadOnly Property Wind() As MonthArray
        Get
            Return mWind
        End Get
    End Property

    Public ReadOnly Property Solar() As MonthArrayDictionary(Of Sh_Window.SurfaceOrientation)
        Get
            Return mSolar
        End Get
    End Property

    ''' <summary>
    ''' Returns the parsed bins for month 1 to 12; month 0 gives Nothing.
    ''' </summary>
    Public Function BinData(ByVal month As Integer) As List(Of WeatherBin)
        Return mBinData(month)
    End Function

    Public ReadOnly Property HtDesignTemp() As Single
        Get
            Return mHtDesignTemp
        End Get
    End Property

    Public ReadOnly Property AirHtCap() As Single
        Get
            Return mAirHtCap
        End Get
    End Property

    Public ReadOnly Property LossWind() As Single
        Get
            Return mLossWind
        End Get
    End Property

    Public ReadOnly Property SolarWind() As Single
        Get
            Return mSolarWind
        End Get
    End Property

#End Region

#Region "Constructor & Initialization"

    Public Sub New(ByVal CityID As Integer)

        Dim city As AkWarmEnergyLibraryEntities.City
        Dim month As Integer
        Dim Value As Single
        Dim avg, sdev As Single
        Dim tmpSingle As Single
        Dim sngTemp As Single, wb As WeatherBin

        Dim DBAvgCorrection As Single

        Dim energyLibrary As EnergyLibrary = EnergyUtil.EnergyLibrary()

        city = energyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.City)(CityID)

        '' Get city weather based on weather id (because more than one city can share this data)
        Dim weather As AkWarmEnergyLibraryEntities.Weather = energyLibrary.GetEnergyLibraryObject(Of AkWarmEnergyLibraryEntities.Weather)(city.WeatherID)

        '' Get city weather item lists from library based on id
        Dim lst As List(Of AkWarmEnergyLibraryEntities.MonthlyWeatherItem) = energyLibrary.GetEnergyLibraryObjectAll(Of AkWarmEnergyLibraryEntities.MonthlyWeatherItem)().FindAll(Function(it) it.WeatherID = city.WeatherID)

        For month = 1 To 12    'For each month get values and put it into monthly arrays

            '''' Item is just one product of weather item list it is not a separate object
            Dim item As AkWarmEnergyLibraryEntities.MonthlyWeatherItem = lst.Find(Function(it) it.Month = month)

            mDBTemp(month) = item.DBTempAvg
            mWind(month) = item.Wind
            ' Each library solar value is divided by 24. Not_South averages east/west (counted
            ' twice) with north: EW 600 and N 300 give (1200 + 300) / 3 = 500, then 500 / 24 ≈
            ' 20.83.
            mSolar(Sh_Window.SurfaceOrientation.South)(month) = item.SouthSol / 24
            mSolar(Sh_Window.SurfaceOrientation.Not_South)(month) = (item.EWSol * 2 + item.NorthSol) / 3 / 24
            mSolar(Sh_Window.SurfaceOrientation.Horizontal)(month) = item.HorizSol / 24

            '' Get weather bin array from city weather item and push it into bin data array
            Dim binArray As New List(Of WeatherBin)()

            ' Len of an empty or Nothing string is 0, so such months keep an empty bin list rather
            ' than Nothing.
            If Len(item.BinData) Then 'If bindata present parse through it and push it into bindata array

                ' Split() with no arguments splits on whitespace; each entry holds three fields
                ' (temperature, hour count, solar ratio), converted implicitly from strings.
                For Each strTemp As String In item.BinData.Split()
                    Dim temp() As String = strTemp.Split(Chr(44))
                    wb = New WeatherBin()
                    wb.Temperature = temp(0)
                    wb.HourCount = temp(1)
                    wb.SolarRatio = temp(2)
                    binArray.Add(wb)
                Next

            End If

            mBinData(month) = binArray

        Next month

        '' adjust dry bulb temps for the city
        If city.AverageTemperature.HasValue Then

            ' A known city average temperature wins over degree days. For example, library 10000
            ' degree days and city 9635 give (10000 - 9635) / 365 = +1 degree warmer.
            DBAvgCorrection = city.AverageTemperature - weather.DBTemp

        ElseIf city.DegreeDays.HasValue Then

            DBAvgCorrection = (weather.DegreeDays - city.DegreeDays) / 365

        Else

            DBAvgCorrection = 0

        End If

        For month = 1 To 12
            ' The correction is applied before every later step, so design temperature, standard
            ' deviation and both wind weightings all see corrected temperatures.
            mDBTemp(month) += DBAvgCorrection
        Next

        'Next we calculate the averages - and we'll put that into a variable called "avg"
        'We'll use these averages in the standard deviation equation
        avg = mDBTemp.TotalHourly() / MonthArray.HoursInMonth(0)
        'the equation for finding the standard deviation goes like this:
        'square root of ( ( year value 1 - avg )^2 + ( year value 2 - avg )^2 ...
        '                                                      + (Last Year - avg)^2 / (the number of years - 1) )

        'perparing the varaiables in the loop on the top
        tmpSingle = 0

        'loop
        'Adding up (Month's average temp. - Avg)^2
        For MonthNum As Integer = 1 To 12
            ' avg, from TotalHourly over HoursInMonth(0), is the center that the twelve monthly
            ' deviations are measured from.
            tmpSingle += ((mDBTemp(MonthNum) - avg) * (mDBTemp(MonthNum) - avg))
        Next
        'Dividing that by the number of values minus one, which is 11 since this is monthly data
        'and rooting it
        sdev = Math.Sqrt(tmpSingle / 11)

        For MonthNum As Integer = 1 To 12
            ' Larger for colder months and for sites with wider yearly swings: a 20 degree month
            ' with sdev 15 gives 3.54 - 0.58 + 0.996 = 3.956.
            mDBTempStd(MonthNum) = 3.54F - 0.029F * mDBTemp(MonthNum) + 0.0664F * sdev
        Next

        '' get heating design temp
        Dim designTemp As Single? = city.DesignTemperature
        ' Without a city design temperature, the library one is shifted by 2.1 times the
        ' average-temperature correction, so +1 gives +2.1.
        If Not designTemp.HasValue Then designTemp = weather.HtgDesignTemp + 2.1F * DBAvgCorrection
        mHtDesignTemp = designTemp

        '' get wind speed
        If city.WindSpeed.HasValue Then
            '' wind speed stuff
            Dim windFactor As Single
            Dim isNotEquals As Boolean? = weather.Wind <> 0

            '' if weather wind is 0 then use city wind speed
            If isNotEquals Then

                ' Scales every month by the same ratio: city 10 over library 12.5 is 0.8, turning
                ' a 15 month into 12.
                windFactor = city.WindSpeed / weather.Wind

                For month = 1 To 12
                    mWind(month) *= windFactor   'Adjust city wind data to building location
                Next

            Else

                For month = 1 To 12
                    ' Scaling would divide by zero here, so every month takes the city wind
                    ' directly.
                    Me.mWind(month) = city.WindSpeed
                Next

            End If

        End If

        '' get elevation
        Dim elevation As Single? = city.Elevation
        If Not elevation.HasValue Then
            ' If neither the city nor the library gives an elevation, elevation stays empty.
            elevation = weather.Elevation
        End If

        '' set air heat cap
        mAirHtCap = 0.018F * Math.Exp(-0.000037003F * elevation)

        '' get loss wind
        tmpSingle = 0
        Value = 0
        For month = 1 To 12
            avg = mDBTemp(month)
            If avg <= 55 Then
                ' Only months at or below 55 count, weighted by 70 minus their temperature. Months
                ' at 40 and 50 with winds 10 and 6 give (30*10 + 20*6) / 50 = 8.4.
                Value += 70 - avg
                tmpSingle += (70 - avg) * mWind(month)
            End If
        Next
        If Value > 0 Then
            mLossWind = tmpSingle / Value
        Else
            ' With no qualifying month the weights sum to zero, so the average falls back to 8.
            mLossWind = 8
        End If

        '' get solar wind
        Value = 0 : tmpSingle = 0
        For month = 1 To 12
            'Let's calculate the solar insolation for months when temperature is not above 55º
            If mDBTemp(month) <= 55 Then
                ' Sunshine weight mixes south once with non-south three times, then weights each
                ' month's wind the same way as the loss wind above.
                sngTemp = (mSolar(Sh_Window.SurfaceOrientation.South)(month) + (3 * mSolar(Sh_Window.SurfaceOrientation.Not_South)(month))) / 4
                Value += sngTemp
                tmpSingle += sngTemp * mWind(month)
            End If
        Next
        If Value > 0 Then
            mSolarWind = tmpSingle / Value
        Else
            ' Same fallback of 8 when no month at or below 55 has any solar weight.
            mSolarWind = 8
        End If

    End Sub

#End Region

#Region "Structures"

    ''' <summary>
    ''' One parsed bin entry: a temperature, the hours spent at it and a solar ratio.
    ''' </summary>
    Public Structure WeatherBin

        Public Temperature As Single
        Public HourCount As Integer
        Public SolarRatio As Single

    End Structure

#End Region

End Class
