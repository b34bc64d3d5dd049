Public Module Constants

    'Values in the data base that indicate that a value is missing, not applicable, or unknown
    Public Const MISSING As Short = -99  'missing 
    Public Const ID_NONE As Short = -9 'not applicable - this refers to the ID's and Key values

    Public Function NoneOrMissing(ByVal val As Integer) As Boolean
        ' True for either sentinel, -9 or -99; every other value, zero included, counts as
        ' present.
        Return val = ID_NONE Or val = MISSING
    End Function
End Module
