''' <summary>
''' Checks startup state: the main window shows, and the open dialog starts in the projects folder
''' with a trailing backslash. A label also tracks the pointer as "x, y".
''' </summary>
Public Class StartTests
    <Fact>
    Sub StartOpensMainWindowMakesProjectsFolderAndShowsLiveCursor()
        Assert.True(Ui.Get(Function() Ui.Main.Visible))
        Assert.True(Directory.Exists(Ui.Root))
        Assert.Equal(Ui.Root & "\", Ui.Get(Function() Ui.Main.OpenFileDialog1.InitialDirectory))
        Cursor.Position = New Drawing.Point(321, 654)
        Assert.True(Ui.WaitFor(Function() Ui.Main.Cords_lbl.Text = "321, 654"))
    End Sub
End Class
