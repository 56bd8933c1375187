Imports System.Net.NetworkInformation

Public Class ActivationTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new main window, started the way the program starts it, with
    ''' XDG_CONFIG_HOME pointed at the shared test config folder; Dispose releases it.
    ''' </summary>
    Private ReadOnly Window As Form1 = StartMainWindow()
    ''' <summary>
    ''' The activation dialog writes its request file and its mail file into this folder under the
    ''' application-data folder.
    ''' </summary>
    Private ReadOnly AppFolder As String = Path.Combine(ConfigFolder, "BeldeTec - FileSupervisor")
    ''' <summary>
    ''' This is the MAC of the first network interface as the runtime prints it, in hex without
    ''' separators; the dialog must report this same one.
    ''' </summary>
    Private ReadOnly Mac As String = NetworkInterface.GetAllNetworkInterfaces()(0).GetPhysicalAddress.ToString

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub WithoutLicenseTheDialogShowsTheRequestTexts()
        WithDialog(Of Form3)(Window.ActivationToolStripMenuItem,
            Sub(activation)
                Assert.StartsWith("Software activation requested.", activation.Label1.Text)
                Assert.Contains("MAC Address", activation.Label2.Text)
                Assert.True(activation.TextBox1.Visible And activation.Button2.Enabled)
                activation.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub WithTheProductIdOfTheLicenseTheDialogReadsActivatedAndCancelCloses()
        ' Setting the product ID global to the product name is enough for the dialog to read as
        ' activated; Finally clears it so later tests see no licence.
        LICENSE_Product_ID = "BeldeTec - FileSupervisor"
        Try
            WithDialog(Of Form3)(Window.ActivationToolStripMenuItem,
                Sub(activation)
                    Assert.Equal("Software activated.", activation.Label1.Text)
                    Assert.False(activation.Button2.Enabled)
                    activation.Button1.PerformClick()
                End Sub)
        Finally
            LICENSE_Product_ID = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub CancelWithoutLicenseEndsTheProgram()
        ' Cancel without a licence reaches End, so it runs in a child process; exit code 0 shows
        ' that End was reached.
        Assert.Equal(0, RunChild("Cancel"))
    End Sub

    <Fact>
    Public Sub RequestWritesTheRequestFileAndLogsAFailedUpload()
        Dim request As String = Path.Combine(AppFolder, "get_client.ipk")
        Dim log As String = Path.Combine(ChildFolder, "BeldeTec_FileSupervisor.log")
        ' The test starts with no app folder and no log, so the run with an empty email can show
        ' that it writes neither.
        If Directory.Exists(AppFolder) Then Directory.Delete(AppFolder, True)
        System.IO.File.Delete(log)

        ' With an empty email the scenario returns Main's own 2, meaning End was not reached.
        Assert.Equal(2, RunChild("Request", ""))
        Assert.False(Directory.Exists(AppFolder) Or System.IO.File.Exists(log))

        ' With an email the child ends through End; the request's first line joins I2D, the email
        ' and the MAC with colons, and the log holds only 5 after the upload.
        Assert.Equal(0, RunChild("Request", "user@example.com"))
        Assert.Equal("I2D:user@example.com:" & Mac, System.IO.File.ReadAllLines(request)(0))
        Assert.Equal("5", System.IO.File.ReadAllText(log).Trim())
    End Sub

    <Fact>
    Public Sub ForEmailWritesTheMacAddressAndTheContact()
        WithDialog(Of Form3)(Window.ActivationToolStripMenuItem,
            Sub(activation)
                ' Button4 writes the mail file, which must hold the local MAC and the contact
                ' address.
                activation.Button4.PerformClick()
                activation.Close()
            End Sub)
        Dim text As String = System.IO.File.ReadAllText(Path.Combine(AppFolder, "LIB7FSmail.dat"))
        Assert.Contains(Mac, text)
        Assert.Contains("contact@vendor.example", text)
    End Sub

End Class
