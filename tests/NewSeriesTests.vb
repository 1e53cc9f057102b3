''' <summary>
''' Opens the New dialog from the main form's menu and checks the outcome of each kind of name. A
''' valid name makes the project folder with its name.txt file, makes it current and puts it in the
''' window title. An invalid name is refused with a message while the dialog stays open. An existing
''' project is replaced once Yes is answered.
''' </summary>
Public Class NewSeriesTests
    ''' <summary>
    ''' Fetched on the forms' thread, because VB keeps default form instances per thread and the
    ''' menu click runs there.
    ''' </summary>
    Private ReadOnly Dialog As GarvoRa.NewSeries = Ui.Get(Function() GarvoRa.My.MyProject.Forms.NewSeries)

    <Fact>
    Sub NewWithValidNameMakesProjectAndEndsDialog()
        ' Modal is true only when the dialog has closed within five seconds of the inner clicks.
        Assert.True(Ui.Modal(Dialog, Sub() Ui.Main.NewToolStripMenuItem.PerformClick(),
                             Sub()
                                 Dialog.Name_txt.Text = "Fresh"
                                 Dialog.OK_Button.PerformClick()
                             End Sub))
        Assert.True(File.Exists(Path.Combine(Ui.Root, "Fresh", "Fresh.txt")))
        Assert.Equal("Fresh", Ui.Main.CP)
        Assert.Equal("GarvoRa - [Fresh]", Ui.Get(Function() Ui.Main.Text))
        Assert.True(Ui.Get(Function() Ui.Main.Play_btn.Enabled AndAlso Ui.Main.Stop_btn.Enabled AndAlso Ui.Main.Save_btn.Enabled AndAlso Ui.Main.Enabled))
    End Sub

    <Fact>
    Sub CancelClosesDialog()
        Assert.True(Ui.Modal(Dialog, Sub() Ui.Main.NewToolStripMenuItem.PerformClick(), Sub() Dialog.Cancel_Button.PerformClick()))
    End Sub

    <Fact>
    Sub CheckValidRefusesEmptyNameAndNamesWithSlashBackslashQuestionMarkOrStar()
        ' Besides the empty name and the four characters, the dot names "." and ".." are refused
        ' as well.
        For Each bad In {"", "a/b", "a\b", "a?", "a*", ".", ".."}
            Assert.False(Ui.Main.CheckValid(bad), bad)
        Next
        Assert.True(Ui.Main.CheckValid("Demo 2"))
    End Sub

    <Fact>
    Sub OkWithInvalidNameShowsErrorAndExistingNameIsReplacedOnYes()
        Dim old = Ui.MakeProject("Taken", Ui.KeyStep("x", False, 100))
        Assert.True(Ui.Modal(Dialog, Sub() Ui.Main.NewToolStripMenuItem.PerformClick(),
                             Sub()
                                 Dialog.Name_txt.Text = "a?b"
                                 Assert.Equal("The name is either empty or contains illegal characters!", Ui.Answer(DialogResult.OK, Sub() Dialog.OK_Button.PerformClick()))
                                 Dialog.Name_txt.Text = ".."
                                 Assert.Equal("The name is either empty or contains illegal characters!", Ui.Answer(DialogResult.OK, Sub() Dialog.OK_Button.PerformClick()))
                                 Assert.True(Dialog.Visible)
                                 Dialog.Name_txt.Text = "Taken"
                                 Assert.Equal("Project already exists! Would you like to replace it?", Ui.Answer(DialogResult.Yes, Sub() Dialog.OK_Button.PerformClick()))
                             End Sub))
        ' Replacing empties the old folder, so its step file is gone and a fresh Taken.txt marker
        ' is written.
        Assert.False(File.Exists(Path.Combine(old, "1.sck")))
        Assert.True(File.Exists(Path.Combine(old, "Taken.txt")))
        Assert.Equal("Taken", Ui.Main.CP)
    End Sub
End Class
