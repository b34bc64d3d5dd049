<Serializable()> _
Public Class SummaryByFuel

    ''' <summary>
    ''' Each field holds one fuel's amount, in the unit that FuelUseDescription divides by 1,000,000
    ''' Btu. This class does not inherit SmartObject, so it has no Clone or XML ToString.
    ''' </summary>
    Public Electric As Single = 0
    Public Gas As Single = 0
    Public Propane As Single = 0
    Public Oil1 As Single = 0
    Public Oil2 As Single = 0
    Public Birch As Single = 0
    Public Spruce As Single = 0
    Public Coal As Single = 0

    ''' <summary>
    ''' Every one of the eight keys must be present, or the indexer throws KeyNotFoundException.
    ''' Dictionaries built by SingleDictionary's enum-seeding constructors always satisfy this.
    ''' </summary>
    Public Sub LoadFromDictionary(ByVal d As SingleDictionary(Of HomeInputs.FuelType))
        Electric = d(HomeInputs.FuelType.Electric)
        Gas = d(HomeInputs.FuelType.Natural_Gas)
        Propane = d(HomeInputs.FuelType.Propane)
        Oil1 = d(HomeInputs.FuelType.Oil_No_1)
        Oil2 = d(HomeInputs.FuelType.Oil_No_2)
        Birch = d(HomeInputs.FuelType.Birch)
        Spruce = d(HomeInputs.FuelType.Spruce)
        Coal = d(HomeInputs.FuelType.Coal)
    End Sub

    ''' <summary>
    ''' Built on the enum-seeded constructor, so fuel types without a field here appear with 0.
    ''' </summary>
    Public Function GetSingleDictionary() As SingleDictionary(Of HomeInputs.FuelType)
        Dim ans As SingleDictionary(Of HomeInputs.FuelType) = New SingleDictionary(Of HomeInputs.FuelType)
        ans(HomeInputs.FuelType.Electric) = Electric
        ans(HomeInputs.FuelType.Natural_Gas) = Gas
        ans(HomeInputs.FuelType.Propane) = Propane
        ans(HomeInputs.FuelType.Oil_No_1) = Oil1
        ans(HomeInputs.FuelType.Oil_No_2) = Oil2
        ans(HomeInputs.FuelType.Birch) = Birch
        ans(HomeInputs.FuelType.Spruce) = Spruce
        ans(HomeInputs.FuelType.Coal) = Coal
        Return ans
    End Function

    Public Function FuelUseDescription() As String
        Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder
        Dim d As SingleDictionary(Of HomeInputs.FuelType) = GetSingleDictionary()
        Dim key As HomeInputs.FuelType
        Dim fd As EnergyUtil.FuelDataStruct

        ' Iterates every FuelType in enum order and lists only positive amounts, so zero and
        ' negative fuels are omitted.
        For Each key In d.KeyArray
            If d(key) > 0 Then
                fd = EnergyUtil.FuelData(key)
                ' A separator is added before every entry except the first.
                If sb.Length <> 0 Then
                    sb.Append(", ")
                End If
                ' Converts the stored amount to the fuel's own unit with amount * 1,000,000 /
                ' BtuPerUnit. For example, 2 with a BtuPerUnit of 100,000 gives 20, shown with the
                ' fuel's decimal count and digit grouping and followed by its unit and name.
                sb.AppendFormat("{0} {1} of {2}", FormatNumber(d(key) * 1000000.0 / fd.BtuPerUnit, fd.UnitsDecDigits, TriState.UseDefault, TriState.UseDefault, TriState.True), fd.Unit, fd.Name)
            End If
        Next

        Return sb.ToString

    End Function

End Class
