''' <summary>
''' The database calls that the older, database-backed library factory makes.
''' </summary>
Public Interface IDatabaseAdapter
    Function ExecuteScalar(ByVal SqlString As String) As Object
    Function ExecuteNonQuery(ByVal SqlString As String) As Integer
    Function GetDataset(ByVal SqlString As String, ByVal TargetTableName As String) As DataSet
    Function FillDataset(ByVal DataSetToFill As DataSet, ByVal SqlString As String, ByVal TargetTableName As String) As DataSet
End Interface
