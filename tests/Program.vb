' Starts the program through its entry point, as mono does, on a thread of its own, and
' answers the windows it opens as a user would.
Friend Module Program

    ' Runs the program; once Form1 is shown, runs each step on it in turn, one tick of the
    ' program's message loop apart, then closes what is still open. Fails if the program ends
    ' before its last step.
    Friend Sub Run(ByVal ParamArray steps() As Action(Of Form1))
        Dim failure As Exception = Nothing
        Dim done As Integer = 0
        Dim main As Form1 = Nothing
        Dim ui As New Threading.Thread(
            Sub()
                Dim timer As New Timer With {.Interval = 100}
                AddHandler timer.Tick,
                    Sub()
                        If main Is Nothing Then main = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                        If main Is Nothing OrElse Not main.Visible AndAlso done = 0 Then Return
                        timer.Stop()
                        Try
                            steps(done)(main)
                            done += 1
                        Catch ex As Exception
                            failure = ex
                            done = steps.Length
                        End Try
                        If done < steps.Length Then
                            timer.Start()
                        Else
                            Do While Application.OpenForms.Count > 0
                                Application.OpenForms(0).Close()
                            Loop
                        End If
                    End Sub
                timer.Start()
                GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
            End Sub)
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Assert.True(done = steps.Length, "the program ended after " & done & " of its steps")
    End Sub

    ' Clicks the button and answers each modal window it opens: a message box is closed, a
    ' file dialog gets fileName typed in and accepted, or is cancelled when fileName is
    ' Nothing. Returns each message box's text, and each file dialog's title.
    Friend Function Click(ByVal button As Button, Optional ByVal fileName As String = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                If dialog Is Nothing Then Return
                Dim text As Reflection.FieldInfo = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                If text IsNot Nothing Then
                    seen.Add(text.GetValue(dialog))
                    dialog.Close()
                ElseIf fileName Is Nothing Then
                    seen.Add(dialog.Text)
                    dialog.CancelButton.PerformClick()
                Else
                    seen.Add(dialog.Text)
                    dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                    dialog.AcceptButton.PerformClick()
                End If
            End Sub
        timer.Start()
        button.PerformClick()
        timer.Stop()
        Return seen
    End Function

    ' Writes an icon file of the tests' own in a new folder, and returns its path.
    Friend Function NewIcon() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "icono.ico")
        Using stream As New FileStream(file, FileMode.Create)
            Drawing.SystemIcons.Application.Save(stream)
        End Using
        Return file
    End Function
End Module
