''' <summary>
''' Creates a project folder named after the text box under Main_frm.RD, with a same-named .txt file
''' holding the name. It then points Main_frm.CP at the new project and resets the main form: title,
''' cleared action list, and enabled Save, Stop and Play buttons. An existing folder is replaced
''' only after the user confirms, by deleting it and rebuilding it the same way. Cancel just hides
''' the dialog.
''' </summary>
Public Class NewSeries
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The name is appended to RD with no separator. An empty name tests RD itself, which
        ' reaches the Else branch where the trim check rejects it.
        If Not System.IO.Directory.Exists(Main_frm.RD & Name_txt.Text) Then
            If Main_frm.CheckValid(Name_txt.Text) = True Then
                System.IO.Directory.CreateDirectory(Main_frm.RD & Name_txt.Text)
                Main_frm.WriteFile(Main_frm.RD & Name_txt.Text & "\" & Name_txt.Text & ".txt", Name_txt.Text)
                Main_frm.CP = Name_txt.Text
                ' Setting DialogResult closes the form when it was opened with ShowDialog.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Main_frm.Text = "GarvoRa - [" & Name_txt.Text & "]"
                ' Cleared so the dialog opens blank next time.
                Name_txt.Text = ""
                Main_frm.Actions_lbx.Items.Clear()
                Main_frm.Save_btn.Enabled = True
                Main_frm.Stop_btn.Enabled = True
                Main_frm.Play_btn.Enabled = True
            Else
                MsgBox("The name is either empty or contains illegal characters!", MsgBoxStyle.Critical)
            End If
        Else
            If Name_txt.Text.Trim() = "" Or Main_frm.CheckValid(Name_txt.Text) = False Then
                MsgBox("The name is either empty or contains illegal characters!", MsgBoxStyle.Critical)
            ElseIf MsgBox("Project already exists! Would you like to replace it?", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                ' The old folder and its contents go before the fresh folder is created.
                Main_frm.KillFolder(Main_frm.RD & Name_txt.Text)
                System.IO.Directory.CreateDirectory(Main_frm.RD & Name_txt.Text)
                Main_frm.WriteFile(Main_frm.RD & Name_txt.Text & "\" & Name_txt.Text & ".txt", Name_txt.Text)
                Main_frm.CP = Name_txt.Text
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Main_frm.Text = "GarvoRa - [" & Name_txt.Text & "]"
                Name_txt.Text = ""
                Main_frm.Actions_lbx.Items.Clear()
                Main_frm.Save_btn.Enabled = True
                Main_frm.Stop_btn.Enabled = True
                Main_frm.Play_btn.Enabled = True
            End If
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Hide()
    End Sub
End Class
