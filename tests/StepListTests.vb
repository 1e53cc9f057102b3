''' <summary>
''' Checks how an opened project's step files become the numbered list, and how selecting an entry
''' loads its fields and raw text. Also checks how the Delete key removes the last step.
''' </summary>
Public Class StepListTests
    <Fact>
    Sub OpenAndRefreshListStepsByNumberInOrder()
        Ui.MakeProject("Eleven", Enumerable.Range(1, 11).Select(Function(n) Ui.KeyStep("m" & n, False, 100)).ToArray())
        Ui.Open("Eleven")
        ' The list is in numeric order, so eleven steps appear as 1, 2 … 11, where a text sort
        ' would put 10 and 11 right after 1.
        Assert.Equal(Enumerable.Range(1, 11).Select(Function(n) CStr(n)).Concat({"11 Action(s)"}), Ui.Listed())
    End Sub

    <Fact>
    Sub SelectingStepLoadsItsFieldsAndCode()
        Dim folder = Ui.MakeProject("Pick", Ui.MouseStep("Right", 12, 34, 500), Ui.KeyStep("hello", True, 700))
        Ui.Open("Pick")
        Ui.Do(Sub() Ui.Main.Actions_lbx.SelectedIndex = 0)
        Ui.Do(Sub()
                  Assert.True(Ui.Main.Click_gbx.Enabled)
                  Assert.False(Ui.Main.Keyboard_gbx.Enabled)
                  Assert.Equal("Right", Ui.Main.MouseButton_cmb.SelectedItem)
                  Assert.Equal({"12", "34", "500"}, {Ui.Main.X_txt.Text, Ui.Main.Y_txt.Text, Ui.Main.Delay_txt.Text})
                  Assert.Equal(File.ReadAllText(Path.Combine(folder, "1.sck")), Ui.Main.Code_txt.Text)
                  ' Unticking the box before moving to step 2 shows that selecting loads Enter
                  ' from the file rather than keeping the old tick.
                  Ui.Main.Enter_chk.Checked = False
                  Ui.Main.Actions_lbx.SelectedIndex = 1
                  Assert.True(Ui.Main.Keyboard_gbx.Enabled)
                  Assert.False(Ui.Main.Click_gbx.Enabled)
                  Assert.Equal({"hello", "700"}, {Ui.Main.Message_txt.Text, Ui.Main.Delay_txt.Text})
                  Assert.True(Ui.Main.Enter_chk.Checked)
                  Assert.Contains("<Message>hello</Message>", Ui.Main.Code_txt.Text)
                  Assert.Contains("<Delay>700</Delay>", File.ReadAllText(Path.Combine(folder, "2.sck")))
              End Sub)
    End Sub

    <Fact>
    Sub DeleteKeyRemovesHighestStepFileAndEntry()
        Dim folder = Ui.MakeProject("Four", Ui.KeyStep("a", False, 100), Ui.KeyStep("b", False, 100), Ui.KeyStep("c", False, 100), Ui.KeyStep("d", False, 100))
        Ui.Open("Four")
        ' With nothing selected, Delete removes the highest-numbered file, 4.sck, and the list and
        ' count drop to three.
        Ui.Do(Sub() Ui.Raise(Ui.Main.Actions_lbx, "OnKeyDown", New KeyEventArgs(Keys.Delete)))
        Assert.False(File.Exists(Path.Combine(folder, "4.sck")))
        Assert.True(File.Exists(Path.Combine(folder, "3.sck")))
        Assert.Equal({"1", "2", "3", "3 Action(s)"}, Ui.Listed())
    End Sub
End Class
