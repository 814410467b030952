Imports System.IO
Imports System.Data.SqlServerCe

''' <summary>
''' Copies the previous version's data (its SQLite database, read through SQLiteDataPipe) into the
''' current data file (written through SqlCeDataPipe), table by table, reporting each step.
''' </summary>
Public Class DataConverter

    Public Event ShowProgress(ByVal e As ShowProgressArguments)

    ' The previous version's tables and the current data file's names for them.
    Private Shared ReadOnly _tables(,) As String = { _
        {"feeds", "feeds"}, _
        {"feedcategories", "feedCategories"}, _
        {"items", "items"}, _
        {"itemcategories", "itemCategories"}, _
        {"devices", "devices"}, _
        {"feedsynchronizations", "feedSynchronizations"}, _
        {"itemsynchronizations", "itemSynchronizations"}}

    ''' <summary>
    ''' Columns the current schema names differently: the feed's genre became its ID3 genre.
    ''' </summary>
    Private Shared Function CurrentColumnName(ByVal previousName As String) As String
        Select Case previousName.ToLower()
            Case "genre"
                Return "id3genre"
            Case "changegenre"
                Return "changeid3genre"
            Case Else
                Return previousName
        End Select
    End Function

    ''' <summary>
    ''' Replaces the feeds, items, categories, devices and syncs in the current data file with those
    ''' of the previous version's database. Both files must exist.
    ''' </summary>
    Public Sub Convert(ByVal previousDataFile As String, ByVal currentDataFile As String)
        If Not File.Exists(previousDataFile) Then
            RaiseEvent ShowProgress(New ShowProgressArguments("No data from a previous version was found at " & previousDataFile & ".", True))
            Return
        End If
        If Not File.Exists(currentDataFile) Then
            RaiseEvent ShowProgress(New ShowProgressArguments("The HappyFish data file was not found at " & currentDataFile & ".", True))
            Return
        End If

        Dim previous As New SQLiteDataPipe("data source=""" & previousDataFile & """")
        Dim current As New SqlCeDataPipe("data source=""" & currentDataFile & """")

        RaiseEvent ShowProgress(New ShowProgressArguments("Reading the previous version's data...", False))
        Dim oldNames(_tables.GetUpperBound(0)) As String
        For i As Integer = 0 To _tables.GetUpperBound(0)
            oldNames(i) = _tables(i, 0)
        Next
        Dim oldData As DataSet = previous.GetDataSet(oldNames)

        For i As Integer = 0 To _tables.GetUpperBound(0)
            Dim oldTable As DataTable = oldData.Tables(_tables(i, 0))
            Dim newName As String = _tables(i, 1)
            Dim selectAll As String = "SELECT * FROM " & newName

            RaiseEvent ShowProgress(New ShowProgressArguments("Copying " & newName & "...", False))
            current.ExecuteNonQuery("DELETE FROM " & newName)
            Dim newTable As DataTable = current.GetDataSet(selectAll, newName).Tables(newName)

            ' Each row keeps its id, so the items, categories and syncs still point at their feeds
            ' and devices.
            For Each oldRow As DataRow In oldTable.Rows
                Dim columns As New List(Of String)
                Dim values As New List(Of String)
                Dim parameters As New List(Of SqlCeParameter)
                For Each oldColumn As DataColumn In oldTable.Columns
                    Dim newColumn As DataColumn = newTable.Columns(CurrentColumnName(oldColumn.ColumnName))
                    If newColumn IsNot Nothing Then
                        columns.Add("[" & newColumn.ColumnName & "]")
                        values.Add("@p" & parameters.Count)
                        parameters.Add(New SqlCeParameter("@p" & parameters.Count, CurrentValue(oldRow(oldColumn), newColumn.DataType)))
                    End If
                Next
                current.ExecuteNonQuery("INSERT INTO " & newName & " (" & String.Join(", ", columns) & ") VALUES (" & String.Join(", ", values) & ")", parameters)
            Next
            RaiseEvent ShowProgress(New ShowProgressArguments(oldTable.Rows.Count & " " & newName & " copied.", False))
        Next

        RaiseEvent ShowProgress(New ShowProgressArguments("Your data has been imported. Start HappyFish to see your feeds.", True))
    End Sub

    ''' <summary>
    ''' The previous version kept some dates and numbers as text (pubdate, lastbuilddate, ttl) and the
    ''' enclosure length as a real; a value that does not convert is left empty. A NULL text becomes
    ''' '', as HappyFish writes it for a feed it makes itself.
    ''' </summary>
    Private Shared Function CurrentValue(ByVal value As Object, ByVal currentType As Type) As Object
        If value Is DBNull.Value AndAlso currentType Is GetType(String) Then
            Return ""
        End If
        If value Is DBNull.Value OrElse value.GetType() Is currentType Then
            Return value
        End If
        If currentType Is GetType(Date) Then
            Dim d As Date
            If Date.TryParse(value.ToString(), d) Then
                Return d
            End If
            Return DBNull.Value
        End If
        Try
            Return System.Convert.ChangeType(value, currentType)
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

End Class
