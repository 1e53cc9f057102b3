Imports System.Drawing

Public Class ProjectTests
    <Fact>
    Sub ClearAllDeletesOpenProjectAndResetsWindow()
        Dim folder = Ui.MakeProject("Doomed", Ui.MouseStep("Left", 1, 2, 300))
        Ui.Open("Doomed")
        Ui.Do(Sub()
                  Ui.Main.Actions_lbx.SelectedIndex = 0
                  ' Playback is started so that the clear happens while the timer is running.
                  Ui.Main.Play_btn.PerformClick()
              End Sub)
        ' Clearing deletes the project folder, stops playback, and resets the title, list, group
        ' boxes and count to their no-project state.
        Assert.Equal("Project successfully cleared!", Ui.Answer(DialogResult.OK, Sub() Ui.Main.ClearAllToolStripMenuItem.PerformClick()))
        Assert.False(Directory.Exists(folder))
        Assert.True(Ui.WaitFor(Function() Not Ui.Main.Play_tmr.Enabled)) ' the running playback ends
        Ui.Do(Sub()
                  Assert.Equal("", Ui.Main.CP)
                  Assert.Equal("GarvoRa", Ui.Main.Text)
                  Assert.Equal(0, Ui.Main.Actions_lbx.Items.Count)
                  ' None of the three editor group boxes stays enabled once no project is open.
                  Assert.False(Ui.Main.Click_gbx.Enabled Or Ui.Main.Keyboard_gbx.Enabled Or Ui.Main.Universal_gbx.Enabled)
                  Assert.Equal("0 Action(s)", Ui.Main.ActionCount_lbl.Text)
              End Sub)
        ' A second clear, with CP now empty, only shows a message, and the projects folder itself
        ' is kept.
        Assert.Equal("There is no project open! You cannot delete something that doesn't exist!", Ui.Answer(DialogResult.OK, Sub() Ui.Main.ClearAllToolStripMenuItem.PerformClick()))
        Assert.True(Directory.Exists(Ui.Root))
    End Sub

    <Fact>
    Sub NotesShowsProjectNotesAndSaveWritesThem()
        Dim folder = Ui.MakeProject("Noted")
        ' Notes live in Notes.scn inside the project folder, and the dialog loads them when it is
        ' shown.
        File.WriteAllText(Path.Combine(folder, "Notes.scn"), "old notes")
        Ui.Open("Noted")
        Dim notes As GarvoRa.Notes = Ui.Get(Function() GarvoRa.My.MyProject.Forms.Notes)
        Assert.True(Ui.Modal(notes, Sub() Ui.Main.NotesToolStripMenuItem.PerformClick(),
                             Sub()
                                 Assert.Equal("old notes", notes.Notes_txt.Text)
                                 notes.Notes_txt.Text = "new notes"
                                 notes.Save_btn.PerformClick()
                                 ' Closing the dialog ends its modal run, so Modal can return
                                 ' true.
                                 notes.Close()
                             End Sub))
        Assert.Equal("new notes", File.ReadAllText(Path.Combine(folder, "Notes.scn")))
    End Sub

    <Fact>
    Sub CaptureCordsCopiesCursorPositionIntoXAndY()
        ' The menu item reads the live pointer position into the X and Y boxes as plain numbers.
        Cursor.Position = New Point(123, 45)
        Ui.Do(Sub() Ui.Main.CaptureCordsToolStripMenuItem.PerformClick())
        Assert.Equal({"123", "45"}, Ui.Get(Function() {Ui.Main.X_txt.Text, Ui.Main.Y_txt.Text}))
    End Sub
End Class
