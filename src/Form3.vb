Imports System.IO
''' <summary>
''' Activation dialog whose layout and actions depend on the shared LICENSE_Product_ID. A fully
''' licensed copy sees only a status message, while an evaluation copy can still install a license
''' file. Any other copy gets three routes: Button2 writes the email and LOCAL_MAC_Address into a
''' request file and uploads a timestamped copy by FTP; Button4 writes the MAC address into a text
''' file for manual mailing; Button3 moves a chosen .dat file in as license.dat. Several paths call
''' End, which stops the whole application rather than just closing the dialog.
''' </summary>
Public Class Form3

    ''' <summary>
    ''' Roaming application-data path; every file this form writes lives in a product subfolder
    ''' beneath it, created on demand by each handler that writes there.
    ''' </summary>
    Public User_Folder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

    Private Sub Form3_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Full license: the request controls and the license-file button are hidden, leaving only
        ' the status text and Button1.
        If LICENSE_Product_ID = "BeldeTec - FileSupervisor" Then
            Label1.Text = ("Software activated.")
            Label2.Visible = False
            Label3.Visible = False
            TextBox1.Visible = False
            Button2.Enabled = False
            Button3.Visible = False
            Button4.Visible = False
            Exit Sub
        End If

        ' Evaluation: the email request is hidden, but Button3 stays visible so a license file can
        ' still be installed.
        If LICENSE_Product_ID = "BeldeTec_FileSupervisor (Eval)" Then
            Label1.Text = ("Software activated (Evaluation).")
            Label2.Visible = False
            Label3.Text = ("I have a license file.")
            TextBox1.Visible = False
            Button2.Enabled = False
            Button4.Visible = False
            Exit Sub
        End If

        ' Any other product ID, including an unset one, falls through to the full request layout.
        Label1.Text = ("Software activation requested." & vbCr & _
                      "Enter your email adress to received your license file." & vbCr & _
                      ("Click the [OK] button. Check your mailbox in the next 24 hours."))
        Label2.Text = ("Or use your mail software and send us" & vbCr & _
                       "your MAC Address")
        Label3.Text = ("I have a license file.")

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        ' Error 5 is logged and ends the program; any other error resumes at the next statement,
        ' so later steps still run after a failure.
        On Error GoTo err

        REQUEST_Email_Address = TextBox1.Text

        ' An empty address returns with the form still open and nothing written.
        If REQUEST_Email_Address = "" Then Exit Sub

        Dim sRequestFilename As String
        sRequestFilename = ("get_client.ipk")

        Dim sDateStamp As String
        Dim sDate As String = Format(Date.Now, "short Date")
        Dim lPos As Long
        Dim sDay As String
        Dim sMonth As String
        Dim sYear As String

        ' This splits the culture's short date on "/" with sDay taking the first piece and sMonth
        ' the second. On the third search no "/" remains (lPos 0), so Mid from position 1 returns
        ' the whole remainder as sYear. A date string without "/" gives Mid a length of -1, which
        ' raises error 5.
        lPos = InStr(sDate, "/")
        sDay = Mid(sDate, 1, lPos - 1)
        sDate = Mid(sDate, lPos + 1, Len(sDate))

        lPos = InStr(sDate, "/")
        sMonth = Mid(sDate, 1, lPos - 1)
        sDate = Mid(sDate, lPos + 1, Len(sDate))

        lPos = InStr(sDate, "/")
        sYear = Mid(sDate, lPos + 1, Len(sDate))

        sDateStamp = sDay & sMonth & sYear

        ' The same three-step split on ":" reuses sDay, sMonth and sYear for hour, minute and
        ' second, so "14:05:09" yields sTimeStamp "140509".
        sDate = TimeOfDay
        lPos = InStr(sDate, ":")
        sDay = Mid(sDate, 1, lPos - 1)
        sDate = Mid(sDate, lPos + 1, Len(sDate))

        lPos = InStr(sDate, ":")
        sMonth = Mid(sDate, 1, lPos - 1)
        sDate = Mid(sDate, lPos + 1, Len(sDate))

        lPos = InStr(sDate, ":")
        sYear = Mid(sDate, lPos + 1, Len(sDate))

        Dim sTimeStamp As String = sDay & sMonth & sYear

        If Not System.IO.Directory.Exists(User_Folder & "\BeldeTec - FileSupervisor") Then
            System.IO.Directory.CreateDirectory(User_Folder & "\BeldeTec - FileSupervisor")
        End If

        ' Output mode overwrites any earlier request file; its single line is "I2D:", the email
        ' and the local MAC address, colon-separated.
        FileOpen(1, User_Folder & "\BeldeTec - FileSupervisor\" & sRequestFilename, OpenMode.Output)
        PrintLine(1, "I2D:" & REQUEST_Email_Address & ":" & LOCAL_MAC_Address)
        FileClose(1)

        ' The timestamped copy gives each upload a distinct remote name.
        My.Computer.FileSystem.CopyFile(User_Folder & "\BeldeTec - FileSupervisor\" & sRequestFilename, User_Folder & "\BeldeTec - FileSupervisor\" & sDateStamp & "_" & sTimeStamp & "_" & sRequestFilename)

        ' Shows the progress UI, uses a 500 ms timeout and ignores a user cancel.
        My.Computer.Network.UploadFile(User_Folder & "\BeldeTec - FileSupervisor\" & sDateStamp & "_" & sTimeStamp & "_" & sRequestFilename, "ftp://activation-server.example/activation/" & sDateStamp & "_" & sTimeStamp & "_" & sRequestFilename, "FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER", True, 500, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)

        ' Only the timestamped copy is removed; the plain request file stays on disk.
        My.Computer.FileSystem.DeleteFile(User_Folder & "\BeldeTec - FileSupervisor\" & sDateStamp & "_" & sTimeStamp & "_" & sRequestFilename)

        End

        Me.Close()
        Me.Dispose()

err:
        ' The log beside the executable is replaced and holds just the error number.
        If Err.Number = 5 Then
            FileOpen(2, Application.StartupPath & "\BeldeTec_FileSupervisor.log", OpenMode.Output)
            PrintLine(2, Err.Number)
            FileClose(2)
            End
        Else
            Resume Next
        End If

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Without a recognized product ID, closing the dialog terminates the application;
        ' otherwise only the dialog closes.
        If LICENSE_Product_ID <> "BeldeTec - FileSupervisor" And LICENSE_Product_ID <> "BeldeTec_FileSupervisor (Eval)" Then
            End
        Else
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        ' The err label is also reached after a cancelled dialog or a missing file, where
        ' Err.Number is 0 and the sub simply returns.
        On Error GoTo err

        OpenFileDialog1.FileName = ""

        OpenFileDialog1.Filter = "License File (*.dat)|*.dat"

        OpenFileDialog1.InitialDirectory = Application.StartupPath

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

            Dim sourcePath As String = Path.GetFullPath(OpenFileDialog1.FileName)
            Dim destPath As String = User_Folder & "\BeldeTec - FileSupervisor\license.dat"

            If File.Exists(sourcePath) Then

                If Not System.IO.Directory.Exists(User_Folder & "\BeldeTec - FileSupervisor") Then
                    System.IO.Directory.CreateDirectory(User_Folder & "\BeldeTec - FileSupervisor")
                End If

                ' Move, not copy: the chosen file leaves its original location.
                System.IO.File.Move(sourcePath, destPath)

                ' The license takes effect only after restart, so End stops the program here.
                MsgBox("License installed. Please restart the software.")
                Me.Close()
                End
            End If
        End If
err:
        ' Only error 7 ends the program; other errors return with the dialog still open.
        If Err.Number = 7 Then
            End
        End If
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        If Not System.IO.Directory.Exists(User_Folder & "\BeldeTec - FileSupervisor") Then
            System.IO.Directory.CreateDirectory(User_Folder & "\BeldeTec - FileSupervisor")
        End If

        ' Overwritten on each click; it holds the local MAC address and the contact address to
        ' mail it to.
        FileOpen(1, User_Folder & "\BeldeTec - FileSupervisor\LIB7FSmail.dat", OpenMode.Output)
        PrintLine(1, "Send us by email this MAC Address:" & vbCrLf & LOCAL_MAC_Address & vbCrLf & "at:" & vbCrLf & "contact@vendor.example")
        FileClose(1)
        Process.Start("notepad.exe", User_Folder & "\BeldeTec - FileSupervisor\LIB7FSmail.dat")

    End Sub

End Class
