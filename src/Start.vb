Public Class start

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' An empty path is rejected first; GetFileInfo would throw on it.
        If strDBNameFile.Text <> "" Then
            Dim ExcelFileExtension
            ' Extension keeps the dot and is lowercased, so "Book.XLSX" gives ".xlsx".
            ExcelFileExtension = LCase(My.Computer.FileSystem.GetFileInfo(strDBNameFile.Text).Extension)
            If ExcelFileExtension = ".xls" Or ExcelFileExtension = ".xlsx" Then
                AccessToExcel.TreeView1.Nodes.Clear()
                AccessToExcel.openfile()
                ' openfile hides the dialog; its answer ends the modal loop and re-enables the main window.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Else
                MsgBox("Please select valid Excel file..")
            End If
        Else
            MsgBox("Please select file then start process..")
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim cmnfDlg = AccessToExcel.OpenFileDialog1
        cmnfDlg.FileName = ""
        cmnfDlg.Filter = "Select Excel file (*.xls)|*.xls| Excel File 2007-2010 (*.xlsx)|*.xlsx|All files|*.*  "
        cmnfDlg.ShowDialog()
        Dim PathName
        ' FileName was cleared above, so a cancelled dialog leaves it empty and the text box
        ' keeps the path that the main window reads.
        PathName = cmnfDlg.FileName
        If PathName <> "" Then strDBNameFile.Text = PathName
    End Sub
End Class
