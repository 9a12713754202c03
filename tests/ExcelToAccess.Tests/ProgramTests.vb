''' <summary>
''' Checks the program from outside and from inside. Started under mono as its own process, the
''' built executable shows its main window. The Exit item disposes the window, About opens the about
''' dialog modally, and the compiled help file sits beside the executable.
''' </summary>
Public Class ProgramTests

    <Fact>
    Public Sub StartShowsTheMainWindow()
        Dim program = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ExcelToAccess.exe") & """") With {.UseShellExecute = False})
        Try
            Dim windows = ""
            ' Polls up to 60 times at half-second gaps, about 30 seconds, for a visible window
            ' whose whole title matches the anchored pattern. It stops early if the program has
            ' exited.
            For attempt = 1 To 60
                Using search = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --name ""^Brightline Software Excel To Access Converter Demo Version 1.0$""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    windows = search.StandardOutput.ReadToEnd()
                    search.WaitForExit()
                End Using
                If windows <> "" OrElse program.HasExited Then Exit For
                Threading.Thread.Sleep(500)
            Next
            Assert.NotEqual("", windows)
        Finally
            If Not program.HasExited Then program.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        Dim session As New UserSession()
        session.Run(Sub()
                        Dim main = UserSession.Forms.AccessToExcel
                        main.Show()
                        main.ExitToolStripMenuItem.PerformClick()
                        Assert.True(main.IsDisposed)
                    End Sub)
    End Sub

    <Fact>
    Public Sub AboutUsShowsTheAboutDialog()
        Dim shown As Type = Nothing
        Dim session As New UserSession()
        ' Queued before Run starts, this answer records the type of the modal form that opens and
        ' closes it, so the menu click returns.
        session.Expect(Sub(about)
                           shown = about.GetType()
                           about.Close()
                       End Sub)
        session.Run(Sub()
                        Dim main = UserSession.Forms.AccessToExcel
                        main.Show()
                        main.AboutUsToolStripMenuItem.PerformClick()
                    End Sub)
        Assert.Equal(GetType(Global.ExcelToAccess.Aboutus), shown)
    End Sub

    <Fact>
    Public Sub TheHelpFileShipsBesideTheProgram()
        Dim help = IO.File.ReadAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "pdsexceltoaccess.chm"))
        ' A compiled HTML Help file begins with the four ASCII bytes ITSF.
        Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(help, 0, 4))
    End Sub
End Class
