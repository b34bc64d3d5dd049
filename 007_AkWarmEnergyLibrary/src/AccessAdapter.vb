Imports System.Data.OleDb

''' <summary>
''' Each query method opens the one shared connection through SafeOpenConnection, runs a single
''' command, and closes it with SafeCloseConnection, so the connection stays open only for the
''' length of one call.
''' </summary>
Public Class AccessAdapter
    Implements IDatabaseAdapter
    Private _connectionString As String
    ''' <summary>
    ''' Created on first use of Connection and reused for every later call; it is never replaced
    ''' once made.
    ''' </summary>
    Private _conLibrary As OleDbConnection
    ''' <summary>
    ''' Instantiate a data adapter
    ''' </summary>
    ''' <param name="ConnectionString">String to connect used to connect to the database</param>
    Sub New(ByVal ConnectionString As String)
        ' The string is only stored here. Nothing connects until the first query runs.
        _connectionString = ConnectionString
    End Sub
    ReadOnly Property ConnectionString()
        Get
            Return _connectionString
        End Get
    End Property

    ''The OleDBConnection is encapsulated inside a OpenConnection and Close connection
    ''becasue the connection to Microsoft Access sometimes gets lost when there is no 
    ''user activitiy for a while

    ''' <summary>
    ''' Structure and safely open and return a connection to the database
    ''' </summary>
    Private ReadOnly Property Connection() As OleDbConnection
        Get
            ' First access builds the connection object without opening it.
            If _conLibrary Is Nothing Then
                _conLibrary = New OleDbConnection(_connectionString)
            End If
            Return _conLibrary
        End Get
    End Property

    Private Function SafeOpenConnection() As OleDbConnection
        ' The connection is opened only from the Closed or Broken state, and an already open
        ' connection is reused as it is.
        If (Connection.State = ConnectionState.Closed) Or (Connection.State = ConnectionState.Broken) Then
            Connection.Open()
        End If
        Return Connection
    End Function

    Private Sub SafeCloseConnection()
        ' Any state other than Closed is closed, so each call leaves the connection ready for the
        ' next SafeOpenConnection.
        If Connection.State <> ConnectionState.Closed Then
            Connection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Execute a query and return a single value
    ''' </summary>
    ''' <param name="SqlString">String containing the SQL query</param>
    Public Function ExecuteScalar(ByVal SqlString As String) As Object Implements IDatabaseAdapter.ExecuteScalar
        ' Create a command and set the command string to execute
        Dim cmd As New OleDbCommand(SqlString, SafeOpenConnection)
        Try
            ' Execute the command
            ExecuteScalar = cmd.ExecuteScalar
            ' The value is read before closing. It is the first column of the first row, or Nothing
            ' when the query returns no rows.
        Finally
            SafeCloseConnection()
        End Try
    End Function

    ''' <summary>
    ''' Execute a SQL string that does not have a return value
    ''' </summary>
    ''' <param name="SqlString">String containing the SQL query</param>
    Public Function ExecuteNonQuery(ByVal SqlString As String) As Integer Implements IDatabaseAdapter.ExecuteNonQuery
        ' Create a command and set the command string to execute
        Dim cmd As New OleDbCommand(SqlString, SafeOpenConnection)
        Try
            ' Execute the command
            ExecuteNonQuery = cmd.ExecuteNonQuery()
            ' The return value is the number of rows the statement affected, read before the
            ' connection is closed.
        Finally
            SafeCloseConnection()
        End Try
    End Function

    ''' <summary>
    ''' Execute a query and return a data set
    ''' </summary>
    ''' <param name="SqlString">String containing the SQL query</param>
    ''' <param name="TargetTableName">Target table name of the data set that will be returned</param>
    Public Function GetDataset(ByVal SqlString As String, ByVal TargetTableName As String) As System.Data.DataSet Implements IDatabaseAdapter.GetDataset
        ' Create a command and set the command string to execute
        Dim OleDBComm As New OleDbCommand(SqlString, SafeOpenConnection)

        Try
            ' Create the DataReader from the OleDBCommand object
            Dim DataReaderOne As OleDbDataReader = OleDBComm.ExecuteReader()

            ' Using the values in the data reader object, load the data table
            GetDataset = New DataSet
            ' The array names the table that the reader's rows go into, so the returned data set holds
            ' a table called TargetTableName.
            GetDataset.Load(DataReaderOne, LoadOption.OverwriteChanges, {TargetTableName})

            ' The connection is closed only after Load has read every row, because the reader needs
            ' the connection open.
        Finally
            SafeCloseConnection()
        End Try
    End Function

    ''' <summary>
    ''' Execute an SQL and fill a data set
    ''' </summary>
    ''' <param name="DataSetToFill">The data set object to fill</param>
    ''' <param name="SqlString">The string containing the SQL query to execute before filling the data set</param>
    ''' <param name="TargetTableName">The target table in the data set that will be filled.</param>
    Public Function FillDataset(ByVal DataSetToFill As DataSet, ByVal SqlString As String, ByVal TargetTableName As String) As System.Data.DataSet Implements IDatabaseAdapter.FillDataset
        ' Create a command and set the command string to execute
        Dim OleDBComm As New OleDbCommand(SqlString, SafeOpenConnection)

        Try
            ' Create the DataReader from the OleDBCommand object
            Dim DataReaderOne As OleDbDataReader = OleDBComm.ExecuteReader()

            ' Using the values in the data reader object, load the data table
            DataSetToFill.Load(DataReaderOne, LoadOption.OverwriteChanges, {TargetTableName})

            ' Same order as GetDataset: all rows are loaded first, then the connection is closed.
        Finally
            SafeCloseConnection()
        End Try

        ' Returns the same DataSet object that was passed in. If it already has a table of that
        ' name, OverwriteChanges replaces both the current and original values of rows with
        ' matching primary keys, and other rows are added.
        Return DataSetToFill
    End Function

End Class
