Imports System.Drawing

Public Class PlayTests
    ''' <summary>
    ''' Polls the pointer on the forms' thread for up to five seconds, so each check can wait for
    ''' the next step's delay to pass.
    ''' </summary>
    Private Shared Function PointerAt(x As Integer, y As Integer) As Boolean
        Return Ui.WaitFor(Function() Cursor.Position = New Point(x, y))
    End Function

    <Fact>
    Sub PlayMovesPointerToEachMouseStepAndWrapsToFirst()
        Ui.MakeProject("Clicks", Ui.MouseStep("Left", 40, 50, 600), Ui.MouseStep("Right", 60, 700, 600))
        Ui.Open("Clicks")
        Ui.Do(Sub() Ui.Main.Play_btn.PerformClick())
        Try
            Assert.True(PointerAt(40, 50))
            Assert.True(PointerAt(60, 700))
            ' Seeing the first point a second time shows that playback wraps back after the last
            ' step.
            Assert.True(PointerAt(40, 50))
        Finally
            ' Stopping in Finally keeps the timer from moving the pointer during later tests.
            Ui.Do(Sub() Ui.Main.Stop_btn.PerformClick())
        End Try
    End Sub

    <Fact>
    Sub KeyboardStepTypesMessageIntoFocusedBox()
        Ui.MakeProject("Typing", Ui.KeyStep("typed", False, 300))
        Ui.Open("Typing")
        Ui.Do(Sub()
                  Ui.Main.Actions_lbx.SelectedIndex = 0
                  ' Runs xdotool to give the main window input focus and waits for it to finish,
                  ' so the typed keys reach the form's box.
                  Process.Start("xdotool", "windowfocus --sync " & Ui.Main.Handle.ToString()).WaitForExit()
                  Ui.Main.Message_txt.Focus()
                  Ui.Main.Message_txt.Text = ""
                  Ui.Main.PlayToolStripMenuItem.PerformClick()
              End Sub)
        Try
            ' StartsWith allows for the message being typed again after playback wraps; the box's
            ' current text serves as the failure message.
            Assert.True(Ui.WaitFor(Function() Ui.Main.Message_txt.Text.StartsWith("typed")), Ui.Get(Function() Ui.Main.Message_txt.Text))
        Finally
            Ui.Do(Sub()
                      Ui.Main.StopToolStripMenuItem.PerformClick()
                      Ui.Main.Actions_lbx.Focus() ' leaves the box while its step is still selected
                  End Sub)
        End Try
    End Sub

    <Fact>
    Sub StopEndsPlaybackAndNextPlayStartsFromFirstStep()
        Ui.MakeProject("Halt", Ui.MouseStep("Left", 20, 20, 1000), Ui.MouseStep("Left", 30, 740, 1000), Ui.MouseStep("Left", 40, 740, 1000))
        Ui.Open("Halt")
        Ui.Do(Sub() Ui.Main.Play_btn.PerformClick())
        Assert.True(PointerAt(20, 20))
        Ui.Do(Sub() Ui.Main.Stop_btn.PerformClick())
        Assert.False(Ui.Get(Function() Ui.Main.Play_tmr.Enabled))
        Threading.Thread.Sleep(400)
        ' After 400 ms the pointer is still at the first step's point, so stopping halted the
        ' timer before the next step could run.
        Assert.Equal(New Point(20, 20), Cursor.Position)
        ' Moving the pointer away first means the next check shows that Play restarts at step one
        ' rather than at the second step.
        Cursor.Position = New Point(500, 10)
        Ui.Do(Sub() Ui.Main.Play_btn.PerformClick())
        Assert.True(PointerAt(20, 20))
        Ui.Do(Sub() Ui.Main.Stop_btn.PerformClick())
    End Sub

    <Fact>
    Sub PlayWithoutStepsShowsMessage()
        Ui.MakeProject("Empty")
        Ui.Open("Empty")
        Assert.Equal("There are no actions to play!", Ui.Answer(DialogResult.OK, Sub() Ui.Main.Play_btn.PerformClick()))
    End Sub
End Class
