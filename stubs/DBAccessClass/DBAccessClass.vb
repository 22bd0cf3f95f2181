' Stand-in for the maker's external database module DBAccessClass.dll, which can't be had here.
' It offers only the members CSVEditor_MIRORIO calls, and hands the work on to SQLite through
' Mono.Data.Sqlite: whatever provider is chosen, the database file named by the connection
' string's Data Source is opened. SQLite accepts both [bracket] and "double-quote" table names.

Public Class DBAccessClass

    Public Enum DBA_PROVIDER_TYPE
        ODP
        OLEDB
    End Enum

    Public Enum TBL_TYPE
        TYPE_NORMAL
        TYPE_SYSTEM
    End Enum

    ''' <summary>The providers DbAccess builds connection strings for.</summary>
    Public ReadOnly PROVIDER_LIST As String = "SQLOLEDB,MSDAORA,OraOLEDB.Oracle,ODP,Microsoft.Jet.OLEDB.4.0,Microsoft.ACE.OLEDB.12.0"

    Public Use_Provider As DBA_PROVIDER_TYPE = DBA_PROVIDER_TYPE.OLEDB

    ''' <summary>The last failure's message; empty after a success.</summary>
    Public ErrMSG As String = ""

    ''' <summary>The table names found by getTblList.</summary>
    Public TblNameList As New List(Of String)

    Private Conn As SqliteConnection
    Private Reader As SqliteDataReader

    Public Sub DB_Open(ByVal ConnectionString As String)
        ErrMSG = ""
        Try
            DB_Close()
            Dim Builder As New DbConnectionStringBuilder()
            Builder.ConnectionString = ConnectionString
            If Not Builder.ContainsKey("Data Source") Then Throw New ArgumentException("Data Source is not given.")
            Conn = New SqliteConnection("Data Source=" & CStr(Builder("Data Source")) & ";FailIfMissing=True")
            Conn.Open()
            ' SQLite opens any file lazily; reading the schema shows whether it is a database.
            Using Cmd As New SqliteCommand("SELECT count(*) FROM sqlite_master", Conn)
                Cmd.ExecuteScalar()
            End Using
        Catch ex As Exception
            ErrMSG = ex.Message
            DB_Close()
        End Try
    End Sub

    Public Sub getTblList(ByVal TblType As TBL_TYPE)
        Dim Names As New List(Of String)
        Dim Sql As String = "SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite\_%' ESCAPE '\' ORDER BY name"
        If TblType = TBL_TYPE.TYPE_SYSTEM Then
            Names.Add("sqlite_master")
            Sql = "SELECT name FROM sqlite_master WHERE type = 'table' AND name LIKE 'sqlite\_%' ESCAPE '\' ORDER BY name"
        End If
        getRecord(Sql)
        If ErrMSG <> "" Then Exit Sub
        Do While Read()
            Names.Add(CStr(GetValue(0)))
        Loop
        Close()
        TblNameList = Names
    End Sub

    Public Sub getRecord(ByVal Sql As String)
        ErrMSG = ""
        Try
            Close()
            Using Cmd As New SqliteCommand(Sql, Conn)
                Reader = Cmd.ExecuteReader()
            End Using
        Catch ex As Exception
            ErrMSG = ex.Message
        End Try
    End Sub

    Public Function Read() As Boolean
        Return Reader IsNot Nothing AndAlso Reader.Read()
    End Function

    Public Function FieldCount() As Integer
        Return Reader.FieldCount
    End Function

    Public Function GetName(ByVal Index As Integer) As String
        Return Reader.GetName(Index)
    End Function

    Public Function GetValue(ByVal Index As Integer) As Object
        Return Reader.GetValue(Index)
    End Function

    Public Sub Close()
        If Reader IsNot Nothing Then Reader.Close()
        Reader = Nothing
    End Sub

    Public Sub DB_Close()
        Close()
        If Conn IsNot Nothing Then Conn.Dispose()
        Conn = Nothing
    End Sub

End Class
