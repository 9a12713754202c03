''' <summary>
''' Drives the export from the main window as a user would: it answers the demo dialog, the save
''' dialog and each message box in the order they open, then reads the target back as SQLite to
''' check its tables and rows. The tests show that the demo dialog always comes first and that a
''' target is asked for only after Continue. They also show that a chosen target is reused by later
''' exports, and that Cancel, a title-bar close or an empty selection stops the export.
''' </summary>
Public Class ExportTests

    Private Shared Function NewTarget(ByVal extension As String) As String
        ' Format "N" gives the GUID as 32 hex digits with no hyphens, so each test writes a fresh
        ' file in the temp folder.
        Return IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
    End Function

    Private Shared Function Query(ByVal target As String, ByVal sql As String) As List(Of String)
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & target),
              command As New Mono.Data.Sqlite.SqliteCommand(sql, connection)
            connection.Open()
            Dim rows As New List(Of String)
            Using reader = command.ExecuteReader()
                While reader.Read()
                    ' Each row becomes its fields joined by "|", so "Person 3|23| " is three
                    ' fields, the last a single space.
                    rows.Add(String.Join("|", Enumerable.Range(0, reader.FieldCount).Select(Function(i) reader(i).ToString())))
                End While
            End Using
            Return rows
        End Using
    End Function

    <Fact>
    Public Sub ExportWritesTheFirstTenRowsOfEachCheckedSheetAsTextTables()
        Dim target = NewTarget(".mdb")
        Dim session As New UserSession()
        session.Run(Sub()
                        Dim main = WorkbookTests.OpenWorkbook(session, "two-sheets.xls")
                        main.TreeView1.Nodes(0).Checked = True
                        session.Expect(Sub(demo) UserSession.Click(demo, "Continue"))
                        session.ExpectFile(target, "Save")
                        session.ExpectMessage()
                        main.ToolStripButton1.PerformClick()
                        ' The same sheets again, into the target that the first export chose.
                        session.Expect(Sub(demo) UserSession.Click(demo, "Continue"))
                        session.ExpectMessage()
                        ' No file dialog is queued here, so a save dialog would fail the run. The
                        ' message shown is the engine's refusal to create Sheet1 a second time in
                        ' the same file.
                        main.ConvertToExcelToolStripMenuItem.PerformClick()
                        ' The failed export closed the target, so the next one opens it again.
                        session.Expect(Sub(demo) UserSession.Click(demo, "Continue"))
                        session.ExpectMessage()
                        main.saving()
                    End Sub)
        Assert.Equal("Conversion Process Completed", session.Messages(0))
        Assert.Contains("[Sheet1] already exists", session.Messages(1))
        Assert.Contains("[Sheet1] already exists", session.Messages(2))
        ' Every column is written as Text. The sheet 'A & B$' loses its quotes and $, and its
        ' space, ampersand and space each become an underscore.
        Assert.Equal({"A___B|CREATE TABLE [A___B]([Code] Text, [Note] Text)", "Sheet1|CREATE TABLE [Sheet1]([Name] Text, [Age] Text, [City] Text)"},
                     Query(target, "select name, sql from sqlite_master order by name"))
        Dim people = Query(target, "select * from Sheet1")
        ' The preview lists twelve rows for Sheet1, but only the first ten are written.
        Assert.Equal(10, people.Count)
        Assert.Equal({"Person 1|21|Town 1", "O Brien|22|Town 2", "Person 3|23| "}, people.Take(3))
        Assert.Equal({"A1|first", "B2| ", "C3|it s"}, Query(target, "select * from A___B"))
    End Sub

    <Fact>
    Public Sub ExportRunsOnlyBehindContinueAndAfterATargetIsChosen()
        Dim session As New UserSession()
        session.Run(Sub()
                        Dim main = WorkbookTests.OpenWorkbook(session, "two-sheets.xlsx")
                        main.TreeView1.Nodes(0).Nodes(1).Checked = True
                        session.Expect(Sub(demo) UserSession.Click(demo, "Continue"))
                        session.Expect(Sub(save) UserSession.Click(save, "Cancel"))
                        session.ExpectMessage()
                        ' Closed from its title bar, then Cancel: neither asks for a target again.
                        session.Expect(Sub(demo) demo.Close())
                        session.Expect(Sub(demo) UserSession.Click(demo, "Cancel"))
                        ' The first call uses the first three answers, the second uses the
                        ' title-bar close and the third uses Cancel. Run then asserts that no
                        ' answer is left over.
                        main.saving()
                        main.saving()
                        main.saving()
                    End Sub)
        Assert.Equal({"Please select access File"}, session.Messages)
    End Sub

    <Fact>
    Public Sub ExportWithNothingCheckedSaysSo()
        Dim session As New UserSession()
        session.Run(Sub()
                        Dim main = WorkbookTests.OpenWorkbook(session, "two-sheets.xlsx")
                        ' The demo dialog opens before the selection is checked, so it must be
                        ' answered even with no sheet ticked.
                        session.Expect(Sub(demo) UserSession.Click(demo, "Continue"))
                        session.ExpectMessage()
                        main.ConvertToExcelToolStripMenuItem.PerformClick()
                    End Sub)
        Assert.Equal({"Please select Excel Sheet to export Excel to Access"}, session.Messages)
    End Sub
End Class
