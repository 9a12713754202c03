' Lists the worksheets of a chosen workbook in a tree, previews a selected sheet's rows in a list
' view, and copies the checked sheets into a database file as tables whose columns are all Text.
' Every action reads the workbook path again from start's strDBNameFile box, builds a new OleDb
' connection from its extension, uses it and closes it. The three export paths (the menu item,
' ToolStripButton1 and saving) run the same steps in this order: confirm through Demo, count the
' checked nodes, choose or reuse the target file, create the file if it is missing, open both
' connections, then create one table per checked sheet and insert up to ten of its rows. The
' FileName field carries the chosen target from one export to the next, and conn is closed on both
' the success and the error path so the next export can open it again.
Imports System.Data.OleDb
Imports System.IO
Imports System.Threading
''' <summary>
''' Main form. cn reads the workbook through OleDb, and conn writes the Access file through ADODB.
''' cn is rebuilt and closed for each action, while conn is reused and opened for each export.
''' </summary>
Public Class AccessToExcel
    ''' <summary>
    ''' strDBName holds the workbook path. It is refreshed from start.strDBNameFile at the top of
    ''' every action, so a new path typed there takes effect on the next action.
    ''' </summary>
    Dim strDBName, password As Object


    Dim cn As OleDb.OleDbConnection
    Dim cmd As OleDb.OleDbCommand
    Dim cmd2 As OleDb.OleDbCommand
    Dim dr As OleDb.OleDbDataReader
    ''' <summary>
    ''' Filled only by openfile. It holds one row per table-type schema entry of the workbook.
    ''' </summary>
    Dim userTables As DataTable = Nothing
    ''' <summary>
    ''' Text of the selected tree node. It is used directly as the sheet name in the preview
    ''' queries.
    ''' </summary>
    Dim SelNode As String
    ''' <summary>
    ''' Column schema of the sheet being handled, sorted by ordinal. The preview and each export
    ''' overwrite it, so it only ever describes the last sheet touched.
    ''' </summary>
    Dim dtable1 As DataTable
    ''' <summary>
    ''' Created once with the form. Each export replaces its ConnectionString, so one connection
    ''' object serves every export and has to be closed before the next one opens it.
    ''' </summary>
    Public conn As New ADODB.Connection
    Dim oSchema As ADODB.Recordset, rs As New ADODB.Recordset
    Dim rtotal As New ADODB.Record
    Dim intFldCnt, i As Integer
    Dim total As String
    Dim j As Integer

    Dim sngColWid As Single
    ''' <summary>
    ''' Target database path. Once it holds a path, later exports reuse it without showing the save
    ''' dialog again.
    ''' </summary>
    Dim FileName As Object
    Dim RecordCount As Long


    ''' <summary>
    ''' Shows start modally. The path left in its strDBNameFile box is what every later action
    ''' reads.
    ''' </summary>
    Private Sub OpenFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileToolStripMenuItem.Click
        start.ShowDialog()
    End Sub
    ''' <summary>
    ''' Adds a new root node on each call without clearing the tree. Sheet names always go under
    ''' Nodes(0), so a second call adds a second, empty root and puts its sheets under the first
    ''' root.
    ''' </summary>
    Public Sub openfile()
        ' Other handlers recognise this root by its text and skip it when they preview or export.
        TreeView1.Nodes.Add("NORVATEC")
        start.Hide()
        strDBName = start.strDBNameFile.Text
        ' The extension includes the dot and is compared in lower case, as start checks it. Any
        ' other extension leaves cn as it was before this call.
        Select Case LCase(My.Computer.FileSystem.GetFileInfo(strDBName).Extension)
            Case ".xls"
                cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDBName & ";Extended Properties='Excel 8.0;HDR=Yes;IMEX=1'")
            Case ".xlsx"
                cn = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strDBName & ";Extended Properties=Excel 12.0 ")
        End Select
        ' When Open fails, only a message is shown. GetSchema below then fails too, its error is
        ' shown by the second Catch, and the Finally still closes cn.
        Try
            cn.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The four restrictions are catalog, schema, table name and table type. Only the type is
        ' set, so entries of every name come back, but only those whose type is "Table".
        Dim restrictions(3) As String
        restrictions(3) = "Table"
        Try
            userTables = cn.GetSchema("Tables", restrictions)

            For i As Integer = 0 To userTables.Rows.Count - 1
                ' Item(2) is TABLE_NAME, taken as the provider gives it. The export later strips a
                ' trailing "$" and other characters from it.
                TreeView1.Nodes(0).Nodes.Add(userTables.Rows(i).Item(2).ToString)

            Next
            TreeView1.Nodes(0).ExpandAll()
            ' The export actions are enabled only after the listing succeeds, because Load
            ' disables the menu item.
            ConvertToExcelToolStripMenuItem.Enabled = True
            ToolStripButton1.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message)

        Finally
            cn.Close()
        End Try
    End Sub


    Private Sub FolderBrowserDialog1_HelpRequest(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

    Private Sub AccessToExcel_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    ''' <summary>
    ''' Starts with the export menu item disabled and an empty tree, so openfile has to run before
    ''' anything can be exported.
    ''' </summary>
    Private Sub AccessToExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ConvertToExcelToolStripMenuItem.Enabled = False
        TreeView1.Nodes.Clear()

    End Sub


    ''' <summary>
    ''' Copies the new check state onto every descendant. Because of this, checking the root marks
    ''' all sheet nodes, and GetCheck then collects them. Setting Checked inside SetSubtreeChecked
    ''' raises this event again for each child, which walks that child's subtree once more. The
    ''' values written are the same each time, so the final state does not change.
    ''' </summary>
    Private Sub TreeView1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        Dim changed_node As TreeNode = e.Node
        Dim is_checked As Boolean = changed_node.Checked
        Dim i As Integer

        ' Set the children's Checked properties to match.
        For i = 0 To e.Node.Nodes.Count - 1
            SetSubtreeChecked(changed_node.Nodes(i), is_checked)

        Next i
    End Sub

    ''' <summary>
    ''' Rebuilds cn from the current path on every selection. For a sheet node it then rebuilds the
    ''' list view's columns, counts the sheet's rows, and loads every row while the progress bar
    ''' tracks them.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        strDBName = start.strDBNameFile.Text
        Select Case LCase(My.Computer.FileSystem.GetFileInfo(strDBName).Extension)
            Case ".xls"
                cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDBName & ";Extended Properties='Excel 8.0;HDR=Yes;IMEX=1'")
            Case ".xlsx"
                cn = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strDBName & ";Extended Properties=Excel 12.0 ")
        End Select
        Try
            cn.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        Try
            ' Selecting the root node clears nothing and loads nothing. The list view keeps
            ' showing the previous sheet.
            SelNode = TreeView1.SelectedNode.Text
            If SelNode <> "NORVATEC" Then
                ListView1.Columns.Clear()

                If ListView1.Items.Count > 0 Then
                    ListView1.Items.Clear()
                End If

                ' The restrictions are catalog, schema, table and column, and Item(3) of each row
                ' is COLUMN_NAME. The rows come sorted by name, so they are put back in the
                ' sheet's column order, which the reads by position below follow.
                dtable1 = cn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Columns, New [Object]() {Nothing, Nothing, SelNode, Nothing})
                dtable1 = New DataView(dtable1, "", "ORDINAL_POSITION", DataViewRowState.CurrentRows).ToTable()

                ' method that provides metadata
                Dim j As Integer
                ' how many columns in the datatable.
                For j = 0 To dtable1.Rows.Count - 1
                    ' Adds one header per schema row, each 100 pixels wide and left-aligned, in
                    ' ordinal order.
                    ListView1.Columns.Add(dtable1.Rows(j).Item(3).ToString, 100, HorizontalAlignment.Left)
                Next

                'First we check the total number of rows
                Dim CmdString, TotalCommand As Object
                Dim TotalReader, result As Object
                'First we want a row count

                'Change the command count to be just our selected areas
                CmdString = "select count(*) as numrow from " & BracketName(SelNode)

                'Change to sqlconnection to our previously defined sqlconnection
                TotalCommand = New OleDb.OleDbCommand(CmdString, cn)


                'Load the datareader 
                TotalReader = TotalCommand.ExecuteReader


                'Initialize the results to zero
                result = 0

                'Loop through the rows
                While TotalReader.Read
                    'Pass the row results to a variable, we referenced the result in this line
                    result = TotalReader(0)
                End While
                TotalReader.Close()
                ' Unlike the export, the preview has no TOP limit and reads the whole sheet.
                CmdString = "select * from " & BracketName(SelNode)

                'Change to sqlconnection to our previously defined sqlconnection
                TotalCommand = New OleDb.OleDbCommand(CmdString, cn)


                'Load the datareader 
                TotalReader = TotalCommand.ExecuteReader
                Dim columnCount As Object
                ' The column count comes from the schema rather than from the reader. Values are
                ' read by index up to columnCount - 1, so the two must describe the same columns.
                columnCount = dtable1.Rows.Count
                'Loop through the rows to read

                Dim lvitm As ListViewItem
                Dim cellValue, rowsRead As Object

                rowsRead = 0
                Thread.Sleep(20) ' pause
                ' Maximum is the counted row total, and rowsRead climbs to it. A sheet of 250 rows
                ' ends with Value 250 before the bar is reset to 0 below.
                ProgressBar1.Maximum = result
                ProgressBar1.Minimum = 0
                While TotalReader.Read

                    j = 0
                    rowsRead = rowsRead + 1
                    ' The first column fills the item text, and columns 1 to columnCount - 1 fill
                    ' the subitems. A sheet with 3 columns gives one item and two subitems per row.
                    lvitm = ListView1.Items.Add(TotalReader(0).ToString, 0)
                    For j = 1 To columnCount - 1

                        cellValue = TotalReader(j)
                        ' Empty cells show as a single space in the subitem.
                        If IsDBNull(cellValue) Then
                            cellValue = " "
                        End If

                        lvitm.SubItems.Add(cellValue)

                    Next j
                    ProgressBar1.Value = rowsRead


                End While
                ' cn is closed here and again in the Finally. Closing an OleDbConnection that is
                ' already closed is allowed.
                cn.Close()
                ProgressBar1.Value = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            cn.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Removes every square bracket and then wraps the name in brackets, so a name can't end the
    ''' quoted identifier early. For example, "Sales [Q1]$" becomes "[Sales Q1$]".
    ''' </summary>
    Private Function BracketName(ByVal name As String) As String
        Return "[" & name.Replace("[", "").Replace("]", "") & "]"
    End Function

    ''' <summary>
    ''' Builds a connection string for the older workbook format that treats the first row as
    ''' headers. Unlike the inline strings in this class, it sets no IMEX option.
    ''' </summary>
    Private Function CreateConnString(ByVal Str As String) As String

        CreateConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Str & ";Extended Properties=""Excel 8.0;HDR=YES;"""
    End Function

    ''' <summary>
    ''' Walks the tree depth first, adding each checked node before the checked nodes below it, at
    ''' any depth. If the root and its two sheets are checked, the list is root, sheet1, sheet2 and
    ''' the count is 3. The root is included when checked, and the exports skip it by its text.
    ''' </summary>
    Function GetCheck(ByVal node As TreeNodeCollection) As ArrayList
        Dim a As New ArrayList
        For Each n As TreeNode In node
            If n.Checked Then a.Add(n)
            a.AddRange(GetCheck(n.Nodes))
        Next

        Return a
    End Function
    ''' <summary>
    ''' Sets the node and then recurses into its children, so the whole subtree ends up with the
    ''' same value.
    ''' </summary>
    Public Sub SetSubtreeChecked(ByVal parent_node As TreeNode, ByVal is_checked As Boolean)
        ' Set this TreeNode's checkbox
        parent_node.Checked = is_checked

        Dim i As Integer
        ' Set the children's Checked properties to match.
        For i = 0 To parent_node.Nodes.Count - 1
            SetSubtreeChecked(parent_node.Nodes(i), is_checked)
        Next i
    End Sub


    ''' <summary>
    ''' Runs only when Demo.savingpro reads "Yes" after the dialog closes. Any other value ends the
    ''' handler through Case Else without doing anything.
    ''' </summary>
    Private Sub ConvertToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertToExcelToolStripMenuItem.Click

        Demo.ShowDialog()
        Select Case Demo.savingpro.Text
            Case "Yes"
  
        Dim tableName As Object
        Dim checkedcount As Object = 0
        For Each TreeNode As TreeNode In GetCheck(TreeView1.Nodes)
            ' The count includes the root when it is checked, so it only shows whether anything at
            ' all is checked.
            checkedcount += 1
        Next

        If checkedcount > 0 Then
            If FileName = "" Then

                With SaveFileDialog1
                    .Filter = "Access Database (*.mdb)|*.mdb| Access Database 2007-2010 files (*.accdb)|*.accdb|All files|*.*"
                    ' The dialog's result is not checked. Only the FileName it leaves behind
                    ' decides whether the export goes on.
                    .ShowDialog()
                    FileName = .FileName
                End With
            End If

            If FileName = "" Then
                MsgBox("Please select access File")
                Exit Sub
            End If

            Dim cat As New ADOX.Catalog()
            ' An existing file is used as it is. A missing one is created empty with the Jet 4.0
            ' provider string, whatever extension was chosen.
            If System.IO.File.Exists(FileName) Then

            Else
                Try

                    cat.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileName)

                Catch com As System.Runtime.InteropServices.COMException
                    Windows.Forms.MessageBox.Show(com.Message, "Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                    ' Exit Sub inside the Try still runs the Finally, which releases cat.
                    Exit Sub
                Finally
                    cat = Nothing
                End Try
            End If
            strDBName = start.strDBNameFile.Text
            Select Case LCase(My.Computer.FileSystem.GetFileInfo(strDBName).Extension)
                Case ".xls"
                    cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDBName & ";Extended Properties='Excel 8.0;HDR=Yes;IMEX=1'")
                Case ".xlsx"
                    cn = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strDBName & ";Extended Properties=Excel 12.0 ")
            End Select
            ' A failed Open only shows a message. The first schema call inside the loop below then
            ' fails, and its Catch closes conn.
            Try
                cn.Open()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' This comparison is case-sensitive, unlike the one for the workbook. ".mdb" uses the
            ' Jet string, while ".MDB", ".accdb" and any other extension use the ACE string.
            Select Case My.Computer.FileSystem.GetFileInfo(FileName).Extension
                Case ".mdb"
                    conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & FileName & ";"
                Case Else
                    conn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & FileName & "; Persist Security Info=False;"
            End Select

            ' passing open file option for accessing file
            conn.Open()


            Try
                For Each TreeNode As TreeNode In GetCheck(TreeView1.Nodes)
                    If TreeNode.Text <> "NORVATEC" Then

                        dtable1 = cn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Columns, New [Object]() {Nothing, Nothing, TreeNode.Text, Nothing})
                        dtable1 = New DataView(dtable1, "", "ORDINAL_POSITION", DataViewRowState.CurrentRows).ToTable()

                        ' method that provides metadata
                        Dim j As Integer

                        ' Cleans the sheet name into a table name. "'Q1 Sales$'", quotes included,
                        ' becomes Q1_Sales, and "A & B$" becomes A___B. Trim runs last, after
                        ' spaces are already underscores, so it only removes other surrounding
                        ' white space.
                        tableName = Replace(TreeNode.Text, "$", "")
                        tableName = Replace(tableName, " ", "_")
                        tableName = Replace(tableName, "'", "")
                        tableName = Replace(tableName, "&", "_")
                        tableName = Trim(tableName)
                        ' Every column becomes Text, whatever the sheet holds. A sheet Sheet1$
                        ' with columns Name and Qty gives CREATE TABLE [Sheet1]([Name] Text, [Qty]
                        ' Text);
                        Dim SQLStr = "CREATE TABLE " & BracketName(tableName) & "("

                        For j = 0 To dtable1.Rows.Count - 1

                            SQLStr = SQLStr & BracketName(dtable1.Rows(j).Item(3).ToString) & " Text"
                            If j = dtable1.Rows.Count - 1 Then
                                ' The last column gets no separator. Commas go only between
                                ' columns.
                                SQLStr = SQLStr
                            Else
                                SQLStr = SQLStr & ", "

                            End If

                        Next

                        SQLStr = SQLStr & ");"

                        Dim cellValue As Object
                        ' If the target already holds a table of this name, Execute raises an
                        ' error. The catch below then closes the target and ends the export, and
                        ' sheets not yet copied are skipped.
                        conn.Execute(SQLStr)
                        Dim sqlstr1 As Object = ""
                        Dim sql, selectCommand, sql2, getreader As Object
                        ' The source is read under the original sheet name, while inserts go to
                        ' the cleaned name in tableName. TOP 10 gives the demo limit of ten rows
                        ' per sheet.
                        sql = "select top 10 * from " & BracketName(TreeNode.Text)
                        selectCommand = New OleDbCommand(sql, cn)
                        getreader = selectCommand.ExecuteReader
                        ' The insert writes exactly this many values, matching the columns of the
                        ' CREATE TABLE above.
                        Dim columnCount = dtable1.Rows.Count
                        Dim total = 0
                        ProgressBar1.Minimum = 0

                        While getreader.Read
                            j = 0


                            total = total + 1
                            ' Maximum always stays 100 above the row count, so setting Value to
                            ' total never goes past it. On the third row, Maximum is 103 and Value
                            ' is 3.
                            ProgressBar1.Maximum = total + 100
                            sqlstr1 = "Insert into " & BracketName(tableName)
                            sql2 = " values ("

                            For j = 0 To columnCount - 1

                                cellValue = getreader(j)
                                If IsDBNull(cellValue) Then
                                    cellValue = " "
                                Else
                                    ' Values are placed inside single-quoted SQL literals, so any
                                    ' quote in them is turned into a space. O'Brien is stored as O
                                    ' Brien. Numbers and dates go through Replace as their string
                                    ' form.
                                    cellValue = Replace(cellValue, "'", " ")
                                End If


                                ' Builds the values list with commas only between values. Name Ann
                                ' and Qty 5 give Insert into [Sheet1] values ('Ann','5').
                                If j = dtable1.Rows.Count - 1 Then
                                    sql2 = sql2 & "'" & cellValue & "'"
                                Else
                                    sql2 = sql2 & "'" & cellValue & "',"
                                End If

                            Next j
                            ProgressBar1.Value = total

                            sqlstr1 = sqlstr1 & sql2 & ")"

                            ' Each row is sent as its own statement. No transaction wraps them, so
                            ' rows written before an error stay in the file.
                            conn.Execute(sqlstr1)
                        End While
                        ' The reader is closed before the next sheet opens its own reader on the
                        ' same cn.
                        getreader.Close()
                    End If

                Next

                ' The next export calls conn.Open again on this same object, so it is closed here
                ' on success and in the Catch on failure.
                conn.Close()
                MsgBox("Conversion Process Completed")

            Catch ex As Exception
                conn.Close()
                MsgBox(ex.Message)

            Finally
                ' cn is closed whichever way the Try ends.
                cn.Close()
            End Try


        Else
            MsgBox("Please select Excel Sheet to export Excel to Access")
        End If
            ' Any answer other than "Yes" leaves the handler without exporting.
            Case Else


        End Select

    End Sub

    ''' <summary>
    ''' Closing the form raises FormClosing, whose handler here does nothing.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Close()


    End Sub

    Private Sub AboutUsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutUsToolStripMenuItem.Click
        Aboutus.ShowDialog()

    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Gives the toolbar the same entry point as the Open File menu item.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        start.ShowDialog()

    End Sub
    ''' <summary>
    ''' Runs the same export steps as the menu handler and ToolStripButton1_Click, so a change to
    ''' one export path has to be made in all three. Being Public, it can be started from outside
    ''' this form.
    ''' </summary>
    Public Sub saving()
        Demo.ShowDialog()
        Select Case Demo.savingpro.Text
            Case "Yes"

            Dim tableName As Object
            Dim checkedcount As Object = 0
            For Each TreeNode As TreeNode In GetCheck(TreeView1.Nodes)
                checkedcount += 1
            Next

            If checkedcount > 0 Then
                ' FileName is shared by all three export paths, so a target chosen in any of them
                ' is reused here.
                If FileName = "" Then

                    With SaveFileDialog1
                        .Filter = "Access Database (*.mdb)|*.mdb| Access Database 2007-2010 files (*.accdb)|*.accdb|All files|*.*"
                        .ShowDialog()
                        FileName = .FileName
                    End With
                End If

                If FileName = "" Then
                    MsgBox("Please select access File")
                    Exit Sub
                End If

                Dim cat As New ADOX.Catalog()
                If System.IO.File.Exists(FileName) Then

                Else
                    Try

                        cat.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileName)

                    Catch com As System.Runtime.InteropServices.COMException
                        Windows.Forms.MessageBox.Show(com.Message, "Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                        Exit Sub
                    Finally
                        cat = Nothing
                    End Try
                End If
                strDBName = start.strDBNameFile.Text
                Select Case LCase(My.Computer.FileSystem.GetFileInfo(strDBName).Extension)
                    Case ".xls"
                        cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDBName & ";Extended Properties='Excel 8.0;HDR=Yes;IMEX=1'")
                    Case ".xlsx"
                        cn = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strDBName & ";Extended Properties=Excel 12.0 ")
                End Select
                Try
                    cn.Open()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                ' Chooses the provider by the target's extension, in the same case-sensitive way
                ' as the other export paths.
                Select Case My.Computer.FileSystem.GetFileInfo(FileName).Extension
                    Case ".mdb"
                        conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & FileName & ";"
                    Case Else
                        conn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & FileName & "; Persist Security Info=False;"
                End Select

                ' passing open file option for accessing file
                conn.Open()


                Try
                    For Each TreeNode As TreeNode In GetCheck(TreeView1.Nodes)
                        If TreeNode.Text <> "NORVATEC" Then

                            dtable1 = cn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Columns, New [Object]() {Nothing, Nothing, TreeNode.Text, Nothing})
                            dtable1 = New DataView(dtable1, "", "ORDINAL_POSITION", DataViewRowState.CurrentRows).ToTable()

                            ' method that provides metadata
                            Dim j As Integer

                            tableName = Replace(TreeNode.Text, "$", "")
                            tableName = Replace(tableName, " ", "_")
                            tableName = Replace(tableName, "'", "")
                            tableName = Replace(tableName, "&", "_")
                            tableName = Trim(tableName)
                            Dim SQLStr = "CREATE TABLE " & BracketName(tableName) & "("

                            For j = 0 To dtable1.Rows.Count - 1

                                SQLStr = SQLStr & BracketName(dtable1.Rows(j).Item(3).ToString) & " Text"
                                If j = dtable1.Rows.Count - 1 Then
                                    SQLStr = SQLStr
                                Else
                                    SQLStr = SQLStr & ", "

                                End If

                            Next

                            SQLStr = SQLStr & ");"

                            Dim cellValue As Object
                            ' Tables created before an error stay in the file, because no
                            ' transaction wraps the export. A later export to the same FileName
                            ' then stops at the first sheet that was already copied.
                            conn.Execute(SQLStr)
                            Dim sqlstr1 As Object = ""
                            Dim sql, selectCommand, sql2, getreader As Object
                            ' The extra space after select does not change the query. It still
                            ' reads at most ten rows.
                            sql = "select  top 10 * from " & BracketName(TreeNode.Text)
                            selectCommand = New OleDbCommand(sql, cn)
                            getreader = selectCommand.ExecuteReader
                            Dim columnCount = dtable1.Rows.Count
                            Dim total = 0
                            ProgressBar1.Minimum = 0

                            While getreader.Read
                                j = 0


                                total = total + 1
                                ProgressBar1.Maximum = total + 100
                                sqlstr1 = "Insert into " & BracketName(tableName)
                                sql2 = " values ("

                                For j = 0 To columnCount - 1

                                    cellValue = getreader(j)
                                    If IsDBNull(cellValue) Then
                                        cellValue = " "
                                    Else
                                        cellValue = Replace(cellValue, "'", " ")
                                    End If


                                    If j = dtable1.Rows.Count - 1 Then
                                        sql2 = sql2 & "'" & cellValue & "'"
                                    Else
                                        sql2 = sql2 & "'" & cellValue & "',"
                                    End If

                                Next j
                                ProgressBar1.Value = total

                                sqlstr1 = sqlstr1 & sql2 & ")"

                                conn.Execute(sqlstr1)
                            End While
                            getreader.Close()
                        End If

                    Next

                    conn.Close()
                    MsgBox("Conversion Process Completed")

                Catch ex As Exception
                    conn.Close()
                    MsgBox(ex.Message)

                Finally
                    cn.Close()
                End Try


            Else
                MsgBox("Please select Excel Sheet to export Excel to Access")
            End If
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' This button is enabled by openfile once the sheets are listed. From there it runs the same
    ''' export steps as the menu item.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Demo.ShowDialog()
        Select Case Demo.savingpro.Text
            Case "Yes"

        Dim tableName As Object
        Dim checkedcount As Object = 0
        For Each TreeNode As TreeNode In GetCheck(TreeView1.Nodes)
            checkedcount += 1
        Next

        If checkedcount > 0 Then
            If FileName = "" Then

                With SaveFileDialog1
                    .Filter = "Access Database (*.mdb)|*.mdb| Access Database 2007-2010 files (*.accdb)|*.accdb|All files|*.*"
                    .ShowDialog()
                    FileName = .FileName
                End With
            End If

            If FileName = "" Then
                MsgBox("Please select access File")
                Exit Sub
            End If

            Dim cat As New ADOX.Catalog()
            If System.IO.File.Exists(FileName) Then

            Else
                Try

                    cat.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileName)

                Catch com As System.Runtime.InteropServices.COMException
                    Windows.Forms.MessageBox.Show(com.Message, "Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                    Exit Sub
                Finally
                    cat = Nothing
                End Try
            End If
            strDBName = start.strDBNameFile.Text
            Select Case LCase(My.Computer.FileSystem.GetFileInfo(strDBName).Extension)
                Case ".xls"
                    cn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDBName & ";Extended Properties='Excel 8.0;HDR=Yes;IMEX=1'")
                Case ".xlsx"
                    cn = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strDBName & ";Extended Properties=Excel 12.0 ")
            End Select
            Try
                cn.Open()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Select Case My.Computer.FileSystem.GetFileInfo(FileName).Extension
                Case ".mdb"
                    conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & FileName & ";"
                Case Else
                    conn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & FileName & "; Persist Security Info=False;"
            End Select

            ' passing open file option for accessing file
            conn.Open()


            Try
                For Each TreeNode As TreeNode In GetCheck(TreeView1.Nodes)
                    If TreeNode.Text <> "NORVATEC" Then

                        dtable1 = cn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Columns, New [Object]() {Nothing, Nothing, TreeNode.Text, Nothing})
                        dtable1 = New DataView(dtable1, "", "ORDINAL_POSITION", DataViewRowState.CurrentRows).ToTable()

                        ' method that provides metadata
                        Dim j As Integer

                        tableName = Replace(TreeNode.Text, "$", "")
                        tableName = Replace(tableName, " ", "_")
                        tableName = Replace(tableName, "'", "")
                        tableName = Replace(tableName, "&", "_")
                        tableName = Trim(tableName)
                        Dim SQLStr = "CREATE TABLE " & BracketName(tableName) & "("

                        For j = 0 To dtable1.Rows.Count - 1

                            SQLStr = SQLStr & BracketName(dtable1.Rows(j).Item(3).ToString) & " Text"
                            If j = dtable1.Rows.Count - 1 Then
                                SQLStr = SQLStr
                            Else
                                SQLStr = SQLStr & ", "

                            End If

                        Next

                        SQLStr = SQLStr & ");"

                        Dim cellValue As Object
                        conn.Execute(SQLStr)
                        Dim sqlstr1 As Object = ""
                        Dim sql, selectCommand, sql2, getreader As Object
                        sql = "select top 10 * from " & BracketName(TreeNode.Text)
                        selectCommand = New OleDbCommand(sql, cn)
                        getreader = selectCommand.ExecuteReader
                        Dim columnCount = dtable1.Rows.Count
                        Dim total = 0
                        ProgressBar1.Minimum = 0

                        While getreader.Read
                            j = 0


                            total = total + 1
                            ProgressBar1.Maximum = total + 100
                            sqlstr1 = "Insert into " & BracketName(tableName)
                            sql2 = " values ("

                            For j = 0 To columnCount - 1

                                cellValue = getreader(j)
                                If IsDBNull(cellValue) Then
                                    cellValue = " "
                                Else
                                    cellValue = Replace(cellValue, "'", " ")
                                End If


                                If j = dtable1.Rows.Count - 1 Then
                                    sql2 = sql2 & "'" & cellValue & "'"
                                Else
                                    sql2 = sql2 & "'" & cellValue & "',"
                                End If

                            Next j
                            ProgressBar1.Value = total

                            sqlstr1 = sqlstr1 & sql2 & ")"

                            conn.Execute(sqlstr1)
                        End While
                        getreader.Close()
                    End If

                Next

                conn.Close()
                MsgBox("Conversion Process Completed")

            Catch ex As Exception
                conn.Close()
                MsgBox(ex.Message)

            Finally
                cn.Close()
            End Try


        Else
            MsgBox("Please select Excel Sheet to export Excel to Access")
        End If
            Case Else
        End Select
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Hands a file in the application folder to the shell, which opens it with its associated
        ' program. There is no Try here, so an error from Process.Start reaches the caller.
        Process.Start(My.Application.Info.DirectoryPath & "\pdsexceltoaccess.chm")


    End Sub

    Private Sub HelpContentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentToolStripMenuItem.Click

        ' Opens the same help file as ToolStripButton3.
        Process.Start(My.Application.Info.DirectoryPath & "\pdsexceltoaccess.chm")
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Aboutus.ShowDialog()
    End Sub


    Private Sub ToolStripButton4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Hands a web address to the shell, which opens it in the default browser.
        Process.Start("https://www.regnow.com/softsell/nph-softsell.cgi?item=YOUR_ITEM_ID&ordertype=Personal%20License")
    End Sub

    Private Sub BuyNowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyNowToolStripMenuItem.Click
        ' Opens the same web address as ToolStripButton4.
        Process.Start("https://www.regnow.com/softsell/nph-softsell.cgi?item=YOUR_ITEM_ID&ordertype=Personal%20License")
    End Sub
End Class
