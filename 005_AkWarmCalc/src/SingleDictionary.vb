Imports System.Text

''' <summary>A dictionary of singles and keys. For instance, a dictionary of key as EndUses enumeration and single as the amount energy used.</summary>
Public Class SingleDictionary(Of KeyType)
    Inherits Dictionary(Of KeyType, Single)

    ''' <summary>
    ''' Starts every key at 0.
    ''' </summary>
    Public Sub New()
        Me.New(0.0!)
    End Sub
    ''' <summary>When dictionary is instantiated, each item of the enumeration is added as a dictionary item with an initial value of zero.</summary>
    Public Sub New(ByVal initValue As Single)
        MyBase.New()
        Dim key As Object
        For Each key In [Enum].GetValues(GetType(KeyType))
            Me.Item(key) = initValue
        Next
    End Sub

    ''' <summary>
    ''' Returns every enum member in value order, whether or not it is currently a key. The Array is
    ''' converted implicitly to KeyType().
    ''' </summary>
    Public Function KeyArray() As KeyType()
        Dim arr As Array
        arr = [Enum].GetValues(GetType(KeyType))
        Return arr
    End Function

    ''' <summary>Optimization method used instead of loop through set.</summary>
    Public Sub New(ByVal keys As KeyType(), ByVal vals As Single())
        MyBase.New()
        For i As Integer = 0 To keys.Length - 1
            Me.Item(keys(i)) = vals(i)
        Next
    End Sub

    Public Overrides Function ToString() As String
        Dim sb As StringBuilder = New StringBuilder
        Dim key As KeyType
        ' Prints one "key: value" line per key, in the dictionary's enumeration order.
        For Each key In Keys
            sb.AppendFormat("{0}: {1}", key, Me(key))
            sb.AppendLine()
        Next
        Return sb.ToString
    End Function

    ''' <summary>If KeyType is a value representing watts, then Sum can be used to find the total value.</summary>
    Public Function Sum() As Single
        ' Totals every value present, including seed values. A dictionary built with an initValue
        ' of -99 therefore adds -99 for each untouched key.
        Return Aggregate it As KeyValuePair(Of KeyType, Single) In Me Into total = Sum(it.Value)
    End Function
    ''' <summary>Will return 0 if there is no item in the dictionary with the specified key.</summary>
    Public Function SafeGet(ByVal key As KeyType) As Single
        If Me.ContainsKey(key) Then
            Return Me(key)
        End If
        Return 0
    End Function
    ''' <summary>If there is already an item with that key, then add the value to the existing value. Otherwise, add new item.</summary>
    Public Sub AddTo(ByVal key As KeyType, ByVal value As Single)
        ' Accumulates into the existing value. A missing key is created with the value as its
        ' start.
        If Me.ContainsKey(key) Then
            Me(key) += value
        Else
            Me(key) = value
        End If
    End Sub
    ''' <summary>For each key in d, AddTo(key, value) where value = d(key)</summary>
    Public Sub AddDictionary(ByVal d As Dictionary(Of KeyType, Single))
        Dim key As KeyType
        For Each key In d.Keys
            AddTo(key, d(key))
        Next
    End Sub
    ''' <summary>For each key in d, AddTo(key, -value) where value = d(key)</summary>
    Public Sub SubtractDictionary(ByVal d As Dictionary(Of KeyType, Single))
        Dim key As KeyType
        For Each key In d.Keys
            AddTo(key, -d(key))
        Next
    End Sub
    ''' <summary>Pairwise multiplication of keys shared by both dictionaries. Only returns values for shared keys.</summary>
    Public Function Multiply(ByVal d As Dictionary(Of KeyType, Single)) As SingleDictionary(Of KeyType)
        Dim ans As SingleDictionary(Of KeyType) = New SingleDictionary(Of KeyType)
        Dim key As KeyType
        For Each key In d.Keys
            If Me.ContainsKey(key) Then ans(key) = Me(key) * d(key)
        Next
        Return ans

    End Function
    ''' <summary>Sets all values in dictionary to val.</summary>
    Public Sub SetAllValues(ByVal val As Single)
        Dim key As Object
        For Each key In [Enum].GetValues(GetType(KeyType))
            Me.Item(key) = val
        Next
    End Sub

End Class

''' <summary>
''' Two-level table whose outer key is an enum, with each outer member holding its own
''' SingleDictionary over K2type. The inner dictionaries are separate instances, so updating one
''' outer key leaves the others unchanged.
''' </summary>
Public Class SingleDictionary2Key(Of K1type, K2type)
    Inherits Dictionary(Of K1type, SingleDictionary(Of K2type))

    Public Sub New()
        MyBase.New()
        Dim key As Object
        For Each key In [Enum].GetValues(GetType(K1type))
            Me.Item(key) = New SingleDictionary(Of K2type)
        Next
    End Sub

    Public Sub New(ByVal initValue As Single)
        MyBase.New()
        Dim key As Object
        For Each key In [Enum].GetValues(GetType(K1type))
            Me.Item(key) = New SingleDictionary(Of K2type)(initValue)
        Next
    End Sub

    ''' <summary>
    ''' For each outer key, prints a "Key1:" header followed by the inner dictionary's own ToString
    ''' lines.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim sb As StringBuilder = New StringBuilder
        Dim key As K1type
        For Each key In Keys
            sb.AppendLine()
            sb.AppendFormat("Key1: {0}", key)
            sb.AppendLine()
            sb.Append(Me(key))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>Sets all values in dictionary to val.</summary>
    Public Sub SetAllValues(ByVal val As Single)
        Dim key As Object
        For Each key In [Enum].GetValues(GetType(K1type))
            Me.Item(key).SetAllValues(val)
        Next
    End Sub

End Class
