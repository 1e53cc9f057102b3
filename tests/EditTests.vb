''' <summary>
''' Drives the main form through the shared Ui helpers and checks the step files it writes. The add
''' menu items write numbered default steps. The Save button and leaving a field rewrite the
''' selected step from the form's fields. The code tab writes its box's text exactly as typed. With
''' no step selected, saving and leaving a field write nothing.
''' </summary>
Public Class EditTests
    <Fact>
    Sub AddMouseClickAndKeyboardInputWriteDefaultSteps()
        Dim folder = Ui.MakeProject("Adding")
        Ui.Open("Adding")
        Ui.Do(Sub()
                  Ui.Main.MouseClickToolStripMenuItem.PerformClick()
                  Ui.Main.KeyboardInputToolStripMenuItem.PerformClick()
              End Sub)
        ' In an empty project the new steps take numbers 1 and 2, and each file starts with
        ' StarterTag and has one tag per line. A default mouse step uses the left button at 100,
        ' 300 after 3000 ms.
        Assert.Equal(Ui.Main.StarterTag & vbNewLine & "<MouseClick>" & vbNewLine & "<Button>Left</Button>" & vbNewLine & "<X>100</X>" & vbNewLine & "<Y>300</Y>" & vbNewLine & "<Delay>3000</Delay>" & vbNewLine & "</MouseClick>", File.ReadAllText(Path.Combine(folder, "1.sck")))
        Assert.Equal(Ui.Main.StarterTag & vbNewLine & "<Keypress>" & vbNewLine & "<Message>This is a standard message</Message>" & vbNewLine & "<Enter>False</Enter>" & vbNewLine & "<Delay>3000</Delay>" & vbNewLine & "</Keypress>", File.ReadAllText(Path.Combine(folder, "2.sck")))
        Assert.Equal({"1", "2", "2 Action(s)"}, Ui.Listed())
    End Sub

    <Fact>
    Sub SaveButtonAndLeavingFieldWriteFieldsToSelectedStep()
        Dim folder = Ui.MakeProject("Saving", Ui.MouseStep("Left", 1, 2, 300), Ui.KeyStep("old", False, 400))
        Ui.Open("Saving")
        Ui.Do(Sub()
                  Ui.Main.Save_btn.PerformClick() ' no step selected yet: writes nothing
                  Ui.Raise(Ui.Main.Delay_txt, "OnLostFocus", EventArgs.Empty)
                  Ui.Main.Actions_lbx.SelectedIndex = 0
                  ' Index 1 is written as Right, while Y and Delay keep the values loaded from the
                  ' file.
                  Ui.Main.MouseButton_cmb.SelectedIndex = 1
                  Ui.Main.X_txt.Text = "77"
                  Ui.Main.Save_btn.PerformClick()
              End Sub)
        Dim mouse = File.ReadAllText(Path.Combine(folder, "1.sck"))
        Assert.Contains("<Button>Right</Button>" & vbNewLine & "<X>77</X>" & vbNewLine & "<Y>2</Y>" & vbNewLine & "<Delay>300</Delay>", mouse)
        Ui.Do(Sub()
                  Ui.Main.Actions_lbx.SelectedIndex = 1
                  Ui.Main.Message_txt.Text = "new & <b>"
                  Ui.Raise(Ui.Main.Message_txt, "OnLostFocus", EventArgs.Empty)
              End Sub)
        ' The message is XML-escaped on write, so & and < > become &amp;, &lt; and &gt;.
        Assert.Contains("<Keypress>" & vbNewLine & "<Message>new &amp; &lt;b&gt;</Message>" & vbNewLine & "<Enter>False</Enter>" & vbNewLine & "<Delay>400</Delay>", File.ReadAllText(Path.Combine(folder, "2.sck")))
        ' Editing step 2 leaves 1.sck exactly as the Save button wrote it.
        Assert.Equal(mouse, File.ReadAllText(Path.Combine(folder, "1.sck")))
    End Sub

    <Fact>
    Sub CodeTabSaveAndLeavingBoxWriteRawTextAndEmptyBoxShowsMessage()
        Dim folder = Ui.MakeProject("Code", Ui.KeyStep("a", False, 100))
        Ui.Open("Code")
        Ui.Do(Sub()
                  Ui.Main.Code_txt.Text = "x"
                  Ui.Raise(Ui.Main.Code_txt, "OnLostFocus", EventArgs.Empty) ' no step selected yet
              End Sub)
        Assert.False(File.Exists(Path.Combine(folder, ".sck")))
        Dim raw = Ui.KeyStep("b", True, 200)
        Dim edited = Ui.KeyStep("c", False, 300)
        Ui.Do(Sub()
                  Ui.Main.Actions_lbx.SelectedIndex = 0
                  Ui.Main.Main_tbc.SelectedIndex = 1
                  Ui.Main.Code_txt.Text = raw
                  Ui.Main.SaveCode_btn.PerformClick()
              End Sub)
        ' The single-line text is kept unchanged, unlike the one-tag-per-line layout that the
        ' field editors write.
        Assert.Equal(raw, File.ReadAllText(Path.Combine(folder, "1.sck")))
        Ui.Do(Sub()
                  Ui.Main.Code_txt.Text = edited
                  Ui.Raise(Ui.Main.Code_txt, "OnLostFocus", EventArgs.Empty)
                  Ui.Main.Code_txt.Text = ""
              End Sub)
        Assert.Equal(edited, File.ReadAllText(Path.Combine(folder, "1.sck")))
        Assert.Equal("This file is empty!", Ui.Answer(DialogResult.OK, Sub() Ui.Main.SaveCode_btn.PerformClick()))
        ' Saving an empty box only shows the message, and the file keeps the last text.
        Assert.Equal(edited, File.ReadAllText(Path.Combine(folder, "1.sck")))
        ' Switches back to the fields tab, since all tests share one main form.
        Ui.Do(Sub() Ui.Main.Main_tbc.SelectedIndex = 0)
    End Sub
End Class
