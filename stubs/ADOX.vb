' Stand-in for the ADOX COM library (the Access database engine's catalog), which this machine
' lacks. Catalog.Create makes the empty database file that the ADODB stand-in then writes into
' as SQLite.
Namespace Global.ADOX

    Public Class Catalog

        ''' <summary>
        ''' Creates the empty database named by the connection string's Data Source. A failure is
        ''' thrown as a COMException, as the engine reports it.
        ''' </summary>
        Public Sub Create(ByVal connectionString As String)
            Dim builder As New Common.DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Try
                Mono.Data.Sqlite.SqliteConnection.CreateFile(builder("Data Source"))
            Catch ex As Exception
                Throw New Runtime.InteropServices.COMException(ex.Message)
            End Try
        End Sub
    End Class
End Namespace
