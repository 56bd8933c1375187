''' <summary>
''' Drives the main window in this process through its controls and, by reflection, its private
''' handlers, checking listing, filtering, views, deletion, timers and layout. Each test gets a new
''' window and a new temp folder, and Dispose removes both. AddFile makes files whose content is
''' their own relative name. PickFolder selects the folder in ListBox1, which fills txtDir and
''' lstFiles, and Items reads lstFiles back as strings. The Copy and Exit scenarios run in a child
''' process, and its exit code shows whether End was reached.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    Private ReadOnly Window As Form1 = StartMainWindow()
    ''' <summary>
    ''' The folder has a GUID in its name, so each test lists only its own files.
    ''' </summary>
    Private ReadOnly Folder As String = NewFolder()

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Creates any sub folder first and writes the relative name as content, so a copy can be
    ''' checked by its text; returns the full path.
    ''' </summary>
    Private Function AddFile(name As String) As String
        Dim file As String = Path.Combine(Folder, name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        System.IO.File.WriteAllText(file, name)
        Return file
    End Function

    ' Picks the test folder in the top list, as a user picks one of the browser folders.
    Private Sub PickFolder()
        ' The folder must be in the list before it can be selected; the selection is what makes
        ' the window fill txtDir and lstFiles.
        Window.ListBox1.Items.Add(Folder)
        Window.ListBox1.SelectedItem = Folder
    End Sub

    Private Function Items() As String()
        Return Window.lstFiles.Items.Cast(Of String)().ToArray()
    End Function

    <Fact>
    Public Sub StartsInDemoWithViewsAndDeleteButtonsOff()
        Assert.True(Window.Visible)
        Assert.Equal("BeldeTec - FileSupervisor", Window.Text)
        Assert.Equal("Demo", LICENSE_Serial_Number)
        ' At the Demo start the interval is 10000 ms, matching the "10" in ComboBox1, two preset
        ' folders are listed, and the clock is within a minute of now.
        Assert.Equal(10000, Window.Time_Interval)
        Assert.Equal("10", Window.ComboBox1.Text)
        Assert.Equal(2, Window.ListBox1.Items.Count)
        Assert.True(Math.Abs((CDate(Window.txtSysTime.Text) - Date.Now).TotalMinutes) < 1)
        ' Pattern, view and action controls stay disabled until a folder is picked.
        Assert.False(Window.cboPattern.Enabled Or Window.RadioButton2.Enabled Or Window.RadioButton3.Enabled Or Window.RadioButton4.Enabled)
        Assert.False(Window.Button1.Enabled Or Window.Button2.Enabled Or Window.Button3.Enabled Or Window.Button4.Enabled)
        Assert.False(Window.CheckBox4.Enabled)
    End Sub

    <Fact>
    Public Sub PickingAFolderListsItAndEnablesViewsButNotRefreshWithoutLicense()
        AddFile("a.dat")
        AddFile("b.txt")
        PickFolder()
        Assert.Equal(Folder, Window.txtDir.Text)
        Assert.Equal("Number of files: 2", Window.Label4.Text)
        Assert.True(Window.cboPattern.Enabled And Window.RadioButton2.Enabled And Window.RadioButton3.Enabled And Window.RadioButton4.Enabled)
        Assert.True(Window.Button1.Enabled And Window.Button2.Enabled)
        ' CheckBox4 stays disabled under the Demo licence even after a folder is picked.
        Assert.False(Window.CheckBox4.Enabled)
    End Sub

    <Fact>
    Public Sub TypedDirectoryListsFilesOfSubFolders()
        AddFile("a.txt")
        ' A file in a sub folder counts as well, so the typed path followed by Enter gives 2.
        AddFile(Path.Combine("sub", "b.txt"))
        Window.txtDir.Text = Folder
        Raise(Window, "txtDir_KeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("Number of files: 2", Window.Label4.Text)
    End Sub

    <Fact>
    Public Sub PresetAndTypedPatternsFilter()
        Dim text As String = AddFile("a.txt")
        Dim log As String = AddFile("b.log")
        PickFolder()
        ' A preset pattern filters at once, but a typed pattern applies only when txtDir handles
        ' Enter.
        Window.cboPattern.SelectedItem = "*.txt (txt Files)"
        Assert.Equal({text}, Items())
        Window.cboPattern.Text = "*.log"
        Raise(Window, "txtDir_KeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal({log}, Items())
    End Sub

    <Fact>
    Public Sub EachViewShowsItsTextForAFile()
        Dim file As String = AddFile(Path.Combine("sub", "a_rather_long_name_for_the_details_view.txt"))
        Dim info As New FileInfo(file)
        PickFolder()
        Assert.Equal({file}, Items())
        ' RadioButton2 shows the path minus Folder's length, so it keeps the leading separator.
        Window.RadioButton2.Checked = True
        Assert.Equal({file.Substring(Folder.Length)}, Items())
        ' RadioButton3 cuts the name to 26 characters, "a_rather_long_name_for_the", adds "..."
        ' and a space, then a tab, the creation time, another tab and the last write time.
        Window.RadioButton3.Checked = True
        Assert.Equal({"a_rather_long_name_for_the..." & " " & vbTab & info.CreationTime & vbTab & info.LastWriteTime}, Items())
    End Sub

    <Fact>
    Public Sub FromStartListsOnlyFilesWrittenSinceTheTimeShown()
        AddFile("before.txt")
        ' The sleep of over a second makes before.txt older than the time shown in txtSysTime,
        ' even at whole-second resolution.
        Threading.Thread.Sleep(1100)
        PickFolder()
        ' RadioButton4 lists only files written at or after txtSysTime, each shown as its name
        ' followed by a space and more text.
        Window.RadioButton4.Checked = True
        Dim after As String = AddFile("after.txt")
        Raise(Window, "txtDir_KeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Single(Items())
        Assert.StartsWith("after.txt ", Items()(0))
        Assert.True(New FileInfo(after).LastWriteTime >= CDate(Window.txtSysTime.Text))
    End Sub

    <Fact>
    Public Sub SelectingAPictureShowsItAndOtherFilesClearIt()
        Dim picture As String = Path.Combine(Folder, "pic.png")
        ' A real 4x4 PNG is saved so that PictureBox1 can load it; selecting the text file
        ' afterwards clears the image.
        Using bitmap As New Bitmap(4, 4)
            bitmap.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim text As String = AddFile("note.txt")
        PickFolder()
        Window.lstFiles.SelectedItem = picture
        Assert.NotNull(Window.PictureBox1.Image)
        Assert.True(Window.Button3.Enabled And Window.Button4.Enabled)
        Window.lstFiles.SelectedItem = text
        Assert.Null(Window.PictureBox1.Image)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedFileInBothPathViews()
        Dim first As String = AddFile("a.txt")
        Dim second As String = AddFile("b.txt")
        AddFile("c.txt")
        PickFolder()
        ' Delete works from both the full-path and the relative view, and the count falls from 3
        ' to 2 to 1, so the list is reread after each delete.
        Window.lstFiles.SelectedItem = first
        Window.Button3.PerformClick()
        Assert.False(System.IO.File.Exists(first))
        Assert.Equal("Number of files: 2", Window.Label4.Text)
        Window.RadioButton2.Checked = True
        Window.lstFiles.SelectedItem = second.Substring(Folder.Length)
        Window.Button3.PerformClick()
        Assert.False(System.IO.File.Exists(second))
        Assert.Equal("Number of files: 1", Window.Label4.Text)
    End Sub

    <Fact>
    Public Sub CopyPutsTheSelectedFileInFilesBesideTheProgram()
        Dim name As String = Guid.NewGuid().ToString("N") & ".txt"
        Dim file As String = AddFile(name)
        ' The copy goes to Files beside the running program; since the child runs this assembly,
        ' that folder is ChildFolder.
        Dim copy As String = Path.Combine(ChildFolder, "Files", name)
        ' The build makes Files beside the program; here the program is the child.
        Directory.CreateDirectory(Path.GetDirectoryName(copy))
        ' Exit code 2 is Main's own return, so the copy finished without reaching End.
        Assert.Equal(2, RunChild("Copy", file))
        Assert.Equal(name, System.IO.File.ReadAllText(copy))
        System.IO.File.Delete(copy)
    End Sub

    <Fact>
    Public Sub RefreshListsNewFilesAndCountdownCyclesWithTheInterval()
        PickFolder()
        ' Checking CheckBox4 starts Timer1, and one Timer1 tick lists the file added afterwards.
        Window.CheckBox4.Checked = True
        Assert.True(Window.Timer1.Enabled)
        Dim file As String = AddFile("new.txt")
        Raise(Window, "Timer1_Tick", EventArgs.Empty)
        Assert.Equal({file}, Items())
        Dim shown As New List(Of String)
        ' Timer2 counts the seconds of the 10-second interval: ten ticks show 1 to 9 and then wrap
        ' to 0.
        For tick As Integer = 1 To 10
            Raise(Window, "Timer2_Tick", EventArgs.Empty)
            shown.Add(Window.Label_Countdown.Text)
        Next
        Assert.Equal({"1", "2", "3", "4", "5", "6", "7", "8", "9", "0"}, shown)
        ' Picking 5 sets Timer1 to 5000 ms; unchecking stops it, and checking it again restarts
        ' the count at 1 on the next tick.
        Window.ComboBox1.SelectedItem = "5"
        Assert.Equal(5000, Window.Timer1.Interval)
        Raise(Window, "Timer2_Tick", EventArgs.Empty)
        Window.CheckBox4.Checked = False
        Assert.False(Window.Timer1.Enabled)
        Window.CheckBox4.Checked = True
        Raise(Window, "Timer2_Tick", EventArgs.Empty)
        Assert.Equal("1", Window.Label_Countdown.Text)
    End Sub

    <Fact>
    Public Sub AllwaysOnTopFollowsItsCheckBox()
        Window.CheckBox3.Checked = True
        Assert.True(Window.TopMost)
        Window.CheckBox3.Checked = False
        Assert.False(Window.TopMost)
    End Sub

    <Fact>
    Public Sub OriginalSizeRestoresTheSizeAndLaysOutTheBottomControls()
        ' The original size is 712x530 however large the window was; Button1 then sits 28 below
        ' lstFiles and CheckBox3 62 below Button1.
        Window.Size = New Size(900, 700)
        Window.OriginalSizeToolStripMenuItem.PerformClick()
        Assert.Equal(New Size(712, 530), Window.Size)
        Assert.Equal(Window.lstFiles.Bottom + 28, Window.Button1.Top)
        Assert.Equal(Window.Button1.Top + 62, Window.CheckBox3.Top)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        ' Exit reaches End, so only a child process can show it, through exit code 0.
        Assert.Equal(0, RunChild("Exit"))
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndDemo()
        ' About shows the version and the Demo serial; Button1 closes it, as WithDialog requires.
        WithDialog(Of Form2)(Window.AboutToolStripMenuItem,
            Sub(about)
                Assert.Contains("2014.04.26.1.0.0.0", about.Label1.Text)
                Assert.Contains("Demo", about.Label2.Text)
                about.Button1.PerformClick()
            End Sub)
    End Sub

End Class
