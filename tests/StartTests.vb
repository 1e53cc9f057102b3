Public Class StartTests
    <Fact>
    Sub StartOpensMainWindowAndMakesProjectsFolder()
        Assert.True(Ui.Get(Function() Ui.Main.Visible))
        Assert.True(Directory.Exists(Ui.Root))
        Assert.Equal(Ui.Root & "\", Ui.Get(Function() Ui.Main.OpenFileDialog1.InitialDirectory))
    End Sub
End Class
