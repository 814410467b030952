' Wraps a SQL Server Compact connection string and creates a new connection, command or adapter
' for each call instead of holding one open. Results return as disconnected DataSets filled by
' adapters, as data readers that close their connection when closed, or as a single value
' converted to a string. Scalar and non-query calls open a connection, run one command and close
' it in Finally. Edited DataSets are written back through a command builder built from their
' source query.
Imports System.Data.SqlServerCe
Imports System.Data.Common

Public Class SqlCeDataPipe

#Region " Properties "

    Private _ConnectionString As String
    Public ReadOnly Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
    End Property

#End Region

#Region " Constructor "

    Public Sub New(ByVal SQL_Server_Connection_String As String)
        _ConnectionString = SQL_Server_Connection_String
    End Sub

#End Region

#Region " Primary Functions "

    ''' <summary>
    ''' Returns the connection unopened; adapters open and close it themselves during Fill and
    ''' Update.
    ''' </summary>
    Public Function GetSqlCeConnection() As SqlCeConnection
        Return New SqlCeConnection(_ConnectionString)
    End Function

    Public Function GetSqlCeDataAdapter(ByVal SQL_String As String) As SqlCeDataAdapter
        Return New SqlCeDataAdapter(SQL_String, GetSqlCeConnection())
    End Function

    Public Function GetSqlCeDataAdapter(ByVal Command As SqlCeCommand) As SqlCeDataAdapter
        Return New SqlCeDataAdapter(Command)
    End Function

    Public Function GetDataSet(ByVal SQL_String As String, _
        ByVal Table_Name As String) As DataSet
        Dim Adapter As SqlCeDataAdapter = GetSqlCeDataAdapter(SQL_String)
        Dim Set_To_Return As New DataSet
        Adapter.Fill(Set_To_Return, Table_Name)
        Return Set_To_Return
    End Function

    Public Function GetDataSet(ByVal Table_Names() As String) As DataSet
        Dim Command As New SqlCeCommand
        Dim I As Integer

        Dim Set_To_Return As New DataSet
        ' The adapter stores this command as its select command, so the connection and CommandText
        ' set below are what each Fill uses.
        Dim Adapter As SqlCeDataAdapter = GetSqlCeDataAdapter(Command)
        Command.Connection = GetSqlCeConnection()

        ' Each name becomes both the queried table and the DataTable name; an empty array skips
        ' the loop and returns an empty DataSet.
        For I = 0 To Table_Names.GetUpperBound(0)
            Command.CommandText = "SELECT * FROM " & Table_Names(I)
            Adapter.Fill(Set_To_Return, Table_Names(I))
        Next

        Return Set_To_Return
    End Function

    Public Function GetDataSet(ByVal SQL_String() As String, _
    ByVal Table_Name() As String) As DataSet
        Dim I As Integer
        ' When the two arrays differ in length nothing is filled and the function returns Nothing.
        If SQL_String.GetUpperBound(0) = Table_Name.GetUpperBound(0) Then
            Dim Command As New SqlCeCommand
            Dim Set_To_Return As New DataSet
            Dim Adapter As SqlCeDataAdapter
            Adapter = GetSqlCeDataAdapter(Command)
            Command.Connection = GetSqlCeConnection()
            For I = 0 To SQL_String.GetUpperBound(0)
                Command.CommandText = SQL_String(I)
                Adapter.Fill(Set_To_Return, Table_Name(I))
            Next
            Return Set_To_Return
        Else

        End If
    End Function

    Public Function ExecuteScalar(ByVal SQL_String As String) As String
        Dim Connection As SqlCeConnection = GetSqlCeConnection()
        Connection.Open()
        Try
            Dim Command As SqlCeCommand = _
              New SqlCeCommand(SQL_String, Connection)
            ' A query with no rows gives Nothing, and a DBNull value also gives Nothing.
            Dim Value As Object = Command.ExecuteScalar
            Dim Result As String = Nothing
            ' A numeric result such as 3 comes back as "3"; when Value is Nothing, CStr gives
            ' Nothing as well.
            If Not TypeOf Value Is DBNull Then Result = CStr(Value)
            Return Result
        Finally
            Connection.Close()
        End Try
    End Function

    Public Function GetRecordForThisID( _
            ByVal ID_Number As String, _
            ByVal ID_Column_Name As String, _
            ByVal table_name As String) As SqlCeDataReader

        ' The table and column names are joined into the SQL text while the ID is passed as a
        ' parameter. The caller closes the returned reader, which closes the connection through
        ' CloseConnection.
        Dim SQL_String As String = "SELECT * FROM " & table_name & _
            " WHERE " & ID_Column_Name & " LIKE @ID_Number"
        Dim Connection As SqlCeConnection = GetSqlCeConnection()

        Connection.Open()
        Dim Command As New SqlCeCommand(SQL_String, Connection)
        Command.Parameters.AddWithValue("@ID_Number", If(ID_Number, String.Empty))
        Dim Reader As SqlCeDataReader = Command.ExecuteReader(CommandBehavior.CloseConnection)
        Return Reader
    End Function

    Public Function GetSqlCeDataReader(ByVal SQL_String As String) As SqlCeDataReader
        Dim Connection As SqlCeConnection = GetSqlCeConnection()
        Connection.Open()
        Dim Command As New SqlCeCommand(SQL_String, Connection)
        ' If ExecuteReader fails, the connection opened above is closed before the exception is
        ' rethrown, since no reader exists to close it.
        Try
            Dim Reader As SqlCeDataReader = Command.ExecuteReader(CommandBehavior.CloseConnection)
            Return Reader
        Catch
            Connection.Close()
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Update sends each changed row in Table_To_Update through commands that the builder derives
    ''' from DataSet_Source_SQL_String, so that query should match the one that filled the DataSet.
    ''' </summary>
    Public Sub UpdateDataBaseFromDataSet(ByVal Altered_DataSet As DataSet, _
        ByVal DataSet_Source_SQL_String As String, _
        ByVal Table_To_Update As String)
        Dim Adapter As SqlCeDataAdapter = GetSqlCeDataAdapter(DataSet_Source_SQL_String)
        Dim CommBuilder As New SqlCeCommandBuilder(Adapter)
        Adapter.UpdateCommand = CommBuilder.GetUpdateCommand
        Adapter.Update(Altered_DataSet, Table_To_Update)
    End Sub

    Public Sub ExecuteNonQuery(ByVal SQL_String As String)
        Dim Connection As SqlCeConnection = GetSqlCeConnection()
        Connection.Open()
        Try
            Dim Command As SqlCeCommand = _
              New SqlCeCommand(SQL_String, Connection)
            Command.ExecuteNonQuery()
        Finally
            Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Parameter names must match the placeholders in SQL_String, and the connection is closed in
    ''' Finally even when execution throws.
    ''' </summary>
    Public Sub ExecuteNonQuery(ByVal SQL_String As String, _
           ByVal ParameterList As List(Of SqlCeParameter))
        Dim Connection As SqlCeConnection = GetSqlCeConnection()
        Dim Command As SqlCeCommand = _
          New SqlCeCommand(SQL_String, Connection)
        For Each iParameter As SqlCeParameter In ParameterList
            Command.Parameters.Add(iParameter)
        Next
        Connection.Open()
        Try
            Command.ExecuteNonQuery()
        Finally
            Connection.Close()
        End Try
    End Sub

#End Region

End Class
