Imports System.Reflection

''' <summary>
''' Starts Form1 as the program does (its default instance, the one the other forms reach as
''' Form1) and answers message boxes the way a user would: each one is recorded in Messages and
''' answered with the next queued button text, or with its first button. Answers are posted, so
''' that what a click opens is answered in turn.
''' </summary>
Public Module Harness
    Public Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of String)
    Private WithEvents Clicker As Timer
    Public Dialog As Action(Of Form)
    Private ReadOnly Answered As New HashSet(Of Form)

    Public ReadOnly Property Main As norvoRia.Form1
        Get
            Return norvoRia.My.MyProject.Forms.Form1
        End Get
    End Property

    ''' <summary>Queues the buttons ("Yes", "No", "OK", "Cancel") that the next message boxes get.</summary>
    Public Sub Answer(ParamArray buttons As String())
        For Each b In buttons
            Answers.Enqueue(b)
        Next
    End Sub

    ''' <summary>Shows Form1, answering the evaluation prompt with No.</summary>
    Public Function Start() As norvoRia.Form1
        Answer("No")
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    Public Sub Reset()
        If Clicker Is Nothing Then
            Clicker = New Timer With {.Interval = 30}
            Clicker.Start()
        End If
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            Answer("No", "No")
            f.Close()
            f.Dispose()
        Next
        Answers.Clear()
        Messages.Clear()
        Dialog = Nothing
    End Sub

    Private Sub Clicker_Tick(sender As Object, e As EventArgs) Handles Clicker.Tick
        ' Mono leaves a message box owned by a dialog undisposed; its finalizer can crash the run.
        For Each answeredBox In Answered.Where(Function(x) Not x.Visible AndAlso Not x.IsDisposed).ToList()
            answeredBox.Dispose()
        Next
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If Answered.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Answered.Add(f)
                Dim text As String = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                Messages.Add(text)
                If Environment.GetEnvironmentVariable("PM_CHILD") <> "" Then Console.WriteLine("MSG=" & text.Replace(vbCr, " ").Replace(vbLf, " "))
                Dim wanted As String = If(Answers.Count > 0, Answers.Dequeue(), "")
                Dim buttons = f.Controls.OfType(Of Button)().ToList()
                Dim b = buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = wanted)
                If b Is Nothing Then b = buttons.First()
                f.BeginInvoke(New MethodInvoker(AddressOf b.PerformClick))
            ElseIf f.Modal AndAlso Dialog IsNot Nothing Then
                Dim d = Dialog
                Dialog = Nothing
                f.BeginInvoke(New MethodInvoker(Sub() d(f)))
            End If
        Next
    End Sub

    ''' <summary>The last message box text, failing when none was shown.</summary>
    Public Function LastMessage() As String
        Assert.NotEmpty(Messages)
        Return Messages.Last()
    End Function

    ''' <summary>A fresh folder of the test's own under the temp folder.</summary>
    Public Function NewFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "pm-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>a.plt (2 pages, pens 1 and 2, PS 420 x 297 mm), b.plt (portrait, no PS), c.plt (text) and d.txt.</summary>
    Public Function PlotFolder() As String
        Dim d As String = NewFolder()
        File.WriteAllText(Path.Combine(d, "a.plt"), "IN;PS16800,11880;SP1;PU0,0;PD4000,0,4000,2000,0,2000,0,0;SP2;PU1000,1000;PD3000,1000;PG;SP1;PU0,0;PD2000,0,2000,8000;")
        File.WriteAllText(Path.Combine(d, "b.plt"), "IN;SP1;PU0,0;PD0,4000,2000,4000;")
        File.WriteAllText(Path.Combine(d, "c.plt"), "just some text")
        File.WriteAllText(Path.Combine(d, "d.txt"), "IN;SP1;PD100,100;")
        Return d
    End Function

    ''' <summary>Keeps every setting; the returned action puts them back.</summary>
    Public Function KeepSettings() As Action
        Dim saved = norvoRia.My.MySettings.Default.Properties.Cast(Of Configuration.SettingsProperty).ToDictionary(Function(p) p.Name, Function(p) norvoRia.My.MySettings.Default(p.Name))
        Return Sub()
                   For Each kv In saved
                       norvoRia.My.MySettings.Default(kv.Key) = kv.Value
                   Next
               End Sub
    End Function

    Private Failure As Exception

    ''' <summary>
    ''' Runs a user action (click) whose modal form the handler works, like Dialog; when the
    ''' handler fails, the open dialogs are cancelled and the test fails instead of waiting on them.
    ''' </summary>
    Public Sub WithDialog(handler As Action(Of Form), click As Action)
        Failure = Nothing
        Dialog = Guard(handler)
        click()
        If Failure IsNot Nothing Then Throw New Exception("Dialog action failed", Failure)
    End Sub

    Private Function Guard(act As Action(Of Form)) As Action(Of Form)
        Return Sub(x)
                   Try
                       act(x)
                       ' Mono leaves the message boxes a dialog owned undisposed; their finalizers would lay
                       ' the dialog out at process exit and crash it.
                       For Each o In x.OwnedForms
                           o.Dispose()
                       Next
                   Catch ex As Exception
                       If Failure Is Nothing Then Failure = ex
                       For Each m In Application.OpenForms.Cast(Of Form).Where(Function(o) o.Modal AndAlso o.GetType().Name <> "MessageBoxForm").Reverse().ToList()
                           m.DialogResult = DialogResult.Cancel
                       Next
                   End Try
               End Sub
    End Function

    ''' <summary>Inside a WithDialog handler: handles the next modal form opened over the current one.</summary>
    Public Sub Inner(act As Action(Of Form))
        Dim top = Function() Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Modal AndAlso o.GetType().Name <> "MessageBoxForm")
        Dim outer As Form = top()
        Dim handler As Action(Of Form) = Nothing
        handler = Sub(x)
                      If top() Is outer Then Dialog = handler Else Guard(act)(top())
                  End Sub
        Dialog = handler
    End Sub

    ''' <summary>Waits (10 s at most) until the check holds; returns whether it did.</summary>
    Public Function WaitFor(check As Func(Of Boolean)) As Boolean
        For i As Integer = 1 To 100
            If check() Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    ''' <summary>What the desktop opener (stubs/bin/xdg-open) was asked for, once it holds the text (10 s at most).</summary>
    Public Function Opened(text As String) As String
        Dim log As String = Environment.GetEnvironmentVariable("XDG_OPEN_LOG")
        WaitFor(Function() File.Exists(log) AndAlso File.ReadAllText(log).Contains(text))
        Return If(File.Exists(log), File.ReadAllText(log), "")
    End Function

    ''' <summary>Calls a Private member of Form1 (a handler or routine a user action starts).</summary>
    Public Function CallPrivate(target As Object, name As String, ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>A field of the object's class or of a base class (also Mono's private dialog parts).</summary>
    Public Function Field(target As Object, name As String) As Object
        Dim t As Type = target.GetType()
        While t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance) Is Nothing
            t = t.BaseType
        End While
        Return t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(target)
    End Function

    ''' <summary>Answers Mono's file dialog with the given path.</summary>
    Public Sub PickFile(dlg As FileDialog, fileName As String)
        CType(Field(dlg, "fileNameComboBox"), ComboBox).Text = fileName
        CType(Field(dlg, "openSaveButton"), Button).PerformClick()
    End Sub

    ''' <summary>The data files of the CUPS jobs in the spool.</summary>
    Public Function Spool() As String()
        Return Directory.GetFiles("/var/spool/cups", "d*-001")
    End Function

    ''' <summary>Shows the folder in the list, as choosing it does (when another one is shown).</summary>
    Public Function ListFolder(f As norvoRia.Form1, dir As String) As norvoRia.Form1
        If f.Button1.Text <> dir Then
            f.Button1.Text = dir
            f.RefreshFileListToolStripMenuItem.PerformClick()
        End If
        Return f
    End Function

    ''' <summary>Lists the folder and selects only the file's row on the preview tab, whose Button2 opens it in a plot viewer.</summary>
    Public Function SelectRow(f As norvoRia.Form1, dir As String, name As String) As norvoRia.Form1
        f.TabControl2.SelectedTab = f.TabPage3
        ListFolder(f, dir)
        For Each i As ListViewItem In f.ListView1.Items
            i.Selected = (i.Text = name)
        Next
        Return f
    End Function

    ''' <summary>
    ''' PM_CHILD mode: the process was started with a command line of the program's own; Form1 is
    ''' started with it (PM_ANSWERS: the message box answers, "No" by default; a modal form is
    ''' closed); each message is printed when shown, what the job left at the end, for the parent test to read.
    ''' </summary>
    Public Function Child() As Integer
        If Environment.GetEnvironmentVariable("PM_CHILD_LOG") <> "" Then Console.SetOut(New StreamWriter(Environment.GetEnvironmentVariable("PM_CHILD_LOG")) With {.AutoFlush = True})
        Reset()
        Answer(If(Environment.GetEnvironmentVariable("PM_ANSWERS"), "No").Split(","c))
        Dialog = Sub(d)
                     Console.WriteLine("DIALOG=" & d.GetType().Name)
                     d.Close()
                 End Sub
        ' PM_RUN: the program's own start (application framework and message loop), which has to end by itself.
        If Environment.GetEnvironmentVariable("PM_RUN") <> "" Then
            GetType(norvoRia.Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
            Return 0
        End If
        Dim f = Main
        f.Show()
        Application.DoEvents()
        Dim closed As Boolean = f.IsDisposed
        Console.WriteLine("TAB=" & f.TabControl1.SelectedIndex & "|TITLE=" & If(closed, "", f.TabControl1.SelectedTab.Text) & "|FOLDER=" & f.Button1.Text & "|PAGES=" & If(f.Viewer Is Nothing, -1, f.Viewer.GetNumPages()) & "|CLOSED=" & closed)
        Return 0
    End Function

    ''' <summary>Runs this test program in PM_CHILD mode with the program's arguments and environment pairs; returns its output.</summary>
    Public Function RunChild(arguments As String, ParamArray env As String()) As String
        Dim psi As New System.Diagnostics.ProcessStartInfo("mono", ControlChars.Quote & GetType(Harness).Assembly.Location & ControlChars.Quote & " " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("PM_CHILD") = "1"
        For i As Integer = 0 To env.Length - 2 Step 2
            psi.EnvironmentVariables(env(i)) = env(i + 1)
        Next
        Using p = System.Diagnostics.Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            ' A child that does not end within a minute is stopped and reported.
            If p.WaitForExit(60000) Then Return output.Result
            p.Kill()
            Return output.Result & "|STILL RUNNING"
        End Using
    End Function
End Module
