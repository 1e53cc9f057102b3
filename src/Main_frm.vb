' A Windows Forms editor and player for step sequences, where each project is a folder under the
' user's Documents folder holding numbered XML step files (1.sck, 2.sck, ...). Opening a project
' lists its steps. Selecting a step parses its XML into the mouse or keyboard controls. Edits are
' written back by rebuilding the whole step file whenever a field loses focus or Save is used.
' Playback shares state through the form fields: the play handler loads step i and starts
' Play_tmr, and each tick performs the loaded step, then loads the next one and sets the timer
' interval to that step's delay. Every reader finds elements by position rather than by name, so
' the root must follow the XML declaration and its children must keep the order the writers emit.
Imports System.IO
Imports System.Xml
Imports System.Runtime.InteropServices

Public Class Main_frm
    ''' <summary>
    ''' Win32 imports used by Play_tmr_Tick to place the pointer and synthesize button presses; the
    ''' return values are never read.
    ''' </summary>
    Declare Auto Function SetCursorPos Lib "User32.dll" (ByVal X As Int32, ByVal Y As Int32) As Int64
    Declare Auto Function GetCursorPos Lib "User32.dll" (ByRef lpPoint As Point) As Int64
    Declare Sub mouse_event Lib "user32" (ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As Integer)

    'Declare MouseEvents
    Public Const MOUSEEVENTF_LEFTDOWN = &H2
    Public Const MOUSEEVENTF_LEFTUP = &H4
    Public Const MOUSEEVENTF_MIDDLEDOWN = &H20
    Public Const MOUSEEVENTF_MIDDLEUP = &H40
    Public Const MOUSEEVENTF_RIGHTDOWN = &H8
    Public Const MOUSEEVENTF_RIGHTUP = &H10

    'Shared Variables
    Public i As Integer = 1
    ''' <summary>
    ''' [Type] through Delay hold the step loaded for the next Play_tmr tick; they are written by
    ''' the play handler and the tick, and read by the tick. The field i above is the number of the
    ''' next step file to load; it starts at 1 and Stop resets it to 1.
    ''' </summary>
    Public [Type] As String
    Public X, Y As Integer
    Public Message As String
    Public EnterAfter As Boolean
    Public MouseType As String
    Public Delay As Integer
    ''' <summary>
    ''' Name of the open project, or empty when none is open; most handlers check this first. Steps
    ''' live in the folder RD &amp; CP.
    ''' </summary>
    Public CP As String
    ''' <summary>
    ''' Ends with a backslash so that RD &amp; CP forms the project subfolder path directly.
    ''' </summary>
    Public RD As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\GarvoRa\"
    ''' <summary>
    ''' Prepended to every step written here; readers skip it by taking FirstChild.NextSibling as
    ''' the root element.
    ''' </summary>
    Public StarterTag As String = "<?xml version=""1.0"" encoding=""utf-8""?>"

    ''' <summary>
    ''' Directory.CreateDirectory does nothing when the folder already exists, so calling this on
    ''' every form load causes no harm.
    ''' </summary>
    Function InitializeFolder(ByVal URL As String)
        If (Not (System.IO.File.Exists(URL))) Then
            System.IO.Directory.CreateDirectory(URL)
        End If
    End Function
    ''' <summary>
    ''' Returns False for an empty name, one of dots alone (such as . or ..) or one containing / \ ?
    ''' or *, and True otherwise.
    ''' </summary>
    Function CheckValid(ByVal Input As String)
        If (Input.Contains("/") Or Input.Contains("\") Or Input.Contains("?") Or Input.Contains("*") Or Input.Trim(".") = "") Then Return False
        Return True
    End Function
    ''' <summary>
    ''' StreamWriter with only a path overwrites any existing file, so Content replaces the whole
    ''' step; the containing folder must already exist.
    ''' </summary>
    Function WriteFile(ByVal URL As String, ByVal Content As String)
        Dim sw As System.IO.StreamWriter
        sw = New System.IO.StreamWriter(URL)
        sw.Write(Content)
        sw.Close()
    End Function
    ''' <summary>
    ''' Deletes recursively, removing every step and subfolder; a missing folder is a no-op.
    ''' </summary>
    Function KillFolder(ByVal URL As String)
        Dim d As New DirectoryInfo(URL)
        If d.Exists Then d.Delete(True)
    End Function
    Function KillFile(ByVal URL As String)
        If System.IO.File.Exists(URL) Then System.IO.File.Delete(URL)
    End Function
    ''' <summary>
    ''' Adds every file under URL matching Filter, searching subfolders too, in step-number order.
    ''' The URL prefix and ".sck" are stripped from each entry.
    ''' </summary>
    Function RecursiveSearch(ByVal URL As String, ByVal Filter As String, ByVal Listbox As ListBox)
        ' Sorting by Val of the file name gives numeric order, so 2.sck comes before 10.sck where
        ' a plain string sort would not; names without a leading number give 0 and sort first.
        For Each sFile As String In My.Computer.FileSystem.GetFiles(URL, FileIO.SearchOption.SearchAllSubDirectories, Filter).OrderBy(Function(f) Val(Path.GetFileName(f)))
            ' Slashes are normalised so the root prefix can be stripped. For example, RD &
            ' "demo\12.sck" with URL RD & "demo" becomes "12". Files in subfolders keep their
            ' subfolder part, such as "sub\3".
            Listbox.Items.Add(sFile.Replace("/", "\").Replace(URL.Replace("/", "\") & "\", "").Replace(".sck", ""))
        Next
    End Function

    ''' <summary>
    ''' The chosen .txt only names the project. Its steps are always read from RD &amp; CP, wherever
    ''' the .txt was picked.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            X_txt.Text = ""
            Y_txt.Text = ""
            Actions_lbx.Items.Clear()
            MouseButton_cmb.SelectedIndex = 0
            ' For example, "demo.txt" gives CP "demo". The Replace removes ".txt" anywhere in the
            ' name, not only at the end.
            CP = OpenFileDialog1.SafeFileName.Replace(".txt", "")
            Me.Text = "GarvoRa - [" & CP & "]"
            RecursiveSearch(RD & CP, "*.sck*", Actions_lbx)
            Save_btn.Enabled = True
            Stop_btn.Enabled = True
            Play_btn.Enabled = True
            ActionCount_lbl.Text = Actions_lbx.Items.Count & " Action(s)"
            ' Clearing the name keeps the next Open dialog from pre-filling the previous file.
            OpenFileDialog1.FileName = ""
        End If
    End Sub
    Private Sub Main_frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        X_txt.Text = ""
        Y_txt.Text = ""
        MouseButton_cmb.SelectedIndex = 0
        ' Ensures the root folder exists before the Open dialog is pointed at it.
        InitializeFolder(RD)
        OpenFileDialog1.InitialDirectory = RD
    End Sub

    Private Sub Actions_lbx_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Actions_lbx.KeyDown
        If Not CP = "" Then
            If Not Actions_lbx.Items.Count = 0 Then
                ' The Delete key always removes the highest-numbered step, whatever is
                ' selected, so the remaining steps stay numbered 1 to n for playback.
                If e.KeyValue = Keys.Delete Then
                    ' The file name comes from the item count, so with 5 items this deletes 5.sck
                    ' and then removes the last list entry. The two match only while the list is
                    ' in numbered order, as RecursiveSearch and the add handlers keep it.
                    KillFile(RD & "" & CP & "\" & Actions_lbx.Items.Count & ".sck")
                    Actions_lbx.Items.RemoveAt(Actions_lbx.Items.Count - 1)
                    ActionCount_lbl.Text = Actions_lbx.Items.Count & " Action(s)"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the step file twice: once as raw text for Code_txt and once as XML for the controls.
    ''' MouseClick children are Button, X, Y, Delay; Keypress children are Message, Enter, Delay.
    ''' Any exception, such as a null SelectedItem after the list is cleared or malformed XML, is
    ''' caught and ignored, which can leave the controls partly updated.
    ''' </summary>
    Private Sub Actions_lbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Actions_lbx.SelectedIndexChanged
        Try
            If File.Exists(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck") Then
                Save_btn.Enabled = True
                Universal_gbx.Enabled = True
                Dim sr As StreamReader = New StreamReader(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck")
                Code_txt.Text = sr.ReadToEnd()
                sr.Close()
                Dim xmlDoc As New System.Xml.XmlDocument
                xmlDoc.Load(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck")
                ' Any root name other than MouseClick is treated as a Keypress step.
                If xmlDoc.FirstChild.NextSibling.Name = "MouseClick" Then
                    Keyboard_gbx.Enabled = False
                    Click_gbx.Enabled = True
                    ' Any button text other than "Left" selects the second entry of the combo box.
                    If xmlDoc.FirstChild.NextSibling.FirstChild.InnerText = "Left" Then
                        MouseButton_cmb.SelectedIndex = 0
                    Else
                        MouseButton_cmb.SelectedIndex = 1
                    End If
                    X_txt.Text = xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.InnerText
                    Y_txt.Text = xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.InnerText
                    Delay_txt.Text = xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.NextSibling.InnerText
                Else
                    Keyboard_gbx.Enabled = True
                    Click_gbx.Enabled = False
                    Message_txt.Text = xmlDoc.FirstChild.NextSibling.FirstChild.InnerText
                    Delay_txt.Text = xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.InnerText
                    If xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.InnerText = "True" Then
                        ' Enter_chk is set last because its CheckedChanged handler rewrites the
                        ' file; by then the message and delay are already loaded, so the rewrite
                        ' reproduces the same content.
                        Enter_chk.Checked = True
                    Else
                        Enter_chk.Checked = False
                    End If
                End If
                ActionCount_lbl.Text = Actions_lbx.Items.Count & " Action(s)"
            Else
                MsgBox("This file doesn't exist!", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Keyboard_gbx.Enabled, set by the selection handler, decides which step layout is written.
    ''' Only the message is XML-escaped; button, X, Y and delay text go in raw.
    ''' </summary>
    Private Sub Save_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_btn.Click, SaveToolStripMenuItem.Click
        If Not CP = "" And Actions_lbx.SelectedItem IsNot Nothing Then
            If Keyboard_gbx.Enabled = True Then
                ' For example, message "Hi", Enter unchecked and delay 500 produce a Keypress root
                ' with <Message>Hi</Message>, <Enter>False</Enter> and <Delay>500</Delay> on
                ' separate lines after the declaration.
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<Keypress>" + vbNewLine + "<Message>" + System.Security.SecurityElement.Escape(Message_txt.Text) + "</Message>" + vbNewLine + "<Enter>" + Enter_chk.Checked.ToString + "</Enter>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</Keypress>")
                ActionCount_lbl.Text = Actions_lbx.Items.Count & " Action(s)"
            Else
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<MouseClick>" + vbNewLine + "<Button>" + MouseButton_cmb.SelectedItem.ToString + "</Button>" + vbNewLine + "<X>" + X_txt.Text + "</X>" + vbNewLine + "<Y>" + Y_txt.Text + "</Y>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</MouseClick>")
                ActionCount_lbl.Text = Actions_lbx.Items.Count & " Action(s)"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The new step is numbered count + 1, for example 6.sck when five steps are listed. If that
    ''' file already exists, nothing is written or added, so an existing step is never overwritten.
    ''' </summary>
    Private Sub MouseClickToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MouseClickToolStripMenuItem.Click
        If Not CP = "" Then
            If Not (System.IO.File.Exists(RD & "" & CP & "\" & (Actions_lbx.Items.Count + 1) & ".sck")) Then
                WriteFile(RD & "" & CP & "\" & (Actions_lbx.Items.Count + 1) & ".sck", StarterTag + vbNewLine + "<MouseClick>" + vbNewLine + "<Button>Left</Button>" + vbNewLine + "<X>100</X>" + vbNewLine + "<Y>300</Y>" + vbNewLine + "<Delay>3000</Delay>" + vbNewLine + "</MouseClick>")
                ' The integer item's ToString gives "6", which matches the file name the other
                ' handlers build.
                Actions_lbx.Items.Add(Actions_lbx.Items.Count + 1)
                ActionCount_lbl.Text = Actions_lbx.Items.Count & " Action(s)"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same numbering and no-overwrite rule as the mouse-click handler, with a default keypress
    ''' step.
    ''' </summary>
    Private Sub KeyboardInputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeyboardInputToolStripMenuItem.Click
        If Not CP = "" Then
            If Not (System.IO.File.Exists(RD & "" & CP & "\" & (Actions_lbx.Items.Count + 1) & ".sck")) Then
                WriteFile(RD & "" & CP & "\" & (Actions_lbx.Items.Count + 1) & ".sck", StarterTag + vbNewLine + "<Keypress>" + vbNewLine + "<Message>This is a standard message</Message>" + vbNewLine + "<Enter>False</Enter>" + vbNewLine + "<Delay>3000</Delay>" + vbNewLine + "</Keypress>")
                Actions_lbx.Items.Add(Actions_lbx.Items.Count + 1)
                ActionCount_lbl.Text = Actions_lbx.Items.Count & " Action(s)"
            End If
        End If
    End Sub
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        NewSeries.ShowDialog()
    End Sub
    ''' <summary>
    ''' Starts from step i, which is 1 unless an earlier run left it elsewhere. The step's delay
    ''' becomes the timer interval, so a step with delay 3000 is performed 3 seconds after Play.
    ''' </summary>
    Private Sub PlayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayToolStripMenuItem.Click, Play_btn.Click
        If File.Exists(RD & "" & CP & "\" & i & ".sck") Then
            Dim xmlDoc As New System.Xml.XmlDocument
            xmlDoc.Load(RD & "" & CP & "\" & i & ".sck")
            If xmlDoc.FirstChild.NextSibling.Name = "MouseClick" Then
                [Type] = "MouseClick"
                Play_tmr.Interval = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.NextSibling.InnerText)
                X = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.InnerText)
                Y = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.InnerText)
                MouseType = xmlDoc.FirstChild.NextSibling.FirstChild.InnerText
                Delay = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.NextSibling.InnerText)
            Else
                [Type] = "Keypress"
                Message = xmlDoc.FirstChild.NextSibling.FirstChild.InnerText
                EnterAfter = CBool(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.InnerText)
                Delay = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.InnerText)
                Play_tmr.Interval = Delay
            End If
            ' Stopping before starting restarts the countdown with the new interval even if the
            ' timer was already running.
            Play_tmr.Stop()
            Play_tmr.Start()
            ' After this, i names the step the tick will load once it has performed the current
            ' one.
            i = i + 1
            ActionCount_lbl.Text = Actions_lbx.Items.Count & " Action(s)"
        Else
            MsgBox("There are no actions to play!", MsgBoxStyle.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' Performs the step loaded earlier, then loads step i. Each step's delay is therefore the wait
    ''' before that step happens, not after it.
    ''' </summary>
    Private Sub Play_tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Play_tmr.Tick
        If [Type] = "MouseClick" Then
            ' mouse_event is called without a move flag, so its dx and dy are ignored and the
            ' press lands where SetCursorPos placed the pointer.
            SetCursorPos(X, Y)
            Dim lpPoint As Point
            GetCursorPos(lpPoint)
            ' Only the exact text "Right" gives a right click; any other button value clicks left.
            If MouseType = "Right" Then
                mouse_event(MOUSEEVENTF_RIGHTDOWN, X, Y, 0, 0)
                mouse_event(MOUSEEVENTF_RIGHTUP, X, Y, 0, 0)
            Else
                mouse_event(MOUSEEVENTF_LEFTDOWN, X, Y, 0, 0)
                mouse_event(MOUSEEVENTF_LEFTUP, X, Y, 0, 0)
            End If
        Else
            ' SendKeys treats characters such as + ^ % ~ and braces in the message as key codes,
            ' and sends to whichever window has focus.
            SendKeys.Send(Message)
            ' vbNewLine sends carriage return and line feed.
            If EnterAfter = True Then SendKeys.Send(vbNewLine)
        End If
        ' i was already advanced when this step was loaded, so this looks up the following step.
        If File.Exists(RD & "" & CP & "\" & i & ".sck") Then
            Dim xmlDoc As New System.Xml.XmlDocument
            xmlDoc.Load(RD & "" & CP & "\" & i & ".sck")
            If xmlDoc.FirstChild.NextSibling.Name = "MouseClick" Then
                [Type] = "MouseClick"
                Play_tmr.Interval = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.NextSibling.InnerText)
                X = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.InnerText)
                Y = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.InnerText)
                Delay = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.NextSibling.InnerText)
                MouseType = xmlDoc.FirstChild.NextSibling.FirstChild.InnerText
            Else
                [Type] = "Keypress"
                Message = xmlDoc.FirstChild.NextSibling.FirstChild.InnerText
                EnterAfter = CBool(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.InnerText)
                Delay = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.InnerText)
                Play_tmr.Interval = Delay
            End If
            Play_tmr.Stop()
            Play_tmr.Start()
            i = i + 1
        Else
            ' No file for step i means the end of the cycle, so playback wraps to step 1 and loops
            ' until Stop, or stops when step 1 is gone too. Steps must therefore be numbered 1 to n
            ' without gaps, because the first missing number ends each pass.
            i = 1
            If Not File.Exists(RD & "" & CP & "\" & i & ".sck") Then Play_tmr.Stop() : Exit Sub
            ' Reloads step 1 exactly as the branch above loads step i, so the loop continues with
            ' step 1's delay.
            Dim xmlDoc As New System.Xml.XmlDocument
            xmlDoc.Load(RD & "" & CP & "\" & i & ".sck")
            If xmlDoc.FirstChild.NextSibling.Name = "MouseClick" Then
                [Type] = "MouseClick"
                Play_tmr.Interval = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.NextSibling.InnerText)
                X = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.InnerText)
                Y = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.InnerText)
                Delay = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.NextSibling.InnerText)
                MouseType = xmlDoc.FirstChild.NextSibling.FirstChild.InnerText
            Else
                [Type] = "Keypress"
                Message = xmlDoc.FirstChild.NextSibling.FirstChild.InnerText
                EnterAfter = CBool(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.InnerText)
                Delay = CInt(xmlDoc.FirstChild.NextSibling.FirstChild.NextSibling.NextSibling.InnerText)
                Play_tmr.Interval = Delay
            End If
            Play_tmr.Stop()
            Play_tmr.Start()
            i = i + 1
        End If
    End Sub
    ''' <summary>
    ''' Resetting i makes the next Play start again from step 1.
    ''' </summary>
    Private Sub Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click, Stop_btn.Click
        Play_tmr.Stop()
        i = 1
    End Sub
    Private Sub Cords_tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cords_tmr.Tick
        ' Shows screen coordinates, the same space SetCursorPos uses, so the displayed values can
        ' be typed straight into X and Y.
        Cords_lbl.Text = Cursor.Position.X & ", " & Cursor.Position.Y
    End Sub
    Private Sub CaptureCordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaptureCordsToolStripMenuItem.Click
        ' Only fills the boxes; the step file changes when a field loses focus or Save is used.
        X_txt.Text = Cursor.Position.X
        Y_txt.Text = Cursor.Position.Y
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub ClearAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllToolStripMenuItem.Click
        If Not CP = "" Then
            ' Deletes the project folder and every step in it, then resets all editing controls to
            ' the no-project state.
            KillFolder(RD & CP)
            Actions_lbx.Items.Clear()
            MsgBox("Project successfully cleared!", MsgBoxStyle.Information)
            CP = ""
            Me.Text = "GarvoRa"
            Delay_txt.Text = ""
            X_txt.Text = ""
            Y_txt.Text = ""
            Message_txt.Text = ""
            Enter_chk.Checked = False
            MouseButton_cmb.SelectedIndex = 0
            Universal_gbx.Enabled = False
            Keyboard_gbx.Enabled = False
            Click_gbx.Enabled = False
            ActionCount_lbl.Text = "0 Action(s)"
        Else
            MsgBox("There is no project open! You cannot delete something that doesn't exist!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub NotesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesToolStripMenuItem.Click
        ' Opens the notes dialog only while a project is open.
        If Not CP = "" Then
            Notes.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' This handler and the following focus handlers rebuild the whole step from every control, not
    ''' just the one that lost focus. Any field left holding a previous step's value is written too.
    ''' </summary>
    Private Sub Message_txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Message_txt.LostFocus
        If Not CP = "" And Actions_lbx.SelectedItem IsNot Nothing Then
            If Keyboard_gbx.Enabled = True Then
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<Keypress>" + vbNewLine + "<Message>" + System.Security.SecurityElement.Escape(Message_txt.Text) + "</Message>" + vbNewLine + "<Enter>" + Enter_chk.Checked.ToString + "</Enter>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</Keypress>")
            Else
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<MouseClick>" + vbNewLine + "<Button>" + MouseButton_cmb.SelectedItem.ToString + "</Button>" + vbNewLine + "<X>" + X_txt.Text + "</X>" + vbNewLine + "<Y>" + Y_txt.Text + "</Y>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</MouseClick>")
            End If
        End If
    End Sub

    Private Sub X_txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles X_txt.LostFocus
        If Not CP = "" And Actions_lbx.SelectedItem IsNot Nothing Then
            If Keyboard_gbx.Enabled = True Then
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<Keypress>" + vbNewLine + "<Message>" + System.Security.SecurityElement.Escape(Message_txt.Text) + "</Message>" + vbNewLine + "<Enter>" + Enter_chk.Checked.ToString + "</Enter>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</Keypress>")
            Else
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<MouseClick>" + vbNewLine + "<Button>" + MouseButton_cmb.SelectedItem.ToString + "</Button>" + vbNewLine + "<X>" + X_txt.Text + "</X>" + vbNewLine + "<Y>" + Y_txt.Text + "</Y>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</MouseClick>")
            End If
        End If
    End Sub

    Private Sub Y_txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Y_txt.LostFocus
        If Not CP = "" And Actions_lbx.SelectedItem IsNot Nothing Then
            If Keyboard_gbx.Enabled = True Then
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<Keypress>" + vbNewLine + "<Message>" + System.Security.SecurityElement.Escape(Message_txt.Text) + "</Message>" + vbNewLine + "<Enter>" + Enter_chk.Checked.ToString + "</Enter>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</Keypress>")
            Else
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<MouseClick>" + vbNewLine + "<Button>" + MouseButton_cmb.SelectedItem.ToString + "</Button>" + vbNewLine + "<X>" + X_txt.Text + "</X>" + vbNewLine + "<Y>" + Y_txt.Text + "</Y>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</MouseClick>")
            End If
        End If
    End Sub

    Private Sub MouseButton_cmb_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MouseButton_cmb.LostFocus
        If Not CP = "" And Actions_lbx.SelectedItem IsNot Nothing Then
            If Keyboard_gbx.Enabled = True Then
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<Keypress>" + vbNewLine + "<Message>" + System.Security.SecurityElement.Escape(Message_txt.Text) + "</Message>" + vbNewLine + "<Enter>" + Enter_chk.Checked.ToString + "</Enter>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</Keypress>")
            Else
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<MouseClick>" + vbNewLine + "<Button>" + MouseButton_cmb.SelectedItem.ToString + "</Button>" + vbNewLine + "<X>" + X_txt.Text + "</X>" + vbNewLine + "<Y>" + Y_txt.Text + "</Y>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</MouseClick>")
            End If
        End If
    End Sub

    Private Sub Delay_txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delay_txt.LostFocus
        If Not CP = "" And Actions_lbx.SelectedItem IsNot Nothing Then
            If Keyboard_gbx.Enabled = True Then
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<Keypress>" + vbNewLine + "<Message>" + System.Security.SecurityElement.Escape(Message_txt.Text) + "</Message>" + vbNewLine + "<Enter>" + Enter_chk.Checked.ToString + "</Enter>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</Keypress>")
            Else
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<MouseClick>" + vbNewLine + "<Button>" + MouseButton_cmb.SelectedItem.ToString + "</Button>" + vbNewLine + "<X>" + X_txt.Text + "</X>" + vbNewLine + "<Y>" + Y_txt.Text + "</Y>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</MouseClick>")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also fires when the selection handler sets the check box in code, which rewrites the file
    ''' with the values just loaded.
    ''' </summary>
    Private Sub Enter_chk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Enter_chk.CheckedChanged
        If Not CP = "" And Actions_lbx.SelectedItem IsNot Nothing Then
            If Keyboard_gbx.Enabled = True Then
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<Keypress>" + vbNewLine + "<Message>" + System.Security.SecurityElement.Escape(Message_txt.Text) + "</Message>" + vbNewLine + "<Enter>" + Enter_chk.Checked.ToString + "</Enter>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</Keypress>")
            Else
                WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem.ToString & ".sck", StarterTag + vbNewLine + "<MouseClick>" + vbNewLine + "<Button>" + MouseButton_cmb.SelectedItem.ToString + "</Button>" + vbNewLine + "<X>" + X_txt.Text + "</X>" + vbNewLine + "<Y>" + Y_txt.Text + "</Y>" + vbNewLine + "<Delay>" + Delay_txt.Text + "</Delay>" + vbNewLine + "</MouseClick>")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list from disk, picking up step files added or removed outside the program.
    ''' </summary>
    Private Sub Refresh_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Refresh_btn.Click
        If Not CP = "" Then
            Actions_lbx.Items.Clear()
            RecursiveSearch(RD & CP, "*.sck*", Actions_lbx)
            ActionCount_lbl.Text = Actions_lbx.Items.Count & " Action(s)"
        End If
    End Sub

    ''' <summary>
    ''' Writes the raw XML text without checking it. A malformed step is silently ignored by the
    ''' selection handler and raises an error when played. Non-empty text with no project open shows
    ''' the message below.
    ''' </summary>
    Private Sub Code_txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Code_txt.LostFocus
        If Not Code_txt.Text = "" Then
            If Not CP = "" Then
                If Actions_lbx.SelectedItem IsNot Nothing Then WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem & ".sck", Code_txt.Text)
            Else
                MsgBox("This file is empty!", MsgBoxStyle.Critical)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the raw editor text like the focus handler above, but shows the message when the text
    ''' is empty rather than when no project is open.
    ''' </summary>
    Private Sub SaveCode_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCode_btn.Click
        If Not CP = "" Then
            If Not Code_txt.Text = "" Then
                If Actions_lbx.SelectedItem IsNot Nothing Then WriteFile(RD & "" & CP & "\" & Actions_lbx.SelectedItem & ".sck", Code_txt.Text)
            Else
                MsgBox("This file is empty!", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

End Class
