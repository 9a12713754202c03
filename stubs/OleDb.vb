' Stand-in for the Excel OLE DB providers (Jet 4.0 for .xls, ACE 12.0 for .xlsx) behind
' System.Data.OleDb, which this machine lacks. It holds only the members that AccessToExcel calls,
' and reads the workbook through the ExcelDataReader package. The real OleDbSchemaGuid stays.
Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' The workbook named by the connection string's Data Source. Its first row gives the column
    ''' names, as HDR=Yes does and as the providers do by default.
    ''' </summary>
    Public Class OleDbConnection
        Private ReadOnly workbook As String
        Private sheets As List(Of Sheet)

        Public Sub New(ByVal connectionString As String)
            Dim builder As New Common.DbConnectionStringBuilder With {.ConnectionString = connectionString}
            workbook = CStr(builder("Data Source"))
        End Sub

        Public Sub Open()
            Try
                Using stream = IO.File.Open(workbook, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite),
                      reader = ExcelDataReader.ExcelReaderFactory.CreateReader(stream)
                    sheets = New List(Of Sheet)
                    Do
                        sheets.Add(New Sheet(reader))
                    Loop While reader.NextResult()
                End Using
            Catch ex As Exception
                Throw New InvalidOperationException("Cannot read the workbook " & workbook & ": " & ex.Message, ex)
            End Try
        End Sub

        Public Sub Close()
            sheets = Nothing
        End Sub

        ''' <summary>
        ''' One row per sheet, TABLE_NAME in column 2.
        ''' </summary>
        Public Function GetSchema(ByVal collectionName As String, ByVal restrictionValues As String()) As DataTable
            Dim tables As DataTable = SchemaTable("TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE")
            For Each sheet In OpenSheets()
                tables.Rows.Add(Nothing, Nothing, sheet.TableName, "TABLE")
            Next
            Return tables
        End Function

        ''' <summary>
        ''' One row per column of the table in restrictions(2), COLUMN_NAME in column 3, sorted by
        ''' name as the providers give them; ORDINAL_POSITION holds the column's place, from 1.
        ''' </summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            Dim columns As DataTable = SchemaTable("TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "COLUMN_NAME", "ORDINAL_POSITION")
            columns.Columns("ORDINAL_POSITION").DataType = GetType(Long)
            Dim sheet As Sheet = Find(CStr(restrictions(2)))
            For Each i In Enumerable.Range(0, sheet.Columns.Count).OrderBy(Function(c) sheet.Columns(c), StringComparer.OrdinalIgnoreCase)
                columns.Rows.Add(Nothing, Nothing, sheet.TableName, sheet.Columns(i), i + 1)
            Next
            Return columns
        End Function

        Friend Function Find(ByVal tableName As String) As Sheet
            For Each sheet In OpenSheets()
                If String.Equals(sheet.TableName, tableName, StringComparison.OrdinalIgnoreCase) Then Return sheet
            Next
            Throw New InvalidOperationException("The workbook has no sheet '" & tableName & "'.")
        End Function

        Private Function OpenSheets() As List(Of Sheet)
            If sheets Is Nothing Then Throw New InvalidOperationException("The connection is closed.")
            Return sheets
        End Function

        Private Shared Function SchemaTable(ByVal ParamArray names As String()) As DataTable
            Dim table As New DataTable()
            For Each name In names
                table.Columns.Add(name)
            Next
            Return table
        End Function
    End Class

    ''' <summary>
    ''' One sheet as the providers report it: Sheet1 is the table Sheet1$, and a name holding any
    ''' character but a letter or digit is quoted, so "A &amp; B" is 'A &amp; B$'.
    ''' </summary>
    Friend Class Sheet
        Public ReadOnly TableName As String
        Public ReadOnly Columns As New List(Of String)
        Public ReadOnly Rows As New List(Of Object())

        Public Sub New(ByVal reader As ExcelDataReader.IExcelDataReader)
            TableName = reader.Name & "$"
            If reader.Name.Any(Function(c) Not Char.IsLetterOrDigit(c)) Then TableName = "'" & TableName & "'"
            While reader.Read()
                Dim values(reader.FieldCount - 1) As Object
                For i = 0 To values.Length - 1
                    values(i) = If(reader.IsDBNull(i), DBNull.Value, reader.GetValue(i))
                Next
                If Columns.Count = 0 Then
                    ' The header row; an empty header cell is named F1, F2 and so on by its place.
                    For i = 0 To values.Length - 1
                        Columns.Add(If(IsDBNull(values(i)), "F" & (i + 1), values(i).ToString()))
                    Next
                Else
                    Rows.Add(values)
                End If
            End While
        End Sub
    End Class

    ''' <summary>
    ''' Runs the statements that the program sends: select count(*) as numrow from [T],
    ''' select * from [T] and select top N * from [T]. Other SQL throws.
    ''' </summary>
    Public Class OleDbCommand
        Private ReadOnly commandText As String
        Private ReadOnly connection As OleDbConnection

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Me.commandText = commandText
            Me.connection = connection
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Dim query = Text.RegularExpressions.Regex.Match(commandText,
                "^\s*select\s+(?:(?<count>count\(\*\)\s+as\s+\w+)|(?:top\s+(?<top>\d+)\s+)?\*)\s+from\s+\[(?<table>[^\]]+)\]\s*$",
                Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not query.Success Then Throw New InvalidOperationException("The workbook cannot run this SQL: " & commandText)
            Dim sheet As Sheet = connection.Find(query.Groups("table").Value)
            If query.Groups("count").Success Then Return New OleDbDataReader({New Object() {sheet.Rows.Count}})
            If query.Groups("top").Success Then Return New OleDbDataReader(sheet.Rows.Take(CInt(query.Groups("top").Value)))
            Return New OleDbDataReader(sheet.Rows)
        End Function
    End Class

    ''' <summary>
    ''' The rows of a command, read forward; an empty cell is DBNull.Value.
    ''' </summary>
    Public Class OleDbDataReader
        Private ReadOnly rows As IEnumerator(Of Object())

        Friend Sub New(ByVal rows As IEnumerable(Of Object()))
            Me.rows = rows.GetEnumerator()
        End Sub

        Public Function Read() As Boolean
            Return rows.MoveNext()
        End Function

        Public Sub Close()
            rows.Dispose()
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return rows.Current(index)
            End Get
        End Property
    End Class
End Namespace
