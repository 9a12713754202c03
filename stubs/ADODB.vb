' Stand-in for the ADODB COM library (ADO over the Access database engine), which this machine
' lacks. It holds only the members that AccessToExcel calls, and writes the target file as an
' SQLite database through Mono.Data.Sqlite, which takes the program's SQL as it is written.
Namespace Global.ADODB

    Public Class Connection
        Private database As Mono.Data.Sqlite.SqliteConnection

        Public Property ConnectionString As String

        ''' <summary>
        ''' Opens the file named by the connection string's Data Source, whatever its provider. A
        ''' connection that is open already is refused, as ADO refuses it.
        ''' </summary>
        Public Sub Open()
            If database IsNot Nothing AndAlso database.State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            Dim builder As New Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            database = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & CStr(builder("Data Source")))
            database.Open()
        End Sub

        ''' <summary>
        ''' Runs the SQL as given. An engine error, such as a table that exists already, is thrown
        ''' with the engine's message.
        ''' </summary>
        Public Sub Execute(ByVal sql As String)
            Using command As New Mono.Data.Sqlite.SqliteCommand(sql, database)
                command.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            database.Close()
        End Sub
    End Class

    Public Class Recordset
    End Class

    Public Class Record
    End Class
End Namespace
