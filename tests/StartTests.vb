''' <summary>
''' Starts the program and checks its titled main window; exit disposes that window yet leaves a
''' Dialog1 open until its OK closes it.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensTheMainWindow()
        Run(Sub(main)
                Assert.True(main.Visible)
                Assert.Equal("IconChanger Registry Entry Generator", main.Text)
                Assert.NotNull(main.Icon)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindowAndLeavesDialog1Open()
        ' The second step runs a tick later, after the close has taken effect.
        Run(Sub(main) main.Button2.PerformClick(),
            Sub(main)
                Assert.True(main.IsDisposed)
                Dim dialog As Dialog1 = Application.OpenForms.OfType(Of Dialog1)().Single()
                Assert.True(dialog.Visible)
                dialog.OK_Button.PerformClick()
                Assert.Empty(Application.OpenForms)
            End Sub)
    End Sub
End Class
