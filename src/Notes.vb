''' <summary>
''' Saves and reloads the current project's Notes.scn file, located at RD &amp; CP, through the text
''' box.
''' </summary>
Public Class Notes
    Private Sub Save_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_btn.Click
        Main_frm.WriteFile(Main_frm.RD & Main_frm.CP & "\Notes.scn", Notes_txt.Text)
    End Sub

    Private Sub Notes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without the file, the text box keeps whatever it already held.
        If System.IO.File.Exists(Main_frm.RD & Main_frm.CP & "\Notes.scn") Then
            Dim file As New System.IO.StreamReader(Main_frm.RD & Main_frm.CP & "\Notes.scn")
            Notes_txt.Text = file.ReadToEnd()
            file.Close()
        End If

    End Sub
End Class
