Imports Microsoft.Win32

''' <summary>
''' Each test drives the running program through Run and answers its message boxes and file dialogs
''' through Click.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub BrowseShowsTheChosenIconAndCancelKeepsIt()
        Dim icon As String = NewIcon()
        Try
            Run(Sub(main)
                    Click(main.btnExaminar, icon)
                    Assert.Equal(icon, main.txtIco.Text)
                    Dim preview As Drawing.Image = main.PictureBox1.Image
                    Assert.NotNull(preview)

                    ' With no file name the file dialog is cancelled, and Single shows that no
                    ' message box follows it.
                    Assert.Single(Click(main.btnExaminar))
                    Assert.Equal(icon, main.txtIco.Text)
                    ' The same image object proves that cancelling leaves the preview untouched.
                    Assert.Same(preview, main.PictureBox1.Image)
                End Sub)
        Finally
            Directory.Delete(Path.GetDirectoryName(icon), True)
        End Try
    End Sub

    <Fact>
    Public Sub GenerateWritesTheRegFileOnlyForGoodInputThatIsSaved()
        ' Putting the output beside the icon lets the Finally block remove both with one folder
        ' delete.
        Dim reg As String = Path.Combine(Path.GetDirectoryName(NewIcon()), "icono.reg")
        Try
            Run(Sub(main)
                    ' Each pair leaves one field empty, and each must give only the empty-fields
                    ' message, with no save dialog.
                    For Each fields In {({"", "C:\WINDOWS\a.ico"}), ({"jira", ""})}
                        main.txtArch.Text = fields(0)
                        main.txtIco.Text = fields(1)
                        Assert.Equal({"Error, campos vacíos"}, Click(main.btnGen, reg))
                    Next
                    ' The expected file shows this path written with C:\WINDOWS turned into
                    ' %SYSTEMROOT% and each backslash doubled, with the ñ kept.
                    main.txtIco.Text = "C:\WINDOWS\iconos\año.ico"
                    ' "jpeg2" has five characters, "j*" a star and "j.ra" a dot, so each breaks
                    ' one rule of the message.
                    For Each bad In {"jpeg2", "j*", "j.ra"}
                        main.txtArch.Text = bad
                        Assert.Equal({"Error en el tipo de archivo, " & vbCr & " No utilice * ni . y tiene que ser menor a 4"}, Click(main.btnGen, reg))
                    Next
                    main.txtArch.Text = "jira"
                    Assert.Single(Click(main.btnGen, reg))
                    ' Blank lines are dropped so only the content lines are compared.
                    Assert.Equal({"Windows Registry Editor Version 5.00",
                                  "[HKEY_CLASSES_ROOT\.jira]", "@=""jira.Icon""",
                                  "[HKEY_CLASSES_ROOT\jira.Icon]", "@=""""",
                                  "[HKEY_CLASSES_ROOT\jira.Icon\DefaultIcon]", "@=""%SYSTEMROOT%\\iconos\\año.ico"""},
                                 File.ReadAllLines(reg).Where(Function(line) line <> ""))

                    File.Delete(reg)
                    ' Cancelling the save dialog must show no message and write no file.
                    Assert.Single(Click(main.btnGen))
                    Assert.False(File.Exists(reg))
                End Sub)
        Finally
            Directory.Delete(Path.GetDirectoryName(reg), True)
        End Try
    End Sub

    <Fact>
    Public Sub CheckShowsTheIconThatTheRegistryNames()
        Dim icon As String = NewIcon()
        ' The four values cover an empty icon, a path with doubled backslashes, the real icon file
        ' and a %SYSTEMROOT% path.
        Dim values As New Dictionary(Of String, String) From {{"cib", ""}, {"cic", "C:\\iconos\\cic.ico"}, {"cid", icon}, {"cie", "%SYSTEMROOT%\\iconos\\cie.ico"}}
        For Each ext In values.Keys
            Registry.ClassesRoot.CreateSubKey("." & ext).SetValue("", ext & ".Icon")
            Registry.ClassesRoot.CreateSubKey(ext & ".Icon\DefaultIcon").SetValue("", values(ext))
        Next
        ' Fixing SystemRoot makes the expanded path of "cie" predictable.
        Environment.SetEnvironmentVariable("SystemRoot", "C:\WINDOWS")
        Try
            Run(Sub(main)
                    main.txtArch.Text = "cid"
                    main.btnCheck.PerformClick()
                    Assert.Equal(icon, main.txtIco.Text)
                    Assert.NotSame(main.PictureBox1.InitialImage, main.PictureBox1.Image)

                    main.txtArch.Text = ""
                    ' An empty extension gives only this message and puts the initial image back.
                    Assert.Equal({"Archivo nulo"}, Click(main.btnCheck))
                    Assert.Same(main.PictureBox1.InitialImage, main.PictureBox1.Image)

                    ' "cia" is never registered; the others expect the prompt, a path with single
                    ' backslashes, and the expanded path.
                    For Each expected In {({"cia", "Establecer un icono nuevo..."}), ({"cib", "Haga Click en Examinar (...)"}), ({"cic", "C:\iconos\cic.ico"}), ({"cie", "C:\WINDOWS\iconos\cie.ico"})}
                        main.txtArch.Text = expected(0)
                        main.btnCheck.PerformClick()
                        Assert.Equal(expected(1), main.txtIco.Text)
                    Next
                    ' None of these names a readable icon, so the initial image stays.
                    Assert.Same(main.PictureBox1.InitialImage, main.PictureBox1.Image)
                End Sub)
        Finally
            ' The real keys under HKEY_CLASSES_ROOT and the variable are removed even when an
            ' assertion fails.
            Environment.SetEnvironmentVariable("SystemRoot", Nothing)
            For Each ext In values.Keys
                Registry.ClassesRoot.DeleteSubKeyTree("." & ext)
                Registry.ClassesRoot.DeleteSubKeyTree(ext & ".Icon")
            Next
            Directory.Delete(Path.GetDirectoryName(icon), True)
        End Try
    End Sub
End Class
