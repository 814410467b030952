' Stand-in for SQL Server Compact (System.Data.SqlServerCe), which is not to be had here. It holds only
' the members that TorveMex's SqlCeDataPipe calls and hands each of them on to System.Data.SQLite, so a
' connection string "Data Source=...\hf.sdf" opens that file as an SQLite database.
Namespace System.Data.SqlServerCe

    ''' <summary>A connection to the data file, carried by an SQLiteConnection.</summary>
    Public Class SqlCeConnection
        Friend ReadOnly Inner As SQLiteConnection

        Public Sub New(ByVal connectionString As String)
            Inner = New SQLiteConnection(connectionString)
        End Sub

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    ''' <summary>A parameter, carried by an SQLiteParameter.</summary>
    Public Class SqlCeParameter
        Friend ReadOnly Inner As SQLiteParameter

        Public Sub New(ByVal parameterName As String, ByVal value As Object)
            Inner = New SQLiteParameter(parameterName, value)
        End Sub
    End Class

    ''' <summary>The parameters of one command.</summary>
    Public Class SqlCeParameterCollection
        Private ReadOnly _inner As SQLiteParameterCollection

        Friend Sub New(ByVal inner As SQLiteParameterCollection)
            _inner = inner
        End Sub

        Public Function Add(ByVal value As SqlCeParameter) As SqlCeParameter
            _inner.Add(value.Inner)
            Return value
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As SqlCeParameter
            Return Add(New SqlCeParameter(parameterName, value))
        End Function
    End Class

    ''' <summary>A command. Connection and CommandText go straight to the SQLiteCommand inside, so an
    ''' adapter made from this command sees later changes.</summary>
    Public Class SqlCeCommand
        Friend ReadOnly Inner As SQLiteCommand
        Private _connection As SqlCeConnection
        Private ReadOnly _parameters As SqlCeParameterCollection

        Public Sub New()
            Me.New(New SQLiteCommand())
        End Sub

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            Me.New(New SQLiteCommand())
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Friend Sub New(ByVal inner As SQLiteCommand)
            Me.Inner = inner
            _parameters = New SqlCeParameterCollection(inner.Parameters)
        End Sub

        Public Property Connection() As SqlCeConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As SqlCeConnection)
                _connection = value
                Inner.Connection = If(value Is Nothing, Nothing, value.Inner)
            End Set
        End Property

        Public Property CommandText() As String
            Get
                Return Inner.CommandText
            End Get
            Set(ByVal value As String)
                Inner.CommandText = value
            End Set
        End Property

        Public ReadOnly Property Parameters() As SqlCeParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Function ExecuteScalar() As Object
            Return Inner.ExecuteScalar()
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As SqlCeDataReader
            Return New SqlCeDataReader(Inner.ExecuteReader(behavior))
        End Function
    End Class

    ''' <summary>A forward-only reader over a query's rows, as SqlCeDataPipe hands it to its callers
    ''' (none in the tree reads from it yet).</summary>
    Public Class SqlCeDataReader
        Private ReadOnly _inner As SQLiteDataReader

        Friend Sub New(ByVal inner As SQLiteDataReader)
            _inner = inner
        End Sub
    End Class

    ''' <summary>Fills data sets and writes their changes back.</summary>
    Public Class SqlCeDataAdapter
        Friend ReadOnly Inner As SQLiteDataAdapter
        Private _updateCommand As SqlCeCommand

        Public Sub New(ByVal selectCommandText As String, ByVal connection As SqlCeConnection)
            Inner = New SQLiteDataAdapter(selectCommandText, connection.Inner)
        End Sub

        Public Sub New(ByVal selectCommand As SqlCeCommand)
            Inner = New SQLiteDataAdapter(selectCommand.Inner)
        End Sub

        Public Property UpdateCommand() As SqlCeCommand
            Get
                Return _updateCommand
            End Get
            Set(ByVal value As SqlCeCommand)
                _updateCommand = value
                Inner.UpdateCommand = If(value Is Nothing, Nothing, value.Inner)
            End Set
        End Property

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Update(dataSet, srcTable)
        End Function
    End Class

    ''' <summary>Makes the commands that write an adapter's changes; stays attached to the adapter.</summary>
    Public Class SqlCeCommandBuilder
        Private ReadOnly _inner As SQLiteCommandBuilder

        Public Sub New(ByVal adapter As SqlCeDataAdapter)
            _inner = New SQLiteCommandBuilder(adapter.Inner)
        End Sub

        Public Function GetUpdateCommand() As SqlCeCommand
            Return New SqlCeCommand(_inner.GetUpdateCommand())
        End Function
    End Class

End Namespace
