''' <summary>
''' Opens workbooks through the start dialog and checks what the main window makes of them: the tree
''' of sheets, the refusals for a bad path or an unreadable file, the preview of a selected sheet,
''' and check marks spreading down the tree. OpenWorkbook queues the start dialog's answer before
''' clicking, so callers queue later answers after it returns.
''' </summary>
Public Class WorkbookTests

    ''' <summary>Start in the open dialog with this path typed in.</summary>
    Friend Shared Sub ExpectStart(ByVal session As UserSession, ByVal path As String)
        session.Expect(Sub(start)
                           CType(start, Global.ExcelToAccess.start).strDBNameFile.Text = path
                           UserSession.Click(start, "Start")
                       End Sub)
    End Sub

    ''' <summary>Shows the main window and opens the workbook through the first toolbar button.</summary>
    Friend Shared Function OpenWorkbook(ByVal session As UserSession, ByVal workbook As String) As Global.ExcelToAccess.AccessToExcel
        ExpectStart(session, UserSession.DataFile(workbook))
        Dim main = UserSession.Forms.AccessToExcel
        main.Show()
        ' This click opens the start dialog modally, and the queued answer types the path and
        ' presses Start.
        main.ToolStripButton2.PerformClick()
        Return main
    End Function

    Private Shared Function Texts(ByVal nodes As TreeNodeCollection) As IEnumerable(Of String)
        Return nodes.Cast(Of TreeNode)().Select(Function(n) n.Text)
    End Function

    <Theory>
    <InlineData("two-sheets.xls")>
    <InlineData("two-sheets.xlsx")>
    Public Sub OpeningAWorkbookListsItsSheets(ByVal workbook As String)
        Dim session As New UserSession()
        ' Browse opens the file dialog from inside the start dialog. The third answer presses
        ' Start once the chosen path is back.
        session.Expect(Sub(start) UserSession.Click(start, "Browse"))
        session.ExpectFile(UserSession.DataFile(workbook), "Open")
        session.Expect(Sub(start) UserSession.Click(start, "Start"))
        session.Run(Sub()
                        Dim main = UserSession.Forms.AccessToExcel
                        main.Show()
                        main.OpenFileToolStripMenuItem.PerformClick()
                        Assert.Equal({"NORVATEC"}, Texts(main.TreeView1.Nodes))
                        ' Sheet1 gains a $ in its table name, and 'A & B' is quoted because it
                        ' holds characters that are not letters or digits.
                        Assert.Equal({"Sheet1$", "'A & B$'"}, Texts(main.TreeView1.Nodes(0).Nodes))
                        Assert.True(main.TreeView1.Nodes(0).IsExpanded)
                        Assert.True(main.ConvertToExcelToolStripMenuItem.Enabled)
                    End Sub)
        Assert.Empty(session.Messages)
    End Sub

    <Fact>
    Public Sub StartRefusesAMissingOrNonExcelPathAndAnUnreadableWorkbook()
        Dim session As New UserSession()
        ' Both refused paths go to one start dialog: each refusal shows a message and leaves the
        ' dialog open for the next answer, until Cancel closes it.
        ExpectStart(session, "")
        session.ExpectMessage()
        ExpectStart(session, UserSession.DataFile("notes.txt"))
        session.ExpectMessage()
        session.Expect(Sub(start) UserSession.Click(start, "Cancel"))
        ExpectStart(session, UserSession.DataFile("missing.xls"))
        session.ExpectMessage()
        ' The second open fails on missing.xls and shows two messages, the first carrying the
        ' workbook reader's error. Nothing more is queued, so any further dialog would fail the
        ' run.
        session.ExpectMessage()
        session.Run(Sub()
                        Dim main = UserSession.Forms.AccessToExcel
                        main.Show()
                        main.OpenFileToolStripMenuItem.PerformClick()
                        Assert.Empty(main.TreeView1.Nodes)
                        main.OpenFileToolStripMenuItem.PerformClick()
                        ' The failed read still leaves a root node, with no sheets under it.
                        Assert.Empty(main.TreeView1.Nodes(0).Nodes)
                    End Sub)
        Assert.Equal("Please select file then start process..", session.Messages(0))
        Assert.Equal("Please select valid Excel file..", session.Messages(1))
        Assert.StartsWith("Cannot read the workbook " & UserSession.DataFile("missing.xls"), session.Messages(2))
    End Sub

    <Fact>
    Public Sub SelectingASheetPreviewsItsRows()
        Dim session As New UserSession()
        session.Run(Sub()
                        Dim main = OpenWorkbook(session, "two-sheets.xlsx")
                        ' Browse, cancelled, then Cancel: the open workbook stays the one previewed.
                        session.Expect(Sub(start) UserSession.Click(start, "Browse"))
                        session.Expect(Sub(open) UserSession.Click(open, "Cancel"))
                        session.Expect(Sub(start) UserSession.Click(start, "Cancel"))
                        ' Reopening the start dialog and cancelling both it and the file dialog
                        ' leaves the tree opened above in place.
                        main.ToolStripButton2.PerformClick()
                        Dim root = main.TreeView1.Nodes(0)
                        main.TreeView1.SelectedNode = root.Nodes(0)
                        Dim rows = main.ListView1.Items.Cast(Of ListViewItem)().Select(Function(item) item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(cell) cell.Text).ToArray()).ToList()
                        Assert.Equal({"Name", "Age", "City"}, main.ListView1.Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Text))
                        ' There are twelve data rows below the header row. Unlike the export, the
                        ' preview keeps the apostrophe in O'Brien, and the empty city cell shows
                        ' as a single space.
                        Assert.Equal(12, rows.Count)
                        Assert.Equal({"O'Brien", "22", "Town 2"}, rows(1))
                        Assert.Equal({"Person 3", "23", " "}, rows(2))
                        Assert.Equal(12, main.ProgressBar1.Maximum)

                        ' Selecting the root, which is not a sheet, leaves the last preview in
                        ' place.
                        main.TreeView1.SelectedNode = root
                        Assert.Equal(3, main.ListView1.Columns.Count)
                        Assert.Equal(12, main.ListView1.Items.Count)
                    End Sub)
        Assert.Empty(session.Messages)
    End Sub

    <Fact>
    Public Sub CheckingANodeDoesTheSameToEveryNodeBelowIt()
        Dim session As New UserSession()
        session.Run(Sub()
                        Dim root = OpenWorkbook(session, "two-sheets.xls").TreeView1.Nodes(0)
                        ' Setting Checked on the root in code is enough for the window to pass the
                        ' value to each sheet node.
                        root.Checked = True
                        Assert.All(root.Nodes.Cast(Of TreeNode)(), Sub(sheet) Assert.True(sheet.Checked))
                        root.Checked = False
                        Assert.All(root.Nodes.Cast(Of TreeNode)(), Sub(sheet) Assert.False(sheet.Checked))
                    End Sub)
    End Sub
End Class
