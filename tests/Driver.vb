Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the real forms as the program joins them, in this process or, where a handler reaches End,
' in a child process that runs this assembly with the name of a scenario.
Public Module Driver

    ' The child program and its folder, where it writes what goes beside the program.
    Public ReadOnly ChildProgram As String = New Uri(Assembly.GetExecutingAssembly().CodeBase).LocalPath
    Public ReadOnly ChildFolder As String = Path.GetDirectoryName(ChildProgram)

    Private configFolderMade As String

    ' The application-data folder of the forms made here and in child processes.
    Public ReadOnly Property ConfigFolder As String
        Get
            If configFolderMade Is Nothing Then configFolderMade = NewFolder()
            Return configFolderMade
        End Get
    End Property

    Public Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "JalreTix." & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ' The main window from the program's own start: My.Application's OnCreateMainForm, then shown.
    Public Function StartMainWindow() As Form1
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", ConfigFolder)
        Dim app As Object = Global.JalreTix.My.MyProject.Application
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim main As Form1 = app.GetType().GetProperty("MainForm", flags).GetValue(app)
        main.Show()
        Return main
    End Function

    ' Calls a form's own event handler, as the control it handles would.
    Public Sub Raise(form As Form, handler As String, e As EventArgs)
        form.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, New Object() {form, e})
    End Sub

    ' Clicks a menu item that opens a modal dialog and runs the action on the dialog once it shows.
    ' The action must close the dialog; the dialog is disposed afterwards so that the next one loads anew.
    Public Sub WithDialog(Of T As Form)(item As ToolStripMenuItem, action As Action(Of T))
        Dim failure As Exception = Nothing
        Dim dialog As T = Nothing
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                timer.Stop()
                dialog = Application.OpenForms.OfType(Of T)().Single()
                Try
                    action(dialog)
                Catch ex As Exception
                    failure = ex
                End Try
                If Not dialog.IsDisposed AndAlso dialog.Visible Then
                    If failure Is Nothing Then failure = New Exception(GetType(T).Name & " left open")
                    dialog.Close()
                End If
            End Sub
        timer.Start()
        item.PerformClick()
        timer.Dispose()
        If dialog IsNot Nothing Then dialog.Dispose()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' Runs a scenario of Main in a child process and returns its exit code: 0 when End was reached.
    Public Function RunChild(ParamArray args As String()) As Integer
        Dim info As New ProcessStartInfo("mono", """" & ChildProgram & """ " & String.Join(" ", args.Select(Function(a) """" & a & """"))) With {.UseShellExecute = False}
        info.EnvironmentVariables("XDG_CONFIG_HOME") = ConfigFolder
        Using child As Process = Process.Start(info)
            If Not child.WaitForExit(60000) Then child.Kill()
            Return child.ExitCode
        End Using
    End Function

    Public Function Main(args As String()) As Integer
        configFolderMade = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Dim window As Form1 = StartMainWindow()
        Select Case args(0)
            Case "Exit"
                window.ExitToolStripMenuItem.PerformClick()
            Case "Copy"
                window.txtDir.Text = Path.GetDirectoryName(args(1))
                Raise(window, "txtDir_KeyDown", New KeyEventArgs(Keys.Enter))
                window.lstFiles.SelectedItem = args(1)
                window.Button4.PerformClick()
            Case "Cancel"
                WithDialog(Of Form3)(window.ActivationToolStripMenuItem, Sub(d) d.Button1.PerformClick())
            Case "Request"
                WithDialog(Of Form3)(window.ActivationToolStripMenuItem,
                    Sub(d)
                        d.TextBox1.Text = args(1)
                        d.Button2.PerformClick()
                        d.Close()
                    End Sub)
        End Select
        Return 2
    End Function

End Module
