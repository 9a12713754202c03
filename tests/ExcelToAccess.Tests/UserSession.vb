<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's steps as a user would: on a thread of their own, where My.Forms gives the
''' program's default forms, answering each modal dialog that opens with the next expected answer.
''' </summary>
Friend Class UserSession
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly unexpected As New List(Of String)
    Private answering As Boolean

    ''' <summary>The texts of the message boxes shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)

    Public Shared ReadOnly Property Forms As Global.ExcelToAccess.My.MyProject.MyForms
        Get
            Return Global.ExcelToAccess.My.MyProject.Forms
        End Get
    End Property

    Public Shared Function DataFile(ByVal name As String) As String
        Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", name)
    End Function

    ''' <summary>The next dialog gets this answer.</summary>
    Public Sub Expect(ByVal answer As Action(Of Form))
        answers.Enqueue(answer)
    End Sub

    ''' <summary>The next dialog is a message box: its text is noted and OK pressed.</summary>
    Public Sub ExpectMessage()
        Expect(Sub(box)
                   Messages.Add(Describe(box))
                   Click(box, "OK")
               End Sub)
    End Sub

    ''' <summary>The next dialog is a file dialog: the path is typed as the file name, then the button pressed.</summary>
    Public Sub ExpectFile(ByVal path As String, ByVal button As String)
        Expect(Sub(dialog)
                   AllControls(dialog).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Click(dialog, button)
               End Sub)
    End Sub

    Public Shared Sub Click(ByVal dialog As Form, ByVal text As String)
        AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Sub

    Public Sub Run(ByVal steps As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Threading.Thread(
            Sub()
                Using timer As New Timer With {.Interval = 50}
                    AddHandler timer.Tick, AddressOf AnswerDialog
                    timer.Start()
                    Try
                        steps()
                    Catch ex As Exception
                        failure = ex
                    Finally
                        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
                            form.Dispose()
                        Next
                    End Try
                End Using
            End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        Assert.True(thread.Join(TimeSpan.FromSeconds(60)), "the steps did not end")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.Empty(unexpected)
        Assert.Equal(0, answers.Count)
    End Sub

    ' The answer runs from the dialog's own message loop, so that a dialog it opens is answered too.
    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        If answering Then Return
        Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
        If dialog Is Nothing Then Return
        answering = True
        dialog.BeginInvoke(Sub()
                               answering = False
                               Try
                                   answers.Dequeue()(dialog)
                               Catch ex As Exception
                                   unexpected.Add(Describe(dialog) & ": " & ex.Message)
                                   dialog.Close()
                               End Try
                           End Sub)
    End Sub

    ' A message box's text, which the box keeps to itself; any other dialog's title.
    Private Shared Function Describe(ByVal dialog As Form) As String
        Dim text = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog)))
    End Function

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function
End Class
