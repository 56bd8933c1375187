''' <summary>
''' Fills the about dialog when it loads: Label1 gets the product title and version, and Label2 gets
''' the licence serial number, company and email, each on its own line through vbCr; Button1 closes
''' it.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Label1.Text = ("BeldeTec - FileSupervisor" & vbCr & "Version " & BeldeTec_FileSupervisor_Version)
        Label2.Text = ("Serial Number: " & LICENSE_Serial_Number & vbCr & _
                       "Company: " & LICENSE_Company_Name & vbCr & _
                       "Email: " & LICENSE_Email_Address)
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
