''' <summary>
''' Checks DBAccessClass against a SQLite file made by MakeDatabase: rows come back in order with
''' their column names and DBNull for a NULL, and ErrMSG holds the message of the last failed call,
''' emptied again by the next call that succeeds.
''' </summary>
Public Class StandInTests

    ''' <summary>Makes a SQLite file holding the table t.</summary>
    Public Shared Function MakeDatabase(ByVal Name As String) As String
        Dim FilePath As String = Path.Combine(Path.GetTempPath(), "CSVEditorTests", Name)
        Directory.CreateDirectory(Path.GetDirectoryName(FilePath))
        ' CREATE TABLE would fail on a file left by an earlier run, so any old copy is removed
        ' first.
        If File.Exists(FilePath) Then File.Delete(FilePath)
        Using Conn As New SqliteConnection("Data Source=" & FilePath)
            Conn.Open()
            Using Cmd As New SqliteCommand("CREATE TABLE t (id INTEGER, name TEXT); INSERT INTO t VALUES (1, 'a'), (2, NULL);", Conn)
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        Return FilePath
    End Function

    <Fact>
    Public Sub ReturnsRowsAndTheLastFailure()
        Dim DBA As New DBAccessClass.DBAccessClass
        DBA.DB_Open("Provider=SQLOLEDB;Data Source=" & MakeDatabase("standin.db") & ";")
        Assert.Equal("", DBA.ErrMSG)
        DBA.getRecord("SELECT * FROM [t] ORDER BY id")
        Assert.True(DBA.Read())
        Assert.Equal("name", DBA.GetName(1))
        Assert.Equal("a", DBA.GetValue(1))
        Assert.True(DBA.Read())
        ' Row 2 was inserted with a NULL name, so its value comes back as DBNull.
        Assert.True(IsDBNull(DBA.GetValue(1)))
        Assert.False(DBA.Read())
        DBA.getRecord("SELECT * FROM ""missing""")
        Assert.Contains("missing", DBA.ErrMSG)
        DBA.getRecord("SELECT count(*) FROM ""t""")
        Assert.Equal("", DBA.ErrMSG)
        DBA.DB_Close()
        DBA.DB_Open("Provider=SQLOLEDB;Data Source=" & WriteFile("nodb.txt", "this is no database, not at all", Encoding.ASCII) & ";")
        Assert.NotEqual("", DBA.ErrMSG)
    End Sub

End Class
