''' <summary>
''' The demo dialog shown before every export. savingpro holds the answer that the export reads:
''' "Yes" after Continue, and "No" after Cancel or when the dialog is closed from its title bar.
''' </summary>
Public Class Demo

    Private Sub Demo_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' The default instance is shown again for each export, so each showing starts without "Yes".
        If Visible Then savingpro.Text = "No"
    End Sub

    Private Sub Continue_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Continue_Button.Click
        savingpro.Text = "Yes"
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        savingpro.Text = "No"
        Me.Close()
    End Sub

    Private Sub OrderNow_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderNow_Button.Click
        Process.Start("https://www.regnow.com/softsell/nph-softsell.cgi?item=YOUR_ITEM_ID&ordertype=Personal%20License")
    End Sub
End Class
