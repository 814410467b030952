Imports System.Data
Imports System.Data.SQLite
Imports TorveMex

Public Class TorveMexTests

    <Fact>
    Public Sub SQLiteDataPipe_WritesBackAChangedRow()
        ' Each run uses a new file. ClearAllPools in Finally closes pooled connections, which
        ' would otherwise keep the file open so Delete could not remove it.
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".db")
        Try
            Dim pipe As New SQLiteDataPipe("data source=""" & file & """")
            pipe.ExecuteNonQuery("CREATE TABLE feeds (feedid integer primary key, title varchar(50))")
            pipe.ExecuteNonQuery("INSERT INTO feeds (feedid, title) VALUES (@id, @title)", _
                New List(Of SQLiteParameter) From {New SQLiteParameter("@id", 7), New SQLiteParameter("@title", "Old")})

            Dim ds As DataSet = pipe.GetDataSet("SELECT * FROM feeds", "feeds")
            Assert.Equal("Old", ds.Tables("feeds").Rows(0)("title"))
            ds.Tables("feeds").Rows(0)("title") = "New"
            ' The write-back is given the same select and table name that filled the DataSet.
            ' feedid is the primary key the changed row is matched by.
            pipe.UpdateDataBaseFromDataSet(ds, "SELECT * FROM feeds", "feeds")

            ' The table is read again through the overload that takes table names. Finding one row
            ' with the new title shows the row was updated, not inserted.
            Dim again As DataSet = pipe.GetDataSet(New String() {"feeds"})
            Assert.Equal(1, again.Tables("feeds").Rows.Count)
            Assert.Equal("New", again.Tables("feeds").Rows(0)("title"))
        Finally
            SQLiteConnection.ClearAllPools()
            IO.File.Delete(file)
        End Try
    End Sub

End Class
