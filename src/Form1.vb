' Lists the files under a chosen folder (cookies or the Internet cache), lets the user preview,
' delete or copy them, and can erase cookies and cache files on a timer. At load and again on each
' folder choice, license.dat in the application-data folder is decrypted to license.tmp beside the
' executable, split by SYSTEM_Decrypt into the shared LICENSE_ values, deleted, and checked
' against the expected product ID and the first network adapter's address, and a mismatch ends the
' program. Without that file the erase and auto-refresh checkboxes are disabled, while the two
' erase buttons become usable once a folder is chosen. DISPLAY_Files is the refresh path: it trims
' the pattern and has ListFiles fill lstFiles in the format of the checked view, and the delete,
' copy and preview handlers depend on that format. Timer1 erases and refreshes, Timer2 drives the
' countdown label, and both read Time_Interval in milliseconds.
Imports System.IO
Imports System.Net.NetworkInformation
Imports Microsoft.VisualBasic.FileIO
Public Class Form1
    ''' <summary>
    ''' Name of the decrypted license file beside the executable, set by SYSTEM_Decrypt before it
    ''' opens it.
    ''' </summary>
    Public File_Name_01 As String
    Public Default_Path As String
    ''' <summary>
    ''' Roaming application-data folder; license.dat is looked for in a subfolder of it.
    ''' </summary>
    Public User_Folder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    ''' <summary>
    ''' Key given to DecryptFile by both license checks.
    ''' </summary>
    Private Const sSecretKey As String = "YOURKEY!"
    ''' <summary>
    ''' Auto-refresh period in milliseconds; the combo box shows it divided by 1000, and Timer2
    ''' compares Seconds against that quotient.
    ''' </summary>
    Public Time_Interval As Integer
    ''' <summary>
    ''' Counter advanced by Timer2 once per tick and set back to 0 when auto refresh is turned off.
    ''' </summary>
    Public Seconds As Integer = 0
    Public DATA_SystemTime As Date = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
    Public Full_PathName(1000) As String

    ''' <summary>
    ''' The license check runs before the lists are filled, so an invalid license ends the program
    ''' before the form is shown; the rest sets the starting enabled state, which the folder list
    ''' handler later widens.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'BeldeTec Version
        BeldeTec_FileSupervisor_Version = "2014.04.26.1.0.0.0"

        'System Time
        Dim dtDate As Date = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
        ' Going through the formatted string drops fractions of a second from the displayed time.
        txtSysTime.Text = dtDate

        ' Check MAC Address
        Dim adapters() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces
        ' PhysicalAddress.ToString gives hex digits without separators, such as 001122AABBCC,
        ' which is the form the license's address field is compared against.
        LOCAL_MAC_Address = adapters(0).GetPhysicalAddress.ToString

        ' The decrypted copy goes beside the executable and is deleted right after SYSTEM_Decrypt
        ' has read it.
        If File.Exists(User_Folder + "\BeldeTec - FileSupervisor\license.dat") = True Then
            'DECRYPT License File and Read License Information
            Call DecryptFile(User_Folder + "\BeldeTec - FileSupervisor\license.dat", Application.StartupPath & "\license.tmp", sSecretKey)
            ' SYSTEM_Decrypt opens license.tmp by name, so it must run after DecryptFile and
            ' before Kill removes the file.
            Call SYSTEM_Decrypt()
            Kill(Application.StartupPath & "\license.tmp")
            ' End terminates the whole application at once, without the normal form closing
            ' events.
            If LICENSE_Product_ID <> "BeldeTec - FileSupervisor" Then
                MsgBox("Invalid license file. Please contact us.")
                End
            End If
            If LOCAL_MAC_Address <> LICENSE_MAC_Address Then
                MsgBox("Invalid license file. Please contact us.")
                End
            End If
            ' Licensed start: a 10-second interval and Timer2 ticking every second, so the
            ' countdown runs from load although Timer1 is not started here.
            Time_Interval = 10000
            Timer2.Interval = 1000
            Timer2.Start()
        Else
            ' Demo state: the serial is marked as demo and company and e-mail are cleared; Button1
            ' and Button2 enabled here are disabled again further down in this method.
            LICENSE_Serial_Number = "Demo"
            Time_Interval = 10000
            LICENSE_Company_Name = ""
            LICENSE_Email_Address = ""
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = False
            Button4.Enabled = False
            CheckBox1.Enabled = False
            CheckBox2.Enabled = False
        End If

        ' Specify the System System Folder names
        Dim cookiesFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Cookies)
        Dim internetCacheFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.InternetCache)
        Dim historiqueFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.History)

        ' Add the names to popular listbox and combobox
        ListBox1.Items.Add(cookiesFolder)
        ListBox1.Items.Add(internetCacheFolder)
        ComboBox1.Items.Add("1")
        ComboBox1.Items.Add("5")
        ComboBox1.Items.Add("10")
        ComboBox1.Items.Add("30")
        ' Shows 10 for the 10000 ms interval.
        ComboBox1.Text = Time_Interval / 1000

        ' Disable View function 
        Label2.Enabled = False
        cboPattern.Enabled = False
        Label4.Enabled = False
        RadioButton1.Enabled = True
        RadioButton2.Enabled = False
        RadioButton3.Enabled = False
        RadioButton4.Enabled = False
        RadioButton1.Checked = True
        Button1.Enabled = False
        Button2.Enabled = False

        ' Disable File Commands
        INTERFACE_Disable_File_Commands()

        ' Disable Auto Refresh function 
        CheckBox1.Enabled = False
        CheckBox2.Enabled = False
        CheckBox4.Enabled = False
        Label_Countdown.Enabled = False
        ComboBox1.Enabled = False

    End Sub

    ''' <summary>
    ''' Called after folder changes and cache erasure, so delete (Button3) and copy (Button4) wait
    ''' for a new selection in lstFiles, which is what enables them.
    ''' </summary>
    Private Sub INTERFACE_Disable_File_Commands()
        Button3.Enabled = False
        Button4.Enabled = False
    End Sub

    '*****************************************************************************************************
    '   DECRYPT License File and Read License Information
    '****************************************************************************************************
    Private Sub SYSTEM_Decrypt()
        Dim i As Integer
        Dim File_Data As String
        ' Fields are stored at indexes 1 to 5 to follow their order in the line.
        Dim tempData(6) As String

        File_Name_01 = "license.tmp"
        ' Extract the License Information
        FileOpen(1, Application.StartupPath & "\" & File_Name_01, OpenMode.Input)
        File_Data = LineInput(1)
        FileClose(1)
        For i = 1 To 4
            tempData(i) = Mid(File_Data, 1, InStr(File_Data, ":", CompareMethod.Binary) - 1)
            File_Data = Mid(File_Data, InStr(File_Data, ":", CompareMethod.Binary) + 1, Len(File_Data))
        Next i

        tempData(5) = File_Data

        LICENSE_Product_ID = tempData(1)
        LICENSE_Serial_Number = tempData(2)
        LICENSE_Company_Name = tempData(3)
        LICENSE_Email_Address = tempData(4)
        LICENSE_MAC_Address = tempData(5)
    End Sub
    '***********************************************************************************************
    '   Get MAC ADDRESS OF LOCAL MACHINE
    '***********************************************************************************************
    Function getMacAddress(ByVal LOCAL_MAC_Address)
        Dim adapters() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces
        Return adapters(0).GetPhysicalAddress.ToString
    End Function

    Private Sub Historique()

    End Sub

    ''' <summary>
    ''' Walks dir_info depth-first: files matching the pattern in this folder are added before any
    ''' subfolder is visited, so a folder's entries precede those of its subfolders. Entries always
    ''' go into lstFiles; lst is only handed on to the recursive calls. The checked view sets the
    ''' text: full path, path without txtDir, or a padded name with creation and write times, the
    ''' last one also used for recent files only. Exceptions from GetFiles or GetDirectories, such
    ''' as a denied folder, pass to the caller.
    ''' </summary>
    Private Sub ListFiles(ByVal lst As ListBox,
                       ByVal pattern As String,
                       ByVal dir_info As System.IO.DirectoryInfo)

        ' Add the files in this directory.
        Dim files() As System.IO.FileInfo = _
            dir_info.GetFiles(pattern)
        For Each file_info As System.IO.FileInfo In files
            Dim FullName As String = file_info.FullName
            Dim FileName As String = file_info.Name
            Dim RelativeName As String
            Dim CreationTime As Date = file_info.CreationTime
            Dim LastWriteTime As Date = file_info.LastWriteTime
            If RadioButton1.Checked = True Then lstFiles.Items.Add(FullName)
            If RadioButton2.Checked = True Then
                ' Every occurrence of the folder text is removed, so with txtDir "C:\Cache" the
                ' entry "C:\Cache\a\b.gif" becomes "\a\b.gif", which Button3, Button4 and the
                ' preview join back onto txtDir.
                RelativeName = Replace(FullName, txtDir.Text, "", 1, -1, CompareMethod.Binary)
                lstFiles.Items.Add(RelativeName)
            End If
            If RadioButton3.Checked = True Then
                ' Names over 26 characters become 26 plus "...", 29 in all, so padding to 30
                ' leaves at least one space before the tab; a 10-character name gets 20 spaces.
                If Len(FileName) > 26 Then FileName = Mid(FileName, 1, 26) + "..."
                lstFiles.Items.Add(FileName + Space(30 - Len(FileName)) + vbTab & CreationTime & vbTab & LastWriteTime)
            End If
            If RadioButton4.Checked = True Then
                ' Keeps files written at or after DATA_SystemTime, which is taken when the form is
                ' created and again when this view is chosen. It passes through a string, which
                ' drops fractions of a second, so files written in that second still qualify.
                If DateTime.Compare(LastWriteTime, DATA_SystemTime) >= 0 Then
                    If Len(FileName) > 26 Then FileName = Mid(FileName, 1, 26) + "..."
                    lstFiles.Items.Add(FileName + Space(30 - Len(FileName)) + vbTab & CreationTime & vbTab & LastWriteTime)
                End If
            End If
        Next file_info
        files = Nothing
        ' Recursively search sub directories.
        Dim subdirs() As System.IO.DirectoryInfo = dir_info.GetDirectories
        ' Each subfolder is searched with the same pattern and view.
        For Each subdir_info As System.IO.DirectoryInfo In subdirs
            ListFiles(lst, pattern, subdir_info)
        Next subdir_info
    End Sub

    ''' <summary>
    ''' Rebuilds lstFiles from txtDir and the pattern; with txtDir empty the list is left as it is
    ''' and only the count label is refreshed. A path that does not exist makes GetFiles throw.
    ''' </summary>
    Public Sub DISPLAY_Files()
        If txtDir.Text <> "" Then
            Dim pattern As String = cboPattern.Text
            ' "*.dat (Dat Files)" becomes "*.dat", and a typed pattern without a bracket passes
            ' unchanged.
            If pattern.IndexOf("(") >= 0 Then pattern = pattern.Substring(0, pattern.IndexOf("(")).TrimEnd()
            lstFiles.Items.Clear()
            Dim dir_info As New System.IO.DirectoryInfo(txtDir.Text)
            ListFiles(lstFiles, pattern, dir_info)

        End If
        ' In the recent-files view this counts only files that passed the time filter.
        Label4.Text = "Number of files: " & lstFiles.Items.Count
    End Sub

    '****************************************************************************************************************
    '   TIMER1 : Remove the Temporary Files and Cookies from two folders
    '****************************************************************************************************************
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick erases the checked kinds of files and then rebuilds the list;
        ' ERASE_Temporary_Internet_Files refreshes too, so with CheckBox2 checked the list is
        ' built twice per tick.
        If CheckBox1.Checked = True Then Call ERASE_Cookies()

        If CheckBox2.Checked = True Then Call ERASE_Temporary_Internet_Files()
        Call DISPLAY_Files()

    End Sub

    '****************************************************************************************************************
    '   COMBOBOX : Get the VALUE for TIMER1
    '****************************************************************************************************************
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The chosen seconds become milliseconds, e.g. 5 gives 5000, and Timer2 resets its counter
        ' against the new value / 1000.
        Time_Interval = CType(ComboBox1.Text, Integer) * 1000
        Timer1.Interval = Time_Interval
    End Sub

    '****************************************************************************************************************
    '   CLEAN the TEMPORARY FILES of INTERNET
    '****************************************************************************************************************
    Public Sub ERASE_Temporary_Internet_Files()

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Removes the cache folder with its contents and makes it again, empty, for the list
            ' that shows it. A file in use makes Delete throw partway, and the error is ignored, so
            ' part of the tree may remain.
            System.IO.Directory.Delete(System.Environment.GetFolderPath(Environment.SpecialFolder.InternetCache), True)
            System.IO.Directory.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.InternetCache))
        Catch ex As Exception
        End Try

        ' The list is refreshed even when deletion failed, so it shows what actually remains.
        Call DISPLAY_Files()

        ' A deletion error is caught above, so the cursor is restored in that case as well.
        Me.Cursor = Cursors.Default

    End Sub
    '****************************************************************************************************************
    '   CLEAN the TEMPORARY COOKIES
    '****************************************************************************************************************
    Public Sub ERASE_Cookies()

        ' Only files at the top of the Cookies folder are removed. A locked file is left and the
        ' others are still removed.
        For Each sFile As String In System.IO.Directory.GetFiles(System.Environment.GetFolderPath(Environment.SpecialFolder.Cookies))
            ' Only IOException is caught; any other exception from Delete ends the loop and passes
            ' to the caller.
            Dim fileToDelete As New System.IO.FileInfo(sFile)
            Try
                fileToDelete.Delete()
            Catch ex As IOException
            End Try
        Next

    End Sub

    '****************************************************************************************************************
    '   TIMER2 : Timer for refresh iterval
    '****************************************************************************************************************
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Timer2 only drives the label; erasing is done by Timer1, which runs independently of
        ' this counter.
        Seconds = Seconds + 1
        ' Counts from 1 up to the interval in seconds less one and then shows 0. A 10-second
        ' interval shows 1 to 9 and then 0, ten ticks per cycle.
        If Seconds >= (Time_Interval / 1000) Then Seconds = 0
        Label_Countdown.Text = Seconds
    End Sub

    '****************************************************************************************************************
    '   LISTBOX : Select INTERFACE ELEMENTS Enable/Disable for SELECTED
    '****************************************************************************************************************
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs)
        txtDir.Text = ListBox1.Text

        ' The pattern is picked from the path text; a path containing neither name keeps the
        ' previous pattern.
        If InStr(ListBox1.Text, "Cookies") <> 0 Then cboPattern.Text = "*.dat (Dat Files)"

        If InStr(ListBox1.Text, "Temporary Internet Files") <> 0 Then cboPattern.Text = "*.* (All Files)"

        Call DISPLAY_Files()

        Button1.Enabled = True
        Button2.Enabled = True
        CheckBox1.Enabled = True
        CheckBox2.Enabled = True

        Call INTERFACE_Disable_File_Commands()
        PictureBox1.Image = Nothing
    End Sub

    '****************************************************************************************************************
    '   RADIOBUTTON1 : Filtering mode of FULL PATH of FILE for SELECTED
    '****************************************************************************************************************
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged also fires for the button losing its check, so moving between the first
        ' two views rebuilds the list twice.
        Call DISPLAY_Files()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        Call DISPLAY_Files()
    End Sub

    ''' <summary>
    ''' The preview and delete button are cleared because entries in this view are not paths.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        PictureBox1.Image = Nothing
        Button3.Enabled = False
        Call DISPLAY_Files()
    End Sub
    '****************************************************************************************************************
    '   CHECKBOX3 : Window On TOP for SELECTED
    '****************************************************************************************************************
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If

    End Sub
    '****************************************************************************************************************
    '   DELETE THE COOKIES : Delete Cookies [NOW] for SELECTED
    '****************************************************************************************************************
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The list is not rebuilt here, so removed cookies stay listed until the next refresh.
        ERASE_Cookies()
    End Sub
    '****************************************************************************************************************
    '   DELETE THE TEMPORARY FILES : Delete Temporary Files [NOW] for SELECTED
    '****************************************************************************************************************
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' After the cache is erased the selected entry may no longer exist, hence delete and copy
        ' are disabled and the preview cleared.
        ERASE_Temporary_Internet_Files()
        Call INTERFACE_Disable_File_Commands()
        PictureBox1.Image = Nothing
    End Sub

    ''' <summary>
    ''' Only choosing from the list refreshes here; a typed pattern takes effect on the next
    ''' refresh, such as Enter in txtDir.
    ''' </summary>
    Private Sub cboPattern_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPattern.SelectedIndexChanged
        Call DISPLAY_Files()
    End Sub

    ''' <summary>
    ''' This handler does not rebuild the list itself; the new cutoff applies at the next
    ''' DISPLAY_Files call.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        PictureBox1.Image = Nothing
        Button3.Enabled = False

        If RadioButton4.Checked = True Then
            ' The label and DATA_SystemTime, which the filter uses, take the same time.
            Dim dtDate As Date = Date.Now.ToString("yyyy/MM/dd HH:mm:ss")
            txtSysTime.Text = dtDate
            DATA_SystemTime = dtDate
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        ' Turning auto refresh on always resets the interval to 10 seconds, replacing an earlier
        ' combo choice; turning it off stops both timers and resets the countdown to 0.
        If CheckBox4.Checked = True Then
            ComboBox1.Enabled = True
            Time_Interval = 10000
            ComboBox1.Text = Time_Interval / 1000
            Timer1.Interval = Time_Interval
            Timer1.Start()
            Timer2.Start()
        Else
            ComboBox1.Enabled = False
            Timer1.Stop()
            Timer2.Stop()
            Seconds = 0
            Label_Countdown.Text = "0"
        End If

    End Sub

    ''' <summary>
    ''' The path is rebuilt by view: the entry itself in the full-path view, or txtDir joined to
    ''' "\a\b.gif" giving "C:\Cache\a\b.gif" in the relative view; the other views delete nothing.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If RadioButton1.Checked = True Then File.Delete(lstFiles.Text)
        If RadioButton2.Checked = True Then File.Delete(txtDir.Text & lstFiles.Text)
        Call DISPLAY_Files()
        Button3.Enabled = False
    End Sub

    Private Sub lstFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstFiles.SelectedIndexChanged
        ' Delete and copy are offered only in the two path views, since the tab-separated text of
        ' the other views is not a path; an empty selection leaves the buttons as they are.
        If lstFiles.Text <> "" Then
            If RadioButton1.Checked = True Or RadioButton2.Checked = True Then
                Button3.Enabled = True
                Button4.Enabled = True
            End If

            If RadioButton3.Checked = True Or RadioButton4.Checked = True Then
                Button3.Enabled = False
                Button4.Enabled = False
            End If
        End If

        If RadioButton1.Checked = True Then
            ' InStr returns a position or 0, and Or of these Integers is nonzero when any
            ' extension occurs anywhere in the text, which counts as True.
            If InStr(lstFiles.Text, ".bmp") Or InStr(lstFiles.Text, ".gif") Or InStr(lstFiles.Text, ".jpg") Or InStr(lstFiles.Text, ".png") Then
                ' The bytes are read into memory first, so the image does not keep the file open
                ' and Button3 can still delete it.
                PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(lstFiles.Text)))
            Else
                PictureBox1.Image = Nothing
            End If

        End If

        If RadioButton2.Checked = True Then
            If InStr(lstFiles.Text, ".bmp") Or InStr(lstFiles.Text, ".gif") Or InStr(lstFiles.Text, ".jpg") Or InStr(lstFiles.Text, ".png") Then
                ' In the relative view the entry is joined back onto txtDir before reading.
                PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(txtDir.Text & lstFiles.Text)))
            Else
                PictureBox1.Image = Nothing
            End If

        End If


    End Sub


    Private Sub txtDir_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDir.KeyDown
        ' Enter in the folder box lists a typed path without choosing from ListBox1.
        If e.KeyCode = Keys.Enter Then DISPLAY_Files()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' End after Close terminates the application even if other forms are open.
        Me.Close()
        End
    End Sub

    ''' <summary>
    ''' Copies the selected file into the Files folder beside the executable. In the full-path view
    ''' the loop cuts through each backslash, so "C:\Cache\a\b.gif" becomes "b.gif"; in the relative
    ''' view the relative entry, subfolders included, is appended. File.Copy throws if the target
    ''' already exists.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If RadioButton1.Checked = True Then
            Dim copyName As String = Replace(lstFiles.Text, txtDir.Text, "", 1, -1, CompareMethod.Binary)
            Do While InStr(copyName, "\", CompareMethod.Binary) <> 0
                copyName = Mid(copyName, InStr(copyName, "\", CompareMethod.Binary) + 1, Len(copyName))
            Loop
            File.Copy(lstFiles.Text, Application.StartupPath & "\Files\" & copyName)
            Button4.Enabled = False
        End If
        If RadioButton2.Checked = True Then
            Dim copyName As String = Replace(lstFiles.Text, txtDir.Text, "", 1, -1, CompareMethod.Binary)
            File.Copy(txtDir.Text & lstFiles.Text, Application.StartupPath & "\Files\" & copyName)

        End If


    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        Form2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Places the lower controls relative to lstFiles' bottom edge: with that edge at 300 and
    ''' 23-pixel buttons, the first row goes to 328 and the second to 359, each checkbox centred on
    ''' its button.
    ''' </summary>
    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ListBox1.Width = lstFiles.Width
        Button1.Top = lstFiles.Top + lstFiles.Height + 28
        Button2.Top = lstFiles.Top + lstFiles.Height + Button1.Height + 36
        Button3.Top = lstFiles.Top + lstFiles.Height + 28
        Button4.Top = lstFiles.Top + lstFiles.Height + Button3.Height + 36
        CheckBox4.Top = Button1.Top
        ComboBox1.Top = Button1.Top + (CheckBox4.Height - ComboBox1.Height) / 2
        Label_Countdown.Top = Button1.Top
        CheckBox1.Top = Button1.Top + (Button1.Height - CheckBox1.Height) / 2
        CheckBox2.Top = Button2.Top + (Button2.Height - CheckBox2.Height) / 2
        CheckBox3.Top = CheckBox4.Top + 62
        PictureBox1.Top = lstFiles.Top + lstFiles.Height + 28

    End Sub

    ''' <summary>
    ''' Choosing a folder enables the views and pattern, lists its files, then repeats the license
    ''' check from Form1_Load; only a valid license enables auto refresh and the erase checkboxes,
    ''' and a mismatch ends the program. license.dat is decrypted and license.tmp deleted again on
    ''' every selection.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        txtDir.Text = ListBox1.Text

        ' Enable All buttons
        Label2.Enabled = True
        cboPattern.Enabled = True
        Label4.Enabled = True
        RadioButton1.Enabled = True
        RadioButton2.Enabled = True
        RadioButton3.Enabled = True
        RadioButton4.Enabled = True

        If InStr(ListBox1.Text, "Cookies") <> 0 Then cboPattern.Text = "*.dat (Dat Files)"

        If InStr(ListBox1.Text, "Temporary Internet Files") <> 0 Then cboPattern.Text = "*.* (All Files)"

        Call DISPLAY_Files()

        ' Check MAC Address and Read License Data
        Dim adapters() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces
        LOCAL_MAC_Address = adapters(0).GetPhysicalAddress.ToString


        ' Reads the same license.dat in the application-data folder as Form1_Load.
        If File.Exists(User_Folder + "\BeldeTec - FileSupervisor\license.dat") = True Then
            'DECRYPT License File and Read License Information
            Call DecryptFile(User_Folder + "\BeldeTec - FileSupervisor\license.dat", Application.StartupPath & "\license.tmp", sSecretKey)
            Call SYSTEM_Decrypt()
            Kill(Application.StartupPath & "\license.tmp")
            If LICENSE_Product_ID <> "BeldeTec - FileSupervisor" Then
                MsgBox("Invalid license file. Please contact us.")
                End
            End If
            If LOCAL_MAC_Address <> LICENSE_MAC_Address Then
                MsgBox("Invalid license file. Please contact us.")
                End
            End If

            ' Enable Auto Refresh 
            CheckBox4.Enabled = True
            Label_Countdown.Enabled = True
            ComboBox1.Enabled = True
            Button1.Enabled = True
            Button2.Enabled = True
            CheckBox1.Enabled = True
            CheckBox2.Enabled = True

            ' Disable File commands
            Call INTERFACE_Disable_File_Commands()
        Else
            ' Without a license the erase buttons work on demand, while the checkboxes that erase
            ' on each tick stay disabled.
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = False
            Button4.Enabled = False
            CheckBox1.Enabled = False
            CheckBox2.Enabled = False
        End If


        ' The preview is cleared because it may show a file of the previous folder.
        PictureBox1.Image = Nothing

    End Sub

    Private Sub OriginalSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OriginalSizeToolStripMenuItem.Click
        ' Setting Size raises Resize when the size changes, so Form1_Resize repositions the
        ' controls for 712 by 530.
        Me.Size = New System.Drawing.Size(712, 530)
    End Sub

    Private Sub ActivationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivationToolStripMenuItem.Click
        Form3.ShowDialog()
    End Sub

End Class
