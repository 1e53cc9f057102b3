Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's default forms on one STA thread with its own message loop, as the program
''' does, with RD pointed at a fresh folder of the tests' own.
''' </summary>
Module Ui
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "garvora-tests-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Main As GarvoRa.Main_frm = StartMain()

    Private Function StartMain() As GarvoRa.Main_frm
        Dim f As GarvoRa.Main_frm = Nothing
        Dim ready As New ManualResetEvent(False)
        Dim rd = Root & "\" ' read here: the thread would wait on this module's initialisation
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    f = GarvoRa.My.MyProject.Forms.Main_frm
                                    f.RD = rd
                                    f.Show()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                ready.Set()
                                If failure Is Nothing Then Application.Run(f)
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
        If failure IsNot Nothing Then Throw New Exception("The main form did not start", failure)
        Return f
    End Function

    ''' <summary>Runs the action on the forms' thread.</summary>
    Sub [Do](action As Action)
        [Get](Function()
                  action()
                  Return True
              End Function)
    End Sub

    ''' <summary>Fails, instead of waiting for ever, when the forms' thread stops answering, as after an unhandled exception.</summary>
    Function [Get](Of T)(value As Func(Of T)) As T
        If Not Main.InvokeRequired Then Return value()
        Dim run = Main.BeginInvoke(value)
        If Not run.AsyncWaitHandle.WaitOne(30000) Then Throw New TimeoutException("The forms' thread stopped answering")
        Return CType(Main.EndInvoke(run), T)
    End Function

    ''' <summary>
    ''' Runs the action on the forms' thread, answers the message box that it shows with result,
    ''' and returns that box's text (Nothing when none was shown).
    ''' </summary>
    Function Answer(result As DialogResult, action As Action) As String
        Dim text As String = Nothing
        [Do](Sub()
                 Dim closer As New System.Windows.Forms.Timer With {.Interval = 50}
                 AddHandler closer.Tick, Sub()
                                             For Each box As Form In Application.OpenForms
                                                 If box.GetType().Name = "MessageBoxForm" Then
                                                     closer.Stop()
                                                     text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                                     box.DialogResult = result
                                                     Exit For
                                                 End If
                                             Next
                                         End Sub
                 closer.Start()
                 action()
                 closer.Stop()
             End Sub)
        Return text
    End Function

    ''' <summary>
    ''' Runs open (which shows a modal dialog) on the forms' thread, runs inside once the dialog is
    ''' up, and returns whether the dialog has ended within five seconds.
    ''' </summary>
    Function Modal(dialog As Form, open As Action, inside As Action) As Boolean
        Dim run = Main.BeginInvoke(open)
        If Not WaitFor(Function() dialog.Visible) Then Return False
        [Do](inside)
        Return run.AsyncWaitHandle.WaitOne(5000)
    End Function

    ''' <summary>Makes a project folder under RD holding the given step files, 1.sck, 2.sck, ...</summary>
    Function MakeProject(name As String, ParamArray steps As String()) As String
        Dim folder = Path.Combine(Root, name)
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, name & ".txt"), name)
        For n = 1 To steps.Length
            File.WriteAllText(Path.Combine(folder, n & ".sck"), steps(n - 1))
        Next
        Return folder
    End Function

    ''' <summary>Opens the project as File > Open does (CP, the buttons), listing it through Refresh.</summary>
    Sub Open(name As String)
        [Do](Sub()
                 Main.CP = name
                 Main.Save_btn.Enabled = True
                 Main.Stop_btn.Enabled = True
                 Main.Play_btn.Enabled = True
                 Main.Refresh_btn.PerformClick()
             End Sub)
    End Sub

    ''' <summary>The step list's entries and its count label.</summary>
    Function Listed() As String()
        Return [Get](Function() Main.Actions_lbx.Items.Cast(Of Object).Select(Function(o) CStr(o)).Concat({Main.ActionCount_lbl.Text}).ToArray())
    End Function

    Function MouseStep(button As String, x As Integer, y As Integer, delay As Integer) As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?><MouseClick><Button>" & button & "</Button><X>" & x & "</X><Y>" & y & "</Y><Delay>" & delay & "</Delay></MouseClick>"
    End Function

    Function KeyStep(message As String, enter As Boolean, delay As Integer) As String
        Return "<?xml version=""1.0"" encoding=""utf-8""?><Keypress><Message>" & message & "</Message><Enter>" & enter & "</Enter><Delay>" & delay & "</Delay></Keypress>"
    End Function

    ''' <summary>Waits up to ms milliseconds for the condition, checked on the forms' thread.</summary>
    Function WaitFor(condition As Func(Of Boolean), Optional ms As Integer = 5000) As Boolean
        Dim until = Date.Now.AddMilliseconds(ms)
        Do Until [Get](condition)
            If Date.Now > until Then Return False
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Raises a protected On... event method of a control, as a key press or focus change does.</summary>
    Sub Raise(control As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub
End Module
