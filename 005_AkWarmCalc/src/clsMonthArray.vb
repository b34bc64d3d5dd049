Imports System.Text

''' <summary>
''' Month by month numeric information.
''' </summary>
''' <remarks>
''' Element 0 holds the annual value; elements 1 to 12 hold January through December.
''' </remarks>
Public Class MonthArray
    Inherits List(Of Single)

    ''' <summary>
    ''' Index 0 is the annual entry; 8766 equals the sum of the twelve monthly entries, which makes
    ''' AverageHourly an hour-weighted mean of the months.
    ''' </summary>
    Public Shared HoursInMonth() As Single = {8766, 744, 678, 744, 720, 744, 720, 744, 744, 720, 744, 720, 744}
    Public Shared MonthAbbrev() As String = {"Annual", "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}

    Sub New()
        ' Wraps a new Single array of the same length as HoursInMonth, so every MonthArray starts
        ' with 13 zero elements.
        MyBase.New(CType(Array.CreateInstance(GetType(Single), MonthArray.HoursInMonth.Length), IEnumerable(Of Single)))
        'should automatically size to the same number of elements as HoursInMonth
        'the default obviously initializes all to 0.

    End Sub

    Sub SetAllValues(ByVal val As Single)
        For i As Integer = 0 To (Me.Count - 1)
            Me.Item(i) = val
        Next
    End Sub

    ''' <summary>
    ''' Adds element by element, annual slot included; arr must have at least as many elements as
    ''' this array.
    ''' </summary>
    Public Sub AddArray(ByVal arr As MonthArray)
        For i As Integer = 0 To (Me.Count - 1)
            Me(i) += arr(i)
        Next
    End Sub

    Public Overrides Function toString() As String
        Dim sb As New StringBuilder
        For i As Integer = 0 To 12
            sb.AppendFormat("{0}: {1}" & vbCrLf, i, Me(i))
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Weights months 1 to 12 by their hours and ignores element 0; if every month holds 2, the
    ''' total is 2 × 8766 = 17532.
    ''' </summary>
    Public Function TotalHourly() As Single

        Dim total As Single = 0
        For iMonth As Integer = 1 To 12
            total += Me(iMonth) * MonthArray.HoursInMonth(iMonth)
        Next iMonth
        Return total

    End Function

    Public Function AverageHourly() As Single
        ' Continuing that example, 17532 / 8766 = 2.
        Return TotalHourly() / MonthArray.HoursInMonth(0)
    End Function

End Class

''' <summary>
''' Collection of named Month Summaries
''' </summary>
''' <remarks>
''' Just some syntactic sugar 
''' </remarks>
Public Class MonthArrayDictionary(Of KeyType)
    Inherits Dictionary(Of KeyType, MonthArray)

    Sub New()
        ' Adds one zeroed MonthArray for each member of KeyType; KeyType must be an enum, or
        ' GetValues throws.
        For Each key As Object In System.Enum.GetValues(GetType(KeyType))
            MyBase.Item(CType(key, KeyType)) = New MonthArray
        Next
    End Sub

    Public Overrides Function toString() As String
        Dim sb As New StringBuilder
        For Each key As KeyType In MyBase.Keys
            sb.AppendFormat("Key: {0}" & vbCrLf, key)
            sb.Append(Me(key).ToString() & vbCrLf)
        Next
        Return sb.ToString

    End Function

    Sub SetAllValues(ByVal val As Single)
        For Each key As KeyType In MyBase.Keys
            Me(key).SetAllValues(val)
        Next
    End Sub

    Function Total() As MonthArray
        ' Starts from zeros and adds each entry, so an empty dictionary totals zero in every slot.
        Dim ma As New MonthArray
        For Each key As KeyType In MyBase.Keys
            ma.AddArray(Me(key))
        Next
        Return ma
    End Function

    Function TotalHourly() As Single
        Return Me.Total.TotalHourly
    End Function

End Class
