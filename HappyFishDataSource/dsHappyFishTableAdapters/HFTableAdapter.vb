Option Strict Off
Option Explicit On

Namespace dsHappyFishTableAdapters

    '''<summary>
    '''The connection and the SELECT command of one table of dsHappyFish, in the manner of the
    '''generated itemsynchronizationsTableAdapter: the connection is made from hfConnStr when the
    '''adapter is first used, and Fill clears the table first while ClearBeforeFill is True.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HFQueryTableAdapter(Of TTable As {Global.System.Data.DataTable, New})
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Created on the first read of Adapter and reused after that, so InitAdapter runs once for
        ''' each instance.
        ''' </summary>
        Private _adapter As Global.System.Data.SQLite.SQLiteDataAdapter

        Private _connection As Global.System.Data.SQLite.SQLiteConnection

        ''' <summary>
        ''' Set once by the constructor and turned into the SELECT command when Adapter is first
        ''' read, so it must be final by then.
        ''' </summary>
        Private _selectCommandText As String

        Private _clearBeforeFill As Boolean

        Protected Sub New(ByVal selectCommandText As String)
            MyBase.New
            Me._selectCommandText = selectCommandText
            Me.ClearBeforeFill = true
        End Sub

        Protected ReadOnly Property Adapter() As Global.System.Data.SQLite.SQLiteDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me._adapter = New Global.System.Data.SQLite.SQLiteDataAdapter()
                    ' The SELECT command uses the same Connection object that the subclass's write
                    ' commands use.
                    Me._adapter.SelectCommand = New Global.System.Data.SQLite.SQLiteCommand(Me._selectCommandText, Me.Connection)
                    ' Runs only after SelectCommand is set, so an override gets an adapter that
                    ' can already read; the base version adds nothing, so this class alone only
                    ' reads.
                    Me.InitAdapter(Me._adapter)
                End If
                Return Me._adapter
            End Get
        End Property

        Friend ReadOnly Property Connection() As Global.System.Data.SQLite.SQLiteConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New Global.System.Data.SQLite.SQLiteConnection()
                    Me._connection.ConnectionString = My.MySettings.Default.hfConnStr
                End If
                Return Me._connection
            End Get
        End Property

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property

        ''' <summary>
        ''' A hook for subclasses to attach INSERT, UPDATE and DELETE commands; it runs once, inside
        ''' the first read of Adapter.
        ''' </summary>
        Protected Overridable Sub InitAdapter(ByVal adapter As Global.System.Data.SQLite.SQLiteDataAdapter)
        End Sub

        Public Overridable Function Fill(ByVal dataTable As TTable) As Integer
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' DataAdapter.Fill opens a closed connection and closes it again, and returns the
            ' number of rows added or refreshed; with ClearBeforeFill False the rows are added to
            ' those already in the table.
            Return Me.Adapter.Fill(dataTable)
        End Function
    End Class

    '''<summary>
    '''A table of dsHappyFish that is read and saved as it is. The columns are those of the
    '''dataset's table; its AutoIncrement column is the identity key, left out of INSERT (the
    '''database gives the id; callers read it back by filling again) and used alone to find the
    '''row in UPDATE and DELETE.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HFTableAdapter(Of TTable As {Global.System.Data.DataTable, New})
        Inherits HFQueryTableAdapter(Of TTable)

        ''' <summary>
        ''' Shared per constructed generic type, so each TTable gets its own empty instance, read
        ''' only for its TableName and Columns.
        ''' </summary>
        Private Shared ReadOnly _template As TTable = New TTable()

        Protected Sub New()
            ' Passing Nothing as skip keeps every column; a table feeds with columns feedid and
            ' title gives "SELECT [feedid], [title] FROM [feeds]".
            MyBase.New("SELECT " & ColumnList(_template.Columns, Nothing, "[{0}]", ", ") & " FROM [" & _template.TableName & "]")
        End Sub

        ''' <summary>
        ''' The first AutoIncrement column in column order is the key; InitAdapter needs a
        ''' non-Nothing result, because it reads key.ColumnName.
        ''' </summary>
        Private Shared Function KeyColumn() As Global.System.Data.DataColumn
            For Each column As Global.System.Data.DataColumn In _template.Columns
                If column.AutoIncrement Then
                    Return column
                End If
            Next
            Return Nothing
        End Function

        Private Shared Function ColumnList(ByVal columns As Global.System.Data.DataColumnCollection, ByVal skip As Global.System.Data.DataColumn, ByVal format As String, ByVal separator As String) As String
            Dim parts As New List(Of String)
            For Each column As Global.System.Data.DataColumn In columns
                If (Not column Is skip) Then
                    parts.Add(String.Format(format, column.ColumnName))
                End If
            Next
            Return String.Join(separator, parts.ToArray())
        End Function

        Protected Overrides Sub InitAdapter(ByVal adapter As Global.System.Data.SQLite.SQLiteDataAdapter)
            Dim key As Global.System.Data.DataColumn = KeyColumn()
            Dim table As String = "[" & _template.TableName & "]"
            ' The key parameter is bound to the row's Original version, so a row whose key value
            ' changed in memory is still found by its stored value.
            Dim whereKey As String = " WHERE ([" & key.ColumnName & "] = @Original_" & key.ColumnName & ")"
            ' For feeds this gives "INSERT INTO [feeds] ([title]) VALUES (@title)"; the key column
            ' and its parameter are both left out.
            adapter.InsertCommand = NewCommand("INSERT INTO " & table & " (" & ColumnList(_template.Columns, key, "[{0}]", ", ") & ") VALUES (" & ColumnList(_template.Columns, key, "@{0}", ", ") & ")", key, False)
            ' Every non-key column is set from its Current value, and the WHERE parameter is added
            ' last by NewCommand.
            adapter.UpdateCommand = NewCommand("UPDATE " & table & " SET " & ColumnList(_template.Columns, key, "[{0}] = @{0}", ", ") & whereKey, key, True)
            ' Built directly because DELETE needs only the original key, while NewCommand would
            ' add a parameter for every column.
            adapter.DeleteCommand = New Global.System.Data.SQLite.SQLiteCommand("DELETE FROM " & table & whereKey, Me.Connection)
            AddParameter(adapter.DeleteCommand, "@Original_" & key.ColumnName, key, Global.System.Data.DataRowVersion.Original)
        End Sub

        ''' <summary>
        ''' Parameter names are "@" plus the column name, matching the text ColumnList writes with
        ''' "@{0}", so each placeholder finds its value.
        ''' </summary>
        Private Function NewCommand(ByVal commandText As String, ByVal key As Global.System.Data.DataColumn, ByVal withOriginalKey As Boolean) As Global.System.Data.SQLite.SQLiteCommand
            Dim command As New Global.System.Data.SQLite.SQLiteCommand(commandText, Me.Connection)
            For Each column As Global.System.Data.DataColumn In _template.Columns
                If (Not column Is key) Then
                    AddParameter(command, "@" & column.ColumnName, column, Global.System.Data.DataRowVersion.Current)
                End If
            Next
            If withOriginalKey Then
                AddParameter(command, "@Original_" & key.ColumnName, key, Global.System.Data.DataRowVersion.Original)
            End If
            Return command
        End Function

        Private Shared Sub AddParameter(ByVal command As Global.System.Data.SQLite.SQLiteCommand, ByVal name As String, ByVal column As Global.System.Data.DataColumn, ByVal version As Global.System.Data.DataRowVersion)
            Dim param As Global.System.Data.SQLite.SQLiteParameter = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = name
            ' Only Int32, Int64, DateTime, Boolean and String get their own DbType; every other
            ' type code falls to Binary.
            Select Case Global.System.Type.GetTypeCode(column.DataType)
                Case Global.System.TypeCode.Int32
                    param.DbType = Global.System.Data.DbType.Int32
                Case Global.System.TypeCode.Int64
                    param.DbType = Global.System.Data.DbType.Int64
                Case Global.System.TypeCode.DateTime
                    param.DbType = Global.System.Data.DbType.DateTime
                Case Global.System.TypeCode.Boolean
                    param.DbType = Global.System.Data.DbType.Boolean
                Case Global.System.TypeCode.String
                    param.DbType = Global.System.Data.DbType.String
                Case Else
                    param.DbType = Global.System.Data.DbType.Binary
            End Select
            ' SourceColumn and SourceVersion let DataAdapter.Update take each parameter's value
            ' from the row it is saving.
            param.SourceColumn = column.ColumnName
            param.SourceVersion = version
            command.Parameters.Add(param)
        End Sub

        Public Overloads Overridable Function Update(ByVal dataTable As TTable) As Integer
            ' DataAdapter.Update picks INSERT, UPDATE or DELETE from each row's RowState and
            ' returns the number of rows affected; reading Adapter here makes sure InitAdapter has
            ' run.
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As dsHappyFish) As Integer
            ' Saves only the dataset table whose name equals the template's TableName, so that
            ' table must hold TTable rows.
            Return Me.Adapter.Update(dataSet, _template.TableName)
        End Function
    End Class

End Namespace
